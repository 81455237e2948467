<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class portMode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(portMode))
        Me.gb_PortControls = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_MaxPwrDS = New System.Windows.Forms.ComboBox()
        Me.cb_Opmd = New System.Windows.Forms.ComboBox()
        Me.cb_Legacy = New System.Windows.Forms.ComboBox()
        Me.cb_4pvalid = New System.Windows.Forms.ComboBox()
        Me.cb_MaxPwrSS = New System.Windows.Forms.ComboBox()
        Me.b_Apply = New System.Windows.Forms.Button()
        Me.pbLinearLabel = New System.Windows.Forms.PictureBox()
        Me.gb_CmdLog = New System.Windows.Forms.GroupBox()
        Me.chk_LogModeVerbose = New System.Windows.Forms.CheckBox()
        Me.rtbCmdLog = New System.Windows.Forms.RichTextBox()
        Me.b_Close = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_atMode = New System.Windows.Forms.ComboBox()
        Me.gb_PortControls.SuspendLayout()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_CmdLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_PortControls
        '
        Me.gb_PortControls.Controls.Add(Me.Label2)
        Me.gb_PortControls.Controls.Add(Me.Label9)
        Me.gb_PortControls.Controls.Add(Me.Label7)
        Me.gb_PortControls.Controls.Add(Me.Label6)
        Me.gb_PortControls.Controls.Add(Me.Label4)
        Me.gb_PortControls.Controls.Add(Me.Label1)
        Me.gb_PortControls.Controls.Add(Me.cb_MaxPwrDS)
        Me.gb_PortControls.Controls.Add(Me.cb_Opmd)
        Me.gb_PortControls.Controls.Add(Me.cb_atMode)
        Me.gb_PortControls.Controls.Add(Me.cb_Legacy)
        Me.gb_PortControls.Controls.Add(Me.cb_4pvalid)
        Me.gb_PortControls.Controls.Add(Me.cb_MaxPwrSS)
        Me.gb_PortControls.Location = New System.Drawing.Point(12, 66)
        Me.gb_PortControls.Name = "gb_PortControls"
        Me.gb_PortControls.Size = New System.Drawing.Size(206, 185)
        Me.gb_PortControls.TabIndex = 6
        Me.gb_PortControls.TabStop = False
        Me.gb_PortControls.Text = "Port Controls"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Max Pwr, DS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Max Pwr, SS"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "4PVALID Mode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Legacy Mode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Op Mode"
        '
        'cb_MaxPwrDS
        '
        Me.cb_MaxPwrDS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_MaxPwrDS.FormattingEnabled = True
        Me.cb_MaxPwrDS.Location = New System.Drawing.Point(126, 125)
        Me.cb_MaxPwrDS.Name = "cb_MaxPwrDS"
        Me.cb_MaxPwrDS.Size = New System.Drawing.Size(71, 21)
        Me.cb_MaxPwrDS.TabIndex = 1
        '
        'cb_Opmd
        '
        Me.cb_Opmd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Opmd.FormattingEnabled = True
        Me.cb_Opmd.Location = New System.Drawing.Point(99, 17)
        Me.cb_Opmd.Name = "cb_Opmd"
        Me.cb_Opmd.Size = New System.Drawing.Size(98, 21)
        Me.cb_Opmd.TabIndex = 1
        '
        'cb_Legacy
        '
        Me.cb_Legacy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Legacy.FormattingEnabled = True
        Me.cb_Legacy.Location = New System.Drawing.Point(126, 44)
        Me.cb_Legacy.Name = "cb_Legacy"
        Me.cb_Legacy.Size = New System.Drawing.Size(71, 21)
        Me.cb_Legacy.TabIndex = 1
        '
        'cb_4pvalid
        '
        Me.cb_4pvalid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_4pvalid.FormattingEnabled = True
        Me.cb_4pvalid.Location = New System.Drawing.Point(126, 71)
        Me.cb_4pvalid.Name = "cb_4pvalid"
        Me.cb_4pvalid.Size = New System.Drawing.Size(71, 21)
        Me.cb_4pvalid.TabIndex = 1
        '
        'cb_MaxPwrSS
        '
        Me.cb_MaxPwrSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_MaxPwrSS.FormattingEnabled = True
        Me.cb_MaxPwrSS.Location = New System.Drawing.Point(126, 98)
        Me.cb_MaxPwrSS.Name = "cb_MaxPwrSS"
        Me.cb_MaxPwrSS.Size = New System.Drawing.Size(71, 21)
        Me.cb_MaxPwrSS.TabIndex = 1
        '
        'b_Apply
        '
        Me.b_Apply.Location = New System.Drawing.Point(626, 19)
        Me.b_Apply.Name = "b_Apply"
        Me.b_Apply.Size = New System.Drawing.Size(80, 23)
        Me.b_Apply.TabIndex = 1
        Me.b_Apply.Text = "Apply"
        Me.b_Apply.UseVisualStyleBackColor = True
        '
        'pbLinearLabel
        '
        Me.pbLinearLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbLinearLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbLinearLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbLinearLabel.Image = CType(resources.GetObject("pbLinearLabel.Image"), System.Drawing.Image)
        Me.pbLinearLabel.Location = New System.Drawing.Point(12, 12)
        Me.pbLinearLabel.Name = "pbLinearLabel"
        Me.pbLinearLabel.Size = New System.Drawing.Size(161, 48)
        Me.pbLinearLabel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLinearLabel.TabIndex = 738
        Me.pbLinearLabel.TabStop = False
        '
        'gb_CmdLog
        '
        Me.gb_CmdLog.Controls.Add(Me.chk_LogModeVerbose)
        Me.gb_CmdLog.Controls.Add(Me.rtbCmdLog)
        Me.gb_CmdLog.Location = New System.Drawing.Point(224, 12)
        Me.gb_CmdLog.Name = "gb_CmdLog"
        Me.gb_CmdLog.Size = New System.Drawing.Size(396, 403)
        Me.gb_CmdLog.TabIndex = 751
        Me.gb_CmdLog.TabStop = False
        Me.gb_CmdLog.Text = "Command Log"
        '
        'chk_LogModeVerbose
        '
        Me.chk_LogModeVerbose.AutoSize = True
        Me.chk_LogModeVerbose.Location = New System.Drawing.Point(325, 380)
        Me.chk_LogModeVerbose.Name = "chk_LogModeVerbose"
        Me.chk_LogModeVerbose.Size = New System.Drawing.Size(65, 17)
        Me.chk_LogModeVerbose.TabIndex = 751
        Me.chk_LogModeVerbose.Text = "Verbose"
        Me.chk_LogModeVerbose.UseVisualStyleBackColor = True
        '
        'rtbCmdLog
        '
        Me.rtbCmdLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtbCmdLog.BackColor = System.Drawing.Color.White
        Me.rtbCmdLog.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbCmdLog.Location = New System.Drawing.Point(6, 19)
        Me.rtbCmdLog.Name = "rtbCmdLog"
        Me.rtbCmdLog.ReadOnly = True
        Me.rtbCmdLog.Size = New System.Drawing.Size(384, 355)
        Me.rtbCmdLog.TabIndex = 741
        Me.rtbCmdLog.Text = ""
        '
        'b_Close
        '
        Me.b_Close.Location = New System.Drawing.Point(626, 48)
        Me.b_Close.Name = "b_Close"
        Me.b_Close.Size = New System.Drawing.Size(80, 23)
        Me.b_Close.TabIndex = 752
        Me.b_Close.Text = "Close"
        Me.b_Close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "AT Mode"
        '
        'cb_atMode
        '
        Me.cb_atMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_atMode.FormattingEnabled = True
        Me.cb_atMode.Location = New System.Drawing.Point(126, 152)
        Me.cb_atMode.Name = "cb_atMode"
        Me.cb_atMode.Size = New System.Drawing.Size(71, 21)
        Me.cb_atMode.TabIndex = 1
        '
        'portMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 423)
        Me.Controls.Add(Me.b_Close)
        Me.Controls.Add(Me.gb_CmdLog)
        Me.Controls.Add(Me.pbLinearLabel)
        Me.Controls.Add(Me.gb_PortControls)
        Me.Controls.Add(Me.b_Apply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "portMode"
        Me.Text = "Port Mode Configuration - Chip #?, Port #?"
        Me.gb_PortControls.ResumeLayout(False)
        Me.gb_PortControls.PerformLayout()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_CmdLog.ResumeLayout(False)
        Me.gb_CmdLog.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gb_PortControls As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents b_Apply As Button
    Friend WithEvents cb_MaxPwrDS As ComboBox
    Friend WithEvents cb_Opmd As ComboBox
    Friend WithEvents cb_Legacy As ComboBox
    Friend WithEvents cb_4pvalid As ComboBox
    Friend WithEvents cb_MaxPwrSS As ComboBox
    Public WithEvents pbLinearLabel As PictureBox
    Friend WithEvents gb_CmdLog As GroupBox
    Friend WithEvents chk_LogModeVerbose As CheckBox
    Friend WithEvents rtbCmdLog As RichTextBox
    Friend WithEvents b_Close As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cb_atMode As ComboBox
End Class
