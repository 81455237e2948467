Partial Public Class superPd
    ''' <summary>
    ''' Sets the row count and the port address range 64 to 75 read by populatePortDataGridView.
    ''' </summary>
    Public Const numPds As Integer = 12
    Public Const superPdDevId As Byte = 1
    '********************************************************************
    '************ Port Detect & Classification Functions ****************
    '********************************************************************
    Dim BackgroundUpdate As Boolean = True
    Dim isStarted As Boolean = False
    Private bBreakFeedback As Boolean = False
    ''' <summary>
    ''' BackgroundUpdate starts True, so the defaults and the first read are not marked dirty. The
    ''' grid and its item lists must exist before populatePortDataGridView indexes into them.
    ''' isStarted is set last so the timer and config buttons do nothing until then.
    ''' </summary>
    Private Sub superPd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call createPortDataGridView() ' create the DataGridView for Port Status
        Call populatePortDataGridView()  ' populate the port data grid view
        BackgroundUpdate = False
        isStarted = True
    End Sub
    Private Sub createPortDataGridView()
        ' this function creates data grid view for port status
        Dim i As Integer
        ' AllowUserToAddRows is False, so exactly numPds rows exist and row i is port i.
        Me.dgvPd.Rows.Add(numPds)
        With Me.dgvPd
            Dim cmbLogical As DataGridViewComboBoxColumn
            cmbLogical = CType(.Columns("Logical"), DataGridViewComboBoxColumn)
            For i = 1 To numPds
                cmbLogical.Items.Add(i.ToString)
            Next i
            Dim cmbCls As DataGridViewComboBoxColumn
            cmbCls = CType(.Columns("Cls"), DataGridViewComboBoxColumn)
            cmbCls.Items.Add("0 - Lo")
            cmbCls.Items.Add("0 - Hi")
            cmbCls.Items.Add("1 - Lo")
            cmbCls.Items.Add("1 - Hi")
            cmbCls.Items.Add("2 - Lo")
            cmbCls.Items.Add("2 - Hi")
            cmbCls.Items.Add("3 - Lo")
            cmbCls.Items.Add("3 - Hi")
            cmbCls.Items.Add("4 - Lo")
            cmbCls.Items.Add("4 - Hi")
            cmbCls.Items.Add("5 - Lo")
            cmbCls.Items.Add("5 - Hi")
            cmbCls.Items.Add("6 - Lo")
            cmbCls.Items.Add("6 - Hi")
            cmbCls.Items.Add("7 - Lo")
            cmbCls.Items.Add("7 - Hi")
            cmbCls.Items.Add("8 - Lo")
            cmbCls.Items.Add("8 - Hi")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            cmbCls.Items.Add("Reserved")
            Dim cmbDetect As DataGridViewComboBoxColumn
            cmbDetect = CType(.Columns("Detect"), DataGridViewComboBoxColumn)
            cmbDetect.Items.Add("Open")
            cmbDetect.Items.Add("R Low")
            cmbDetect.Items.Add("R Good Low")
            cmbDetect.Items.Add("R Good Nominal")
            cmbDetect.Items.Add("R Good High")
            cmbDetect.Items.Add("R High")
            cmbDetect.Items.Add("Legacy A")
            cmbDetect.Items.Add("Legacy B")
            cmbDetect.Items.Add("Legacy C")
            cmbDetect.Items.Add("RShort")
            cmbDetect.Items.Add("Cap Hi")
            cmbDetect.Items.Add("Reserved")
            cmbDetect.Items.Add("Reserved")
            cmbDetect.Items.Add("Reserved")
            cmbDetect.Items.Add("Reserved")
            cmbDetect.Items.Add("Reserved")
            Dim cmbPdType As DataGridViewComboBoxColumn
            cmbPdType = CType(.Columns("pdtype"), DataGridViewComboBoxColumn)
            cmbPdType.Items.Add("none")
            cmbPdType.Items.Add("type1")
            cmbPdType.Items.Add("type2")
            cmbPdType.Items.Add("type3")
            cmbPdType.Items.Add("type4")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            cmbPdType.Items.Add("NA")
            For i = 0 To numPds - 1
                .Rows(i).Cells("Physical").Value = i
                .Rows(i).Cells("State").Value = "N/A"
                .Rows(i).Cells("Logical").Value = cmbLogical.Items(i)
                .Rows(i).Cells("Cls").Value = cmbCls.Items(0)
                ' These defaults remain only on rows that populatePortDataGridView hides. Visible
                ' rows are overwritten by the first read.
                .Rows(i).Cells("Detect").Value = cmbDetect.Items(6)
                .Rows(i).Cells("pdtype").Value = cmbPdType.Items(2)
                .Rows(i).Cells("clsConfig").Style.BackColor = SystemColors.ButtonFace
                .Rows(i).Cells("currConfig").Style.BackColor = SystemColors.ButtonFace
            Next
        End With ' end of With Me.dgvPd
    End Sub
    Private Sub populatePortDataGridView()
        ' this routine will update all of the visible controls for the port simulators
        Dim readGroup As m_address.i2cGroup
        readGroup = New m_address.i2cGroup
        Dim portNo As Integer
        Dim classVal As Integer
        Dim fieldValue As Integer
        For portNo = 0 To (numPds - 1)
            ' Port p is at address 64 + p, &H40 to &H4B for the twelve rows.
            Call readGroup.addRegisterRead(Convert.ToByte(portNo + chipSuperPDBase), 0)
        Next portNo
        Call readGroup.Execute()
        For i As Integer = 0 To (numPds - 1)
            ' A port row is shown only when its register 0 reads exactly 1. The second read group
            ' and the pop loop both rely on this visibility staying unchanged until all pops are
            ' done.
            If (readGroup.PopByte = 1) Then
                dgvPd.Rows(i).Visible = True
            Else
                dgvPd.Rows(i).Visible = False
            End If
        Next i
        readGroup = New m_address.i2cGroup
        ' indicate if it should be active
        For portNo = 0 To (numPds - 1)
            If dgvPd.Rows(portNo).Visible Then
                Dim regAddress As Byte
                regAddress = Convert.ToByte(portNo + chipSuperPDBase)
                Call readGroup.addRegisterRead(regAddress, 16) ' PD state
                Call readGroup.addRegisterRead(regAddress, 32) ' PHYSICAL_PD PD_EN
                Call readGroup.addRegisterRead(regAddress, 33) ' PHYSICAL_PD DETECT
                Call readGroup.addRegisterRead(regAddress, 34) ' PHYSICAL_PD CLS
                Call readGroup.addRegisterRead(regAddress, 35) ' PHYSICAL_PD overrides
                Call readGroup.addRegisterRead(regAddress, 37) ' PHYSICAL_PD OVR_TYP_DUAL
                Call readGroup.addRegisterRead(regAddress, 18) ' class pulse count
                Call readGroup.addRegisterRead(regAddress, 19) ' class granted
            End If
        Next portNo
        Call readGroup.Execute()
        With Me.dgvPd ' with the DataGridView
            Dim cmbCls As DataGridViewComboBoxColumn
            cmbCls = CType(.Columns("Cls"), DataGridViewComboBoxColumn)
            Dim cmbDetect As DataGridViewComboBoxColumn
            cmbDetect = CType(.Columns("Detect"), DataGridViewComboBoxColumn)
            Dim cmbPdType As DataGridViewComboBoxColumn
            cmbPdType = CType(.Columns("pdtype"), DataGridViewComboBoxColumn)
            For portNo = 0 To (numPds - 1)
                If dgvPd.Rows(portNo).Visible Then
                    Dim pdState As Byte
                    Dim pdEnable As Byte
                    Dim pdDetect As Byte
                    Dim pdClsEv As Byte
                    Dim pdCnt As Byte
                    Dim clsGrantedReg As Byte
                    Dim overrideReg As Byte
                    Dim pdTypeReg As Byte
                    ' The pops must follow the exact order of the reads queued above (16, 32, 33,
                    ' 34, 35, 37, 18, 19) and skip the same hidden rows. Adding or reordering a
                    ' read without matching pops shifts every later value into the wrong column.
                    pdState = readGroup.PopByte() ' pd State Register
                    Dim pdError As pdStates
                    ' Values above 15 have no pdStates member, and Enum.ToString then shows the
                    ' plain number.
                    pdError = CType(pdState, pdStates)
                    .Rows(portNo).Cells("State").Value = pdError.ToString
                    pdEnable = readGroup.PopByte() ' enable bits register
                    Call utilities.setDGVChkBox(dgvPd, "pdEn", portNo, utilities.maskToCheckBox(pdEnable, 1))
                    Call utilities.setDGVChkBox(dgvPd, "clsEn", portNo, utilities.maskToCheckBox(pdEnable, 16)) ' enable bits register
                    Call utilities.setDGVChkBox(dgvPd, "EnPlus", portNo, utilities.maskToCheckBox(pdEnable, 32)) ' enable bits register
                    Call utilities.setDGVChkBox(dgvPd, "EnPlusPlus", portNo, utilities.maskToCheckBox(pdEnable, 64)) ' enable bits register
                    Call utilities.setDGVChkBox(dgvPd, "cls4En", portNo, utilities.maskToCheckBox(pdEnable, 8)) ' enable bits register
                    Call utilities.setDGVChkBox(dgvPd, "cls5En", portNo, utilities.maskToCheckBox(pdEnable, 4)) ' enable bits register
                    Call utilities.setDGVChkBox(dgvPd, "AutoClsEn", portNo, utilities.maskToCheckBox(pdEnable, 2)) ' AutoCls register
                    pdDetect = readGroup.PopByte() ' detection status register
                    pdClsEv = readGroup.PopByte()  ' classEvent register
                    overrideReg = readGroup.PopByte() ' override register
                    pdTypeReg = readGroup.PopByte() ' pd type and dual signature register
                    pdCnt = readGroup.PopByte()    ' PulseCount register
                    clsGrantedReg = readGroup.PopByte() ' ClassGranted register
                    ' setting the overide bits
                    Call utilities.setDGVChkBox(dgvPd, "markOver", portNo, utilities.maskToCheckBox(overrideReg, 4)) ' markOver
                    Call utilities.setDGVChkBox(dgvPd, "clsOver", portNo, utilities.maskToCheckBox(overrideReg, 1)) ' clsOver
                    Call utilities.setDGVChkBox(dgvPd, "inOver", portNo, utilities.maskToCheckBox(overrideReg, 2)) ' inOver
                    Call utilities.setDGVChkBox(dgvPd, "currOver", portNo, utilities.maskToCheckBox(overrideReg, 8)) ' currOver
                    ' setting the dual signature checkbox
                    Call utilities.setDGVChkBox(dgvPd, "DualSig", portNo, utilities.maskToCheckBox(pdTypeReg, 16)) ' DualSig
                    ' determining the class assignment
                    Dim clsNo As Integer
                    clsNo = 0
                    If utilities.testBit(pdClsEv, 0) = True Then
                        clsNo = 1
                    End If
                    ' Bit 0 selects the Lo/Hi edge and the field under mask 30 selects the class,
                    ' giving the Cls item index class * 2 + edge. A register value of 7 gives 1 +
                    ' 3 * 2 = 7, shown as "3 - Hi". The 32 Cls items cover every value these five
                    ' bits can produce.
                    clsNo = clsNo + utilities.getBitField(pdClsEv, 30, 1) * 2
                    utilities.setDGVComboBox(dgvPd, "Cls", portNo, cmbCls.Items(clsNo))
                    utilities.setDGVComboBox(dgvPd, "Detect", portNo, cmbDetect.Items(CInt(utilities.getBitField(pdDetect, 15, 0))))
                    utilities.setDGVComboBox(dgvPd, "pdtype", portNo, cmbPdType.Items(CInt(utilities.getBitField(pdTypeReg, 15, 0))))
                    fieldValue = utilities.getBitField(pdCnt, 240, 4)
                    .Rows(portNo).Cells("clsPulseCnt").Value = fieldValue.ToString
                    fieldValue = utilities.getBitField(clsGrantedReg, 15, 0)
                    .Rows(portNo).Cells("ClsGranted").Value = fieldValue.ToString
                End If
            Next portNo
        End With ' end of with gridview command
    End Sub
    ''' <summary>
    ''' With forceWriteAll every one of the numPds rows is written, hidden rows included. Otherwise
    ''' only rows holding a yellow cell are written.
    ''' </summary>
    Private Sub doQueuedWritesPortDataGridView(Optional ByRef forceWriteAll As Boolean = False)
        ' does autowrite of all dirty bits.  if forceWriteAll is true, then write all bits regardless
        Dim wrGroup As New m_address.i2cGroup
        Dim bLogState As Boolean
        If forceWriteAll = True Then
            bLogState = True
        Else
            bLogState = False
        End If
        For i = 0 To (numPds - 1)
            ' VB's Or does not short-circuit, so rowWriteOutstanding runs for every row even when
            ' forceWriteAll is True. That call also clears the row's yellow marks.
            If (forceWriteAll = True) Or (rowWriteOutstanding(dgvPd, i) = True) Then ' check for writes
                Call addPortWriteGroup(dgvPd, wrGroup, i, bLogState)
            End If
        Next i
        wrGroup.Execute()
    End Sub
    Private Function rowWriteOutstanding(ByVal dgv As DataGridView, ByVal row As Integer) As Boolean
        ' returns true if a value in the row is not the default values
        Dim i As Integer
        rowWriteOutstanding = False
        ' Every yellow cell found here is reset to white, so calling this consumes the row's dirty
        ' marks. The caller must queue that row's write in the same pass, or the edits are no
        ' longer flagged.
        For i = 2 To (dgv.ColumnCount - 1) ' current port logical not included because it is always dirty
            If dgv.Rows(row).Cells(i).Style.BackColor = Color.Yellow Then
                rowWriteOutstanding = True
                dgv.Rows(row).Cells(i).Style.BackColor = Color.White
            End If
        Next i
    End Function
    ''' <summary>
    ''' Writes registers 32, 34, 33, 35 and 37 at port address 64 + row. Register 38 and the Logical
    ''' column are never written here.
    ''' </summary>
    Private Sub addPortWriteGroup(ByVal dgv As DataGridView, ByRef dgvWrGroup As m_address.i2cGroup, ByVal row As Integer, Optional ByVal logWrites As Boolean = False)
        ' adds the row of the specified data grid view to the I2CGroup
        ' Note that currently I am writing the entire row to eliminate timing issues
        ' with overrides and class event.  In the future, we could optimize for the minimum
        ' number of writes required.
        ' this function assumes that the correct port is already set
        Dim wrByte1 As Byte
        Dim baseAddress As Byte
        '
        ' Enable/Disable register
        '
        baseAddress = Convert.ToByte(row + chipSuperPDBase)
        wrByte1 = 0
        If dgv.Rows(row).Cells("pdEn").Value = True Then
            wrByte1 = (wrByte1 Or 1)
        End If
        If dgv.Rows(row).Cells("clsEn").Value = True Then
            ' Checking clsEn sets 4, 8, 16, 32 and 64 together. The hidden EnPlus, EnPlusPlus,
            ' cls4En and cls5En boxes read back from those bits are never written individually.
            wrByte1 = (wrByte1 Or 16 Or 32 Or 64 Or 8 Or 4)
        End If
        If dgv.Rows(row).Cells("AutoClsEn").Value = True Then
            wrByte1 = (wrByte1 Or 2)
        End If
        Call dgvWrGroup.addRegisterWrite(baseAddress, 32, wrByte1)
        Dim cmbCls As DataGridViewComboBoxCell
        Dim cmbDet As DataGridViewComboBoxCell
        Dim cmbType As DataGridViewComboBoxCell
        cmbCls = CType(dgv.Rows(row).Cells("Cls"), DataGridViewComboBoxCell)
        ' The cell value must be one of the column's items; otherwise IndexOf returns -1 and
        ' Convert.ToByte throws. The item index is the register code, the same class * 2 + edge
        ' encoding used on read.
        wrByte1 = Convert.ToByte(cmbCls.Items.IndexOf(cmbCls.Value))
        Call dgvWrGroup.addRegisterWrite(baseAddress, 34, wrByte1)
        cmbDet = CType(dgv.Rows(row).Cells("Detect"), DataGridViewComboBoxCell)
        wrByte1 = Convert.ToByte(cmbDet.Items.IndexOf(cmbDet.Value))
        ' Bit 16 is always added on write. The read side keeps only the low four bits, so it never
        ' shows in the Detect column.
        wrByte1 = (wrByte1 Or 16)
        Call dgvWrGroup.addRegisterWrite(baseAddress, 33, wrByte1)
        wrByte1 = 0
        If dgv.Rows(row).Cells("inOver").Value = True Then
            wrByte1 = (wrByte1 Or 2)
        End If
        If dgv.Rows(row).Cells("clsOver").Value = True Then
            wrByte1 = (wrByte1 Or 1)
        End If
        If dgv.Rows(row).Cells("markOver").Value = True Then
            wrByte1 = (wrByte1 Or 4)
        End If
        If dgv.Rows(row).Cells("currOver").Value = True Then
            wrByte1 = (wrByte1 Or 8)
        End If
        Call dgvWrGroup.addRegisterWrite(baseAddress, 35, wrByte1)
        cmbType = CType(dgv.Rows(row).Cells("pdtype"), DataGridViewComboBoxCell)
        wrByte1 = Convert.ToByte(cmbType.Items.IndexOf(cmbType.Value))
        If dgv.Rows(row).Cells("DualSig").Value = True Then
            wrByte1 = (wrByte1 Or 16)
        End If
        Call dgvWrGroup.addRegisterWrite(baseAddress, 37, wrByte1)
    End Sub
    Private Sub bReadAll_Click(sender As Object, e As EventArgs) Handles bReadAll.Click
        ' reads all of the registers regardless of which ones are outstanding
        BackgroundUpdate = True
        Call populatePortDataGridView()
        BackgroundUpdate = False
    End Sub

    Private Sub bWriteAll_Click(sender As Object, e As EventArgs) Handles bWriteAll.Click
        Dim bLogState As Boolean
        bLogState = False ' don't log state of writes
        Call doQueuedWritesPortDataGridView() ' only do outstanding writes
    End Sub

    Private Sub bLogState_Click(sender As Object, e As EventArgs)
        Dim bLogState As Boolean
        bLogState = True ' force the writing of all registers
        Call doQueuedWritesPortDataGridView(bLogState) ' write all registers
    End Sub

    Private Sub dgvPort_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPd.CellValueChanged
        ' catches when the cell value is changed and sets the background to yellow indicate dirty
        ' won't set the background Yellow if it is the first time through or if the execution
        ' cause is a read of the part.
        If BackgroundUpdate = False Then
            ' Columns 0 to 2 (Physical, Logical, State) are never marked. A change in any other
            ' column outside a read marks the cell yellow for the next queued write.
            If e.ColumnIndex > 2 Then
                With Me.dgvPd.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    .Style.BackColor = Color.Yellow
                End With
            End If
        End If
    End Sub

    Private Sub dgvPd_checkChanged(sender As Object, e As EventArgs) Handles dgvPd.CurrentCellDirtyStateChanged
        ' this it to commit the checkbox change event immediately
        If dgvPd.IsCurrentCellDirty Then
            ' Committing at once makes a checkbox click raise CellValueChanged immediately instead
            ' of when the cell loses focus, so the dirty mark is in place for the next tick.
            dgvPd.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub dgvPd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPd.CellContentClick
        Dim rowNo As Integer
        rowNo = e.RowIndex
        ' A negative row index is a header click. isStarted keeps the config forms closed until
        ' Load has finished.
        If isStarted = True AndAlso rowNo >= 0 Then
            ' Indices 13 and 16 follow the column order in the designer's AddRange (clsConfig and
            ' currConfig). Reordering or inserting a column there changes which click opens which
            ' form.
            If e.ColumnIndex = 13 Then ' this is the clsConfig button
                ' Physical holds the 0-based row index, not the 1-based Logical value.
                superClassConfig.tbPD.Text = dgvPd.Rows(rowNo).Cells("Physical").Value.ToString
                Call superClassConfig.populateControls()
                superClassConfig.Show()
                superClassConfig.BringToFront()
            ElseIf e.ColumnIndex = 16 Then ' this is the currConfig button
                superCurrentConfig.tbPD.Text = dgvPd.Rows(rowNo).Cells("Physical").Value.ToString
                Call superCurrentConfig.populateControls()
                superCurrentConfig.Show()
                superCurrentConfig.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The timer turns itself off during the update so a slow I2C exchange cannot overlap the next
    ''' tick. Ticks are skipped while the form is hidden, before Load has finished, or while
    ''' FTDItestSemaphore is set.
    ''' </summary>
    Private Sub pdTimer_Tick(sender As Object, e As EventArgs) Handles pdTimer.Tick
        If Me.Visible And isStarted And (Not FTDImodule.FTDItestSemaphore) Then
            pdTimer.Enabled = False
            Me.SuspendLayout()
            If Me.rbReadAuto.Checked = True Then
                ' BackgroundUpdate stops read-back values from being marked yellow by
                ' dgvPort_CellValueChanged and then written back.
                BackgroundUpdate = True
                Call populatePortDataGridView()
                BackgroundUpdate = False
            End If
            If Me.rbWriteAuto.Checked = True Then
                Dim bLogState As Boolean
                bLogState = False ' don't log state of writes
                Call doQueuedWritesPortDataGridView() ' only do outstanding writes
            End If
            Me.ResumeLayout()
            pdTimer.Enabled = True
        End If
    End Sub

    Private Sub bAllClass3_Click(sender As Object, e As EventArgs) Handles bAllClass3.Click
        ' Set up Class 3 on all ports. Increment Class Detection, Ena+ enable
        Dim destAddr As Byte
        Dim baseAddr As Byte
        Dim databyte As Byte
        '
        ' Configure port parameters
        destAddr = chipSuperPDBcast
        baseAddr = 32 ' PHYSICAL_PD PD_EN
        databyte = 128 ' PD_AUTOEN, no Enable or Cls bits
        ' 63 is &H3F, the broadcast address pdTarget_Decode returns for "All". 128 is the same
        ' value resetPort writes to register 32, clearing the ports before they are reconfigured.
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
        destAddr = chipSuperPDBcast ' LT4321_DEV_ID
        baseAddr = 33 ' PHYSICAL_PD PD_DETECT
        databyte = 3 ' RGoodNom
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
        destAddr = chipSuperPDBcast ' LT4321_DEV_ID
        baseAddr = 34 ' PHYSICAL_PD CLASS
        ' 6 is 3 * 2, class 3 with the Lo edge. The detect code 3 above is written without bit 16.
        databyte = 6 ' class 3
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
        ' Start sfm32_wrapper stimulator
        destAddr = chipSuperPDBcast
        baseAddr = 32 ' PHYSICAL_PD PD_EN
        ' 17 = 1 + 16.
        databyte = 17  ' PD_EN plus PHY_CLS_EN
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
    End Sub

    Private Sub bAllClass4_Click(sender As Object, e As EventArgs) Handles bAllClass4.Click
        ' Set up Class 4 on all ports. Increment Class Detection, Ena+ enable
        Dim destAddr As Byte
        Dim baseAddr As Byte
        Dim databyte As Byte
        '
        ' Configure port parameters
        destAddr = chipSuperPDBcast
        baseAddr = 32 ' PHYSICAL_PD PD_EN
        databyte = 128 ' PD_AUTOEN, no Enable or Cls bits
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
        destAddr = chipSuperPDBcast ' LT4321_DEV_ID
        baseAddr = 33 ' PHYSICAL_PD PD_DETECT
        databyte = 3 ' RGoodNom
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
        destAddr = chipSuperPDBcast ' LT4321_DEV_ID
        baseAddr = 34 ' PHYSICAL_PD CLASS
        ' 8 is 4 * 2, class 4 with the Lo edge.
        databyte = 8 ' class 4
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
        ' Start sfm32_wrapper stimulator
        destAddr = chipSuperPDBcast
        baseAddr = 32 ' PHYSICAL_PD PD_EN
        ' 49 = 1 + 16 + 32. On read-back bit 32 shows in the EnPlus column.
        databyte = 49  ' PD_EN plus PHY_CLS_EN and cls4en
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
    End Sub

    Private Sub bAllReset_Click(sender As Object, e As EventArgs) Handles bAllReset.Click
        ' resets the port to a predictable state at startup
        Dim destAddr As Byte
        Dim baseAddr As Byte
        Dim databyte As Byte
        '
        ' Configure port parameters
        destAddr = chipSuperPDBcast
        baseAddr = 32 ' PHYSICAL_PD PD_EN
        databyte = 128 ' PD_AUTOEN, no Enable or Cls bits
        Call m_address.registerWrite(destAddr, baseAddr, databyte)
    End Sub

    ''' <summary>
    ''' Values as read from register 16; the State column shows the member name.
    ''' </summary>
    Private Enum pdStates
        [DETECT] = 0
        [CLSEV_1] = 1
        [MARK_1] = 2
        [CLSEV_2] = 3
        [MARK_2] = 4
        [CLSEV_3] = 5
        [MARK_3] = 6
        [CLSEV_4] = 7
        [MARK_4] = 8
        [CLSEV_5] = 9
        [MARK_5] = 10
        [INRUSH] = 11
        [POWERED] = 12
        [TURNOFF_LEGACY] = 13
        [TURNOFF_CLSEV] = 14
        [TURNOFF_MARK] = 15
    End Enum

    ''' <summary>
    ''' Cls9 would produce codes 18 and 19, which the Cls column lists as "Reserved".
    ''' </summary>
    Private Enum clsModes
        Cls0 = 0
        Cls1 = 1
        Cls2 = 2
        Cls3 = 3
        Cls4 = 4
        Cls5 = 5
        Cls6 = 6
        Cls7 = 7
        Cls8 = 8
        Cls9 = 9
    End Enum

    ''' <summary>
    ''' Order must match both the Detect column items 0 to 10 and the codes newPort derives from
    ''' member position.
    ''' </summary>
    Private Enum detModes
        Open = 0
        Rlo = 1
        RGoodLo = 2
        RGoodNom = 3
        RGoodHi = 4
        RHi = 5
        LegA = 6
        LegB = 7
        LegC = 8
        Shorted = 9
        CapHi = 10
    End Enum

    Private Sub bAllSSClass1_Click(sender As Object, e As EventArgs) Handles bAllSSClass1.Click
        ' Every preset resets all ports, closes the relay and configures ports 1 to 4 with power
        ' off. Only then does it enable power on all ports by broadcast.
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo")
        Call enablePort("All")
    End Sub


    Private Sub bAllSSClass2_Click(sender As Object, e As EventArgs) Handles bAllSSClass2.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo")
        Call enablePort("All")
    End Sub

    Private Sub bAllSSClass3_Click(sender As Object, e As EventArgs) Handles bAllSSClass3.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo")
        Call enablePort("All")
    End Sub
    Private Sub bAllSSClass4_Click(sender As Object, e As EventArgs) Handles bAllSSClass4.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo")
        Call enablePort("All")
    End Sub
    Private Sub bAllSSClass5_Click(sender As Object, e As EventArgs) Handles bAllSSClass5.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo")
        Call enablePort("All")
    End Sub
    Private Sub bAllSSClass6_Click(sender As Object, e As EventArgs) Handles bAllSSClass6.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls6", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls6", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls6", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls6", "Lo")
        Call enablePort("All")
    End Sub

    Private Sub bAllSSClass7_Click(sender As Object, e As EventArgs) Handles bAllSSClass7.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls7", "Lo")
        Call newPort("2", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls7", "Lo")
        Call newPort("3", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls7", "Lo")
        Call newPort("4", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls7", "Lo")
        Call enablePort("All")
    End Sub
    Private Sub bAllSSClass8_Click(sender As Object, e As EventArgs) Handles bAllSSClass8.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls8", "Lo")
        Call newPort("2", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls8", "Lo")
        Call newPort("3", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls8", "Lo")
        Call newPort("4", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls8", "Lo")
        Call enablePort("All")
    End Sub
    ''' <summary>
    ''' Dual-signature presets give both halves the same detect and class codes. The relay call
    ''' still sends "Closed".
    ''' </summary>
    Private Sub bAllDSClass1_Click(sender As Object, e As EventArgs) Handles bAllDSClass1.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo", "RGoodNom", "Cls1", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo", "RGoodNom", "Cls1", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo", "RGoodNom", "Cls1", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls1", "Lo", "RGoodNom", "Cls1", "Lo")
        Call enablePort("All")
    End Sub

    Private Sub bAllDSClass2_Click(sender As Object, e As EventArgs) Handles bAllDSClass2.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo", "RGoodNom", "Cls2", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo", "RGoodNom", "Cls2", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo", "RGoodNom", "Cls2", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls2", "Lo", "RGoodNom", "Cls2", "Lo")
        Call enablePort("All")
    End Sub

    Private Sub bAllDSClass3_Click(sender As Object, e As EventArgs) Handles bAllDSClass3.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo", "RGoodNom", "Cls3", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo", "RGoodNom", "Cls3", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo", "RGoodNom", "Cls3", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls3", "Lo", "RGoodNom", "Cls3", "Lo")
        Call enablePort("All")
    End Sub
    Private Sub bAllDSClass4_Click(sender As Object, e As EventArgs) Handles bAllDSClass4.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo", "RGoodNom", "Cls4", "Lo")
        Call newPort("2", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo", "RGoodNom", "Cls4", "Lo")
        Call newPort("3", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo", "RGoodNom", "Cls4", "Lo")
        Call newPort("4", "Type3", "Disable", "ClsEna", "RGoodNom", "Cls4", "Lo", "RGoodNom", "Cls4", "Lo")
        Call enablePort("All")
    End Sub
    Private Sub bAllDSClass5_Click(sender As Object, e As EventArgs) Handles bAllDSClass5.Click
        Call resetPort("All")
        Call singleSignatureRelay("All", "Closed")
        Call newPort("1", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo", "RGoodNom", "Cls5", "Lo")
        Call newPort("2", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo", "RGoodNom", "Cls5", "Lo")
        Call newPort("3", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo", "RGoodNom", "Cls5", "Lo")
        Call newPort("4", "Type4", "Disable", "ClsEna", "RGoodNom", "Cls5", "Lo", "RGoodNom", "Cls5", "Lo")
        Call enablePort("All")
    End Sub
    Friend Sub enablePort(ByVal portNo As String)
        Dim destAddr As Byte
        Dim portAddr As Byte
        Dim wrData As Byte
        '
        ' turns on the Power for the port by setting ENABLE
        Dim enableGroup As m_address.i2cGroup
        enableGroup = New m_address.i2cGroup
        ' set up the port parameters.  Use destAddr to do global updates.  Note destAddr is the connected device
        destAddr = pdTarget_Decode(portNo)
        ' Exit function if an incorrect value for the port is given
        If destAddr = 0 Then
            MsgBox("Incorrect port number")
            Exit Sub
        End If
        '
        portAddr = 38
        ' enable power
        wrData = 128
        ' Register 38 value 128 is the same power enable newPort queues when pdEn is "Ena".
        Call enableGroup.addRegisterWrite(destAddr, portAddr, wrData)
        Call enableGroup.Execute()
    End Sub
    Friend Sub newPort(ByVal portNo As String,
    ByVal pdType As String,
    ByVal pdEn As String,
    ByVal clsEn As String,
    ByVal rDetectA As String,
    ByVal rClsValA As String,
    ByVal rClsEdgeA As String, Optional ByVal rDetectB As String = "None", Optional ByVal rClsValB As String = "None", Optional ByVal rClsEdgeB As String = "None")
        Dim destAddr As Byte
        Dim baseAddr As Byte
        Dim clsAddr As Byte ' clsAddr = baseAddr + 1
        Dim databyte As Byte
        Dim sigType As String
        Dim detectModeA As Byte
        Dim clsModeA As Byte
        Dim detectModeB As Byte
        Dim clsModeB As Byte
        Dim dualSig As Byte
        Dim itemFound As Boolean
        Dim enableGroup As m_address.i2cGroup
        ' All writes below go out together at Execute in the order queued. Power off comes first,
        ' then overrides are cleared, then type and dual-signature bits, then the A and B detect
        ' and class codes. PD_EN is last, so the port is only re-enabled once fully configured.
        enableGroup = New m_address.i2cGroup
        '
        ' set the destAddr and the portAddr.  Use destAddr to do global updates.
        ' Set up the destination base address
        destAddr = Convert.ToByte(chipSuperPDPairBase + (2 * (utilities.byteParse(portNo) - 1)))
        ' Each numbered port owns two adjacent simulator halves. For port "3": destAddr = 80 + 4 =
        ' 84 (&H54), baseAddr = 64 + 4 = 68 (&H44, half "3a") and clsAddr = 69 (&H45, half "3b"),
        ' matching pdTarget_Decode. Convert.ToByte throws if a result leaves 0 to 255.
        baseAddr = Convert.ToByte(chipSuperPDBase + (2 * (utilities.byteParse(portNo) - 1))) ' PHYSICAL_PD PD_EN
        clsAddr = Convert.ToByte(baseAddr + 1)
        If (rDetectB = "None") Then
            sigType = "SingleSig"
        Else
            sigType = "DualSig"
        End If
        '
        ' turns on the clsEn bit if necessary
        databyte = 0
        If (clsEn = "ClsEna") Then
            ' 124 = 4 + 8 + 16 + 32 + 64, the same class-enable bits addPortWriteGroup writes when
            ' clsEn is checked. Bits 1 and 2 stay clear.
            databyte = 124
        End If
        '
        ' determine the pulse code.
        dualSig = 0
        ' The low bits of register 37 hold the type number 1 to 4 and bit 16 marks dual signature,
        ' so a dual-signature "Type3" port gets 19. The grid reads these back as the pdtype index
        ' and the DualSig box.
        If (sigType = "DualSig") Then ' check for dual signature
            dualSig = dualSig + 16
        End If
        '
        ' add the pulse count number
        Select Case pdType
            Case "Type1" ' 802.3af single pulse
                dualSig = dualSig + 1
            Case "Type2" ' 802.3af dual pulse
                dualSig = dualSig + 2
            Case "Type3" ' 802.3at Type1 Rev2
                dualSig = dualSig + 3
            Case "Type4" ' 802.3at Type2 Rev2
                dualSig = dualSig + 4
            Case Else
                MsgBox("Illegal Pulse Code in newPd: " & pdType)
                Exit Sub
        End Select
        '
        ' scanning for the pulse detect mode and the cls mode
        detectModeA = 0
        itemFound = False
        ' The register code is the member's position in detModes, found by a case-insensitive name
        ' match, so detModes must stay ordered by value with no gaps. "RGoodNom" gives 3, sent as
        ' 19 once bit 16 is added below.
        For Each item In System.Enum.GetNames(GetType(detModes)) ' find the class and port mode in the enumerated list
            If String.Compare(item, rDetectA, True) = 0 Then
                itemFound = True
                Exit For
            Else
                detectModeA = detectModeA + 1
            End If
        Next
        ' Every validation exit here and in the B branch returns before enableGroup.Execute is
        ' called.
        If itemFound = False Then
            MsgBox("Illegal detect code in newPD: " & rDetectA)
            Exit Sub
        End If
        '
        ' add a classification or signature pulse
        detectModeA = Convert.ToByte(detectModeA + 16)
        '
        ' finding the classification type
        clsModeA = 0
        ' Enum.GetNames and GetValues both list members in value order, so the position found by
        ' name also indexes the value. Each class takes two codes, Lo at class * 2 and Hi one
        ' above. "Cls3" with "Hi" gives 7, the same encoding the Cls column shows as "3 - Hi".
        itemFound = False
        For Each item In System.Enum.GetNames(GetType(clsModes)) ' find the class and port mode in the enumerated list
            If String.Compare(item, rClsValA, True) = 0 Then
                itemFound = True
                Exit For
            Else
                clsModeA = clsModeA + 1
            End If
        Next
        If itemFound = False Then
            MsgBox("Illegal class code in newPD: " & rClsValA)
            Exit Sub
        End If
        '
        ' adding the class signature modes to the detectCode
        clsModeA = CByte([Enum].GetValues(GetType(clsModes))(clsModeA) * 2) ' this automatically sets the lo edge

        ' check for a high edge
        If (String.Compare(rClsEdgeA, "Hi", True) = 0) Then
            clsModeA = Convert.ToByte(clsModeA + 1)
        End If
        '
        ' before configuring the port turn off the power
        Call enableGroup.addRegisterWrite(destAddr, 32, 0) ' PHYSICAL_PD PD_EN
        '
        ' this should normally be set to class 0 to reduce startup transients.  set destAddr to the correct port number
        Call enableGroup.addRegisterWrite(destAddr, 35, 0)
        '
        ' set the pdType and dual signature bits before the starting detection
        Call enableGroup.addRegisterWrite(destAddr, 37, dualSig)
        '
        ' program the pulse detect modes
        Call enableGroup.addRegisterWrite(baseAddr, 33, detectModeA) ' PHYSICAL_PD PD_DETECT
        '
        ' program the class modes
        Call enableGroup.addRegisterWrite(baseAddr, 34, clsModeA) ' PHYSICAL_PD CLASS
        '
        '
        ' if its a single signature pulse, then force the pulse detect mode B to be the same
        ' as the port A mode
        If (sigType = "SingleSig") Then
            Call enableGroup.addRegisterWrite(clsAddr, 33, 0) ' this is to force rDetectB to make an LTM4322 stimulator != Open
            Call enableGroup.addRegisterWrite(clsAddr, 34, 0) ' forces the class to 0
            '
            ' enable the class and class signature pulse detection and wait for enable
            Call enableGroup.addRegisterWrite(baseAddr, 32, databyte) ' PHYSICAL_PD PD_EN
            ' Only the exact string "Ena" queues the power enable. The presets pass "Disable" and
            ' turn power on afterwards with one broadcast enablePort("All").
            If pdEn = "Ena" Then
                Call enableGroup.addRegisterWrite(destAddr, 38, 128)
            End If
        Else ' Dual Signature Pulse Detect
            '
            ' set up the detect B modes
            detectModeB = 0
            itemFound = False
            For Each item In System.Enum.GetNames(GetType(detModes)) ' find the class and port mode in the enumerated list
                If String.Compare(item, rDetectB, True) = 0 Then
                    itemFound = True
                    Exit For
                Else
                    detectModeB = detectModeB + 1
                End If
            Next
            If itemFound = False Then
                MsgBox("Illegal detect code in newPD: " & rDetectB)
                Exit Sub
            End If
            '
            ' add a classification or signature pulse
            detectModeB = Convert.ToByte(detectModeB + 16)
            '
            ' finding the classification type
            clsModeB = 0
            itemFound = False
            For Each item In System.Enum.GetNames(GetType(clsModes)) ' find the class and port mode in the enumerated list
                If String.Compare(item, rClsValB, True) = 0 Then
                    itemFound = True
                    Exit For
                Else
                    clsModeB = clsModeB + 1
                End If
            Next
            If itemFound = False Then
                MsgBox("Illegal class code in newPD: " & rClsValB)
                Exit Sub
            End If
            '
            ' adding the class signature modes to the detectCode
            clsModeB = CByte([Enum].GetValues(GetType(clsModes))(clsModeB) * 2) ' this automatically sets the lo edge
            ' check for a high edge
            If (String.Compare(rClsEdgeB, "Hi", True) = 0) Then
                clsModeB = Convert.ToByte(clsModeB + 1)
            End If
            Call enableGroup.addRegisterWrite(clsAddr, 33, detectModeB) ' PHYSICAL_PD PD_DETECT
            Call enableGroup.addRegisterWrite(clsAddr, 34, clsModeB) ' PHYSICAL_PD CLASS
            '
            ' enable the class and class signature pulse detection and wait for enable
            Call enableGroup.addRegisterWrite(destAddr, 32, databyte) ' PHYSICAL_PD PD_EN
            If pdEn = "Ena" Then
                Call enableGroup.addRegisterWrite(destAddr, 38, 128)
            End If
        End If
        Call enableGroup.Execute()
    End Sub
    Friend Sub singleSignatureRelay(ByVal portNo As String, ByVal relayState As String)
        Dim destAddr As Byte
        Dim offDelay As Byte
        Dim relayData As Byte
        '
        Dim singleSigRelayGroup As m_address.i2cGroup
        singleSigRelayGroup = New m_address.i2cGroup
        ' set up the port parameters.  Use destAddr to do global updates.  Note destAddr is the connected device
        destAddr = pdTarget_Decode(portNo)
        ' Exit function if an incorrect value for the port is given
        If (destAddr = 0) Then
            MsgBox("Incorrect port number")
            Exit Sub
        End If
        '
        ' open the relay
        If relayState = "Open" Then
            ' The 2-second wait blocks the caller and happens before the open code 2 is written.
            ' Any relayState other than "Open" writes 0.
            Call utilities.fancyWait(2000) ' allow the relay to be open for 2 seconds
            offDelay = 44
            relayData = 2
            Call singleSigRelayGroup.addRegisterWrite(destAddr, offDelay, relayData)
        Else
            offDelay = 44
            relayData = 0
            Call singleSigRelayGroup.addRegisterWrite(destAddr, offDelay, relayData)
        End If
        Call singleSigRelayGroup.Execute()
    End Sub
    Friend Sub resetPort(ByVal portNo As String)
        Dim destAddr As Byte
        Dim portAddr As Byte
        Dim wrData As Byte
        '
        Dim resetGroup As m_address.i2cGroup
        resetGroup = New m_address.i2cGroup
        ' set up the port parameters.  Use destAddr to do global updates.  Note destAddr is the connected device
        destAddr = pdTarget_Decode(portNo)
        ' Exit function if an incorrect value for the port is given
        If destAddr = 0 Then
            MsgBox("Incorrect port number")
            Exit Sub
        End If
        '
        ' resets the port to no port and no class
        '
        portAddr = 32
        ' enable the autoclear then reset the Hardware
        wrData = 128
        Call resetGroup.addRegisterWrite(destAddr, portAddr, wrData)
        Call resetGroup.Execute()
    End Sub

    ''' <summary>
    ''' Numbered ports map to the even base of their pair, "1a" to "4b" to single halves from
    ''' &amp;H40, and "All" to the &amp;H3F broadcast. Anything else returns 0, which callers treat
    ''' as an invalid port.
    ''' </summary>
    Function pdTarget_Decode(ByVal item As String) As Byte
        ' this function simply returns the base address for the class register for the given port.
        Select Case item
            Case "1"
                Return &H50
            Case "2"
                Return &H52
            Case "3"
                Return &H54
            Case "4"
                Return &H56
            Case "1a"
                Return &H40
            Case "1b"
                Return &H41
            Case "2a"
                Return &H42
            Case "2b"
                Return &H43
            Case "3a"
                Return &H44
            Case "3b"
                Return &H45
            Case "4a"
                Return &H46
            Case "4b"
                Return &H47
            Case "All" ' special return value for all ports.  broadcast to the CSA address
                Return chipSuperPDBcast
            Case Else
                Return &H0
        End Select
    End Function
End Class
