<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PortControls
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PortControls))
        Me.gb_PortControls = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.b_SuggestThresh = New System.Windows.Forms.Button()
        Me.ud_Tlim = New System.Windows.Forms.NumericUpDown()
        Me.ud_Pcut = New System.Windows.Forms.NumericUpDown()
        Me.b_Apply = New System.Windows.Forms.Button()
        Me.cb_Dis = New System.Windows.Forms.ComboBox()
        Me.cb_Lim = New System.Windows.Forms.ComboBox()
        Me.cb_Cut = New System.Windows.Forms.ComboBox()
        Me.cb_MaxPwrDS = New System.Windows.Forms.ComboBox()
        Me.cb_Opmd = New System.Windows.Forms.ComboBox()
        Me.cb_Legacy = New System.Windows.Forms.ComboBox()
        Me.cb_4pvalid = New System.Windows.Forms.ComboBox()
        Me.cb_MaxPwrSS = New System.Windows.Forms.ComboBox()
        Me.pbLinearLabel = New System.Windows.Forms.PictureBox()
        Me.b_Close = New System.Windows.Forms.Button()
        Me.rtbCmdLog = New System.Windows.Forms.RichTextBox()
        Me.gb_CmdLog = New System.Windows.Forms.GroupBox()
        Me.chk_LogModeVerbose = New System.Windows.Forms.CheckBox()
        Me.PwrStatTimer = New System.Windows.Forms.Timer(Me.components)
        Me.b_OnA = New System.Windows.Forms.Button()
        Me.b_OnB = New System.Windows.Forms.Button()
        Me.b_OnBoth = New System.Windows.Forms.Button()
        Me.b_PowerOffBoth = New System.Windows.Forms.Button()
        Me.chk_AcsReqP = New System.Windows.Forms.CheckBox()
        Me.b_AcsReqL = New System.Windows.Forms.Button()
        Me.gb_AcsControls = New System.Windows.Forms.GroupBox()
        Me.pbPortLEDOff1B = New System.Windows.Forms.PictureBox()
        Me.pbPortLEDOff1A = New System.Windows.Forms.PictureBox()
        Me.pbPortLEDOn1A = New System.Windows.Forms.PictureBox()
        Me.pbPortLEDOn1B = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lClassResult = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lPseAllocPwr = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lDetectResult = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lClassResultA = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lDetectResultA = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lDetectResultB = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lPseAllocPwrA = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lPseAllocPwrB = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lClassResultB = New System.Windows.Forms.Label()
        Me.lbPortNb = New System.Windows.Forms.Label()
        Me.lbPortNa = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.lAcsPower = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.gb_PortStatus = New System.Windows.Forms.GroupBox()
        Me.gb_PortControls.SuspendLayout()
        CType(Me.ud_Tlim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_Pcut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_CmdLog.SuspendLayout()
        Me.gb_AcsControls.SuspendLayout()
        CType(Me.pbPortLEDOff1B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortLEDOff1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortLEDOn1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortLEDOn1B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_PortStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_PortControls
        '
        Me.gb_PortControls.Controls.Add(Me.Label15)
        Me.gb_PortControls.Controls.Add(Me.Label13)
        Me.gb_PortControls.Controls.Add(Me.Label12)
        Me.gb_PortControls.Controls.Add(Me.Label11)
        Me.gb_PortControls.Controls.Add(Me.Label10)
        Me.gb_PortControls.Controls.Add(Me.Label9)
        Me.gb_PortControls.Controls.Add(Me.Label7)
        Me.gb_PortControls.Controls.Add(Me.Label6)
        Me.gb_PortControls.Controls.Add(Me.Label4)
        Me.gb_PortControls.Controls.Add(Me.Label1)
        Me.gb_PortControls.Controls.Add(Me.b_SuggestThresh)
        Me.gb_PortControls.Controls.Add(Me.ud_Tlim)
        Me.gb_PortControls.Controls.Add(Me.ud_Pcut)
        Me.gb_PortControls.Controls.Add(Me.b_Apply)
        Me.gb_PortControls.Controls.Add(Me.cb_Dis)
        Me.gb_PortControls.Controls.Add(Me.cb_Lim)
        Me.gb_PortControls.Controls.Add(Me.cb_Cut)
        Me.gb_PortControls.Controls.Add(Me.cb_MaxPwrDS)
        Me.gb_PortControls.Controls.Add(Me.cb_Opmd)
        Me.gb_PortControls.Controls.Add(Me.cb_Legacy)
        Me.gb_PortControls.Controls.Add(Me.cb_4pvalid)
        Me.gb_PortControls.Controls.Add(Me.cb_MaxPwrSS)
        Me.gb_PortControls.Location = New System.Drawing.Point(12, 66)
        Me.gb_PortControls.Name = "gb_PortControls"
        Me.gb_PortControls.Size = New System.Drawing.Size(206, 349)
        Me.gb_PortControls.TabIndex = 5
        Me.gb_PortControls.TabStop = False
        Me.gb_PortControls.Text = "Port Controls"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Limit Timer (2P)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 235)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Power Cutoff (4P)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Disconnect (2P)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 182)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Current Limit (2P)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 155)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Current Cutoff (2P)"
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
        'b_SuggestThresh
        '
        Me.b_SuggestThresh.Location = New System.Drawing.Point(6, 288)
        Me.b_SuggestThresh.Name = "b_SuggestThresh"
        Me.b_SuggestThresh.Size = New System.Drawing.Size(191, 23)
        Me.b_SuggestThresh.TabIndex = 0
        Me.b_SuggestThresh.Text = "Suggest Control Values"
        Me.b_SuggestThresh.UseVisualStyleBackColor = True
        '
        'ud_Tlim
        '
        Me.ud_Tlim.Location = New System.Drawing.Point(126, 260)
        Me.ud_Tlim.Name = "ud_Tlim"
        Me.ud_Tlim.Size = New System.Drawing.Size(71, 20)
        Me.ud_Tlim.TabIndex = 735
        '
        'ud_Pcut
        '
        Me.ud_Pcut.DecimalPlaces = 2
        Me.ud_Pcut.Increment = New Decimal(New Integer() {54, 0, 0, 131072})
        Me.ud_Pcut.Location = New System.Drawing.Point(126, 233)
        Me.ud_Pcut.Maximum = New Decimal(New Integer() {1377, 0, 0, 65536})
        Me.ud_Pcut.Name = "ud_Pcut"
        Me.ud_Pcut.Size = New System.Drawing.Size(71, 20)
        Me.ud_Pcut.TabIndex = 735
        '
        'b_Apply
        '
        Me.b_Apply.Location = New System.Drawing.Point(6, 317)
        Me.b_Apply.Name = "b_Apply"
        Me.b_Apply.Size = New System.Drawing.Size(191, 23)
        Me.b_Apply.TabIndex = 1
        Me.b_Apply.Text = "Apply"
        Me.b_Apply.UseVisualStyleBackColor = True
        '
        'cb_Dis
        '
        Me.cb_Dis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Dis.FormattingEnabled = True
        Me.cb_Dis.Location = New System.Drawing.Point(126, 206)
        Me.cb_Dis.MaxDropDownItems = 9
        Me.cb_Dis.Name = "cb_Dis"
        Me.cb_Dis.Size = New System.Drawing.Size(71, 21)
        Me.cb_Dis.TabIndex = 1
        '
        'cb_Lim
        '
        Me.cb_Lim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Lim.FormattingEnabled = True
        Me.cb_Lim.Location = New System.Drawing.Point(126, 179)
        Me.cb_Lim.MaxDropDownItems = 9
        Me.cb_Lim.Name = "cb_Lim"
        Me.cb_Lim.Size = New System.Drawing.Size(71, 21)
        Me.cb_Lim.TabIndex = 1
        '
        'cb_Cut
        '
        Me.cb_Cut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Cut.FormattingEnabled = True
        Me.cb_Cut.Location = New System.Drawing.Point(126, 152)
        Me.cb_Cut.MaxDropDownItems = 9
        Me.cb_Cut.Name = "cb_Cut"
        Me.cb_Cut.Size = New System.Drawing.Size(71, 21)
        Me.cb_Cut.TabIndex = 1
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
        Me.pbLinearLabel.TabIndex = 737
        Me.pbLinearLabel.TabStop = False
        '
        'b_Close
        '
        Me.b_Close.Location = New System.Drawing.Point(948, 164)
        Me.b_Close.Name = "b_Close"
        Me.b_Close.Size = New System.Drawing.Size(80, 23)
        Me.b_Close.TabIndex = 4
        Me.b_Close.Text = "Close"
        Me.b_Close.UseVisualStyleBackColor = True
        '
        'rtbCmdLog
        '
        Me.rtbCmdLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbCmdLog.BackColor = System.Drawing.Color.White
        Me.rtbCmdLog.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbCmdLog.Location = New System.Drawing.Point(6, 19)
        Me.rtbCmdLog.Name = "rtbCmdLog"
        Me.rtbCmdLog.ReadOnly = True
        Me.rtbCmdLog.Size = New System.Drawing.Size(384, 355)
        Me.rtbCmdLog.TabIndex = 741
        Me.rtbCmdLog.Text = ""
        '
        'gb_CmdLog
        '
        Me.gb_CmdLog.Controls.Add(Me.chk_LogModeVerbose)
        Me.gb_CmdLog.Controls.Add(Me.rtbCmdLog)
        Me.gb_CmdLog.Location = New System.Drawing.Point(546, 12)
        Me.gb_CmdLog.Name = "gb_CmdLog"
        Me.gb_CmdLog.Size = New System.Drawing.Size(396, 403)
        Me.gb_CmdLog.TabIndex = 750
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
        'PwrStatTimer
        '
        '
        'b_OnA
        '
        Me.b_OnA.Location = New System.Drawing.Point(948, 12)
        Me.b_OnA.Name = "b_OnA"
        Me.b_OnA.Size = New System.Drawing.Size(80, 24)
        Me.b_OnA.TabIndex = 1
        Me.b_OnA.Text = "Power ON A"
        Me.b_OnA.UseVisualStyleBackColor = True
        '
        'b_OnB
        '
        Me.b_OnB.Location = New System.Drawing.Point(948, 42)
        Me.b_OnB.Name = "b_OnB"
        Me.b_OnB.Size = New System.Drawing.Size(80, 24)
        Me.b_OnB.TabIndex = 2
        Me.b_OnB.Text = "Power ON B"
        Me.b_OnB.UseVisualStyleBackColor = True
        '
        'b_OnBoth
        '
        Me.b_OnBoth.Location = New System.Drawing.Point(948, 72)
        Me.b_OnBoth.Name = "b_OnBoth"
        Me.b_OnBoth.Size = New System.Drawing.Size(80, 39)
        Me.b_OnBoth.TabIndex = 0
        Me.b_OnBoth.Text = "Power ON Both"
        Me.b_OnBoth.UseVisualStyleBackColor = True
        '
        'b_PowerOffBoth
        '
        Me.b_PowerOffBoth.Location = New System.Drawing.Point(948, 117)
        Me.b_PowerOffBoth.Name = "b_PowerOffBoth"
        Me.b_PowerOffBoth.Size = New System.Drawing.Size(80, 41)
        Me.b_PowerOffBoth.TabIndex = 3
        Me.b_PowerOffBoth.Text = "Power Off Both"
        Me.b_PowerOffBoth.UseVisualStyleBackColor = True
        '
        'chk_AcsReqP
        '
        Me.chk_AcsReqP.AutoSize = True
        Me.chk_AcsReqP.Location = New System.Drawing.Point(7, 48)
        Me.chk_AcsReqP.Name = "chk_AcsReqP"
        Me.chk_AcsReqP.Size = New System.Drawing.Size(258, 17)
        Me.chk_AcsReqP.TabIndex = 736
        Me.chk_AcsReqP.Text = "Enable Physical Layer-style Autoclass (automatic)"
        Me.chk_AcsReqP.UseVisualStyleBackColor = True
        '
        'b_AcsReqL
        '
        Me.b_AcsReqL.Location = New System.Drawing.Point(6, 19)
        Me.b_AcsReqL.Name = "b_AcsReqL"
        Me.b_AcsReqL.Size = New System.Drawing.Size(304, 23)
        Me.b_AcsReqL.TabIndex = 735
        Me.b_AcsReqL.Text = "Manual Autoclass Request"
        Me.b_AcsReqL.UseVisualStyleBackColor = True
        '
        'gb_AcsControls
        '
        Me.gb_AcsControls.Controls.Add(Me.b_AcsReqL)
        Me.gb_AcsControls.Controls.Add(Me.chk_AcsReqP)
        Me.gb_AcsControls.Location = New System.Drawing.Point(224, 341)
        Me.gb_AcsControls.Name = "gb_AcsControls"
        Me.gb_AcsControls.Size = New System.Drawing.Size(316, 74)
        Me.gb_AcsControls.TabIndex = 6
        Me.gb_AcsControls.TabStop = False
        Me.gb_AcsControls.Text = "Autoclass Controls"
        '
        'pbPortLEDOff1B
        '
        Me.pbPortLEDOff1B.Image = CType(resources.GetObject("pbPortLEDOff1B.Image"), System.Drawing.Image)
        Me.pbPortLEDOff1B.Location = New System.Drawing.Point(67, 147)
        Me.pbPortLEDOff1B.Name = "pbPortLEDOff1B"
        Me.pbPortLEDOff1B.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOff1B.TabIndex = 22
        Me.pbPortLEDOff1B.TabStop = False
        '
        'pbPortLEDOff1A
        '
        Me.pbPortLEDOff1A.Image = CType(resources.GetObject("pbPortLEDOff1A.Image"), System.Drawing.Image)
        Me.pbPortLEDOff1A.Location = New System.Drawing.Point(67, 74)
        Me.pbPortLEDOff1A.Name = "pbPortLEDOff1A"
        Me.pbPortLEDOff1A.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOff1A.TabIndex = 4
        Me.pbPortLEDOff1A.TabStop = False
        '
        'pbPortLEDOn1A
        '
        Me.pbPortLEDOn1A.Image = CType(resources.GetObject("pbPortLEDOn1A.Image"), System.Drawing.Image)
        Me.pbPortLEDOn1A.Location = New System.Drawing.Point(67, 74)
        Me.pbPortLEDOn1A.Name = "pbPortLEDOn1A"
        Me.pbPortLEDOn1A.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOn1A.TabIndex = 5
        Me.pbPortLEDOn1A.TabStop = False
        Me.pbPortLEDOn1A.Visible = False
        '
        'pbPortLEDOn1B
        '
        Me.pbPortLEDOn1B.Image = CType(resources.GetObject("pbPortLEDOn1B.Image"), System.Drawing.Image)
        Me.pbPortLEDOn1B.Location = New System.Drawing.Point(67, 147)
        Me.pbPortLEDOn1B.Name = "pbPortLEDOn1B"
        Me.pbPortLEDOn1B.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOn1B.TabIndex = 23
        Me.pbPortLEDOn1B.TabStop = False
        Me.pbPortLEDOn1B.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(16, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Class Result"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lClassResult
        '
        Me.lClassResult.BackColor = System.Drawing.Color.Gainsboro
        Me.lClassResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lClassResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lClassResult.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClassResult.ForeColor = System.Drawing.Color.Black
        Me.lClassResult.Location = New System.Drawing.Point(100, 33)
        Me.lClassResult.Name = "lClassResult"
        Me.lClassResult.Size = New System.Drawing.Size(198, 16)
        Me.lClassResult.TabIndex = 6
        Me.lClassResult.Tag = "0"
        Me.lClassResult.Text = gcNA
        Me.lClassResult.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Alloc. Power"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPseAllocPwr
        '
        Me.lPseAllocPwr.BackColor = System.Drawing.Color.Gainsboro
        Me.lPseAllocPwr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPseAllocPwr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPseAllocPwr.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPseAllocPwr.ForeColor = System.Drawing.Color.Black
        Me.lPseAllocPwr.Location = New System.Drawing.Point(100, 48)
        Me.lPseAllocPwr.Name = "lPseAllocPwr"
        Me.lPseAllocPwr.Size = New System.Drawing.Size(198, 16)
        Me.lPseAllocPwr.TabIndex = 6
        Me.lPseAllocPwr.Tag = "Pretty"
        Me.lPseAllocPwr.Text = gcNA
        Me.lPseAllocPwr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(16, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Detect Result"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDetectResult
        '
        Me.lDetectResult.BackColor = System.Drawing.Color.Gainsboro
        Me.lDetectResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDetectResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lDetectResult.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDetectResult.ForeColor = System.Drawing.Color.Black
        Me.lDetectResult.Location = New System.Drawing.Point(100, 18)
        Me.lDetectResult.Name = "lDetectResult"
        Me.lDetectResult.Size = New System.Drawing.Size(198, 16)
        Me.lDetectResult.TabIndex = 6
        Me.lDetectResult.Tag = "Pretty"
        Me.lDetectResult.Text = gcNA
        Me.lDetectResult.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(16, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 16)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Class Result"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lClassResultA
        '
        Me.lClassResultA.BackColor = System.Drawing.Color.Gainsboro
        Me.lClassResultA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lClassResultA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lClassResultA.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClassResultA.ForeColor = System.Drawing.Color.Black
        Me.lClassResultA.Location = New System.Drawing.Point(100, 107)
        Me.lClassResultA.Name = "lClassResultA"
        Me.lClassResultA.Size = New System.Drawing.Size(198, 16)
        Me.lClassResultA.TabIndex = 12
        Me.lClassResultA.Tag = "0"
        Me.lClassResultA.Text = gcNA
        Me.lClassResultA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(16, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Detect Result"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDetectResultA
        '
        Me.lDetectResultA.BackColor = System.Drawing.Color.Gainsboro
        Me.lDetectResultA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDetectResultA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lDetectResultA.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDetectResultA.ForeColor = System.Drawing.Color.Black
        Me.lDetectResultA.Location = New System.Drawing.Point(100, 92)
        Me.lDetectResultA.Name = "lDetectResultA"
        Me.lDetectResultA.Size = New System.Drawing.Size(198, 16)
        Me.lDetectResultA.TabIndex = 10
        Me.lDetectResultA.Tag = "Pretty"
        Me.lDetectResultA.Text = gcNA
        Me.lDetectResultA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(16, 165)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 16)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Detect Result"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDetectResultB
        '
        Me.lDetectResultB.BackColor = System.Drawing.Color.Gainsboro
        Me.lDetectResultB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDetectResultB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lDetectResultB.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDetectResultB.ForeColor = System.Drawing.Color.Black
        Me.lDetectResultB.Location = New System.Drawing.Point(100, 165)
        Me.lDetectResultB.Name = "lDetectResultB"
        Me.lDetectResultB.Size = New System.Drawing.Size(198, 16)
        Me.lDetectResultB.TabIndex = 16
        Me.lDetectResultB.Tag = "Pretty"
        Me.lDetectResultB.Text = gcNA
        Me.lDetectResultB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(16, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 16)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Alloc. Power"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPseAllocPwrA
        '
        Me.lPseAllocPwrA.BackColor = System.Drawing.Color.Gainsboro
        Me.lPseAllocPwrA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPseAllocPwrA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPseAllocPwrA.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPseAllocPwrA.ForeColor = System.Drawing.Color.Black
        Me.lPseAllocPwrA.Location = New System.Drawing.Point(100, 122)
        Me.lPseAllocPwrA.Name = "lPseAllocPwrA"
        Me.lPseAllocPwrA.Size = New System.Drawing.Size(198, 16)
        Me.lPseAllocPwrA.TabIndex = 14
        Me.lPseAllocPwrA.Tag = "Pretty"
        Me.lPseAllocPwrA.Text = gcNA
        Me.lPseAllocPwrA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label33.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(16, 195)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(85, 16)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Alloc. Power"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPseAllocPwrB
        '
        Me.lPseAllocPwrB.BackColor = System.Drawing.Color.Gainsboro
        Me.lPseAllocPwrB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPseAllocPwrB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPseAllocPwrB.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPseAllocPwrB.ForeColor = System.Drawing.Color.Black
        Me.lPseAllocPwrB.Location = New System.Drawing.Point(100, 195)
        Me.lPseAllocPwrB.Name = "lPseAllocPwrB"
        Me.lPseAllocPwrB.Size = New System.Drawing.Size(198, 16)
        Me.lPseAllocPwrB.TabIndex = 20
        Me.lPseAllocPwrB.Tag = "Pretty"
        Me.lPseAllocPwrB.Text = gcNA
        Me.lPseAllocPwrB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label29.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(16, 180)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 16)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "Class Result"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lClassResultB
        '
        Me.lClassResultB.BackColor = System.Drawing.Color.Gainsboro
        Me.lClassResultB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lClassResultB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lClassResultB.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClassResultB.ForeColor = System.Drawing.Color.Black
        Me.lClassResultB.Location = New System.Drawing.Point(100, 180)
        Me.lClassResultB.Name = "lClassResultB"
        Me.lClassResultB.Size = New System.Drawing.Size(198, 16)
        Me.lClassResultB.TabIndex = 18
        Me.lClassResultB.Tag = "0"
        Me.lClassResultB.Text = gcNA
        Me.lClassResultB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbPortNb
        '
        Me.lbPortNb.AutoSize = True
        Me.lbPortNb.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPortNb.Location = New System.Drawing.Point(13, 147)
        Me.lbPortNb.Name = "lbPortNb"
        Me.lbPortNb.Size = New System.Drawing.Size(45, 14)
        Me.lbPortNb.TabIndex = 25
        Me.lbPortNb.Text = "Port ?B:"
        '
        'lbPortNa
        '
        Me.lbPortNa.AutoSize = True
        Me.lbPortNa.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPortNa.Location = New System.Drawing.Point(13, 74)
        Me.lbPortNa.Name = "lbPortNa"
        Me.lbPortNa.Size = New System.Drawing.Size(46, 14)
        Me.lbPortNa.TabIndex = 26
        Me.lbPortNa.Text = "Port ?A:"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label45.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(16, 238)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(85, 16)
        Me.Label45.TabIndex = 28
        Me.Label45.Text = "Meas'd Power"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lAcsPower
        '
        Me.lAcsPower.BackColor = System.Drawing.Color.Gainsboro
        Me.lAcsPower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAcsPower.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lAcsPower.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAcsPower.ForeColor = System.Drawing.Color.Black
        Me.lAcsPower.Location = New System.Drawing.Point(100, 238)
        Me.lAcsPower.Name = "lAcsPower"
        Me.lAcsPower.Size = New System.Drawing.Size(198, 16)
        Me.lAcsPower.TabIndex = 27
        Me.lAcsPower.Tag = "Pretty"
        Me.lAcsPower.Text = gcNA
        Me.lAcsPower.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(13, 220)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(56, 14)
        Me.Label51.TabIndex = 29
        Me.Label51.Text = "Autoclass"
        '
        'gb_PortStatus
        '
        Me.gb_PortStatus.Controls.Add(Me.Label51)
        Me.gb_PortStatus.Controls.Add(Me.lAcsPower)
        Me.gb_PortStatus.Controls.Add(Me.Label45)
        Me.gb_PortStatus.Controls.Add(Me.lbPortNa)
        Me.gb_PortStatus.Controls.Add(Me.lbPortNb)
        Me.gb_PortStatus.Controls.Add(Me.lClassResultB)
        Me.gb_PortStatus.Controls.Add(Me.Label29)
        Me.gb_PortStatus.Controls.Add(Me.lPseAllocPwrB)
        Me.gb_PortStatus.Controls.Add(Me.Label33)
        Me.gb_PortStatus.Controls.Add(Me.lPseAllocPwrA)
        Me.gb_PortStatus.Controls.Add(Me.Label18)
        Me.gb_PortStatus.Controls.Add(Me.lDetectResultB)
        Me.gb_PortStatus.Controls.Add(Me.Label24)
        Me.gb_PortStatus.Controls.Add(Me.lDetectResultA)
        Me.gb_PortStatus.Controls.Add(Me.Label8)
        Me.gb_PortStatus.Controls.Add(Me.lClassResultA)
        Me.gb_PortStatus.Controls.Add(Me.Label14)
        Me.gb_PortStatus.Controls.Add(Me.lDetectResult)
        Me.gb_PortStatus.Controls.Add(Me.Label5)
        Me.gb_PortStatus.Controls.Add(Me.lPseAllocPwr)
        Me.gb_PortStatus.Controls.Add(Me.Label2)
        Me.gb_PortStatus.Controls.Add(Me.lClassResult)
        Me.gb_PortStatus.Controls.Add(Me.Label3)
        Me.gb_PortStatus.Controls.Add(Me.pbPortLEDOn1B)
        Me.gb_PortStatus.Controls.Add(Me.pbPortLEDOn1A)
        Me.gb_PortStatus.Controls.Add(Me.pbPortLEDOff1A)
        Me.gb_PortStatus.Controls.Add(Me.pbPortLEDOff1B)
        Me.gb_PortStatus.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb_PortStatus.Location = New System.Drawing.Point(224, 66)
        Me.gb_PortStatus.Name = "gb_PortStatus"
        Me.gb_PortStatus.Size = New System.Drawing.Size(316, 269)
        Me.gb_PortStatus.TabIndex = 730
        Me.gb_PortStatus.TabStop = False
        Me.gb_PortStatus.Text = "Port #??? Status"
        '
        'PortControls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 423)
        Me.Controls.Add(Me.gb_CmdLog)
        Me.Controls.Add(Me.b_PowerOffBoth)
        Me.Controls.Add(Me.b_Close)
        Me.Controls.Add(Me.gb_AcsControls)
        Me.Controls.Add(Me.pbLinearLabel)
        Me.Controls.Add(Me.b_OnBoth)
        Me.Controls.Add(Me.b_OnA)
        Me.Controls.Add(Me.b_OnB)
        Me.Controls.Add(Me.gb_PortStatus)
        Me.Controls.Add(Me.gb_PortControls)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PortControls"
        Me.Text = "Port Configuration - Chip #?, Port #?"
        Me.gb_PortControls.ResumeLayout(False)
        Me.gb_PortControls.PerformLayout()
        CType(Me.ud_Tlim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_Pcut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLinearLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_CmdLog.ResumeLayout(False)
        Me.gb_CmdLog.PerformLayout()
        Me.gb_AcsControls.ResumeLayout(False)
        Me.gb_AcsControls.PerformLayout()
        CType(Me.pbPortLEDOff1B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortLEDOff1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortLEDOn1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortLEDOn1B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_PortStatus.ResumeLayout(False)
        Me.gb_PortStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gb_PortControls As Windows.Forms.GroupBox
    Friend WithEvents b_Apply As Windows.Forms.Button
    Friend WithEvents cb_MaxPwrDS As Windows.Forms.ComboBox
    Friend WithEvents cb_MaxPwrSS As Windows.Forms.ComboBox
    Public WithEvents pbLinearLabel As Windows.Forms.PictureBox
    Friend WithEvents b_Close As Windows.Forms.Button
    Friend WithEvents rtbCmdLog As Windows.Forms.RichTextBox
    Friend WithEvents gb_CmdLog As Windows.Forms.GroupBox
    Friend WithEvents cb_Opmd As Windows.Forms.ComboBox
    Friend WithEvents cb_Legacy As Windows.Forms.ComboBox
    Friend WithEvents cb_4pvalid As Windows.Forms.ComboBox
    Friend WithEvents PwrStatTimer As Windows.Forms.Timer
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents chk_LogModeVerbose As Windows.Forms.CheckBox
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents b_SuggestThresh As Windows.Forms.Button
    Friend WithEvents ud_Tlim As Windows.Forms.NumericUpDown
    Friend WithEvents ud_Pcut As Windows.Forms.NumericUpDown
    Friend WithEvents cb_Dis As Windows.Forms.ComboBox
    Friend WithEvents cb_Lim As Windows.Forms.ComboBox
    Friend WithEvents cb_Cut As Windows.Forms.ComboBox
    Friend WithEvents b_OnA As Windows.Forms.Button
    Friend WithEvents b_OnB As Windows.Forms.Button
    Friend WithEvents b_OnBoth As Windows.Forms.Button
    Friend WithEvents b_PowerOffBoth As Windows.Forms.Button
    Friend WithEvents chk_AcsReqP As Windows.Forms.CheckBox
    Friend WithEvents b_AcsReqL As Windows.Forms.Button
    Friend WithEvents gb_AcsControls As Windows.Forms.GroupBox
    Friend WithEvents pbPortLEDOff1B As Windows.Forms.PictureBox
    Friend WithEvents pbPortLEDOff1A As Windows.Forms.PictureBox
    Friend WithEvents pbPortLEDOn1A As Windows.Forms.PictureBox
    Friend WithEvents pbPortLEDOn1B As Windows.Forms.PictureBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents lClassResult As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents lPseAllocPwr As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents lDetectResult As Windows.Forms.Label
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents lClassResultA As Windows.Forms.Label
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents lDetectResultA As Windows.Forms.Label
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents lDetectResultB As Windows.Forms.Label
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents lPseAllocPwrA As Windows.Forms.Label
    Friend WithEvents Label33 As Windows.Forms.Label
    Friend WithEvents lPseAllocPwrB As Windows.Forms.Label
    Friend WithEvents Label29 As Windows.Forms.Label
    Friend WithEvents lClassResultB As Windows.Forms.Label
    Friend WithEvents lbPortNb As Windows.Forms.Label
    Friend WithEvents lbPortNa As Windows.Forms.Label
    Friend WithEvents Label45 As Windows.Forms.Label
    Friend WithEvents lAcsPower As Windows.Forms.Label
    Friend WithEvents Label51 As Windows.Forms.Label
    Friend WithEvents gb_PortStatus As Windows.Forms.GroupBox
End Class
