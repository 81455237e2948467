<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class allMode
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allMode))
        Me.PollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbI2C = New System.Windows.Forms.GroupBox()
        Me.tbI2CAddress = New System.Windows.Forms.TextBox()
        Me.bI2cMacro = New System.Windows.Forms.Button()
        Me.bReconnect = New System.Windows.Forms.Button()
        Me.lI2CAddr = New System.Windows.Forms.Label()
        Me.pbLinearLabel = New System.Windows.Forms.PictureBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lVersion = New System.Windows.Forms.Label()
        Me.bPollAllRegisters = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.bClearLog = New System.Windows.Forms.Button()
        Me.bSaveLog = New System.Windows.Forms.Button()
        Me.bCopyToClipboard = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lFirmwareRev = New System.Windows.Forms.Label()
        Me.lSystemVoltage = New System.Windows.Forms.Label()
        Me.l4pValidPinMode = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lAUTOPinMode = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.bPortMode1 = New System.Windows.Forms.Button()
        Me.bPortActions2 = New System.Windows.Forms.Button()
        Me.bPortActions3 = New System.Windows.Forms.Button()
        Me.bPortActions4 = New System.Windows.Forms.Button()
        Me.bPortActions1 = New System.Windows.Forms.Button()
        Me.bPortMode2 = New System.Windows.Forms.Button()
        Me.bPortMode3 = New System.Windows.Forms.Button()
        Me.bPortMode4 = New System.Windows.Forms.Button()
        Me.PortStatus4 = New valroro.portStatus()
        Me.PortStatus3 = New valroro.portStatus()
        Me.PortStatus2 = New valroro.portStatus()
        Me.PortStatus1 = New valroro.portStatus()
        Me.gbI2C.SuspendLayout()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'PollTimer
        '
        Me.PollTimer.Enabled = True
        Me.PollTimer.Interval = 500
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'gbI2C
        '
        Me.gbI2C.Controls.Add(Me.tbI2CAddress)
        Me.gbI2C.Controls.Add(Me.bI2cMacro)
        Me.gbI2C.Controls.Add(Me.bReconnect)
        Me.gbI2C.Controls.Add(Me.lI2CAddr)
        Me.gbI2C.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbI2C.Location = New System.Drawing.Point(179, 11)
        Me.gbI2C.Name = "gbI2C"
        Me.gbI2C.Size = New System.Drawing.Size(406, 77)
        Me.gbI2C.TabIndex = 5
        Me.gbI2C.TabStop = False
        Me.gbI2C.Text = "I2C Controls"
        '
        'tbI2CAddress
        '
        Me.tbI2CAddress.Location = New System.Drawing.Point(70, 43)
        Me.tbI2CAddress.Name = "tbI2CAddress"
        Me.tbI2CAddress.ReadOnly = True
        Me.tbI2CAddress.Size = New System.Drawing.Size(329, 19)
        Me.tbI2CAddress.TabIndex = 7
        Me.tbI2CAddress.Text = "Not connected"
        '
        'bI2cMacro
        '
        Me.bI2cMacro.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bI2cMacro.Location = New System.Drawing.Point(19, 14)
        Me.bI2cMacro.Name = "bI2cMacro"
        Me.bI2cMacro.Size = New System.Drawing.Size(106, 22)
        Me.bI2cMacro.TabIndex = 6
        Me.bI2cMacro.Text = "Macro..."
        Me.bI2cMacro.UseVisualStyleBackColor = True
        '
        'bReconnect
        '
        Me.bReconnect.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bReconnect.Location = New System.Drawing.Point(131, 14)
        Me.bReconnect.Name = "bReconnect"
        Me.bReconnect.Size = New System.Drawing.Size(268, 22)
        Me.bReconnect.TabIndex = 2
        Me.bReconnect.Text = "Re-connect"
        Me.bReconnect.UseVisualStyleBackColor = True
        '
        'lI2CAddr
        '
        Me.lI2CAddr.AutoSize = True
        Me.lI2CAddr.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lI2CAddr.Location = New System.Drawing.Point(16, 46)
        Me.lI2CAddr.Name = "lI2CAddr"
        Me.lI2CAddr.Size = New System.Drawing.Size(48, 14)
        Me.lI2CAddr.TabIndex = 2
        Me.lI2CAddr.Text = "I2C Addr"
        '
        'pbLinearLabel
        '
        Me.pbLinearLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbLinearLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbLinearLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbLinearLabel.Image = CType(resources.GetObject("pbLinearLabel.Image"), System.Drawing.Image)
        Me.pbLinearLabel.Location = New System.Drawing.Point(13, 20)
        Me.pbLinearLabel.Name = "pbLinearLabel"
        Me.pbLinearLabel.Size = New System.Drawing.Size(161, 48)
        Me.pbLinearLabel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLinearLabel.TabIndex = 9
        Me.pbLinearLabel.TabStop = False
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        '
        'lVersion
        '
        Me.lVersion.AutoSize = True
        Me.lVersion.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lVersion.Location = New System.Drawing.Point(106, 75)
        Me.lVersion.Name = "lVersion"
        Me.lVersion.Size = New System.Drawing.Size(65, 14)
        Me.lVersion.TabIndex = 10
        Me.lVersion.Text = "Version ???"
        '
        'bPollAllRegisters
        '
        Me.bPollAllRegisters.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPollAllRegisters.Location = New System.Drawing.Point(578, 18)
        Me.bPollAllRegisters.Name = "bPollAllRegisters"
        Me.bPollAllRegisters.Size = New System.Drawing.Size(108, 22)
        Me.bPollAllRegisters.TabIndex = 0
        Me.bPollAllRegisters.Text = "Poll All Registers"
        Me.bPollAllRegisters.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rtbLog)
        Me.GroupBox4.Controls.Add(Me.bClearLog)
        Me.GroupBox4.Controls.Add(Me.bSaveLog)
        Me.GroupBox4.Controls.Add(Me.bCopyToClipboard)
        Me.GroupBox4.Controls.Add(Me.bPollAllRegisters)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(591, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(704, 150)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Event Logger"
        '
        'rtbLog
        '
        Me.rtbLog.BackColor = System.Drawing.Color.White
        Me.rtbLog.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbLog.Location = New System.Drawing.Point(6, 18)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.ReadOnly = True
        Me.rtbLog.Size = New System.Drawing.Size(565, 123)
        Me.rtbLog.TabIndex = 13
        Me.rtbLog.TabStop = False
        Me.rtbLog.Text = ""
        '
        'bClearLog
        '
        Me.bClearLog.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearLog.Location = New System.Drawing.Point(577, 119)
        Me.bClearLog.Name = "bClearLog"
        Me.bClearLog.Size = New System.Drawing.Size(108, 22)
        Me.bClearLog.TabIndex = 3
        Me.bClearLog.Text = "Clear Log"
        Me.bClearLog.UseVisualStyleBackColor = True
        '
        'bSaveLog
        '
        Me.bSaveLog.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSaveLog.Location = New System.Drawing.Point(577, 86)
        Me.bSaveLog.Name = "bSaveLog"
        Me.bSaveLog.Size = New System.Drawing.Size(108, 22)
        Me.bSaveLog.TabIndex = 2
        Me.bSaveLog.Text = "Save to File..."
        Me.bSaveLog.UseVisualStyleBackColor = True
        '
        'bCopyToClipboard
        '
        Me.bCopyToClipboard.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCopyToClipboard.Location = New System.Drawing.Point(577, 52)
        Me.bCopyToClipboard.Name = "bCopyToClipboard"
        Me.bCopyToClipboard.Size = New System.Drawing.Size(108, 22)
        Me.bCopyToClipboard.TabIndex = 1
        Me.bCopyToClipboard.Text = "Copy to Clipboard"
        Me.bCopyToClipboard.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lFirmwareRev)
        Me.GroupBox5.Controls.Add(Me.lSystemVoltage)
        Me.GroupBox5.Controls.Add(Me.l4pValidPinMode)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.lAUTOPinMode)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(10, 94)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(316, 68)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "PSE State"
        '
        'lFirmwareRev
        '
        Me.lFirmwareRev.BackColor = System.Drawing.Color.White
        Me.lFirmwareRev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lFirmwareRev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lFirmwareRev.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFirmwareRev.ForeColor = System.Drawing.Color.Black
        Me.lFirmwareRev.Location = New System.Drawing.Point(237, 42)
        Me.lFirmwareRev.Name = "lFirmwareRev"
        Me.lFirmwareRev.Size = New System.Drawing.Size(64, 16)
        Me.lFirmwareRev.TabIndex = 6
        Me.lFirmwareRev.Tag = "Pretty"
        Me.lFirmwareRev.Text = "N/A"
        Me.lFirmwareRev.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lSystemVoltage
        '
        Me.lSystemVoltage.BackColor = System.Drawing.Color.White
        Me.lSystemVoltage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSystemVoltage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lSystemVoltage.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSystemVoltage.ForeColor = System.Drawing.Color.Black
        Me.lSystemVoltage.Location = New System.Drawing.Point(237, 14)
        Me.lSystemVoltage.Name = "lSystemVoltage"
        Me.lSystemVoltage.Size = New System.Drawing.Size(64, 16)
        Me.lSystemVoltage.TabIndex = 6
        Me.lSystemVoltage.Tag = "Pretty"
        Me.lSystemVoltage.Text = "N/A"
        Me.lSystemVoltage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l4pValidPinMode
        '
        Me.l4pValidPinMode.BackColor = System.Drawing.Color.White
        Me.l4pValidPinMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l4pValidPinMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.l4pValidPinMode.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l4pValidPinMode.ForeColor = System.Drawing.Color.Black
        Me.l4pValidPinMode.Location = New System.Drawing.Point(91, 42)
        Me.l4pValidPinMode.Name = "l4pValidPinMode"
        Me.l4pValidPinMode.Size = New System.Drawing.Size(64, 16)
        Me.l4pValidPinMode.TabIndex = 6
        Me.l4pValidPinMode.Tag = "Pretty"
        Me.l4pValidPinMode.Text = "N/A"
        Me.l4pValidPinMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label68.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(162, 42)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(76, 16)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "F/W Revision"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label49.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(162, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(76, 16)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "PSE Voltage"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lAUTOPinMode
        '
        Me.lAUTOPinMode.BackColor = System.Drawing.Color.White
        Me.lAUTOPinMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAUTOPinMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lAUTOPinMode.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAUTOPinMode.ForeColor = System.Drawing.Color.Black
        Me.lAUTOPinMode.Location = New System.Drawing.Point(91, 15)
        Me.lAUTOPinMode.Name = "lAUTOPinMode"
        Me.lAUTOPinMode.Size = New System.Drawing.Size(64, 16)
        Me.lAUTOPinMode.TabIndex = 6
        Me.lAUTOPinMode.Tag = "Pretty"
        Me.lAUTOPinMode.Text = "N/A"
        Me.lAUTOPinMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(16, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "4PVALID Pin"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "AUTO Pin"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bPortMode1
        '
        Me.bPortMode1.Location = New System.Drawing.Point(10, 555)
        Me.bPortMode1.Name = "bPortMode1"
        Me.bPortMode1.Size = New System.Drawing.Size(155, 23)
        Me.bPortMode1.TabIndex = 0
        Me.bPortMode1.Tag = ""
        Me.bPortMode1.Text = "Port 1 Mode..."
        Me.bPortMode1.UseVisualStyleBackColor = True
        '
        'bPortActions2
        '
        Me.bPortActions2.Location = New System.Drawing.Point(496, 555)
        Me.bPortActions2.Name = "bPortActions2"
        Me.bPortActions2.Size = New System.Drawing.Size(154, 23)
        Me.bPortActions2.TabIndex = 1
        Me.bPortActions2.Tag = ""
        Me.bPortActions2.Text = "Port 2 Actions..."
        Me.bPortActions2.UseVisualStyleBackColor = True
        '
        'bPortActions3
        '
        Me.bPortActions3.Location = New System.Drawing.Point(818, 555)
        Me.bPortActions3.Name = "bPortActions3"
        Me.bPortActions3.Size = New System.Drawing.Size(154, 23)
        Me.bPortActions3.TabIndex = 2
        Me.bPortActions3.Tag = ""
        Me.bPortActions3.Text = "Port 3 Actions..."
        Me.bPortActions3.UseVisualStyleBackColor = True
        '
        'bPortActions4
        '
        Me.bPortActions4.Location = New System.Drawing.Point(1140, 555)
        Me.bPortActions4.Name = "bPortActions4"
        Me.bPortActions4.Size = New System.Drawing.Size(155, 23)
        Me.bPortActions4.TabIndex = 3
        Me.bPortActions4.Tag = ""
        Me.bPortActions4.Text = "Port 4 Actions..."
        Me.bPortActions4.UseVisualStyleBackColor = True
        '
        'bPortActions1
        '
        Me.bPortActions1.Location = New System.Drawing.Point(171, 555)
        Me.bPortActions1.Name = "bPortActions1"
        Me.bPortActions1.Size = New System.Drawing.Size(155, 23)
        Me.bPortActions1.TabIndex = 17
        Me.bPortActions1.Tag = ""
        Me.bPortActions1.Text = "Port 1 Actions..."
        Me.bPortActions1.UseVisualStyleBackColor = True
        '
        'bPortMode2
        '
        Me.bPortMode2.Location = New System.Drawing.Point(334, 555)
        Me.bPortMode2.Name = "bPortMode2"
        Me.bPortMode2.Size = New System.Drawing.Size(155, 23)
        Me.bPortMode2.TabIndex = 18
        Me.bPortMode2.Tag = ""
        Me.bPortMode2.Text = "Port 2 Mode..."
        Me.bPortMode2.UseVisualStyleBackColor = True
        '
        'bPortMode3
        '
        Me.bPortMode3.Location = New System.Drawing.Point(656, 555)
        Me.bPortMode3.Name = "bPortMode3"
        Me.bPortMode3.Size = New System.Drawing.Size(155, 23)
        Me.bPortMode3.TabIndex = 19
        Me.bPortMode3.Tag = ""
        Me.bPortMode3.Text = "Port 3 Mode..."
        Me.bPortMode3.UseVisualStyleBackColor = True
        '
        'bPortMode4
        '
        Me.bPortMode4.Location = New System.Drawing.Point(978, 555)
        Me.bPortMode4.Name = "bPortMode4"
        Me.bPortMode4.Size = New System.Drawing.Size(155, 23)
        Me.bPortMode4.TabIndex = 20
        Me.bPortMode4.Tag = ""
        Me.bPortMode4.Text = "Port 4 Mode..."
        Me.bPortMode4.UseVisualStyleBackColor = True
        '
        'PortStatus4
        '
        Me.PortStatus4.Location = New System.Drawing.Point(979, 166)
        Me.PortStatus4.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.PortStatus4.Name = "PortStatus4"
        Me.PortStatus4.Size = New System.Drawing.Size(316, 382)
        Me.PortStatus4.TabIndex = 16
        '
        'PortStatus3
        '
        Me.PortStatus3.Location = New System.Drawing.Point(656, 166)
        Me.PortStatus3.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.PortStatus3.Name = "PortStatus3"
        Me.PortStatus3.Size = New System.Drawing.Size(316, 382)
        Me.PortStatus3.TabIndex = 16
        '
        'PortStatus2
        '
        Me.PortStatus2.Location = New System.Drawing.Point(334, 166)
        Me.PortStatus2.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.PortStatus2.Name = "PortStatus2"
        Me.PortStatus2.Size = New System.Drawing.Size(316, 382)
        Me.PortStatus2.TabIndex = 16
        '
        'PortStatus1
        '
        Me.PortStatus1.Location = New System.Drawing.Point(10, 164)
        Me.PortStatus1.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.PortStatus1.Name = "PortStatus1"
        Me.PortStatus1.Size = New System.Drawing.Size(316, 382)
        Me.PortStatus1.TabIndex = 16
        '
        'allMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1305, 568)
        Me.Controls.Add(Me.bPortMode4)
        Me.Controls.Add(Me.bPortMode3)
        Me.Controls.Add(Me.bPortMode2)
        Me.Controls.Add(Me.PortStatus4)
        Me.Controls.Add(Me.PortStatus3)
        Me.Controls.Add(Me.PortStatus2)
        Me.Controls.Add(Me.PortStatus1)
        Me.Controls.Add(Me.bPortActions4)
        Me.Controls.Add(Me.bPortActions3)
        Me.Controls.Add(Me.bPortActions2)
        Me.Controls.Add(Me.bPortActions1)
        Me.Controls.Add(Me.bPortMode1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lVersion)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.pbLinearLabel)
        Me.Controls.Add(Me.gbI2C)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "allMode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OBDEREN PSE Status"
        Me.gbI2C.ResumeLayout(False)
        Me.gbI2C.PerformLayout()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PollTimer As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents gbI2C As GroupBox
    Friend WithEvents bReconnect As Button
    Public WithEvents pbLinearLabel As PictureBox
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents lVersion As Label
    Friend WithEvents bPollAllRegisters As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents bClearLog As Button
    Friend WithEvents bSaveLog As Button
    Friend WithEvents bCopyToClipboard As Button
    Friend WithEvents rtbLog As RichTextBox
    Friend WithEvents lI2CAddr As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents l4pValidPinMode As Label
    Friend WithEvents lAUTOPinMode As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents bI2cMacro As Button
    Friend WithEvents lSystemVoltage As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents lFirmwareRev As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents tbI2CAddress As TextBox
    Friend WithEvents bPortMode1 As Button
    Friend WithEvents bPortActions2 As Button
    Friend WithEvents bPortActions3 As Button
    Friend WithEvents bPortActions4 As Button
    Friend WithEvents PortStatus1 As portStatus
    Friend WithEvents PortStatus2 As portStatus
    Friend WithEvents PortStatus3 As portStatus
    Friend WithEvents PortStatus4 As portStatus
    Friend WithEvents bPortActions1 As Button
    Friend WithEvents bPortMode2 As Button
    Friend WithEvents bPortMode3 As Button
    Friend WithEvents bPortMode4 As Button
End Class
