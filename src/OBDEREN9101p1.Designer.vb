<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OBDEREN9101p1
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OBDEREN9101p1))
    Me.PollTimer = New System.Windows.Forms.Timer(Me.components)
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.lVP1 = New System.Windows.Forms.Label()
    Me.lVP4 = New System.Windows.Forms.Label()
    Me.lIP2 = New System.Windows.Forms.Label()
    Me.lVP3 = New System.Windows.Forms.Label()
    Me.lIP1 = New System.Windows.Forms.Label()
    Me.lVP2 = New System.Windows.Forms.Label()
    Me.lIP4 = New System.Windows.Forms.Label()
    Me.lIP3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.cbI2CAddress = New System.Windows.Forms.ComboBox()
    Me.gbI2C = New System.Windows.Forms.GroupBox()
    Me.pbLedOn = New System.Windows.Forms.PictureBox()
    Me.pbLedOff = New System.Windows.Forms.PictureBox()
    Me.bDownload = New System.Windows.Forms.Button()
    Me.bMacro = New System.Windows.Forms.Button()
    Me.bScanDevices = New System.Windows.Forms.Button()
    Me.bScanControl = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.bHelp = New System.Windows.Forms.Button()
    Me.bClearEvents = New System.Windows.Forms.Button()
    Me.bReadARA = New System.Windows.Forms.Button()
    Me.tbARAValue = New System.Windows.Forms.TextBox()
    Me.gbRegMap = New System.Windows.Forms.GroupBox()
    Me.bGen4 = New System.Windows.Forms.Button()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label80 = New System.Windows.Forms.Label()
    Me.Label79 = New System.Windows.Forms.Label()
    Me.gbPortVoltage = New System.Windows.Forms.GroupBox()
    Me.Label26 = New System.Windows.Forms.Label()
    Me.Label42 = New System.Windows.Forms.Label()
    Me.Label27 = New System.Windows.Forms.Label()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.lVeeVoltage = New System.Windows.Forms.Label()
    Me.Label35 = New System.Windows.Forms.Label()
    Me.lTemperature = New System.Windows.Forms.Label()
    Me.Label34 = New System.Windows.Forms.Label()
    Me.Label25 = New System.Windows.Forms.Label()
    Me.Label33 = New System.Windows.Forms.Label()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.Label32 = New System.Windows.Forms.Label()
    Me.Label24 = New System.Windows.Forms.Label()
    Me.Label31 = New System.Windows.Forms.Label()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.Label30 = New System.Windows.Forms.Label()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.Label29 = New System.Windows.Forms.Label()
    Me.Label40 = New System.Windows.Forms.Label()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Label37 = New System.Windows.Forms.Label()
    Me.Label39 = New System.Windows.Forms.Label()
    Me.Label28 = New System.Windows.Forms.Label()
    Me.Label36 = New System.Windows.Forms.Label()
    Me.OBDEREN4266Main = New System.Windows.Forms.PictureBox()
    Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
    Me.lVersion = New System.Windows.Forms.Label()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.gbI2C.SuspendLayout()
    CType(Me.pbLedOn, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pbLedOff, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbRegMap.SuspendLayout()
    Me.gbPortVoltage.SuspendLayout()
    CType(Me.OBDEREN4266Main, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'PollTimer
    '
    Me.PollTimer.Enabled = True
    Me.PollTimer.Interval = 200
    '
    'ToolTip1
    '
    Me.ToolTip1.Active = False
    Me.ToolTip1.AutoPopDelay = 8000
    Me.ToolTip1.InitialDelay = 500
    Me.ToolTip1.IsBalloon = True
    Me.ToolTip1.ReshowDelay = 100
    '
    'lVP1
    '
    Me.lVP1.BackColor = System.Drawing.Color.Gainsboro
    Me.lVP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lVP1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lVP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lVP1.Location = New System.Drawing.Point(72, 29)
    Me.lVP1.Name = "lVP1"
    Me.lVP1.Size = New System.Drawing.Size(176, 17)
    Me.lVP1.TabIndex = 6
    Me.lVP1.Tag = "Pretty"
    Me.lVP1.Text = "Port must be on to display voltage"
    Me.lVP1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lVP1, "Click to cycle through alternate interpretations of port reading")
    '
    'lVP4
    '
    Me.lVP4.BackColor = System.Drawing.Color.Gainsboro
    Me.lVP4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lVP4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lVP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lVP4.Location = New System.Drawing.Point(313, 45)
    Me.lVP4.Name = "lVP4"
    Me.lVP4.Size = New System.Drawing.Size(176, 17)
    Me.lVP4.TabIndex = 6
    Me.lVP4.Tag = "Pretty"
    Me.lVP4.Text = "Port must be on to display voltage"
    Me.lVP4.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lVP4, "Click to cycle through alternate interpretations of port reading")
    '
    'lIP2
    '
    Me.lIP2.BackColor = System.Drawing.Color.Gainsboro
    Me.lIP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lIP2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lIP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lIP2.Location = New System.Drawing.Point(566, 45)
    Me.lIP2.Name = "lIP2"
    Me.lIP2.Size = New System.Drawing.Size(176, 17)
    Me.lIP2.TabIndex = 6
    Me.lIP2.Tag = "Pretty"
    Me.lIP2.Text = "Port must be on to display current"
    Me.lIP2.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lIP2, "Click to cycle through alternate interpretations of port reading")
    '
    'lVP3
    '
    Me.lVP3.BackColor = System.Drawing.Color.Gainsboro
    Me.lVP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lVP3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lVP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lVP3.Location = New System.Drawing.Point(313, 29)
    Me.lVP3.Name = "lVP3"
    Me.lVP3.Size = New System.Drawing.Size(176, 17)
    Me.lVP3.TabIndex = 6
    Me.lVP3.Tag = "Pretty"
    Me.lVP3.Text = "Port must be on to display voltage"
    Me.lVP3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lVP3, "Click to cycle through alternate interpretations of port reading")
    '
    'lIP1
    '
    Me.lIP1.BackColor = System.Drawing.Color.Gainsboro
    Me.lIP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lIP1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lIP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lIP1.Location = New System.Drawing.Point(566, 29)
    Me.lIP1.Name = "lIP1"
    Me.lIP1.Size = New System.Drawing.Size(176, 17)
    Me.lIP1.TabIndex = 6
    Me.lIP1.Tag = "Pretty"
    Me.lIP1.Text = "Port must be on to display current"
    Me.lIP1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lIP1, "Click to cycle through alternate interpretations of port reading")
    '
    'lVP2
    '
    Me.lVP2.BackColor = System.Drawing.Color.Gainsboro
    Me.lVP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lVP2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lVP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lVP2.Location = New System.Drawing.Point(72, 45)
    Me.lVP2.Name = "lVP2"
    Me.lVP2.Size = New System.Drawing.Size(176, 17)
    Me.lVP2.TabIndex = 6
    Me.lVP2.Tag = "Pretty"
    Me.lVP2.Text = "Port must be on to display voltage"
    Me.lVP2.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lVP2, "Click to cycle through alternate interpretations of port reading")
    '
    'lIP4
    '
    Me.lIP4.BackColor = System.Drawing.Color.Gainsboro
    Me.lIP4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lIP4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lIP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lIP4.Location = New System.Drawing.Point(807, 45)
    Me.lIP4.Name = "lIP4"
    Me.lIP4.Size = New System.Drawing.Size(176, 17)
    Me.lIP4.TabIndex = 6
    Me.lIP4.Tag = "Pretty"
    Me.lIP4.Text = "Port must be on to display current"
    Me.lIP4.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lIP4, "Click to cycle through alternate interpretations of port reading")
    '
    'lIP3
    '
    Me.lIP3.BackColor = System.Drawing.Color.Gainsboro
    Me.lIP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lIP3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lIP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lIP3.Location = New System.Drawing.Point(807, 29)
    Me.lIP3.Name = "lIP3"
    Me.lIP3.Size = New System.Drawing.Size(176, 17)
    Me.lIP3.TabIndex = 6
    Me.lIP3.Tag = "Pretty"
    Me.lIP3.Text = "Port must be on to display current"
    Me.lIP3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.ToolTip1.SetToolTip(Me.lIP3, "Click to cycle through alternate interpretations of port reading")
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(60, 12)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(23, 13)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "I2C"
    '
    'cbI2CAddress
    '
    Me.cbI2CAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbI2CAddress.DropDownWidth = 110
    Me.cbI2CAddress.FormattingEnabled = True
    Me.cbI2CAddress.Items.AddRange(New Object() {"20h - Empty", "21h - Empty", "22h - Empty", "23h - Empty", "24h - Empty", "25h - Empty", "26h - Empty", "27h - Empty", "28h - Empty", "29h - Empty", "2Ah - Empty", "2Bh - Empty", "2Ch - Empty", "2Dh - Empty", "2Eh - Empty", "2Fh - Empty"})
    Me.cbI2CAddress.Location = New System.Drawing.Point(90, 17)
    Me.cbI2CAddress.MaxDropDownItems = 32
    Me.cbI2CAddress.Name = "cbI2CAddress"
    Me.cbI2CAddress.Size = New System.Drawing.Size(155, 21)
    Me.cbI2CAddress.TabIndex = 1
    Me.cbI2CAddress.Tag = "32"
    '
    'gbI2C
    '
    Me.gbI2C.Controls.Add(Me.pbLedOn)
    Me.gbI2C.Controls.Add(Me.pbLedOff)
    Me.gbI2C.Controls.Add(Me.bDownload)
    Me.gbI2C.Controls.Add(Me.bMacro)
    Me.gbI2C.Controls.Add(Me.bScanDevices)
    Me.gbI2C.Controls.Add(Me.bScanControl)
    Me.gbI2C.Controls.Add(Me.Label1)
    Me.gbI2C.Controls.Add(Me.Label2)
    Me.gbI2C.Controls.Add(Me.cbI2CAddress)
    Me.gbI2C.Location = New System.Drawing.Point(440, 12)
    Me.gbI2C.Name = "gbI2C"
    Me.gbI2C.Size = New System.Drawing.Size(490, 46)
    Me.gbI2C.TabIndex = 1
    Me.gbI2C.TabStop = False
    Me.gbI2C.Text = "I2C Controls"
    '
    'pbLedOn
    '
    Me.pbLedOn.Image = CType(resources.GetObject("pbLedOn.Image"), System.Drawing.Image)
    Me.pbLedOn.Location = New System.Drawing.Point(335, 15)
    Me.pbLedOn.Name = "pbLedOn"
    Me.pbLedOn.Size = New System.Drawing.Size(15, 15)
    Me.pbLedOn.TabIndex = 5
    Me.pbLedOn.TabStop = False
    Me.pbLedOn.Visible = False
    '
    'pbLedOff
    '
    Me.pbLedOff.Image = CType(resources.GetObject("pbLedOff.Image"), System.Drawing.Image)
    Me.pbLedOff.Location = New System.Drawing.Point(335, 15)
    Me.pbLedOff.Name = "pbLedOff"
    Me.pbLedOff.Size = New System.Drawing.Size(15, 15)
    Me.pbLedOff.TabIndex = 4
    Me.pbLedOff.TabStop = False
    '
    'bDownload
    '
    Me.bDownload.Enabled = False
    Me.bDownload.Location = New System.Drawing.Point(421, 15)
    Me.bDownload.Name = "bDownload"
    Me.bDownload.Size = New System.Drawing.Size(63, 23)
    Me.bDownload.TabIndex = 3
    Me.bDownload.Text = "Download"
    Me.bDownload.UseVisualStyleBackColor = True
    '
    'bMacro
    '
    Me.bMacro.Enabled = False
    Me.bMacro.Location = New System.Drawing.Point(359, 15)
    Me.bMacro.Name = "bMacro"
    Me.bMacro.Size = New System.Drawing.Size(56, 23)
    Me.bMacro.TabIndex = 3
    Me.bMacro.Text = "Macro..."
    Me.bMacro.UseVisualStyleBackColor = True
    '
    'bScanDevices
    '
    Me.bScanDevices.Location = New System.Drawing.Point(9, 15)
    Me.bScanDevices.Name = "bScanDevices"
    Me.bScanDevices.Size = New System.Drawing.Size(41, 23)
    Me.bScanDevices.TabIndex = 0
    Me.bScanDevices.Text = "Scan"
    Me.bScanDevices.UseVisualStyleBackColor = True
    '
    'bScanControl
    '
    Me.bScanControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.bScanControl.Location = New System.Drawing.Point(251, 16)
    Me.bScanControl.Name = "bScanControl"
    Me.bScanControl.Size = New System.Drawing.Size(81, 23)
    Me.bScanControl.TabIndex = 2
    Me.bScanControl.Text = "Connect"
    Me.bScanControl.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(57, 27)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(29, 13)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Addr"
    '
    'bHelp
    '
    Me.bHelp.Location = New System.Drawing.Point(936, 11)
    Me.bHelp.Name = "bHelp"
    Me.bHelp.Size = New System.Drawing.Size(68, 31)
    Me.bHelp.TabIndex = 0
    Me.bHelp.Text = "Show Help"
    Me.bHelp.UseVisualStyleBackColor = True
    '
    'bClearEvents
    '
    Me.bClearEvents.Enabled = False
    Me.bClearEvents.Location = New System.Drawing.Point(119, 17)
    Me.bClearEvents.Name = "bClearEvents"
    Me.bClearEvents.Size = New System.Drawing.Size(75, 23)
    Me.bClearEvents.TabIndex = 2
    Me.bClearEvents.Text = "Clear Events"
    Me.bClearEvents.UseVisualStyleBackColor = True
    '
    'bReadARA
    '
    Me.bReadARA.Enabled = False
    Me.bReadARA.Location = New System.Drawing.Point(7, 17)
    Me.bReadARA.Name = "bReadARA"
    Me.bReadARA.Size = New System.Drawing.Size(75, 23)
    Me.bReadARA.TabIndex = 0
    Me.bReadARA.Text = "Read ARA"
    Me.bReadARA.UseVisualStyleBackColor = True
    '
    'tbARAValue
    '
    Me.tbARAValue.Enabled = False
    Me.tbARAValue.Location = New System.Drawing.Point(88, 19)
    Me.tbARAValue.Name = "tbARAValue"
    Me.tbARAValue.ReadOnly = True
    Me.tbARAValue.Size = New System.Drawing.Size(25, 20)
    Me.tbARAValue.TabIndex = 1
    Me.tbARAValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.ToolTip2.SetToolTip(Me.tbARAValue, "Value shown is I2C address of ARA Responder, not raw ARA response")
    '
    'gbRegMap
    '
    Me.gbRegMap.Controls.Add(Me.bGen4)
    Me.gbRegMap.Controls.Add(Me.Label18)
    Me.gbRegMap.Controls.Add(Me.Label11)
    Me.gbRegMap.Controls.Add(Me.Label17)
    Me.gbRegMap.Controls.Add(Me.Label10)
    Me.gbRegMap.Controls.Add(Me.Label16)
    Me.gbRegMap.Controls.Add(Me.Label9)
    Me.gbRegMap.Controls.Add(Me.Label15)
    Me.gbRegMap.Controls.Add(Me.Label8)
    Me.gbRegMap.Controls.Add(Me.Label14)
    Me.gbRegMap.Controls.Add(Me.Label7)
    Me.gbRegMap.Controls.Add(Me.Label13)
    Me.gbRegMap.Controls.Add(Me.Label6)
    Me.gbRegMap.Controls.Add(Me.Label12)
    Me.gbRegMap.Controls.Add(Me.Label5)
    Me.gbRegMap.Controls.Add(Me.Label3)
    Me.gbRegMap.Controls.Add(Me.Label4)
    Me.gbRegMap.Location = New System.Drawing.Point(12, 63)
    Me.gbRegMap.Name = "gbRegMap"
    Me.gbRegMap.Size = New System.Drawing.Size(992, 511)
    Me.gbRegMap.TabIndex = 7
    Me.gbRegMap.TabStop = False
    Me.gbRegMap.Text = "Register Map"
    '
    'bGen4
    '
    Me.bGen4.Enabled = False
    Me.bGen4.Location = New System.Drawing.Point(89, 473)
    Me.bGen4.Name = "bGen4"
    Me.bGen4.Size = New System.Drawing.Size(325, 23)
    Me.bGen4.TabIndex = 6
    Me.bGen4.Text = "Advanced Generation 4 Features..."
    Me.bGen4.UseVisualStyleBackColor = True
    '
    'Label18
    '
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.ForeColor = System.Drawing.Color.Maroon
    Me.Label18.Location = New System.Drawing.Point(934, 22)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(53, 13)
    Me.Label18.TabIndex = 2
    Me.Label18.Text = "BIT 0"
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Maroon
    Me.Label11.Location = New System.Drawing.Point(437, 22)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(53, 13)
    Me.Label11.TabIndex = 2
    Me.Label11.Text = "BIT 0"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label17
    '
    Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.ForeColor = System.Drawing.Color.Maroon
    Me.Label17.Location = New System.Drawing.Point(883, 22)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(53, 13)
    Me.Label17.TabIndex = 2
    Me.Label17.Text = "BIT 1"
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Maroon
    Me.Label10.Location = New System.Drawing.Point(386, 22)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(53, 13)
    Me.Label10.TabIndex = 2
    Me.Label10.Text = "BIT 1"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label16
    '
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.ForeColor = System.Drawing.Color.Maroon
    Me.Label16.Location = New System.Drawing.Point(831, 22)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(53, 13)
    Me.Label16.TabIndex = 2
    Me.Label16.Text = "BIT 2"
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Maroon
    Me.Label9.Location = New System.Drawing.Point(334, 22)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(53, 13)
    Me.Label9.TabIndex = 2
    Me.Label9.Text = "BIT 2"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.Maroon
    Me.Label15.Location = New System.Drawing.Point(779, 22)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(53, 13)
    Me.Label15.TabIndex = 2
    Me.Label15.Text = "BIT 3"
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.Maroon
    Me.Label8.Location = New System.Drawing.Point(282, 22)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(53, 13)
    Me.Label8.TabIndex = 2
    Me.Label8.Text = "BIT 3"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label14
    '
    Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.ForeColor = System.Drawing.Color.Maroon
    Me.Label14.Location = New System.Drawing.Point(727, 22)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(53, 13)
    Me.Label14.TabIndex = 2
    Me.Label14.Text = "BIT 4"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Maroon
    Me.Label7.Location = New System.Drawing.Point(230, 22)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(53, 13)
    Me.Label7.TabIndex = 2
    Me.Label7.Text = "BIT 4"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label13
    '
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.ForeColor = System.Drawing.Color.Maroon
    Me.Label13.Location = New System.Drawing.Point(675, 22)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(53, 13)
    Me.Label13.TabIndex = 2
    Me.Label13.Text = "BIT 5"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Maroon
    Me.Label6.Location = New System.Drawing.Point(178, 22)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(53, 13)
    Me.Label6.TabIndex = 2
    Me.Label6.Text = "BIT 5"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.Color.Maroon
    Me.Label12.Location = New System.Drawing.Point(623, 22)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(53, 13)
    Me.Label12.TabIndex = 2
    Me.Label12.Text = "BIT 6"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Maroon
    Me.Label5.Location = New System.Drawing.Point(126, 22)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(53, 13)
    Me.Label5.TabIndex = 2
    Me.Label5.Text = "BIT 6"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Maroon
    Me.Label3.Location = New System.Drawing.Point(574, 22)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(47, 13)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "BIT 7"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Maroon
    Me.Label4.Location = New System.Drawing.Point(74, 22)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(53, 13)
    Me.Label4.TabIndex = 2
    Me.Label4.Text = "BIT 7"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label80
    '
    Me.Label80.BackColor = System.Drawing.Color.Maroon
    Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label80.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label80.ForeColor = System.Drawing.Color.White
    Me.Label80.Location = New System.Drawing.Point(6, 29)
    Me.Label80.Name = "Label80"
    Me.Label80.Size = New System.Drawing.Size(41, 17)
    Me.Label80.TabIndex = 6
    Me.Label80.Text = "33/32"
    Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label79
    '
    Me.Label79.BackColor = System.Drawing.Color.Maroon
    Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label79.ForeColor = System.Drawing.Color.White
    Me.Label79.Location = New System.Drawing.Point(46, 29)
    Me.Label79.Name = "Label79"
    Me.Label79.Size = New System.Drawing.Size(27, 17)
    Me.Label79.TabIndex = 6
    Me.Label79.Text = "vp1"
    Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'gbPortVoltage
    '
    Me.gbPortVoltage.Controls.Add(Me.Label26)
    Me.gbPortVoltage.Controls.Add(Me.Label42)
    Me.gbPortVoltage.Controls.Add(Me.Label27)
    Me.gbPortVoltage.Controls.Add(Me.Label21)
    Me.gbPortVoltage.Controls.Add(Me.lIP4)
    Me.gbPortVoltage.Controls.Add(Me.lIP3)
    Me.gbPortVoltage.Controls.Add(Me.lVP4)
    Me.gbPortVoltage.Controls.Add(Me.lIP2)
    Me.gbPortVoltage.Controls.Add(Me.lVP3)
    Me.gbPortVoltage.Controls.Add(Me.lIP1)
    Me.gbPortVoltage.Controls.Add(Me.lVP2)
    Me.gbPortVoltage.Controls.Add(Me.lVeeVoltage)
    Me.gbPortVoltage.Controls.Add(Me.Label35)
    Me.gbPortVoltage.Controls.Add(Me.lTemperature)
    Me.gbPortVoltage.Controls.Add(Me.lVP1)
    Me.gbPortVoltage.Controls.Add(Me.Label34)
    Me.gbPortVoltage.Controls.Add(Me.Label25)
    Me.gbPortVoltage.Controls.Add(Me.Label33)
    Me.gbPortVoltage.Controls.Add(Me.Label20)
    Me.gbPortVoltage.Controls.Add(Me.Label32)
    Me.gbPortVoltage.Controls.Add(Me.Label24)
    Me.gbPortVoltage.Controls.Add(Me.Label31)
    Me.gbPortVoltage.Controls.Add(Me.Label19)
    Me.gbPortVoltage.Controls.Add(Me.Label30)
    Me.gbPortVoltage.Controls.Add(Me.Label23)
    Me.gbPortVoltage.Controls.Add(Me.Label29)
    Me.gbPortVoltage.Controls.Add(Me.Label40)
    Me.gbPortVoltage.Controls.Add(Me.Label22)
    Me.gbPortVoltage.Controls.Add(Me.Label37)
    Me.gbPortVoltage.Controls.Add(Me.Label39)
    Me.gbPortVoltage.Controls.Add(Me.Label28)
    Me.gbPortVoltage.Controls.Add(Me.Label36)
    Me.gbPortVoltage.Controls.Add(Me.Label80)
    Me.gbPortVoltage.Controls.Add(Me.Label79)
    Me.gbPortVoltage.Location = New System.Drawing.Point(12, 580)
    Me.gbPortVoltage.Name = "gbPortVoltage"
    Me.gbPortVoltage.Size = New System.Drawing.Size(992, 109)
    Me.gbPortVoltage.TabIndex = 8
    Me.gbPortVoltage.TabStop = False
    Me.gbPortVoltage.Text = "Real-time Measurements"
    '
    'Label26
    '
    Me.Label26.AutoSize = True
    Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label26.Location = New System.Drawing.Point(500, 15)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(81, 13)
    Me.Label26.TabIndex = 9
    Me.Label26.Text = "Port Currents"
    '
    'Label42
    '
    Me.Label42.AutoSize = True
    Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label42.Location = New System.Drawing.Point(500, 68)
    Me.Label42.Name = "Label42"
    Me.Label42.Size = New System.Drawing.Size(104, 13)
    Me.Label42.TabIndex = 9
    Me.Label42.Text = "PSE Vee Voltage"
    '
    'Label27
    '
    Me.Label27.AutoSize = True
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.Location = New System.Drawing.Point(6, 68)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(78, 13)
    Me.Label27.TabIndex = 9
    Me.Label27.Text = "Temperature"
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.Location = New System.Drawing.Point(6, 15)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(83, 13)
    Me.Label21.TabIndex = 9
    Me.Label21.Text = "Port Voltages"
    '
    'lVeeVoltage
    '
    Me.lVeeVoltage.BackColor = System.Drawing.Color.Gainsboro
    Me.lVeeVoltage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lVeeVoltage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lVeeVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lVeeVoltage.Location = New System.Drawing.Point(566, 82)
    Me.lVeeVoltage.Name = "lVeeVoltage"
    Me.lVeeVoltage.Size = New System.Drawing.Size(176, 17)
    Me.lVeeVoltage.TabIndex = 6
    Me.lVeeVoltage.Tag = "Pretty"
    Me.lVeeVoltage.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label35
    '
    Me.Label35.BackColor = System.Drawing.Color.Maroon
    Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label35.ForeColor = System.Drawing.Color.White
    Me.Label35.Location = New System.Drawing.Point(741, 45)
    Me.Label35.Name = "Label35"
    Me.Label35.Size = New System.Drawing.Size(41, 17)
    Me.Label35.TabIndex = 6
    Me.Label35.Text = "3D/3C"
    Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lTemperature
    '
    Me.lTemperature.BackColor = System.Drawing.Color.Gainsboro
    Me.lTemperature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lTemperature.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lTemperature.Location = New System.Drawing.Point(116, 82)
    Me.lTemperature.Name = "lTemperature"
    Me.lTemperature.Size = New System.Drawing.Size(176, 17)
    Me.lTemperature.TabIndex = 6
    Me.lTemperature.Tag = "Pretty"
    Me.lTemperature.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label34
    '
    Me.Label34.BackColor = System.Drawing.Color.Maroon
    Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label34.ForeColor = System.Drawing.Color.White
    Me.Label34.Location = New System.Drawing.Point(741, 29)
    Me.Label34.Name = "Label34"
    Me.Label34.Size = New System.Drawing.Size(41, 17)
    Me.Label34.TabIndex = 6
    Me.Label34.Text = "39/38"
    Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label25
    '
    Me.Label25.BackColor = System.Drawing.Color.Maroon
    Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label25.ForeColor = System.Drawing.Color.White
    Me.Label25.Location = New System.Drawing.Point(247, 45)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(41, 17)
    Me.Label25.TabIndex = 6
    Me.Label25.Text = "3F/3E"
    Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label33
    '
    Me.Label33.BackColor = System.Drawing.Color.Maroon
    Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label33.ForeColor = System.Drawing.Color.White
    Me.Label33.Location = New System.Drawing.Point(781, 45)
    Me.Label33.Name = "Label33"
    Me.Label33.Size = New System.Drawing.Size(27, 17)
    Me.Label33.TabIndex = 6
    Me.Label33.Text = "ip4"
    Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label20
    '
    Me.Label20.BackColor = System.Drawing.Color.Maroon
    Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.ForeColor = System.Drawing.Color.White
    Me.Label20.Location = New System.Drawing.Point(247, 29)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(41, 17)
    Me.Label20.TabIndex = 6
    Me.Label20.Text = "3B/3A"
    Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label32
    '
    Me.Label32.BackColor = System.Drawing.Color.Maroon
    Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label32.ForeColor = System.Drawing.Color.White
    Me.Label32.Location = New System.Drawing.Point(781, 29)
    Me.Label32.Name = "Label32"
    Me.Label32.Size = New System.Drawing.Size(27, 17)
    Me.Label32.TabIndex = 6
    Me.Label32.Text = "ip3"
    Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label24
    '
    Me.Label24.BackColor = System.Drawing.Color.Maroon
    Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label24.ForeColor = System.Drawing.Color.White
    Me.Label24.Location = New System.Drawing.Point(287, 45)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(27, 17)
    Me.Label24.TabIndex = 6
    Me.Label24.Text = "vp4"
    Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label31
    '
    Me.Label31.BackColor = System.Drawing.Color.Maroon
    Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.ForeColor = System.Drawing.Color.White
    Me.Label31.Location = New System.Drawing.Point(500, 45)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(41, 17)
    Me.Label31.TabIndex = 6
    Me.Label31.Text = "35/34"
    Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label19
    '
    Me.Label19.BackColor = System.Drawing.Color.Maroon
    Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.ForeColor = System.Drawing.Color.White
    Me.Label19.Location = New System.Drawing.Point(287, 29)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(27, 17)
    Me.Label19.TabIndex = 6
    Me.Label19.Text = "vp3"
    Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label30
    '
    Me.Label30.BackColor = System.Drawing.Color.Maroon
    Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label30.ForeColor = System.Drawing.Color.White
    Me.Label30.Location = New System.Drawing.Point(540, 45)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(27, 17)
    Me.Label30.TabIndex = 6
    Me.Label30.Text = "ip2"
    Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label23
    '
    Me.Label23.BackColor = System.Drawing.Color.Maroon
    Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.ForeColor = System.Drawing.Color.White
    Me.Label23.Location = New System.Drawing.Point(6, 45)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(41, 17)
    Me.Label23.TabIndex = 6
    Me.Label23.Text = "37/36"
    Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label29
    '
    Me.Label29.BackColor = System.Drawing.Color.Maroon
    Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label29.ForeColor = System.Drawing.Color.White
    Me.Label29.Location = New System.Drawing.Point(500, 29)
    Me.Label29.Name = "Label29"
    Me.Label29.Size = New System.Drawing.Size(41, 17)
    Me.Label29.TabIndex = 6
    Me.Label29.Text = "31/30"
    Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label40
    '
    Me.Label40.BackColor = System.Drawing.Color.Maroon
    Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label40.ForeColor = System.Drawing.Color.White
    Me.Label40.Location = New System.Drawing.Point(500, 82)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(41, 17)
    Me.Label40.TabIndex = 6
    Me.Label40.Tag = "Pretty"
    Me.Label40.Text = "2F/2E"
    Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label22
    '
    Me.Label22.BackColor = System.Drawing.Color.Maroon
    Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.ForeColor = System.Drawing.Color.White
    Me.Label22.Location = New System.Drawing.Point(46, 45)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(27, 17)
    Me.Label22.TabIndex = 6
    Me.Label22.Text = "vp2"
    Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label37
    '
    Me.Label37.BackColor = System.Drawing.Color.Maroon
    Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label37.ForeColor = System.Drawing.Color.White
    Me.Label37.Location = New System.Drawing.Point(6, 82)
    Me.Label37.Name = "Label37"
    Me.Label37.Size = New System.Drawing.Size(41, 17)
    Me.Label37.TabIndex = 6
    Me.Label37.Text = "2C"
    Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label39
    '
    Me.Label39.BackColor = System.Drawing.Color.Maroon
    Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label39.ForeColor = System.Drawing.Color.White
    Me.Label39.Location = New System.Drawing.Point(540, 82)
    Me.Label39.Name = "Label39"
    Me.Label39.Size = New System.Drawing.Size(27, 17)
    Me.Label39.TabIndex = 6
    Me.Label39.Text = "vee"
    Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label28
    '
    Me.Label28.BackColor = System.Drawing.Color.Maroon
    Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label28.ForeColor = System.Drawing.Color.White
    Me.Label28.Location = New System.Drawing.Point(540, 29)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(27, 17)
    Me.Label28.TabIndex = 6
    Me.Label28.Text = "ip1"
    Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label36
    '
    Me.Label36.BackColor = System.Drawing.Color.Maroon
    Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label36.ForeColor = System.Drawing.Color.White
    Me.Label36.Location = New System.Drawing.Point(46, 82)
    Me.Label36.Name = "Label36"
    Me.Label36.Size = New System.Drawing.Size(71, 17)
    Me.Label36.TabIndex = 6
    Me.Label36.Text = "temperature"
    Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'OBDEREN4266Main
    '
    Me.OBDEREN4266Main.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.OBDEREN4266Main.Cursor = System.Windows.Forms.Cursors.Default
    Me.OBDEREN4266Main.Image = CType(resources.GetObject("OBDEREN4266Main.Image"), System.Drawing.Image)
    Me.OBDEREN4266Main.Location = New System.Drawing.Point(12, 11)
    Me.OBDEREN4266Main.Name = "OBDEREN4266Main"
    Me.OBDEREN4266Main.Size = New System.Drawing.Size(211, 49)
    Me.OBDEREN4266Main.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.OBDEREN4266Main.TabIndex = 9
    Me.OBDEREN4266Main.TabStop = False
    '
    'ToolTip2
    '
    Me.ToolTip2.IsBalloon = True
    '
    'lVersion
    '
    Me.lVersion.AutoSize = True
    Me.lVersion.Location = New System.Drawing.Point(935, 45)
    Me.lVersion.Name = "lVersion"
    Me.lVersion.Size = New System.Drawing.Size(69, 13)
    Me.lVersion.TabIndex = 10
    Me.lVersion.Text = "Version 2.2.0"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.bReadARA)
    Me.GroupBox2.Controls.Add(Me.bClearEvents)
    Me.GroupBox2.Controls.Add(Me.tbARAValue)
    Me.GroupBox2.Location = New System.Drawing.Point(229, 12)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(200, 46)
    Me.GroupBox2.TabIndex = 2
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Event Controls"
    '
    'OBDEREN427n
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1016, 701)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.lVersion)
    Me.Controls.Add(Me.OBDEREN4266Main)
    Me.Controls.Add(Me.bHelp)
    Me.Controls.Add(Me.gbPortVoltage)
    Me.Controls.Add(Me.gbRegMap)
    Me.Controls.Add(Me.gbI2C)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "OBDEREN427n"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "OBDEREN4271 PoE PSE Register Interface"
    Me.gbI2C.ResumeLayout(False)
    Me.gbI2C.PerformLayout()
    CType(Me.pbLedOn, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pbLedOff, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbRegMap.ResumeLayout(False)
    Me.gbPortVoltage.ResumeLayout(False)
    Me.gbPortVoltage.PerformLayout()
    CType(Me.OBDEREN4266Main, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents PollTimer As System.Windows.Forms.Timer
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents cbI2CAddress As System.Windows.Forms.ComboBox
  Friend WithEvents gbI2C As System.Windows.Forms.GroupBox
  Friend WithEvents tbARAValue As System.Windows.Forms.TextBox
  Friend WithEvents bMacro As System.Windows.Forms.Button
  Friend WithEvents bScanControl As System.Windows.Forms.Button
  Friend WithEvents bClearEvents As System.Windows.Forms.Button
  Friend WithEvents bReadARA As System.Windows.Forms.Button
  Friend WithEvents bHelp As System.Windows.Forms.Button
  Friend WithEvents gbRegMap As System.Windows.Forms.GroupBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents gbPortVoltage As System.Windows.Forms.GroupBox
  Friend WithEvents lVP1 As System.Windows.Forms.Label
  Friend WithEvents Label80 As System.Windows.Forms.Label
  Friend WithEvents Label79 As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Public WithEvents OBDEREN4266Main As System.Windows.Forms.PictureBox
  Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
  Friend WithEvents lVP3 As System.Windows.Forms.Label
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents lIP4 As System.Windows.Forms.Label
  Friend WithEvents lIP3 As System.Windows.Forms.Label
  Friend WithEvents lVP4 As System.Windows.Forms.Label
  Friend WithEvents lIP2 As System.Windows.Forms.Label
  Friend WithEvents lIP1 As System.Windows.Forms.Label
  Friend WithEvents lVP2 As System.Windows.Forms.Label
  Friend WithEvents Label35 As System.Windows.Forms.Label
  Friend WithEvents Label34 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label33 As System.Windows.Forms.Label
  Friend WithEvents Label32 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents Label31 As System.Windows.Forms.Label
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents Label29 As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label28 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Label26 As System.Windows.Forms.Label
  Friend WithEvents bScanDevices As System.Windows.Forms.Button
  Friend WithEvents lVersion As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents pbLedOn As System.Windows.Forms.PictureBox
  Friend WithEvents pbLedOff As System.Windows.Forms.PictureBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label27 As System.Windows.Forms.Label
  Friend WithEvents lTemperature As System.Windows.Forms.Label
  Friend WithEvents Label37 As System.Windows.Forms.Label
  Friend WithEvents Label36 As System.Windows.Forms.Label
  Friend WithEvents Label42 As System.Windows.Forms.Label
  Friend WithEvents lVeeVoltage As System.Windows.Forms.Label
  Friend WithEvents Label40 As System.Windows.Forms.Label
  Friend WithEvents Label39 As System.Windows.Forms.Label
  Friend WithEvents bDownload As System.Windows.Forms.Button
  Friend WithEvents bGen4 As System.Windows.Forms.Button
End Class
