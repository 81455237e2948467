<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectToPSE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConnectToPSE))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lVersion = New System.Windows.Forms.Label()
        Me.pbLinearLabel = New System.Windows.Forms.PictureBox()
        Me.gbI2C = New System.Windows.Forms.GroupBox()
        Me.bScanDevices = New System.Windows.Forms.Button()
        Me.lI2CAddr = New System.Windows.Forms.Label()
        Me.cbI2CAddress = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbDownload = New System.Windows.Forms.GroupBox()
        Me.rbCurrentlyLoaded = New System.Windows.Forms.RadioButton()
        Me.rbFileDownload = New System.Windows.Forms.RadioButton()
        Me.rbAutoDownload = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lFirmwareRev = New System.Windows.Forms.TextBox()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.bDownloadSkip = New System.Windows.Forms.Button()
        Me.bDownloadFirmware = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.bLaunch = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gbInitPSE = New System.Windows.Forms.GroupBox()
        Me.rbAutoPinMode = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbPSEMaxPowerDS = New System.Windows.Forms.ComboBox()
        Me.cbPSEMaxPowerSS = New System.Windows.Forms.ComboBox()
        Me.bInitPSE = New System.Windows.Forms.Button()
        Me.rbInitSemiAuto = New System.Windows.Forms.RadioButton()
        Me.rbInitAuto = New System.Windows.Forms.RadioButton()
        Me.bInitSkip = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.bAdvancedOptions = New System.Windows.Forms.Button()
        Me.bQuickLaunch = New System.Windows.Forms.Button()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbI2C.SuspendLayout()
        Me.gbDownload.SuspendLayout()
        Me.gbInitPSE.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(326, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Connection Log"
        '
        'lVersion
        '
        Me.lVersion.AutoSize = True
        Me.lVersion.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lVersion.Location = New System.Drawing.Point(534, 62)
        Me.lVersion.Name = "lVersion"
        Me.lVersion.Size = New System.Drawing.Size(65, 14)
        Me.lVersion.TabIndex = 2
        Me.lVersion.Text = "Version ???"
        '
        'pbLinearLabel
        '
        Me.pbLinearLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbLinearLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbLinearLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbLinearLabel.Image = CType(resources.GetObject("pbLinearLabel.Image"), System.Drawing.Image)
        Me.pbLinearLabel.Location = New System.Drawing.Point(538, 12)
        Me.pbLinearLabel.Name = "pbLinearLabel"
        Me.pbLinearLabel.Size = New System.Drawing.Size(172, 48)
        Me.pbLinearLabel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLinearLabel.TabIndex = 16
        Me.pbLinearLabel.TabStop = False
        '
        'gbI2C
        '
        Me.gbI2C.Controls.Add(Me.bScanDevices)
        Me.gbI2C.Controls.Add(Me.lI2CAddr)
        Me.gbI2C.Controls.Add(Me.cbI2CAddress)
        Me.gbI2C.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbI2C.Location = New System.Drawing.Point(14, 27)
        Me.gbI2C.Name = "gbI2C"
        Me.gbI2C.Size = New System.Drawing.Size(307, 76)
        Me.gbI2C.TabIndex = 0
        Me.gbI2C.TabStop = False
        Me.gbI2C.Text = "I2C Controls"
        '
        'bScanDevices
        '
        Me.bScanDevices.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bScanDevices.Location = New System.Drawing.Point(6, 18)
        Me.bScanDevices.Name = "bScanDevices"
        Me.bScanDevices.Size = New System.Drawing.Size(288, 22)
        Me.bScanDevices.TabIndex = 0
        Me.bScanDevices.Text = "Scan for PSEs"
        Me.bScanDevices.UseVisualStyleBackColor = True
        '
        'lI2CAddr
        '
        Me.lI2CAddr.AutoSize = True
        Me.lI2CAddr.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lI2CAddr.Location = New System.Drawing.Point(14, 50)
        Me.lI2CAddr.Name = "lI2CAddr"
        Me.lI2CAddr.Size = New System.Drawing.Size(48, 14)
        Me.lI2CAddr.TabIndex = 2
        Me.lI2CAddr.Text = "I2C Addr"
        '
        'cbI2CAddress
        '
        Me.cbI2CAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbI2CAddress.DropDownWidth = 110
        Me.cbI2CAddress.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI2CAddress.FormattingEnabled = True
        Me.cbI2CAddress.Items.AddRange(New Object() {"20h - Empty", "21h - Empty", "22h - Empty", "23h - Empty", "24h - Empty", "25h - Empty", "26h - Empty", "27h - Empty", "28h - Empty", "29h - Empty", "2Ah - Empty", "2Bh - Empty", "2Ch - Empty", "2Dh - Empty", "2Eh - Empty", "2Fh - Empty"})
        Me.cbI2CAddress.Location = New System.Drawing.Point(75, 46)
        Me.cbI2CAddress.MaxDropDownItems = 32
        Me.cbI2CAddress.Name = "cbI2CAddress"
        Me.cbI2CAddress.Size = New System.Drawing.Size(220, 21)
        Me.cbI2CAddress.TabIndex = 1
        Me.cbI2CAddress.Tag = "32"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Step 1: Select PSE"
        '
        'gbDownload
        '
        Me.gbDownload.Controls.Add(Me.rbCurrentlyLoaded)
        Me.gbDownload.Controls.Add(Me.rbFileDownload)
        Me.gbDownload.Controls.Add(Me.rbAutoDownload)
        Me.gbDownload.Controls.Add(Me.Label4)
        Me.gbDownload.Controls.Add(Me.lFirmwareRev)
        Me.gbDownload.Controls.Add(Me.pbProgress)
        Me.gbDownload.Controls.Add(Me.bDownloadSkip)
        Me.gbDownload.Controls.Add(Me.bDownloadFirmware)
        Me.gbDownload.Enabled = False
        Me.gbDownload.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDownload.Location = New System.Drawing.Point(14, 165)
        Me.gbDownload.Name = "gbDownload"
        Me.gbDownload.Size = New System.Drawing.Size(307, 161)
        Me.gbDownload.TabIndex = 1
        Me.gbDownload.TabStop = False
        Me.gbDownload.Text = "Download Controls"
        '
        'rbCurrentlyLoaded
        '
        Me.rbCurrentlyLoaded.AutoSize = True
        Me.rbCurrentlyLoaded.Location = New System.Drawing.Point(8, 40)
        Me.rbCurrentlyLoaded.Name = "rbCurrentlyLoaded"
        Me.rbCurrentlyLoaded.Size = New System.Drawing.Size(133, 18)
        Me.rbCurrentlyLoaded.TabIndex = 24
        Me.rbCurrentlyLoaded.TabStop = True
        Me.rbCurrentlyLoaded.Text = "Currently Downloaded"
        Me.rbCurrentlyLoaded.UseVisualStyleBackColor = True
        '
        'rbFileDownload
        '
        Me.rbFileDownload.AutoSize = True
        Me.rbFileDownload.Location = New System.Drawing.Point(8, 79)
        Me.rbFileDownload.Name = "rbFileDownload"
        Me.rbFileDownload.Size = New System.Drawing.Size(157, 18)
        Me.rbFileDownload.TabIndex = 2
        Me.rbFileDownload.TabStop = True
        Me.rbFileDownload.Text = "Select Firmware from File..."
        Me.rbFileDownload.UseVisualStyleBackColor = True
        '
        'rbAutoDownload
        '
        Me.rbAutoDownload.AutoSize = True
        Me.rbAutoDownload.Checked = True
        Me.rbAutoDownload.Location = New System.Drawing.Point(8, 59)
        Me.rbAutoDownload.Name = "rbAutoDownload"
        Me.rbAutoDownload.Size = New System.Drawing.Size(177, 18)
        Me.rbAutoDownload.TabIndex = 1
        Me.rbAutoDownload.TabStop = True
        Me.rbAutoDownload.Text = "Auto-download Firmware [Rev]"
        Me.rbAutoDownload.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 14)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Currently Downloaded Firmware Revision"
        '
        'lFirmwareRev
        '
        Me.lFirmwareRev.Location = New System.Drawing.Point(235, 17)
        Me.lFirmwareRev.Name = "lFirmwareRev"
        Me.lFirmwareRev.ReadOnly = True
        Me.lFirmwareRev.Size = New System.Drawing.Size(66, 19)
        Me.lFirmwareRev.TabIndex = 5
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(5, 132)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(294, 22)
        Me.pbProgress.TabIndex = 21
        '
        'bDownloadSkip
        '
        Me.bDownloadSkip.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDownloadSkip.Location = New System.Drawing.Point(197, 105)
        Me.bDownloadSkip.Name = "bDownloadSkip"
        Me.bDownloadSkip.Size = New System.Drawing.Size(102, 22)
        Me.bDownloadSkip.TabIndex = 4
        Me.bDownloadSkip.Text = "Skip"
        Me.bDownloadSkip.UseVisualStyleBackColor = True
        '
        'bDownloadFirmware
        '
        Me.bDownloadFirmware.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDownloadFirmware.Location = New System.Drawing.Point(5, 105)
        Me.bDownloadFirmware.Name = "bDownloadFirmware"
        Me.bDownloadFirmware.Size = New System.Drawing.Size(186, 22)
        Me.bDownloadFirmware.TabIndex = 3
        Me.bDownloadFirmware.Text = "Download F/W"
        Me.bDownloadFirmware.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 150)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Step 2: Download Firmware"
        '
        'rtbLog
        '
        Me.rtbLog.BackColor = System.Drawing.Color.White
        Me.rtbLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbLog.Location = New System.Drawing.Point(325, 92)
        Me.rtbLog.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(388, 497)
        Me.rtbLog.TabIndex = 4
        Me.rtbLog.Text = ""
        '
        'bLaunch
        '
        Me.bLaunch.Enabled = False
        Me.bLaunch.Location = New System.Drawing.Point(12, 568)
        Me.bLaunch.Name = "bLaunch"
        Me.bLaunch.Size = New System.Drawing.Size(308, 22)
        Me.bLaunch.TabIndex = 3
        Me.bLaunch.Text = "Launch Application"
        Me.bLaunch.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 342)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Step 3: PSE Initialization"
        '
        'gbInitPSE
        '
        Me.gbInitPSE.Controls.Add(Me.rbAutoPinMode)
        Me.gbInitPSE.Controls.Add(Me.Label8)
        Me.gbInitPSE.Controls.Add(Me.Label7)
        Me.gbInitPSE.Controls.Add(Me.cbPSEMaxPowerDS)
        Me.gbInitPSE.Controls.Add(Me.cbPSEMaxPowerSS)
        Me.gbInitPSE.Controls.Add(Me.bInitPSE)
        Me.gbInitPSE.Controls.Add(Me.rbInitSemiAuto)
        Me.gbInitPSE.Controls.Add(Me.rbInitAuto)
        Me.gbInitPSE.Controls.Add(Me.bInitSkip)
        Me.gbInitPSE.Enabled = False
        Me.gbInitPSE.Location = New System.Drawing.Point(13, 362)
        Me.gbInitPSE.Name = "gbInitPSE"
        Me.gbInitPSE.Size = New System.Drawing.Size(307, 187)
        Me.gbInitPSE.TabIndex = 2
        Me.gbInitPSE.TabStop = False
        Me.gbInitPSE.Text = "Initialize PSE"
        '
        'rbAutoPinMode
        '
        Me.rbAutoPinMode.AutoSize = True
        Me.rbAutoPinMode.Checked = True
        Me.rbAutoPinMode.Location = New System.Drawing.Point(6, 20)
        Me.rbAutoPinMode.Name = "rbAutoPinMode"
        Me.rbAutoPinMode.Size = New System.Drawing.Size(103, 17)
        Me.rbAutoPinMode.TabIndex = 7
        Me.rbAutoPinMode.TabStop = True
        Me.rbAutoPinMode.Text = "AUTO Pin Mode"
        Me.rbAutoPinMode.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(156, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "PSE Max Power - Dual Sig PDs"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "PSE Max Power - Single Sig PDs"
        '
        'cbPSEMaxPowerDS
        '
        Me.cbPSEMaxPowerDS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPSEMaxPowerDS.FormattingEnabled = True
        Me.cbPSEMaxPowerDS.Items.AddRange(New Object() {"(2x) Class 3", "(2x) Class 4", "(2x) Class 5"})
        Me.cbPSEMaxPowerDS.Location = New System.Drawing.Point(187, 114)
        Me.cbPSEMaxPowerDS.Name = "cbPSEMaxPowerDS"
        Me.cbPSEMaxPowerDS.Size = New System.Drawing.Size(114, 21)
        Me.cbPSEMaxPowerDS.TabIndex = 1
        '
        'cbPSEMaxPowerSS
        '
        Me.cbPSEMaxPowerSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPSEMaxPowerSS.FormattingEnabled = True
        Me.cbPSEMaxPowerSS.Items.AddRange(New Object() {"Class 3", "Class 4", "Class 5", "Class 6", "Class 7", "Class 8"})
        Me.cbPSEMaxPowerSS.Location = New System.Drawing.Point(187, 91)
        Me.cbPSEMaxPowerSS.Name = "cbPSEMaxPowerSS"
        Me.cbPSEMaxPowerSS.Size = New System.Drawing.Size(114, 21)
        Me.cbPSEMaxPowerSS.TabIndex = 0
        '
        'bInitPSE
        '
        Me.bInitPSE.Location = New System.Drawing.Point(6, 143)
        Me.bInitPSE.Name = "bInitPSE"
        Me.bInitPSE.Size = New System.Drawing.Size(186, 22)
        Me.bInitPSE.TabIndex = 5
        Me.bInitPSE.Text = "Initialize PSE"
        Me.bInitPSE.UseVisualStyleBackColor = True
        '
        'rbInitSemiAuto
        '
        Me.rbInitSemiAuto.AutoSize = True
        Me.rbInitSemiAuto.Location = New System.Drawing.Point(6, 65)
        Me.rbInitSemiAuto.Name = "rbInitSemiAuto"
        Me.rbInitSemiAuto.Size = New System.Drawing.Size(151, 17)
        Me.rbInitSemiAuto.TabIndex = 4
        Me.rbInitSemiAuto.Text = "Soft-init in Semi-auto Mode"
        Me.rbInitSemiAuto.UseVisualStyleBackColor = True
        '
        'rbInitAuto
        '
        Me.rbInitAuto.AutoSize = True
        Me.rbInitAuto.Location = New System.Drawing.Point(6, 42)
        Me.rbInitAuto.Name = "rbInitAuto"
        Me.rbInitAuto.Size = New System.Drawing.Size(126, 17)
        Me.rbInitAuto.TabIndex = 3
        Me.rbInitAuto.Text = "Soft-init in Auto Mode"
        Me.rbInitAuto.UseVisualStyleBackColor = True
        '
        'bInitSkip
        '
        Me.bInitSkip.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bInitSkip.Location = New System.Drawing.Point(198, 143)
        Me.bInitSkip.Name = "bInitSkip"
        Me.bInitSkip.Size = New System.Drawing.Size(102, 22)
        Me.bInitSkip.TabIndex = 6
        Me.bInitSkip.Text = "Skip Init"
        Me.bInitSkip.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 552)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(187, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Step 4: Launch Control Window"
        '
        'bAdvancedOptions
        '
        Me.bAdvancedOptions.Enabled = False
        Me.bAdvancedOptions.Location = New System.Drawing.Point(13, 109)
        Me.bAdvancedOptions.Name = "bAdvancedOptions"
        Me.bAdvancedOptions.Size = New System.Drawing.Size(156, 22)
        Me.bAdvancedOptions.TabIndex = 18
        Me.bAdvancedOptions.Text = "Advanced Options"
        Me.bAdvancedOptions.UseVisualStyleBackColor = True
        '
        'bQuickLaunch
        '
        Me.bQuickLaunch.Enabled = False
        Me.bQuickLaunch.Location = New System.Drawing.Point(175, 109)
        Me.bQuickLaunch.Name = "bQuickLaunch"
        Me.bQuickLaunch.Size = New System.Drawing.Size(146, 22)
        Me.bQuickLaunch.TabIndex = 19
        Me.bQuickLaunch.Text = "Quick Launch"
        Me.bQuickLaunch.UseVisualStyleBackColor = True
        '
        'ConnectToPSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(723, 601)
        Me.Controls.Add(Me.bQuickLaunch)
        Me.Controls.Add(Me.bAdvancedOptions)
        Me.Controls.Add(Me.bLaunch)
        Me.Controls.Add(Me.gbInitPSE)
        Me.Controls.Add(Me.gbDownload)
        Me.Controls.Add(Me.gbI2C)
        Me.Controls.Add(Me.lVersion)
        Me.Controls.Add(Me.pbLinearLabel)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConnectToPSE"
        Me.Text = "Connect To PSE"
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbI2C.ResumeLayout(False)
        Me.gbI2C.PerformLayout()
        Me.gbDownload.ResumeLayout(False)
        Me.gbDownload.PerformLayout()
        Me.gbInitPSE.ResumeLayout(False)
        Me.gbInitPSE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lVersion As System.Windows.Forms.Label
    Public WithEvents pbLinearLabel As System.Windows.Forms.PictureBox
    Friend WithEvents gbI2C As System.Windows.Forms.GroupBox
    Friend WithEvents bScanDevices As System.Windows.Forms.Button
    Friend WithEvents lI2CAddr As System.Windows.Forms.Label
    Friend WithEvents cbI2CAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbDownload As System.Windows.Forms.GroupBox
    Friend WithEvents bDownloadFirmware As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents rbAutoDownload As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lFirmwareRev As System.Windows.Forms.TextBox
    Friend WithEvents rbFileDownload As System.Windows.Forms.RadioButton
    Friend WithEvents bLaunch As System.Windows.Forms.Button
    Friend WithEvents bDownloadSkip As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gbInitPSE As System.Windows.Forms.GroupBox
    Friend WithEvents bInitPSE As System.Windows.Forms.Button
    Friend WithEvents rbInitSemiAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rbInitAuto As System.Windows.Forms.RadioButton
    Friend WithEvents bInitSkip As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbPSEMaxPowerDS As System.Windows.Forms.ComboBox
    Friend WithEvents cbPSEMaxPowerSS As System.Windows.Forms.ComboBox
    Friend WithEvents bAdvancedOptions As System.Windows.Forms.Button
    Friend WithEvents bQuickLaunch As System.Windows.Forms.Button
    Friend WithEvents rbCurrentlyLoaded As System.Windows.Forms.RadioButton
    Friend WithEvents rbAutoPinMode As System.Windows.Forms.RadioButton
End Class
