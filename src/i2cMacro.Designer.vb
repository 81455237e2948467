<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class i2cMacro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(i2cMacro))
        Me.CommonDialogDebuggerOpen = New System.Windows.Forms.OpenFileDialog()
        Me.bMaskAll = New System.Windows.Forms.Button()
        Me.CommonDialogDebuggerSave = New System.Windows.Forms.SaveFileDialog()
        Me.bRegress = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbRdMask = New System.Windows.Forms.TextBox()
        Me.tbWaitMS = New System.Windows.Forms.TextBox()
        Me.chkRecordClicks = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbRdExpected = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbI2CAddress = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbI2CWrData = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tbI2CRdData = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tbI2CChip = New System.Windows.Forms.TextBox()
        Me.bLoadMacro = New System.Windows.Forms.Button()
        Me.bSaveMacro = New System.Windows.Forms.Button()
        Me.bClearMacro = New System.Windows.Forms.Button()
        Me.rtbMacro = New System.Windows.Forms.RichTextBox()
        Me.bWait = New System.Windows.Forms.Button()
        Me.bWrI2C = New System.Windows.Forms.Button()
        Me.bRdVerifyI2C = New System.Windows.Forms.Button()
        Me.bRdI2C = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommonDialogDebuggerOpen
        '
        Me.CommonDialogDebuggerOpen.FileName = "c:\Test\Trace.txt"
        '
        'bMaskAll
        '
        Me.bMaskAll.Location = New System.Drawing.Point(9, 19)
        Me.bMaskAll.Name = "bMaskAll"
        Me.bMaskAll.Size = New System.Drawing.Size(109, 24)
        Me.bMaskAll.TabIndex = 146
        Me.bMaskAll.Text = "Compare All"
        Me.bMaskAll.UseVisualStyleBackColor = True
        '
        'CommonDialogDebuggerSave
        '
        Me.CommonDialogDebuggerSave.FileName = "c:\Test\Trace.txt"
        '
        'bRegress
        '
        Me.bRegress.Location = New System.Drawing.Point(194, 12)
        Me.bRegress.Name = "bRegress"
        Me.bRegress.Size = New System.Drawing.Size(75, 23)
        Me.bRegress.TabIndex = 182
        Me.bRegress.Text = "Execute..."
        Me.bRegress.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(6, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "1 = compare"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(225, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Data"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(191, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 173
        Me.Label6.Text = "Addr"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(156, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 171
        Me.Label5.Text = "Chip"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(109, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "R/W"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(54, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(33, 16)
        Me.Label8.TabIndex = 144
        Me.Label8.Text = "Mask"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbRdMask
        '
        Me.tbRdMask.AcceptsReturn = True
        Me.tbRdMask.BackColor = System.Drawing.SystemColors.Window
        Me.tbRdMask.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbRdMask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbRdMask.Location = New System.Drawing.Point(93, 76)
        Me.tbRdMask.MaxLength = 0
        Me.tbRdMask.Name = "tbRdMask"
        Me.tbRdMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbRdMask.Size = New System.Drawing.Size(25, 20)
        Me.tbRdMask.TabIndex = 142
        Me.tbRdMask.Text = "FF"
        Me.tbRdMask.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbWaitMS
        '
        Me.tbWaitMS.Location = New System.Drawing.Point(299, 413)
        Me.tbWaitMS.Name = "tbWaitMS"
        Me.tbWaitMS.Size = New System.Drawing.Size(46, 20)
        Me.tbWaitMS.TabIndex = 181
        Me.tbWaitMS.Text = "1000"
        Me.tbWaitMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkRecordClicks
        '
        Me.chkRecordClicks.AutoSize = True
        Me.chkRecordClicks.Location = New System.Drawing.Point(275, 16)
        Me.chkRecordClicks.Name = "chkRecordClicks"
        Me.chkRecordClicks.Size = New System.Drawing.Size(92, 17)
        Me.chkRecordClicks.TabIndex = 179
        Me.chkRecordClicks.Tag = "Records clicks in panes outside this window"
        Me.chkRecordClicks.Text = "Record Clicks"
        Me.chkRecordClicks.UseVisualStyleBackColor = True
        Me.chkRecordClicks.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(331, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 178
        Me.Label13.Text = "XOR"
        '
        'tbRdExpected
        '
        Me.tbRdExpected.AcceptsReturn = True
        Me.tbRdExpected.BackColor = System.Drawing.SystemColors.Window
        Me.tbRdExpected.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbRdExpected.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbRdExpected.Location = New System.Drawing.Point(93, 102)
        Me.tbRdExpected.MaxLength = 0
        Me.tbRdExpected.Name = "tbRdExpected"
        Me.tbRdExpected.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbRdExpected.Size = New System.Drawing.Size(25, 20)
        Me.tbRdExpected.TabIndex = 143
        Me.tbRdExpected.Text = "1B"
        Me.tbRdExpected.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(261, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 177
        Me.Label12.Text = "Exp"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(33, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(54, 16)
        Me.Label10.TabIndex = 145
        Me.Label10.Text = "Expected"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(295, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 176
        Me.Label11.Text = "Mask"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Trans Type"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.bMaskAll)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.tbRdMask)
        Me.GroupBox3.Controls.Add(Me.tbRdExpected)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(166, 331)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(127, 130)
        Me.GroupBox3.TabIndex = 161
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Read Verify"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(6, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 144
        Me.Label1.Text = "0 = ignore"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbI2CAddress
        '
        Me.tbI2CAddress.AcceptsReturn = True
        Me.tbI2CAddress.BackColor = System.Drawing.SystemColors.Window
        Me.tbI2CAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CAddress.Location = New System.Drawing.Point(105, 42)
        Me.tbI2CAddress.MaxLength = 0
        Me.tbI2CAddress.Name = "tbI2CAddress"
        Me.tbI2CAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CAddress.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CAddress.TabIndex = 143
        Me.tbI2CAddress.Text = "1B"
        Me.tbI2CAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.tbI2CWrData)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.tbI2CRdData)
        Me.GroupBox2.Controls.Add(Me.tbI2CAddress)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.tbI2CChip)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(16, 328)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(144, 133)
        Me.GroupBox2.TabIndex = 162
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Transaction Details"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(41, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 144
        Me.Label15.Text = "Write Data"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbI2CWrData
        '
        Me.tbI2CWrData.AcceptsReturn = True
        Me.tbI2CWrData.BackColor = System.Drawing.SystemColors.Window
        Me.tbI2CWrData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CWrData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CWrData.Location = New System.Drawing.Point(105, 94)
        Me.tbI2CWrData.MaxLength = 0
        Me.tbI2CWrData.Name = "tbI2CWrData"
        Me.tbI2CWrData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CWrData.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CWrData.TabIndex = 142
        Me.tbI2CWrData.Text = "00"
        Me.tbI2CWrData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(40, 71)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(59, 13)
        Me.Label29.TabIndex = 144
        Me.Label29.Text = "Read Data"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbI2CRdData
        '
        Me.tbI2CRdData.AcceptsReturn = True
        Me.tbI2CRdData.BackColor = System.Drawing.SystemColors.Window
        Me.tbI2CRdData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CRdData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CRdData.Location = New System.Drawing.Point(105, 68)
        Me.tbI2CRdData.MaxLength = 0
        Me.tbI2CRdData.Name = "tbI2CRdData"
        Me.tbI2CRdData.ReadOnly = True
        Me.tbI2CRdData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CRdData.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CRdData.TabIndex = 142
        Me.tbI2CRdData.Text = "00"
        Me.tbI2CRdData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(11, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Chip I2C Address"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(12, 45)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 145
        Me.Label30.Text = "Register Address"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbI2CChip
        '
        Me.tbI2CChip.AcceptsReturn = True
        Me.tbI2CChip.BackColor = System.Drawing.SystemColors.Window
        Me.tbI2CChip.CausesValidation = False
        Me.tbI2CChip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CChip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CChip.Location = New System.Drawing.Point(105, 16)
        Me.tbI2CChip.MaxLength = 0
        Me.tbI2CChip.Name = "tbI2CChip"
        Me.tbI2CChip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CChip.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CChip.TabIndex = 162
        Me.tbI2CChip.Text = "20"
        Me.tbI2CChip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bLoadMacro
        '
        Me.bLoadMacro.Location = New System.Drawing.Point(73, 12)
        Me.bLoadMacro.Name = "bLoadMacro"
        Me.bLoadMacro.Size = New System.Drawing.Size(56, 23)
        Me.bLoadMacro.TabIndex = 156
        Me.bLoadMacro.Text = "Load"
        Me.bLoadMacro.UseVisualStyleBackColor = True
        '
        'bSaveMacro
        '
        Me.bSaveMacro.Location = New System.Drawing.Point(12, 12)
        Me.bSaveMacro.Name = "bSaveMacro"
        Me.bSaveMacro.Size = New System.Drawing.Size(55, 23)
        Me.bSaveMacro.TabIndex = 158
        Me.bSaveMacro.Text = "Save"
        Me.bSaveMacro.UseVisualStyleBackColor = True
        '
        'bClearMacro
        '
        Me.bClearMacro.Location = New System.Drawing.Point(135, 12)
        Me.bClearMacro.Name = "bClearMacro"
        Me.bClearMacro.Size = New System.Drawing.Size(53, 23)
        Me.bClearMacro.TabIndex = 155
        Me.bClearMacro.Text = "Clear"
        Me.bClearMacro.UseVisualStyleBackColor = True
        '
        'rtbMacro
        '
        Me.rtbMacro.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMacro.Location = New System.Drawing.Point(12, 65)
        Me.rtbMacro.Name = "rtbMacro"
        Me.rtbMacro.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbMacro.Size = New System.Drawing.Size(359, 253)
        Me.rtbMacro.TabIndex = 154
        Me.rtbMacro.Text = ""
        '
        'bWait
        '
        Me.bWait.BackColor = System.Drawing.SystemColors.Control
        Me.bWait.Cursor = System.Windows.Forms.Cursors.Default
        Me.bWait.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bWait.Location = New System.Drawing.Point(299, 437)
        Me.bWait.Name = "bWait"
        Me.bWait.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bWait.Size = New System.Drawing.Size(72, 23)
        Me.bWait.TabIndex = 163
        Me.bWait.Text = "Wait"
        Me.bWait.UseVisualStyleBackColor = False
        '
        'bWrI2C
        '
        Me.bWrI2C.BackColor = System.Drawing.SystemColors.Control
        Me.bWrI2C.Cursor = System.Windows.Forms.Cursors.Default
        Me.bWrI2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bWrI2C.Location = New System.Drawing.Point(299, 382)
        Me.bWrI2C.Name = "bWrI2C"
        Me.bWrI2C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bWrI2C.Size = New System.Drawing.Size(72, 23)
        Me.bWrI2C.TabIndex = 165
        Me.bWrI2C.Text = "Write"
        Me.bWrI2C.UseVisualStyleBackColor = False
        '
        'bRdVerifyI2C
        '
        Me.bRdVerifyI2C.BackColor = System.Drawing.SystemColors.Control
        Me.bRdVerifyI2C.Cursor = System.Windows.Forms.Cursors.Default
        Me.bRdVerifyI2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bRdVerifyI2C.Location = New System.Drawing.Point(299, 353)
        Me.bRdVerifyI2C.Name = "bRdVerifyI2C"
        Me.bRdVerifyI2C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bRdVerifyI2C.Size = New System.Drawing.Size(72, 23)
        Me.bRdVerifyI2C.TabIndex = 167
        Me.bRdVerifyI2C.Text = "Read Verify"
        Me.bRdVerifyI2C.UseVisualStyleBackColor = False
        '
        'bRdI2C
        '
        Me.bRdI2C.BackColor = System.Drawing.SystemColors.Control
        Me.bRdI2C.Cursor = System.Windows.Forms.Cursors.Default
        Me.bRdI2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bRdI2C.Location = New System.Drawing.Point(299, 324)
        Me.bRdI2C.Name = "bRdI2C"
        Me.bRdI2C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bRdI2C.Size = New System.Drawing.Size(72, 23)
        Me.bRdI2C.TabIndex = 168
        Me.bRdI2C.Text = "Read"
        Me.bRdI2C.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(351, 416)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(20, 13)
        Me.Label16.TabIndex = 144
        Me.Label16.Text = "ms"
        '
        'i2cMacro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 472)
        Me.Controls.Add(Me.bRegress)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbWaitMS)
        Me.Controls.Add(Me.chkRecordClicks)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.bLoadMacro)
        Me.Controls.Add(Me.bSaveMacro)
        Me.Controls.Add(Me.bClearMacro)
        Me.Controls.Add(Me.rtbMacro)
        Me.Controls.Add(Me.bWait)
        Me.Controls.Add(Me.bWrI2C)
        Me.Controls.Add(Me.bRdVerifyI2C)
        Me.Controls.Add(Me.bRdI2C)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "i2cMacro"
        Me.Text = "I2C Macro Center"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CommonDialogDebuggerOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bMaskAll As System.Windows.Forms.Button
    Public WithEvents CommonDialogDebuggerSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bRegress As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents tbRdMask As System.Windows.Forms.TextBox
    Friend WithEvents tbWaitMS As System.Windows.Forms.TextBox
    Friend WithEvents chkRecordClicks As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents tbRdExpected As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents tbI2CAddress As System.Windows.Forms.TextBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents tbI2CRdData As System.Windows.Forms.TextBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents tbI2CChip As System.Windows.Forms.TextBox
    Friend WithEvents bLoadMacro As System.Windows.Forms.Button
    Friend WithEvents bSaveMacro As System.Windows.Forms.Button
    Friend WithEvents bClearMacro As System.Windows.Forms.Button
    Friend WithEvents rtbMacro As System.Windows.Forms.RichTextBox
    Public WithEvents bWait As System.Windows.Forms.Button
    Public WithEvents bWrI2C As System.Windows.Forms.Button
    Public WithEvents bRdVerifyI2C As System.Windows.Forms.Button
    Public WithEvents bRdI2C As System.Windows.Forms.Button
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents tbI2CWrData As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
