<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class portStatus
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(portStatus))
        Me.gbRegMap = New System.Windows.Forms.GroupBox()
        Me.lMaxPowerDS1 = New System.Windows.Forms.Label()
        Me.lPortA = New System.Windows.Forms.Label()
        Me.lPortB = New System.Windows.Forms.Label()
        Me.lMaxPowerSS1 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lClassResult1B = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lPseAllocPwr1B = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lPseAllocPwr1A = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lDetectResult1B = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lDetectResult1A = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lClassResult1A = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lDetectResult1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lPseAllocPwr1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lClassResult1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pbPortLEDOn1B = New System.Windows.Forms.PictureBox()
        Me.pbPortLEDOn1A = New System.Windows.Forms.PictureBox()
        Me.pbPortLEDOff1A = New System.Windows.Forms.PictureBox()
        Me.pbPortLEDOff1B = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lAcsPower1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lPower1 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.lCurrent1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.gbRegMap.SuspendLayout()
        CType(Me.pbPortLEDOn1B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortLEDOn1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortLEDOff1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortLEDOff1B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbRegMap
        '
        Me.gbRegMap.Controls.Add(Me.lMaxPowerDS1)
        Me.gbRegMap.Controls.Add(Me.lPortA)
        Me.gbRegMap.Controls.Add(Me.lPortB)
        Me.gbRegMap.Controls.Add(Me.lMaxPowerSS1)
        Me.gbRegMap.Controls.Add(Me.Label72)
        Me.gbRegMap.Controls.Add(Me.Label55)
        Me.gbRegMap.Controls.Add(Me.lClassResult1B)
        Me.gbRegMap.Controls.Add(Me.Label29)
        Me.gbRegMap.Controls.Add(Me.Label47)
        Me.gbRegMap.Controls.Add(Me.lPseAllocPwr1B)
        Me.gbRegMap.Controls.Add(Me.Label33)
        Me.gbRegMap.Controls.Add(Me.lPseAllocPwr1A)
        Me.gbRegMap.Controls.Add(Me.Label18)
        Me.gbRegMap.Controls.Add(Me.lDetectResult1B)
        Me.gbRegMap.Controls.Add(Me.Label24)
        Me.gbRegMap.Controls.Add(Me.lDetectResult1A)
        Me.gbRegMap.Controls.Add(Me.Label8)
        Me.gbRegMap.Controls.Add(Me.lClassResult1A)
        Me.gbRegMap.Controls.Add(Me.Label14)
        Me.gbRegMap.Controls.Add(Me.lDetectResult1)
        Me.gbRegMap.Controls.Add(Me.Label5)
        Me.gbRegMap.Controls.Add(Me.lPseAllocPwr1)
        Me.gbRegMap.Controls.Add(Me.Label2)
        Me.gbRegMap.Controls.Add(Me.lClassResult1)
        Me.gbRegMap.Controls.Add(Me.Label3)
        Me.gbRegMap.Controls.Add(Me.pbPortLEDOn1B)
        Me.gbRegMap.Controls.Add(Me.pbPortLEDOn1A)
        Me.gbRegMap.Controls.Add(Me.pbPortLEDOff1A)
        Me.gbRegMap.Controls.Add(Me.pbPortLEDOff1B)
        Me.gbRegMap.Controls.Add(Me.Label12)
        Me.gbRegMap.Controls.Add(Me.Label1)
        Me.gbRegMap.Controls.Add(Me.lAcsPower1)
        Me.gbRegMap.Controls.Add(Me.Label23)
        Me.gbRegMap.Controls.Add(Me.lPower1)
        Me.gbRegMap.Controls.Add(Me.Label79)
        Me.gbRegMap.Controls.Add(Me.lCurrent1)
        Me.gbRegMap.Controls.Add(Me.Label28)
        Me.gbRegMap.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRegMap.Location = New System.Drawing.Point(0, 3)
        Me.gbRegMap.Name = "gbRegMap"
        Me.gbRegMap.Size = New System.Drawing.Size(316, 380)
        Me.gbRegMap.TabIndex = 8
        Me.gbRegMap.TabStop = False
        Me.gbRegMap.Text = "Port 1 Status"
        '
        'lMaxPowerDS1
        '
        Me.lMaxPowerDS1.BackColor = System.Drawing.Color.White
        Me.lMaxPowerDS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMaxPowerDS1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lMaxPowerDS1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMaxPowerDS1.ForeColor = System.Drawing.Color.Black
        Me.lMaxPowerDS1.Location = New System.Drawing.Point(99, 252)
        Me.lMaxPowerDS1.Name = "lMaxPowerDS1"
        Me.lMaxPowerDS1.Size = New System.Drawing.Size(198, 16)
        Me.lMaxPowerDS1.TabIndex = 6
        Me.lMaxPowerDS1.Tag = "Pretty"
        Me.lMaxPowerDS1.Text = "N/A"
        Me.lMaxPowerDS1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lPortA
        '
        Me.lPortA.AutoSize = True
        Me.lPortA.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPortA.Location = New System.Drawing.Point(13, 73)
        Me.lPortA.Name = "lPortA"
        Me.lPortA.Size = New System.Drawing.Size(46, 14)
        Me.lPortA.TabIndex = 26
        Me.lPortA.Text = "Port 1A:"
        '
        'lPortB
        '
        Me.lPortB.AutoSize = True
        Me.lPortB.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPortB.Location = New System.Drawing.Point(13, 146)
        Me.lPortB.Name = "lPortB"
        Me.lPortB.Size = New System.Drawing.Size(45, 14)
        Me.lPortB.TabIndex = 25
        Me.lPortB.Text = "Port 1B:"
        '
        'lMaxPowerSS1
        '
        Me.lMaxPowerSS1.BackColor = System.Drawing.Color.White
        Me.lMaxPowerSS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMaxPowerSS1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lMaxPowerSS1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMaxPowerSS1.ForeColor = System.Drawing.Color.Black
        Me.lMaxPowerSS1.Location = New System.Drawing.Point(99, 237)
        Me.lMaxPowerSS1.Name = "lMaxPowerSS1"
        Me.lMaxPowerSS1.Size = New System.Drawing.Size(198, 16)
        Me.lMaxPowerSS1.TabIndex = 6
        Me.lMaxPowerSS1.Tag = "Pretty"
        Me.lMaxPowerSS1.Text = "N/A"
        Me.lMaxPowerSS1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(13, 219)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(108, 14)
        Me.Label72.TabIndex = 15
        Me.Label72.Text = "PSE Maximum Power"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label55.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(16, 252)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(85, 16)
        Me.Label55.TabIndex = 6
        Me.Label55.Text = "Max Power, DS"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lClassResult1B
        '
        Me.lClassResult1B.BackColor = System.Drawing.Color.White
        Me.lClassResult1B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lClassResult1B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lClassResult1B.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClassResult1B.ForeColor = System.Drawing.Color.Black
        Me.lClassResult1B.Location = New System.Drawing.Point(100, 179)
        Me.lClassResult1B.Name = "lClassResult1B"
        Me.lClassResult1B.Size = New System.Drawing.Size(198, 16)
        Me.lClassResult1B.TabIndex = 18
        Me.lClassResult1B.Tag = "Pretty"
        Me.lClassResult1B.Text = "N/A"
        Me.lClassResult1B.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label29.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(16, 179)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 16)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "Class Result"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label47.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(16, 237)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(85, 16)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "Max Power, SS"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPseAllocPwr1B
        '
        Me.lPseAllocPwr1B.BackColor = System.Drawing.Color.White
        Me.lPseAllocPwr1B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPseAllocPwr1B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPseAllocPwr1B.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPseAllocPwr1B.ForeColor = System.Drawing.Color.Black
        Me.lPseAllocPwr1B.Location = New System.Drawing.Point(100, 194)
        Me.lPseAllocPwr1B.Name = "lPseAllocPwr1B"
        Me.lPseAllocPwr1B.Size = New System.Drawing.Size(198, 16)
        Me.lPseAllocPwr1B.TabIndex = 20
        Me.lPseAllocPwr1B.Tag = "Pretty"
        Me.lPseAllocPwr1B.Text = "N/A"
        Me.lPseAllocPwr1B.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label33.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(16, 194)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(85, 16)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Alloc. Power"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPseAllocPwr1A
        '
        Me.lPseAllocPwr1A.BackColor = System.Drawing.Color.White
        Me.lPseAllocPwr1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPseAllocPwr1A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPseAllocPwr1A.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPseAllocPwr1A.ForeColor = System.Drawing.Color.Black
        Me.lPseAllocPwr1A.Location = New System.Drawing.Point(100, 121)
        Me.lPseAllocPwr1A.Name = "lPseAllocPwr1A"
        Me.lPseAllocPwr1A.Size = New System.Drawing.Size(198, 16)
        Me.lPseAllocPwr1A.TabIndex = 14
        Me.lPseAllocPwr1A.Tag = "Pretty"
        Me.lPseAllocPwr1A.Text = "N/A"
        Me.lPseAllocPwr1A.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(16, 121)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 16)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Alloc. Power"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDetectResult1B
        '
        Me.lDetectResult1B.BackColor = System.Drawing.Color.White
        Me.lDetectResult1B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDetectResult1B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lDetectResult1B.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDetectResult1B.ForeColor = System.Drawing.Color.Black
        Me.lDetectResult1B.Location = New System.Drawing.Point(100, 164)
        Me.lDetectResult1B.Name = "lDetectResult1B"
        Me.lDetectResult1B.Size = New System.Drawing.Size(198, 16)
        Me.lDetectResult1B.TabIndex = 16
        Me.lDetectResult1B.Tag = "Pretty"
        Me.lDetectResult1B.Text = "N/A"
        Me.lDetectResult1B.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(16, 164)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 16)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Detect Result"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDetectResult1A
        '
        Me.lDetectResult1A.BackColor = System.Drawing.Color.White
        Me.lDetectResult1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDetectResult1A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lDetectResult1A.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDetectResult1A.ForeColor = System.Drawing.Color.Black
        Me.lDetectResult1A.Location = New System.Drawing.Point(100, 91)
        Me.lDetectResult1A.Name = "lDetectResult1A"
        Me.lDetectResult1A.Size = New System.Drawing.Size(198, 16)
        Me.lDetectResult1A.TabIndex = 10
        Me.lDetectResult1A.Tag = "Pretty"
        Me.lDetectResult1A.Text = "N/A"
        Me.lDetectResult1A.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(16, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Detect Result"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lClassResult1A
        '
        Me.lClassResult1A.BackColor = System.Drawing.Color.White
        Me.lClassResult1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lClassResult1A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lClassResult1A.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClassResult1A.ForeColor = System.Drawing.Color.Black
        Me.lClassResult1A.Location = New System.Drawing.Point(100, 106)
        Me.lClassResult1A.Name = "lClassResult1A"
        Me.lClassResult1A.Size = New System.Drawing.Size(198, 16)
        Me.lClassResult1A.TabIndex = 12
        Me.lClassResult1A.Tag = "Pretty"
        Me.lClassResult1A.Text = "N/A"
        Me.lClassResult1A.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(16, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 16)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Class Result"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDetectResult1
        '
        Me.lDetectResult1.BackColor = System.Drawing.Color.White
        Me.lDetectResult1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDetectResult1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lDetectResult1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDetectResult1.ForeColor = System.Drawing.Color.Black
        Me.lDetectResult1.Location = New System.Drawing.Point(100, 18)
        Me.lDetectResult1.Name = "lDetectResult1"
        Me.lDetectResult1.Size = New System.Drawing.Size(198, 16)
        Me.lDetectResult1.TabIndex = 6
        Me.lDetectResult1.Tag = "Pretty"
        Me.lDetectResult1.Text = "N/A"
        Me.lDetectResult1.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'lPseAllocPwr1
        '
        Me.lPseAllocPwr1.BackColor = System.Drawing.Color.White
        Me.lPseAllocPwr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPseAllocPwr1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPseAllocPwr1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPseAllocPwr1.ForeColor = System.Drawing.Color.Black
        Me.lPseAllocPwr1.Location = New System.Drawing.Point(100, 48)
        Me.lPseAllocPwr1.Name = "lPseAllocPwr1"
        Me.lPseAllocPwr1.Size = New System.Drawing.Size(198, 16)
        Me.lPseAllocPwr1.TabIndex = 6
        Me.lPseAllocPwr1.Tag = "Pretty"
        Me.lPseAllocPwr1.Text = "N/A"
        Me.lPseAllocPwr1.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'lClassResult1
        '
        Me.lClassResult1.BackColor = System.Drawing.Color.White
        Me.lClassResult1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lClassResult1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lClassResult1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClassResult1.ForeColor = System.Drawing.Color.Black
        Me.lClassResult1.Location = New System.Drawing.Point(100, 33)
        Me.lClassResult1.Name = "lClassResult1"
        Me.lClassResult1.Size = New System.Drawing.Size(198, 16)
        Me.lClassResult1.TabIndex = 6
        Me.lClassResult1.Tag = "Pretty"
        Me.lClassResult1.Text = "N/A"
        Me.lClassResult1.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'pbPortLEDOn1B
        '
        Me.pbPortLEDOn1B.Image = CType(resources.GetObject("pbPortLEDOn1B.Image"), System.Drawing.Image)
        Me.pbPortLEDOn1B.Location = New System.Drawing.Point(67, 146)
        Me.pbPortLEDOn1B.Name = "pbPortLEDOn1B"
        Me.pbPortLEDOn1B.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOn1B.TabIndex = 23
        Me.pbPortLEDOn1B.TabStop = False
        Me.pbPortLEDOn1B.Visible = False
        '
        'pbPortLEDOn1A
        '
        Me.pbPortLEDOn1A.Image = CType(resources.GetObject("pbPortLEDOn1A.Image"), System.Drawing.Image)
        Me.pbPortLEDOn1A.Location = New System.Drawing.Point(67, 73)
        Me.pbPortLEDOn1A.Name = "pbPortLEDOn1A"
        Me.pbPortLEDOn1A.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOn1A.TabIndex = 5
        Me.pbPortLEDOn1A.TabStop = False
        Me.pbPortLEDOn1A.Visible = False
        '
        'pbPortLEDOff1A
        '
        Me.pbPortLEDOff1A.Image = CType(resources.GetObject("pbPortLEDOff1A.Image"), System.Drawing.Image)
        Me.pbPortLEDOff1A.Location = New System.Drawing.Point(67, 73)
        Me.pbPortLEDOff1A.Name = "pbPortLEDOff1A"
        Me.pbPortLEDOff1A.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOff1A.TabIndex = 4
        Me.pbPortLEDOff1A.TabStop = False
        '
        'pbPortLEDOff1B
        '
        Me.pbPortLEDOff1B.Image = CType(resources.GetObject("pbPortLEDOff1B.Image"), System.Drawing.Image)
        Me.pbPortLEDOff1B.Location = New System.Drawing.Point(67, 146)
        Me.pbPortLEDOff1B.Name = "pbPortLEDOff1B"
        Me.pbPortLEDOff1B.Size = New System.Drawing.Size(16, 14)
        Me.pbPortLEDOff1B.TabIndex = 22
        Me.pbPortLEDOff1B.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 334)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 14)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Autoclass"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 277)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Port Measurements"
        '
        'lAcsPower1
        '
        Me.lAcsPower1.BackColor = System.Drawing.Color.White
        Me.lAcsPower1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAcsPower1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lAcsPower1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAcsPower1.ForeColor = System.Drawing.Color.Black
        Me.lAcsPower1.Location = New System.Drawing.Point(100, 352)
        Me.lAcsPower1.Name = "lAcsPower1"
        Me.lAcsPower1.Size = New System.Drawing.Size(198, 16)
        Me.lAcsPower1.TabIndex = 6
        Me.lAcsPower1.Tag = "Pretty"
        Me.lAcsPower1.Text = "N/A"
        Me.lAcsPower1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(16, 352)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 16)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Meas'd Power"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPower1
        '
        Me.lPower1.BackColor = System.Drawing.Color.White
        Me.lPower1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPower1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lPower1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPower1.ForeColor = System.Drawing.Color.Black
        Me.lPower1.Location = New System.Drawing.Point(100, 294)
        Me.lPower1.Name = "lPower1"
        Me.lPower1.Size = New System.Drawing.Size(198, 16)
        Me.lPower1.TabIndex = 6
        Me.lPower1.Tag = "Pretty"
        Me.lPower1.Text = "N/A"
        Me.lPower1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label79.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(16, 294)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(85, 16)
        Me.Label79.TabIndex = 6
        Me.Label79.Text = "Port Power"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lCurrent1
        '
        Me.lCurrent1.BackColor = System.Drawing.Color.White
        Me.lCurrent1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCurrent1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lCurrent1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCurrent1.ForeColor = System.Drawing.Color.Black
        Me.lCurrent1.Location = New System.Drawing.Point(100, 309)
        Me.lCurrent1.Name = "lCurrent1"
        Me.lCurrent1.Size = New System.Drawing.Size(198, 16)
        Me.lCurrent1.TabIndex = 6
        Me.lCurrent1.Tag = "Pretty"
        Me.lCurrent1.Text = "N/A"
        Me.lCurrent1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label28.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(16, 309)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(85, 16)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Port Current"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'portStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbRegMap)
        Me.Name = "portStatus"
        Me.Size = New System.Drawing.Size(316, 382)
        Me.gbRegMap.ResumeLayout(False)
        Me.gbRegMap.PerformLayout()
        CType(Me.pbPortLEDOn1B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortLEDOn1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortLEDOff1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortLEDOff1B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbRegMap As GroupBox
    Friend WithEvents lMaxPowerDS1 As Label
    Friend WithEvents lPortA As Label
    Friend WithEvents lPortB As Label
    Friend WithEvents lMaxPowerSS1 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents lClassResult1B As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents lPseAllocPwr1B As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents lPseAllocPwr1A As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents lDetectResult1B As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents lDetectResult1A As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lClassResult1A As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lDetectResult1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lPseAllocPwr1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lClassResult1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents pbPortLEDOn1B As PictureBox
    Friend WithEvents pbPortLEDOn1A As PictureBox
    Friend WithEvents pbPortLEDOff1A As PictureBox
    Friend WithEvents pbPortLEDOff1B As PictureBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lAcsPower1 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents lPower1 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents lCurrent1 As Label
    Friend WithEvents Label28 As Label
End Class
