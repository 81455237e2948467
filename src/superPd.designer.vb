<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class superPd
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(superPd))
        Me.gbPortRegisters = New System.Windows.Forms.GroupBox()
        Me.dgvPd = New System.Windows.Forms.DataGridView()
        Me.Physical = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Logical = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PdEn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clsEn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EnPlus = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EnPlusPlus = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cls4En = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cls5En = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Detect = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Cls = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clsOver = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.markOver = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clsConfig = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.inOver = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.currOver = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.currConfig = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.AutoClsEn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DualSig = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.pdtype = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clsPulseCnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClsGranted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbWriteControl = New System.Windows.Forms.GroupBox()
        Me.bWriteAll = New System.Windows.Forms.Button()
        Me.rbWriteManual = New System.Windows.Forms.RadioButton()
        Me.rbWriteAuto = New System.Windows.Forms.RadioButton()
        Me.rbReadManual = New System.Windows.Forms.RadioButton()
        Me.bReadAll = New System.Windows.Forms.Button()
        Me.gbReadControl = New System.Windows.Forms.GroupBox()
        Me.rbReadAuto = New System.Windows.Forms.RadioButton()
        Me.pdTimer = New System.Windows.Forms.Timer(Me.components)
        Me.bAllClass3 = New System.Windows.Forms.Button()
        Me.bAllClass4 = New System.Windows.Forms.Button()
        Me.bAllReset = New System.Windows.Forms.Button()
        Me.bAllSSClass1 = New System.Windows.Forms.Button()
        Me.bAllSSClass2 = New System.Windows.Forms.Button()
        Me.bAllSSClass3 = New System.Windows.Forms.Button()
        Me.bAllSSClass4 = New System.Windows.Forms.Button()
        Me.bAllSSClass5 = New System.Windows.Forms.Button()
        Me.bAllSSClass6 = New System.Windows.Forms.Button()
        Me.bAllSSClass7 = New System.Windows.Forms.Button()
        Me.bAllSSClass8 = New System.Windows.Forms.Button()
        Me.bAllDSClass1 = New System.Windows.Forms.Button()
        Me.bAllDSClass2 = New System.Windows.Forms.Button()
        Me.bAllDSClass3 = New System.Windows.Forms.Button()
        Me.bAllDSClass4 = New System.Windows.Forms.Button()
        Me.bAllDSClass5 = New System.Windows.Forms.Button()
        CType(Me.dgvPd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbWriteControl.SuspendLayout()
        Me.gbReadControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPortRegisters
        '
        Me.gbPortRegisters.Location = New System.Drawing.Point(9, 7)
        Me.gbPortRegisters.Name = "gbPortRegisters"
        Me.gbPortRegisters.Size = New System.Drawing.Size(1110, 309)
        Me.gbPortRegisters.TabIndex = 31
        Me.gbPortRegisters.TabStop = False
        Me.gbPortRegisters.Text = "Port Simulator Control/Status"
        '
        'dgvPd
        '
        Me.dgvPd.AllowUserToAddRows = False
        Me.dgvPd.AllowUserToDeleteRows = False
        Me.dgvPd.AllowUserToResizeColumns = False
        Me.dgvPd.AllowUserToResizeRows = False
        Me.dgvPd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Physical, Me.Logical, Me.State, Me.PdEn, Me.clsEn, Me.EnPlus, Me.EnPlusPlus, Me.cls4En, Me.cls5En, Me.Detect, Me.Cls, Me.clsOver, Me.markOver, Me.clsConfig, Me.inOver, Me.currOver, Me.currConfig, Me.AutoClsEn, Me.DualSig, Me.pdtype, Me.clsPulseCnt, Me.ClsGranted})
        Me.dgvPd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvPd.Location = New System.Drawing.Point(28, 26)
        Me.dgvPd.Name = "dgvPd"
        Me.dgvPd.RowHeadersVisible = False
        Me.dgvPd.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPd.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvPd.Size = New System.Drawing.Size(1081, 284)
        Me.dgvPd.TabIndex = 0
        '
        'Physical
        '
        Me.Physical.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Physical.DefaultCellStyle = DataGridViewCellStyle1
        Me.Physical.FillWeight = 1.0!
        Me.Physical.Frozen = True
        Me.Physical.HeaderText = "Physical"
        Me.Physical.Name = "Physical"
        Me.Physical.ReadOnly = True
        Me.Physical.Width = 55
        '
        'Logical
        '
        Me.Logical.FillWeight = 1.0!
        Me.Logical.Frozen = True
        Me.Logical.HeaderText = "Logical"
        Me.Logical.MaxDropDownItems = 12
        Me.Logical.Name = "Logical"
        Me.Logical.Width = 46
        '
        'State
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.State.DefaultCellStyle = DataGridViewCellStyle2
        Me.State.Frozen = True
        Me.State.HeaderText = "State"
        Me.State.Name = "State"
        Me.State.ReadOnly = True
        Me.State.Width = 90
        '
        'PdEn
        '
        Me.PdEn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.PdEn.FillWeight = 1.0!
        Me.PdEn.Frozen = True
        Me.PdEn.HeaderText = "PdEn"
        Me.PdEn.Name = "PdEn"
        Me.PdEn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PdEn.Width = 39
        '
        'clsEn
        '
        Me.clsEn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.clsEn.FalseValue = "False"
        Me.clsEn.FillWeight = 1.0!
        Me.clsEn.Frozen = True
        Me.clsEn.HeaderText = "clsEn"
        Me.clsEn.IndeterminateValue = "False"
        Me.clsEn.Name = "clsEn"
        Me.clsEn.TrueValue = "True"
        Me.clsEn.Width = 39
        '
        'EnPlus
        '
        Me.EnPlus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.EnPlus.FalseValue = "false"
        Me.EnPlus.FillWeight = 1.0!
        Me.EnPlus.Frozen = True
        Me.EnPlus.HeaderText = "En+"
        Me.EnPlus.IndeterminateValue = "false"
        Me.EnPlus.Name = "EnPlus"
        Me.EnPlus.TrueValue = "true"
        Me.EnPlus.Visible = False
        '
        'EnPlusPlus
        '
        Me.EnPlusPlus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.EnPlusPlus.FalseValue = "false"
        Me.EnPlusPlus.FillWeight = 1.0!
        Me.EnPlusPlus.Frozen = True
        Me.EnPlusPlus.HeaderText = "En++"
        Me.EnPlusPlus.IndeterminateValue = "false"
        Me.EnPlusPlus.Name = "EnPlusPlus"
        Me.EnPlusPlus.TrueValue = "true"
        Me.EnPlusPlus.Visible = False
        '
        'cls4En
        '
        Me.cls4En.FalseValue = "false"
        Me.cls4En.Frozen = True
        Me.cls4En.HeaderText = "cls4En"
        Me.cls4En.IndeterminateValue = "false"
        Me.cls4En.Name = "cls4En"
        Me.cls4En.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cls4En.TrueValue = "true"
        Me.cls4En.Visible = False
        Me.cls4En.Width = 50
        '
        'cls5En
        '
        Me.cls5En.FalseValue = "false"
        Me.cls5En.Frozen = True
        Me.cls5En.HeaderText = "cls5En"
        Me.cls5En.IndeterminateValue = "false"
        Me.cls5En.Name = "cls5En"
        Me.cls5En.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cls5En.TrueValue = "true"
        Me.cls5En.Visible = False
        Me.cls5En.Width = 50
        '
        'Detect
        '
        Me.Detect.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Detect.DropDownWidth = 200
        Me.Detect.Frozen = True
        Me.Detect.HeaderText = "Detect"
        Me.Detect.MaxDropDownItems = 16
        Me.Detect.Name = "Detect"
        '
        'Cls
        '
        Me.Cls.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cls.DropDownWidth = 150
        Me.Cls.Frozen = True
        Me.Cls.HeaderText = "Cls"
        Me.Cls.MaxDropDownItems = 16
        Me.Cls.Name = "Cls"
        Me.Cls.Width = 62
        '
        'clsOver
        '
        Me.clsOver.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.clsOver.FillWeight = 1.0!
        Me.clsOver.Frozen = True
        Me.clsOver.HeaderText = "clsOver"
        Me.clsOver.Name = "clsOver"
        Me.clsOver.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clsOver.Width = 49
        '
        'markOver
        '
        Me.markOver.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.markOver.Frozen = True
        Me.markOver.HeaderText = "markOver"
        Me.markOver.Name = "markOver"
        Me.markOver.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.markOver.Width = 59
        '
        'clsConfig
        '
        Me.clsConfig.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.clsConfig.Frozen = True
        Me.clsConfig.HeaderText = "clsConfig"
        Me.clsConfig.Name = "clsConfig"
        Me.clsConfig.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clsConfig.Text = "Config..."
        Me.clsConfig.UseColumnTextForButtonValue = True
        Me.clsConfig.Width = 56
        '
        'inOver
        '
        Me.inOver.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.inOver.Frozen = True
        Me.inOver.HeaderText = "inOver"
        Me.inOver.Name = "inOver"
        Me.inOver.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.inOver.Width = 44
        '
        'currOver
        '
        Me.currOver.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.currOver.Frozen = True
        Me.currOver.HeaderText = "currOver"
        Me.currOver.Name = "currOver"
        Me.currOver.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.currOver.Width = 54
        '
        'currConfig
        '
        Me.currConfig.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.currConfig.Frozen = True
        Me.currConfig.HeaderText = "currConfig"
        Me.currConfig.Name = "currConfig"
        Me.currConfig.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.currConfig.Text = "Config..."
        Me.currConfig.UseColumnTextForButtonValue = True
        Me.currConfig.Width = 61
        '
        'AutoClsEn
        '
        Me.AutoClsEn.FalseValue = "false"
        Me.AutoClsEn.Frozen = True
        Me.AutoClsEn.HeaderText = "AutoClsEn"
        Me.AutoClsEn.IndeterminateValue = "false"
        Me.AutoClsEn.Name = "AutoClsEn"
        Me.AutoClsEn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AutoClsEn.TrueValue = "true"
        Me.AutoClsEn.Width = 60
        '
        'DualSig
        '
        Me.DualSig.FalseValue = "false"
        Me.DualSig.Frozen = True
        Me.DualSig.HeaderText = "DualSig"
        Me.DualSig.IndeterminateValue = "false"
        Me.DualSig.Name = "DualSig"
        Me.DualSig.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DualSig.TrueValue = "true"
        Me.DualSig.Width = 50
        '
        'pdtype
        '
        Me.pdtype.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.pdtype.Frozen = True
        Me.pdtype.HeaderText = "pdtype"
        Me.pdtype.Name = "pdtype"
        Me.pdtype.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.pdtype.Width = 60
        '
        'clsPulseCnt
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.clsPulseCnt.DefaultCellStyle = DataGridViewCellStyle3
        Me.clsPulseCnt.Frozen = True
        Me.clsPulseCnt.HeaderText = "clsPulseCnt"
        Me.clsPulseCnt.Name = "clsPulseCnt"
        Me.clsPulseCnt.ReadOnly = True
        Me.clsPulseCnt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clsPulseCnt.Width = 70
        '
        'ClsGranted
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        Me.ClsGranted.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClsGranted.Frozen = True
        Me.ClsGranted.HeaderText = "ClsGranted"
        Me.ClsGranted.Name = "ClsGranted"
        Me.ClsGranted.ReadOnly = True
        Me.ClsGranted.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClsGranted.Width = 70
        '
        'gbWriteControl
        '
        Me.gbWriteControl.Controls.Add(Me.bWriteAll)
        Me.gbWriteControl.Controls.Add(Me.rbWriteManual)
        Me.gbWriteControl.Controls.Add(Me.rbWriteAuto)
        Me.gbWriteControl.Location = New System.Drawing.Point(207, 322)
        Me.gbWriteControl.Name = "gbWriteControl"
        Me.gbWriteControl.Size = New System.Drawing.Size(248, 40)
        Me.gbWriteControl.TabIndex = 33
        Me.gbWriteControl.TabStop = False
        Me.gbWriteControl.Text = "Write Control"
        '
        'bWriteAll
        '
        Me.bWriteAll.Location = New System.Drawing.Point(125, 12)
        Me.bWriteAll.Name = "bWriteAll"
        Me.bWriteAll.Size = New System.Drawing.Size(114, 22)
        Me.bWriteAll.TabIndex = 20
        Me.bWriteAll.Text = "Write Outstanding"
        Me.bWriteAll.UseVisualStyleBackColor = True
        '
        'rbWriteManual
        '
        Me.rbWriteManual.AutoSize = True
        Me.rbWriteManual.Location = New System.Drawing.Point(59, 19)
        Me.rbWriteManual.Name = "rbWriteManual"
        Me.rbWriteManual.Size = New System.Drawing.Size(60, 17)
        Me.rbWriteManual.TabIndex = 18
        Me.rbWriteManual.Text = "Manual"
        Me.rbWriteManual.UseVisualStyleBackColor = True
        '
        'rbWriteAuto
        '
        Me.rbWriteAuto.AutoSize = True
        Me.rbWriteAuto.Checked = True
        Me.rbWriteAuto.Location = New System.Drawing.Point(6, 19)
        Me.rbWriteAuto.Name = "rbWriteAuto"
        Me.rbWriteAuto.Size = New System.Drawing.Size(47, 17)
        Me.rbWriteAuto.TabIndex = 18
        Me.rbWriteAuto.TabStop = True
        Me.rbWriteAuto.Text = "Auto"
        Me.rbWriteAuto.UseVisualStyleBackColor = True
        '
        'rbReadManual
        '
        Me.rbReadManual.AutoSize = True
        Me.rbReadManual.Location = New System.Drawing.Point(59, 19)
        Me.rbReadManual.Name = "rbReadManual"
        Me.rbReadManual.Size = New System.Drawing.Size(60, 17)
        Me.rbReadManual.TabIndex = 18
        Me.rbReadManual.Text = "Manual"
        Me.rbReadManual.UseVisualStyleBackColor = True
        '
        'bReadAll
        '
        Me.bReadAll.Location = New System.Drawing.Point(125, 12)
        Me.bReadAll.Name = "bReadAll"
        Me.bReadAll.Size = New System.Drawing.Size(59, 22)
        Me.bReadAll.TabIndex = 20
        Me.bReadAll.Text = "Read All"
        Me.bReadAll.UseVisualStyleBackColor = True
        '
        'gbReadControl
        '
        Me.gbReadControl.Controls.Add(Me.bReadAll)
        Me.gbReadControl.Controls.Add(Me.rbReadManual)
        Me.gbReadControl.Controls.Add(Me.rbReadAuto)
        Me.gbReadControl.Location = New System.Drawing.Point(9, 322)
        Me.gbReadControl.Name = "gbReadControl"
        Me.gbReadControl.Size = New System.Drawing.Size(192, 40)
        Me.gbReadControl.TabIndex = 32
        Me.gbReadControl.TabStop = False
        Me.gbReadControl.Text = "Read Control"
        '
        'rbReadAuto
        '
        Me.rbReadAuto.AutoSize = True
        Me.rbReadAuto.Checked = True
        Me.rbReadAuto.Location = New System.Drawing.Point(6, 19)
        Me.rbReadAuto.Name = "rbReadAuto"
        Me.rbReadAuto.Size = New System.Drawing.Size(47, 17)
        Me.rbReadAuto.TabIndex = 18
        Me.rbReadAuto.TabStop = True
        Me.rbReadAuto.Text = "Auto"
        Me.rbReadAuto.UseVisualStyleBackColor = True
        '
        'pdTimer
        '
        Me.pdTimer.Enabled = True
        Me.pdTimer.Interval = 1000
        '
        'bAllClass3
        '
        Me.bAllClass3.AutoSize = True
        Me.bAllClass3.Location = New System.Drawing.Point(465, 333)
        Me.bAllClass3.Name = "bAllClass3"
        Me.bAllClass3.Size = New System.Drawing.Size(54, 23)
        Me.bAllClass3.TabIndex = 35
        Me.bAllClass3.Text = "All CL3"
        Me.bAllClass3.UseVisualStyleBackColor = True
        '
        'bAllClass4
        '
        Me.bAllClass4.AutoSize = True
        Me.bAllClass4.Location = New System.Drawing.Point(525, 333)
        Me.bAllClass4.Name = "bAllClass4"
        Me.bAllClass4.Size = New System.Drawing.Size(54, 23)
        Me.bAllClass4.TabIndex = 35
        Me.bAllClass4.Text = "All CL4"
        Me.bAllClass4.UseVisualStyleBackColor = True
        '
        'bAllReset
        '
        Me.bAllReset.AutoSize = True
        Me.bAllReset.Location = New System.Drawing.Point(585, 333)
        Me.bAllReset.Name = "bAllReset"
        Me.bAllReset.Size = New System.Drawing.Size(57, 23)
        Me.bAllReset.TabIndex = 35
        Me.bAllReset.Text = "All Rst"
        Me.bAllReset.UseVisualStyleBackColor = True
        '
        'bAllSSClass1
        '
        Me.bAllSSClass1.AutoSize = True
        Me.bAllSSClass1.Location = New System.Drawing.Point(15, 368)
        Me.bAllSSClass1.Name = "bAllSSClass1"
        Me.bAllSSClass1.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass1.TabIndex = 37
        Me.bAllSSClass1.Text = "All SS CL1"
        Me.bAllSSClass1.UseVisualStyleBackColor = True
        '
        'bAllSSClass2
        '
        Me.bAllSSClass2.AutoSize = True
        Me.bAllSSClass2.Location = New System.Drawing.Point(88, 368)
        Me.bAllSSClass2.Name = "bAllSSClass2"
        Me.bAllSSClass2.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass2.TabIndex = 38
        Me.bAllSSClass2.Text = "All SS CL2"
        Me.bAllSSClass2.UseVisualStyleBackColor = True
        '
        'bAllSSClass3
        '
        Me.bAllSSClass3.AutoSize = True
        Me.bAllSSClass3.Location = New System.Drawing.Point(161, 368)
        Me.bAllSSClass3.Name = "bAllSSClass3"
        Me.bAllSSClass3.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass3.TabIndex = 39
        Me.bAllSSClass3.Text = "All SS CL3"
        Me.bAllSSClass3.UseVisualStyleBackColor = True
        '
        'bAllSSClass4
        '
        Me.bAllSSClass4.AutoSize = True
        Me.bAllSSClass4.Location = New System.Drawing.Point(234, 368)
        Me.bAllSSClass4.Name = "bAllSSClass4"
        Me.bAllSSClass4.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass4.TabIndex = 40
        Me.bAllSSClass4.Text = "All SS CL4"
        Me.bAllSSClass4.UseVisualStyleBackColor = True
        '
        'bAllSSClass5
        '
        Me.bAllSSClass5.AutoSize = True
        Me.bAllSSClass5.Location = New System.Drawing.Point(307, 368)
        Me.bAllSSClass5.Name = "bAllSSClass5"
        Me.bAllSSClass5.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass5.TabIndex = 41
        Me.bAllSSClass5.Text = "All SS CL5"
        Me.bAllSSClass5.UseVisualStyleBackColor = True
        '
        'bAllSSClass6
        '
        Me.bAllSSClass6.AutoSize = True
        Me.bAllSSClass6.Location = New System.Drawing.Point(379, 368)
        Me.bAllSSClass6.Name = "bAllSSClass6"
        Me.bAllSSClass6.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass6.TabIndex = 42
        Me.bAllSSClass6.Text = "All SS CL6"
        Me.bAllSSClass6.UseVisualStyleBackColor = True
        '
        'bAllSSClass7
        '
        Me.bAllSSClass7.AutoSize = True
        Me.bAllSSClass7.Location = New System.Drawing.Point(452, 368)
        Me.bAllSSClass7.Name = "bAllSSClass7"
        Me.bAllSSClass7.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass7.TabIndex = 43
        Me.bAllSSClass7.Text = "All SS CL7"
        Me.bAllSSClass7.UseVisualStyleBackColor = True
        '
        'bAllSSClass8
        '
        Me.bAllSSClass8.AutoSize = True
        Me.bAllSSClass8.Location = New System.Drawing.Point(525, 368)
        Me.bAllSSClass8.Name = "bAllSSClass8"
        Me.bAllSSClass8.Size = New System.Drawing.Size(67, 23)
        Me.bAllSSClass8.TabIndex = 44
        Me.bAllSSClass8.Text = "All SS CL8"
        Me.bAllSSClass8.UseVisualStyleBackColor = True
        '
        'bAllDSClass1
        '
        Me.bAllDSClass1.AutoSize = True
        Me.bAllDSClass1.Location = New System.Drawing.Point(628, 368)
        Me.bAllDSClass1.Name = "bAllDSClass1"
        Me.bAllDSClass1.Size = New System.Drawing.Size(68, 23)
        Me.bAllDSClass1.TabIndex = 45
        Me.bAllDSClass1.Text = "All DS CL1"
        Me.bAllDSClass1.UseVisualStyleBackColor = True
        '
        'bAllDSClass2
        '
        Me.bAllDSClass2.AutoSize = True
        Me.bAllDSClass2.Location = New System.Drawing.Point(702, 368)
        Me.bAllDSClass2.Name = "bAllDSClass2"
        Me.bAllDSClass2.Size = New System.Drawing.Size(68, 23)
        Me.bAllDSClass2.TabIndex = 46
        Me.bAllDSClass2.Text = "All DS CL2"
        Me.bAllDSClass2.UseVisualStyleBackColor = True
        '
        'bAllDSClass3
        '
        Me.bAllDSClass3.AutoSize = True
        Me.bAllDSClass3.Location = New System.Drawing.Point(776, 368)
        Me.bAllDSClass3.Name = "bAllDSClass3"
        Me.bAllDSClass3.Size = New System.Drawing.Size(68, 23)
        Me.bAllDSClass3.TabIndex = 47
        Me.bAllDSClass3.Text = "All DS CL3"
        Me.bAllDSClass3.UseVisualStyleBackColor = True
        '
        'bAllDSClass4
        '
        Me.bAllDSClass4.AutoSize = True
        Me.bAllDSClass4.Location = New System.Drawing.Point(850, 368)
        Me.bAllDSClass4.Name = "bAllDSClass4"
        Me.bAllDSClass4.Size = New System.Drawing.Size(68, 23)
        Me.bAllDSClass4.TabIndex = 48
        Me.bAllDSClass4.Text = "All DS CL4"
        Me.bAllDSClass4.UseVisualStyleBackColor = True
        '
        'bAllDSClass5
        '
        Me.bAllDSClass5.AutoSize = True
        Me.bAllDSClass5.Location = New System.Drawing.Point(924, 368)
        Me.bAllDSClass5.Name = "bAllDSClass5"
        Me.bAllDSClass5.Size = New System.Drawing.Size(68, 23)
        Me.bAllDSClass5.TabIndex = 49
        Me.bAllDSClass5.Text = "All DS CL5"
        Me.bAllDSClass5.UseVisualStyleBackColor = True
        '
        'superPd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1128, 400)
        Me.Controls.Add(Me.bAllDSClass5)
        Me.Controls.Add(Me.bAllDSClass4)
        Me.Controls.Add(Me.bAllDSClass3)
        Me.Controls.Add(Me.bAllDSClass2)
        Me.Controls.Add(Me.bAllDSClass1)
        Me.Controls.Add(Me.bAllSSClass8)
        Me.Controls.Add(Me.bAllSSClass7)
        Me.Controls.Add(Me.bAllSSClass6)
        Me.Controls.Add(Me.bAllSSClass5)
        Me.Controls.Add(Me.bAllSSClass4)
        Me.Controls.Add(Me.bAllSSClass3)
        Me.Controls.Add(Me.bAllSSClass2)
        Me.Controls.Add(Me.bAllSSClass1)
        Me.Controls.Add(Me.dgvPd)
        Me.Controls.Add(Me.bAllReset)
        Me.Controls.Add(Me.bAllClass4)
        Me.Controls.Add(Me.bAllClass3)
        Me.Controls.Add(Me.gbPortRegisters)
        Me.Controls.Add(Me.gbWriteControl)
        Me.Controls.Add(Me.gbReadControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "superPd"
        Me.Text = "Super PD Status and Command Center"
        CType(Me.dgvPd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbWriteControl.ResumeLayout(False)
        Me.gbWriteControl.PerformLayout()
        Me.gbReadControl.ResumeLayout(False)
        Me.gbReadControl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbPortRegisters As GroupBox
    Friend WithEvents dgvPd As DataGridView
    Friend WithEvents gbWriteControl As GroupBox
    Friend WithEvents bWriteAll As Button
    Friend WithEvents rbWriteManual As RadioButton
    Friend WithEvents rbWriteAuto As RadioButton
    Friend WithEvents rbReadManual As RadioButton
    Friend WithEvents bReadAll As Button
    Friend WithEvents gbReadControl As GroupBox
    Friend WithEvents rbReadAuto As RadioButton
    Friend WithEvents pdTimer As Timer
    Friend WithEvents bAllClass3 As Button
    Friend WithEvents bAllClass4 As Button
    Friend WithEvents bAllReset As Button
    Friend WithEvents Physical As DataGridViewTextBoxColumn
    Friend WithEvents Logical As DataGridViewComboBoxColumn
    Friend WithEvents State As DataGridViewTextBoxColumn
    Friend WithEvents PdEn As DataGridViewCheckBoxColumn
    Friend WithEvents clsEn As DataGridViewCheckBoxColumn
    Friend WithEvents EnPlus As DataGridViewCheckBoxColumn
    Friend WithEvents EnPlusPlus As DataGridViewCheckBoxColumn
    Friend WithEvents cls4En As DataGridViewCheckBoxColumn
    Friend WithEvents cls5En As DataGridViewCheckBoxColumn
    Friend WithEvents Detect As DataGridViewComboBoxColumn
    Friend WithEvents Cls As DataGridViewComboBoxColumn
    Friend WithEvents clsOver As DataGridViewCheckBoxColumn
    Friend WithEvents markOver As DataGridViewCheckBoxColumn
    Friend WithEvents clsConfig As DataGridViewButtonColumn
    Friend WithEvents inOver As DataGridViewCheckBoxColumn
    Friend WithEvents currOver As DataGridViewCheckBoxColumn
    Friend WithEvents currConfig As DataGridViewButtonColumn
    Friend WithEvents AutoClsEn As DataGridViewCheckBoxColumn
    Friend WithEvents DualSig As DataGridViewCheckBoxColumn
    Friend WithEvents pdtype As DataGridViewComboBoxColumn
    Friend WithEvents clsPulseCnt As DataGridViewTextBoxColumn
    Friend WithEvents ClsGranted As DataGridViewTextBoxColumn
    Friend WithEvents bAllSSClass1 As Button
    Friend WithEvents bAllSSClass2 As Button
    Friend WithEvents bAllSSClass3 As Button
    Friend WithEvents bAllSSClass4 As Button
    Friend WithEvents bAllSSClass5 As Button
    Friend WithEvents bAllSSClass6 As Button
    Friend WithEvents bAllSSClass7 As Button
    Friend WithEvents bAllSSClass8 As Button
    Friend WithEvents bAllDSClass1 As Button
    Friend WithEvents bAllDSClass2 As Button
    Friend WithEvents bAllDSClass3 As Button
    Friend WithEvents bAllDSClass4 As Button
    Friend WithEvents bAllDSClass5 As Button
End Class
