Imports FTD2XX_NET

Public Class PortControls

    'Declare private variables here containing what port I am dealing with
    Private s_portNo As Byte
    Private s_chipNo As Byte
    Private s_acsMeasVal As String
    Private s_isStarted As Boolean = False
    Private s_logMode As Boolean = False

    'Define constants here for user input boxes
    Private Const sc_tlim_increment As Decimal = 1.71D '2 decimal places
    ''' <summary>
    ''' pcut4p is an 8-bit register, so the spinner tops out at 255 * 0.54 = 137.70 W. tlim is a
    ''' 4-bit field, so its spinner tops out at 15 * 1.71 = 25.65.
    ''' </summary>
    Private Const sc_pcut4p_increment As Decimal = 0.54D '2 decimal places


    'Name: s_pseOpmdDict - Supply Equipment(Pse) Operating Mode(Opmd) Dictionary
    'Description: contains all allowed values for pseOpmd
    Private ReadOnly s_pseOpmdDict As New Dictionary(Of String, Byte) From {
        {"Shutdown", Convert.ToByte(0)},
        {"Manual", Convert.ToByte(1)},
        {"Semi-Auto", Convert.ToByte(2)},
        {"Auto", Convert.ToByte(3)}
    }

    'Name: s_pseLegacyDict - Supply Equipment (Pse) 802.3af Legacy Dictionary
    'Description: contains all allowed values for Legacy
    Private ReadOnly s_pseLegacyDict As New Dictionary(Of String, Byte) From {
        {"Disabled", Convert.ToByte(0)},
        {"Enabled", Convert.ToByte(1)}
        }

    'Name: s_pse4validDict - Supply Equipment (Pse) 4-pair valid power detection Dictionary
    'Description: contains all allowed values for 4pvalid
    Private ReadOnly s_pse4validDict As New Dictionary(Of String, Byte) From {
        {"Disabled", Convert.ToByte(0)},
        {"Enabled", Convert.ToByte(1)}
    }

    'Name: s_pseAvailPwrSSDict - Supply Equipment (Pse) avail_pwr_ss Dictionary
    'Description: contains all allowed values for Maximum Power, Single-Signature
    Private ReadOnly s_pseAvailPwrSSDict As New Dictionary(Of String, Byte) From {
        {"Cl. 3", Convert.ToByte(0)},
        {"Cl. 4", Convert.ToByte(1)},
        {"Cl. 5", Convert.ToByte(2)},
        {"Cl. 6", Convert.ToByte(3)},
        {"Cl. 7", Convert.ToByte(4)},
        {"Cl. 8", Convert.ToByte(5)}
    }

    'Name: s_pseAvailPwrDSDict - Supply Equipment (Pse) avail_pwr_ds Dictionary
    'Description: contains all allowed values for Maximum Power, Dual-Signature
    Private ReadOnly s_pseAvailPwrDSDict As New Dictionary(Of String, Byte) From {
        {"Cl. 3", Convert.ToByte(0)},
        {"Cl. 4", Convert.ToByte(1)},
        {"Cl. 5", Convert.ToByte(2)}
    }

    'Name: s_PSEAllocPwrLutSS - Supply Equipment (Pse) Allocated power Look Up Table
    'Description: contains all allowed values for PSE Allocated Power in Single-signature Mode
    Private ReadOnly s_PSEAllocPwrLutSS As New Dictionary(Of Byte, String) From {
        {Convert.ToByte(0), "Class 1 (3.84W)"},
        {Convert.ToByte(1), "Class 2 (6.49W)"},
        {Convert.ToByte(2), "Class 3 (13.0W)"},
        {Convert.ToByte(3), "Class 4 (25.5W)"},
        {Convert.ToByte(4), "Class 5 (40.0W)"},
        {Convert.ToByte(5), "Class 6 (51.0W)"},
        {Convert.ToByte(6), "Class 7 (62.0W)"},
        {Convert.ToByte(7), "Class 8 (71.3W)"}
    }

    'Name: s_PSEAllocPwrLutDS - Supply Equipment (Pse) Allocated power Look Up Table
    'Description: contains all allowed values for PSE Allocated Power in Dual-signature Mode
    Private ReadOnly s_PSEAllocPwrLutDS As New Dictionary(Of Byte, String) From {
        {Convert.ToByte(0), "Class 1 (3.84W)"},
        {Convert.ToByte(1), "Class 2 (6.49W)"},
        {Convert.ToByte(2), "Class 3 (13.0W)"},
        {Convert.ToByte(3), "Class 4 (25.5W)"},
        {Convert.ToByte(4), "Class 5 (35.6W)"}
    }

    'Name: s_pseCutThreshDict - Supply Equipment (Pse) cut Threshold Dictionary
    'Description: contains all allowed values for power cutoff
    Private ReadOnly s_pseCutThreshDict As New Dictionary(Of String, Byte) From {
        {"Cl. 1", Convert.ToByte(69)},  ' 2.5W (4P) / 1.25W (2P) = 0.5mA * 138 = 69.0
        {"Cl. 2", Convert.ToByte(72)},
        {"Cl. 3", Convert.ToByte(82)},
        {"Cl. 4/DS", Convert.ToByte(98)},   ' 26W (4P) / 13.0W (2P) = 0.5mA * 196 = 98.0 (also good for cl-4/SS)
        {"Cl. 4/SS", Convert.ToByte(98)},   ' 26W (4P) / 13.0W (2P) = 1.0mA * 196 = 98.0 (also good for cl-4/DS)
        {"Cl. 5/SS", Convert.ToByte(95)},   ' 40W (4P) / 20.0W (2P) = 1.0mA * 190 = 95.0
        {"Cl. 5/DS", Convert.ToByte(116)},  ' 51W (4P) / 25.5W (2P) = 0.5mA * 238 = 119.0 (use 116 due to layer reg max)
        {"Cl. 6/SS", Convert.ToByte(103)},  ' 51W (4P) / 25.5W (2P) = 1.0mA * 206 = 103.0
        {"Cl. 7/SS", Convert.ToByte(108)},  ' 66W (4P) / 33.0W (2P) = 1.0mA * 216 = 108.0, use 108 due to layer reg max
        {"Cl. 8/SS", Convert.ToByte(116)}   ' 71W (4P) / 35.5W (2P) = 1.0mA * 232 = 116.0, value capped at 116 due to layer reg max
    }

    'Name: s_pseDisThreshDict - Supply Equipment (Pse) disconnect Threshold Dictionary
    'Description: contains all allowed values for disconnect threshold
    Private ReadOnly s_pseDisThreshDict As New Dictionary(Of String, Byte) From {
        {"3.5mA", Convert.ToByte(0)},
        {"7.5mA", Convert.ToByte(1)}
    }

    'Name: s_pseLimThreshDict - Supply Equipment (Pse) limit Threshold Dictionary
    'Description: contains all allowed values for limit threshold
    Private ReadOnly s_pseLimThreshDict As New Dictionary(Of String, Byte) From {
        {"Cl. 1-3", Convert.ToByte(128)},   ' 39W (4P) / 19.5W (2P) = 2.0mA * 128 = 256
        {"Cl. 1-3 ", Convert.ToByte(128)},
        {"Cl. 1-3  ", Convert.ToByte(128)},
        {"Cl. 4/DS", Convert.ToByte(192)},  ' 51w (4P) / 25.5W (2P) = 2.0mA * 192 = 384
        {"Cl. 4-6/SS", Convert.ToByte(192)},
        {"Cl. 4-6/SS ", Convert.ToByte(192)},
        {"Cl. 5/DS", Convert.ToByte(233)},  ' 71W (4P) / 35.6W (2P) = 2.0mA * 233 = 466
        {"Cl. 4-6/SS  ", Convert.ToByte(192)},
        {"Cl. 7/SS", Convert.ToByte(208)},  ' 65-81W (4P) / 76.5W (2P) = 2.0mA * 208 = 416
        {"Cl. 8/SS", Convert.ToByte(233)}  ' 83-99W (4P) / 96.0W (2P) = 2.0mA * 233 = 466
    }

    'Name: GetAutoclassMeasurement - Returns the latest autoclass measurement result
    Friend ReadOnly Property GetAutoclassMeasurement As String
        Get
            Return s_acsMeasVal
        End Get
    End Property

    'Name: new - The constructor
    'Description: Takes the port number and chip number as input and initializes the variables properly
    'Arguments: newPortNo as Byte      - The port number
    '           newChipNo as Byte      - The chip number
    '           newAcsMeasVal as String - The last autoclass measurement result
    Public Sub New(ByVal newPortNo As Byte, ByVal newChipNo As Byte, Optional ByVal newAcsMeasVal As String = "N/A")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        s_portNo = newPortNo
        s_chipNo = newChipNo

        ' Initialize autoclass measurement result value
        s_acsMeasVal = newAcsMeasVal

        ' Put the port number at the title, so the user knows what they are doing
        Me.Text = "Port Configuration - Port " & CStr(s_portNo + 1)
        gb_PortStatus.Text = "Port #" & CStr(s_portNo + 1) & " Status"
        lbPortNa.Text = "Port " & CStr(s_portNo + 1) & "A:"
        lbPortNb.Text = "Port " & CStr(s_portNo + 1) & "B:"
        ' The measurement passed to the constructor is shown at once, so it survives reopening the
        ' form.
        lAcsPower.Text = s_acsMeasVal

        'Initialize control variables
        For Each s In s_pseOpmdDict.Keys
            cb_Opmd.Items.Add(s)
        Next
        cb_Opmd.SelectedIndex = 0

        For Each s In s_pseLegacyDict.Keys
            cb_Legacy.Items.Add(s)
        Next
        cb_Legacy.SelectedIndex = 0

        For Each s In s_pse4validDict.Keys
            cb_4pvalid.Items.Add(s)
        Next
        cb_4pvalid.SelectedIndex = 0

        'Add max power choices
        For Each s In s_pseAvailPwrSSDict.Keys
            ' The item order equals the encoded value, because CalculateSuggestedValues passes
            ' SelectedIndex straight to computeAssignedClass as the available-power row.
            cb_MaxPwrSS.Items.Add(s)
        Next
        cb_MaxPwrSS.SelectedIndex = 0
        For Each s In s_pseAvailPwrDSDict.Keys
            cb_MaxPwrDS.Items.Add(s)
        Next
        cb_MaxPwrDS.SelectedIndex = 0

        'Add threshold choices
        'non power threshold
        For Each s In s_pseCutThreshDict.Keys
            cb_Cut.Items.Add(s)
        Next
        cb_Cut.SelectedIndex = 0

        For Each s In s_pseDisThreshDict.Keys
            cb_Dis.Items.Add(s)
        Next
        cb_Dis.SelectedIndex = 0

        ' The limit list has entries repeated with trailing spaces so that it has the same ten
        ' entries, in the same class order, as the cut list. lookupCutLimIndex returns one index
        ' that is applied to both combos. The spaces only make the dictionary keys distinct, so
        ' removing or reordering any entry misaligns cut and limit.
        For Each s In s_pseLimThreshDict.Keys
            cb_Lim.Items.Add(s)
        Next
        cb_Lim.SelectedIndex = 0

        'set increment, max, default
        'power threshold
        ud_Tlim.DecimalPlaces = 2
        ud_Tlim.Increment = sc_tlim_increment
        ud_Tlim.Maximum = 15 * sc_tlim_increment
        ud_Tlim.Value = 0
        ud_Pcut.DecimalPlaces = 2
        ud_Pcut.Increment = sc_pcut4p_increment
        ud_Pcut.Maximum = 255 * sc_pcut4p_increment
        ud_Pcut.Value = 0

        ' Add event listeners for Window Opened and Closed
        AddHandler Shown, AddressOf UpdateOnShown
        ' Shown sets the hpfeatN status lock bit and Closed clears it.
        AddHandler Closed, AddressOf UpdateOnClosed
    End Sub

    'Name: b_Apply_Click - The event for b_Apply
    Private Sub b_Apply_Click(sender As Object, e As EventArgs) Handles b_Apply.Click
        SetPortControls()
    End Sub

    'Name: PowerOnHandler - Handles many varieties of power on request
    'Required(sender): name - string - b_OnA, _OnB, _OnBoth
    Private Sub PowerOnHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_OnA.Click, b_OnB.Click, b_OnBoth.Click
        Dim reg As Byte
        Dim pwrEvnReg As Byte
        Dim PwrBit As Byte
        Dim pwrStatBadA, pwrStatBadB As Boolean
        Dim loopCount As Int32 = 0

        'Set wait cursor until we return.
        Me.Cursor = Cursors.WaitCursor

        'Write power bit to hardware and poll to see that it took.
        rtbAppendLine(rtbCmdLog, Environment.NewLine & "Power on requested")
        ' pgstat covers two ports per register: ports 0-1 read 0x6C and ports 2-3 read 0x6D.
        reg = registerRead(s_chipNo, CByte(&H6C + (s_portNo >> 1)))
        ' Channel A is bit 4 and channel B is bit 5, plus 2 for odd ports. Port 0 uses 0x10/0x20
        ' and port 1 uses 0x40/0x80. A set bit is treated as the channel already being powered.
        pwrStatBadA = ((reg And (16 << (2 * (s_portNo And 1)))) <> 0)
        pwrStatBadB = ((reg And (32 << (2 * (s_portNo And 1)))) <> 0)

        ' The branch is chosen by the late-bound Name of the sender button, so renaming b_OnA,
        ' b_OnB or b_OnBoth in the designer changes behaviour here and in the Select blocks below.
        If (pwrStatBadA And (sender.name.Equals("b_OnA") Or sender.name.Equals("b_OnBoth"))) Then
            rtbAppendLine(rtbCmdLog, "Channel A is already powered ")
        ElseIf (pwrStatBadB And (sender.name.Equals("b_OnB") Or sender.name.Equals("b_OnBoth"))) Then
            rtbAppendLine(rtbCmdLog, "Channel B is already powered ")
        Else
            'read pwrevn and look for bad channel bit
            'If already set then instruct user to read status.
            pwrEvnReg = registerRead(s_chipNo, &H2)
            rtbAppendLine(rtbCmdLog, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: pwrevn  Data: " & twoNibbleHex(pwrEvnReg))
            If ((pwrEvnReg And (1 << s_portNo)) <> 0) Then
                rtbAppendLine(rtbCmdLog, "Power Event is already set ")
                rtbAppendLine(rtbCmdLog, " -- Close this window ")
                rtbAppendLine(rtbCmdLog, " -- Return to main status window to view power on success/fail status")
                Me.Cursor = Cursors.Default
                Return
            End If

            rtbAppendLine(rtbCmdLog, "Applying displayed port controls")
            ' Controls are applied before the power bit is written, so the limits are in the chip
            ' when the channel turns on.
            SetPortControls()
            Select Case sender.name
                Case "b_OnA"
                    'Lock in new power a value
                    PwrBit = CByte(1 << s_portNo)
                    rtbAppendLine(rtbCmdLog, Environment.NewLine & "lpwrpb: Powering on Channel A" & Environment.NewLine)
                Case "b_OnB"
                    PwrBit = CByte(16 << s_portNo)
                    rtbAppendLine(rtbCmdLog, Environment.NewLine & "lpwrpb: Powering on Channel B" & Environment.NewLine)
                Case "b_OnBoth"
                    PwrBit = CByte(17 << s_portNo)
                    rtbAppendLine(rtbCmdLog, Environment.NewLine & "lpwrpb: Powering on Channels A and  B" & Environment.NewLine)
            End Select
            LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: lpwrpb  Data: " & twoNibbleHex(PwrBit))
            registerWrite(s_chipNo, &H6E, PwrBit)
            loopCount = 0
            ' This polls up to ten times at one-second intervals on the UI thread, so the window
            ' does not respond for up to about 10 s.
            While (loopCount < 10000)
                'Pause on 1 second
                System.Threading.Thread.Sleep(1000)
                loopCount += 1000
                pwrEvnReg = registerRead(s_chipNo, &H2)
                LogWrite(rtbCmdLog, 2, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: pwrevn  Data: " & twoNibbleHex(pwrEvnReg))
                If ((pwrEvnReg And (1 << s_portNo)) <> 0) Then
                    'New power was saved
                    rtbAppendLine(rtbCmdLog, "Power On Complete")
                    rtbAppendLine(rtbCmdLog, " -- Close this window ")
                    rtbAppendLine(rtbCmdLog, " -- Return to main status window to view power on success/fail status")
                    Exit While
                Else
                    rtbAppendLine(rtbCmdLog, "Power On Pending...")
                End If
            End While

            If ((pwrEvnReg And (1 << s_portNo)) = 0) Then
                rtbAppendLine(rtbCmdLog, "ERROR: Power On Timed Out")
            Else
                'handle autoclass if input checkbox is checked
                If (chk_AcsReqP.Checked = True) Then
                    LogWrite(rtbCmdLog, 2, Environment.NewLine & "Physical Layer Autoclass was enabled...")
                    ' hpstatN is at 0x49 + 5*port. Bit 0 set is taken as the PD having requested
                    ' autoclass.
                    reg = registerRead(s_chipNo, CByte(&H49 + (&H5 * s_portNo)))
                    LogWrite(rtbCmdLog, 2, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpstatN Data: " & twoNibbleHex(reg))
                    If ((reg And 1) <> 0) Then
                        rtbAppendLine(rtbCmdLog, "Physical Layer Autoclass was requested by PD...")
                        processAutoclass(True)
                    Else
                        LogWrite(rtbCmdLog, 2, "Physical Layer Autoclass was NOT requested by PD.")
                        s_acsMeasVal = "No PD Autoclass Request"
                    End If
                    lAcsPower.Text = s_acsMeasVal
                End If
            End If
        End If

        'Disable power up controls in the GUI
        Select Case sender.name
            ' Buttons are disabled on every path, including "already powered" and timeout. Only
            ' enableControlsBasedOnOpmd (Semi-Auto) turns them back on.
            Case "b_OnA"
                b_OnA.Enabled = False
                b_OnBoth.Enabled = False
            Case "b_OnB"
                b_OnB.Enabled = False
                b_OnBoth.Enabled = False
            Case "b_OnBoth"
                b_OnA.Enabled = False
                b_OnB.Enabled = False
                b_OnBoth.Enabled = False
        End Select
        Me.Cursor = Cursors.Default

    End Sub

    'Name: processAutoclass - Performs all autoclass actions required
    'Description: allow handling of manual or automated Autoclass requests
    'Required: isPhysicalLayer Boolean
    Private Sub processAutoclass(ByVal isPhysicalLayer As Boolean)
        Dim requestBit As Byte
        Dim loopCount As Int32 = 0
        Dim reg, temp, tempMsb As Byte
        Dim acsCode As Integer
        Dim acsMargin As Double
        Dim assignedClass As Byte
        Dim assignedLutPwrStr As String
        Dim pPortW As Double

        'update the current pointer
        Me.Cursor = Cursors.WaitCursor

        If (isPhysicalLayer = True) Then
            ''''''''''''''''''''''''''''''''''''''''
            ' type 1 or type 2 powered PD detected
            'request autoclass (physical layer)
            requestBit = &H2
        Else
            '''''''''''''''''''''''''''''''''''''''
            ' handle manual autoclass actions
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "Data Link Layer Autoclass requested...")

            ' verify only single-signature
            If Not (lDetectResult.Text = statpDetTextMapper(4, True) And (pbPortLEDOn1A.Visible = True Or pbPortLEDOn1B.Visible = True)) Then
                ' Manual autoclass needs port-level detect Good, which is the single-signature
                ' case, and at least one channel LED showing power.
                rtbAppendLine(rtbCmdLog, "Autoclass only defined for Single-signature PDs, aborting...")
                Me.Cursor = Cursors.Default
                Return
            End If
            LogWrite(rtbCmdLog, 2, "Single-signature PD is present and powered, proceeding...")

            'store old hpstat value
            reg = registerRead(s_chipNo, CByte(&H49 + (&H5 * s_portNo)))
            LogWrite(rtbCmdLog, 2, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpstatN Data: " & twoNibbleHex(reg))

            ''''''''''''''''''''''''''''''
            ' set request for autoclass
            LogWrite(rtbCmdLog, 2, "Setting LLDP Autoclass Request bit")
            ' Bit 2 (0x04) of hpfeatN requests manual autoclass. The read-modify-write keeps the
            ' lock bit 0 and the autoclass-disable bit 1.
            requestBit = &H4
            reg = registerRead(s_chipNo, CByte(&H45 + (&H5 * s_portNo)))
            LogWrite(rtbCmdLog, 2, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpfeatN Data: " & twoNibbleHex(reg))
            reg = reg Or requestBit
            registerWrite(s_chipNo, CByte(&H45 + (&H5 * s_portNo)), reg)
            LogWrite(rtbCmdLog, 2, "Write Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpfeatN Data: " & twoNibbleHex(reg))
        End If

        loopCount = 0
        LogWrite(rtbCmdLog, 1, Environment.NewLine & "Waiting for autoclass measurement ...")
        While (loopCount < 10000)
            'pause on 1 second
            System.Threading.Thread.Sleep(1000)
            loopCount += 1000
            ' xpNmsb is at 0x33 + 4*port and xpNlsb one below it. Bit 6 (0x40) set means the
            ' measurement is ready.
            reg = registerRead(s_chipNo, CByte(&H33 + (&H4 * s_portNo)))
            LogWrite(rtbCmdLog, 2, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: xpNmsb  Data: " & twoNibbleHex(reg))
            If ((reg And &H40) <> 0) Then
                rtbAppendLine(rtbCmdLog, "xpNmsb[acs] set: Autoclass measured!")
                Exit While
            End If
            LogWrite(rtbCmdLog, 2, "xpNmsb[acs] clr: Autoclass request pending...")
        End While

        If ((reg And &H40) = 0) Then
            rtbAppendLine(rtbCmdLog, "ERROR: Power On Timed Out")
            lAcsPower.Text = "Error"
            s_acsMeasVal = gcNA
        Else
            'read autoclass measurement
            temp = registerRead(s_chipNo, CByte(&H32 + (s_portNo * 4)))
            rtbAppendLine(rtbCmdLog, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: xpNlsb  Data: " & twoNibbleHex(temp))
            tempMsb = registerRead(s_chipNo, CByte(&H33 + (s_portNo * 4)))
            rtbAppendLine(rtbCmdLog, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: xpNmsb  Data: " & twoNibbleHex(tempMsb))

            'compute autoclass measurement
            acsCode = temp
            ' The measurement is 14 bits: the LSB register plus bits 5:0 of the MSB register times
            ' 256. Bit 6 is the done flag, so it is masked off. For example, lsb 0x20 and msb 0x41
            ' give 1*256+32 = 288.
            acsCode = acsCode + (tempMsb And &H3F) * 256
            ' The scale is 0.0337635328 W per count, so 288 counts give 9.72 W. The 14-bit maximum
            ' of 16383 gives about 553 W.
            pPortW = gcWattsPerLSB * acsCode

            'display autoclass measurement
            lAcsPower.Text = "Power = " & (gcWattsPerLSB * acsCode).ToString("#,###0.00") & "W"
            rtbAppendLine(rtbCmdLog, "Measured Autoclass " & lAcsPower.Text)

            '''''''''''''''''''''
            ' Calculate a margin for Autoclass based upon the assigned class
            temp = registerRead(s_chipNo, CByte(&H49 + (s_portNo * 5)))
            assignedLutPwrStr = gcNA
            s_PSEAllocPwrLutSS.TryGetValue(CByte((temp And 28) >> 2), assignedLutPwrStr)
            assignedClass = CByte(((temp And 28) >> 2) + 1)
            LogWrite(rtbCmdLog, 2, "Calculating Autoclass margin for Assigned Class: " & CStr(assignedClass) & " Power level: " & assignedLutPwrStr)

            ' The margin is 0.5 W for classes 1-4, 0.75 W for 5-6 and 1.5 W for 7-8, added before
            ' conversion to pcut4p codes.
            If (assignedClass < 5) Then
                acsMargin = 0.5
                LogWrite(rtbCmdLog, 2, "Adding Autoclass margin for Class 1-4 :" & acsMargin.ToString())
            ElseIf (assignedClass < 7) Then
                acsMargin = 0.75
                LogWrite(rtbCmdLog, 2, "Adding Autoclass margin for Class 5-6 :" & acsMargin.ToString())
            Else
                acsMargin = 1.5
                LogWrite(rtbCmdLog, 2, "Adding Autoclass margin for Class 7-8 :" & acsMargin.ToString())
            End If
            pPortW += acsMargin

            'lookup and apply pcut4p power level
            temp = Convert.ToByte(Math.Round(pPortW / 0.54 + 0.5))
            ' The floor is lookupPcutBinary(1, True) = 10 codes = 5.40 W. A smaller computed code
            ' is raised to it.
            If (temp < lookupPcutBinary(1, True)) Then
                ' Ensure minimum power allocation of class 1
                temp = CByte(lookupPcutBinary(1, True))
                LogWrite(rtbCmdLog, 2, "Ensuring minimum power allocation of Class 1")
            End If

            rtbAppendLine(rtbCmdLog, "Setting pcut4p (LSB=" & sc_pcut4p_increment.ToString("#0.000") & "W): " & CStr(temp))
            LogWrite(rtbCmdLog, 2, "Updated pcut4p port power policing register to: " & (CInt(temp) * sc_pcut4p_increment).ToString("#,###0.00") & "W")
            registerWrite(s_chipNo, CByte(&H75 + s_portNo), temp)
            ' This keeps the spinner equal to the written register, for example 19 * 0.54 = 10.26
            ' W, which is within the 137.70 maximum.
            ud_Pcut.Value = CInt(temp) * sc_pcut4p_increment
            ud_Pcut.Refresh()
            ' The stored value omits the "Power = " prefix shown in the label.
            s_acsMeasVal = (gcWattsPerLSB * acsCode).ToString("#,###0.00") & "W"
        End If

        'Manual Autoclass requires a slight cleanup
        rtbAppendLine(rtbCmdLog, "Clearing Autoclass Request bit")
        ' This runs on every path, including timeout and the physical-layer case.
        reg = registerRead(s_chipNo, CByte(&H45 + (&H5 * s_portNo)))
        LogWrite(rtbCmdLog, 2, "Read  Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpfeatN Data: " & twoNibbleHex(reg))
        ' This clears the request bit 2 (0x04) and leaves the status lock bit 0 and the
        ' autoclass-disable bit 1 untouched.
        reg = reg And (Not &H4)
        registerWrite(s_chipNo, CByte(&H45 + (&H5 * s_portNo)), reg)
        LogWrite(rtbCmdLog, 2, "Write Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpfeatN Data: " & twoNibbleHex(reg))
        Me.Cursor = Cursors.Default
    End Sub

    'Name: b_SuggestThresh_Click - The event for b_SuggestThresh
    Private Sub b_SuggestThresh_Click(sender As Object, e As EventArgs) Handles b_SuggestThresh.Click
        CalculateSuggestedValues()
        reportPortControls()
    End Sub

    'Name: b_AcsReqL_Click - The event for b_AcsReqL
    Private Sub b_AcsReqL_Click(sender As Object, e As EventArgs) Handles b_AcsReqL.Click
        processAutoclass(False)
    End Sub

    'Name: chk_AcsReqP_CheckedChanged - The Event for chk_AcsReqP.CheckedChanged
    'Description: handle changes to chk_AcsReqP
    Private Sub chk_AcsReqP_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AcsReqP.CheckedChanged
        Dim regAddr As Byte
        Dim reg As Byte
        Dim mask As Byte

        regAddr = CByte(&H45 + (&H5 * s_portNo))
        reg = registerRead(s_chipNo, regAddr)

        ' Bit 1 of hpfeatN is a disable bit, so a checked box clears it. The handler also runs
        ' when Checked is set from code, such as in GetPortControls, and each run writes the
        ' register.
        If (chk_AcsReqP.Checked = True) Then
            'set hpfeat[hfpacdis] clr
            mask = Not CByte(&H2)
            reg = reg And mask
        Else
            'set hpfeat[hfpacdis] set
            mask = CByte(&H2)
            reg = reg Or mask
        End If
        registerWrite(s_chipNo, regAddr, reg)
    End Sub

    'Name: bPowerOffBoth_Click - The event for b_PowerOffBoth
    Private Sub bPowerOffBoth_Click(sender As Object, e As EventArgs) Handles b_PowerOffBoth.Click
        Dim pbBits As Byte

        'Disable power up controls in the GUI
        b_OnA.Enabled = False
        b_OnB.Enabled = False
        b_OnBoth.Enabled = False
        b_PowerOffBoth.Enabled = False

        'Clear the power on bits
        pbBits = CByte(16 << s_portNo)
        ' This writes 16<<port to 0x19, then 17<<port to 0x18; port 1 gives 0x20, then 0x22.
        registerWrite(s_chipNo, &H19, pbBits)
        rtbAppendLine(rtbCmdLog, Environment.NewLine & "Powering off port (both channels)" & Environment.NewLine)
        rtbAppendLine(rtbCmdLog, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: pwrpb   Data: " & twoNibbleHex(pbBits))


        pbBits = CByte(17 << s_portNo)
        ' The second write restarts detection and classification on the port.
        registerWrite(s_chipNo, &H18, pbBits)
        rtbAppendLine(rtbCmdLog, "Re-enabling det/class")
        rtbAppendLine(rtbCmdLog, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: detpb   Data: " & twoNibbleHex(pbBits))

        rtbAppendLine(rtbCmdLog, " -- Close this window ")
        rtbAppendLine(rtbCmdLog, " -- Return to main status window to view detection/classification status")

    End Sub

    'Name: b_Close_Click - The event for b_Close
    Private Sub b_Close_Click(sender As Object, e As EventArgs) Handles b_Close.Click
        Me.Close()
    End Sub

    'Name: DictGetKey_StringByte - Get a sting from the dictionary given a known byte value
    Private Function DictGetKey_StringByte(ByRef dict As Dictionary(Of String, Byte), ByVal expValue As Byte) As String
        Dim findVal As Byte
        For Each s In dict.Keys
            findVal = dict.Item(s)
            If (findVal = expValue) Then
                Return s
            End If
        Next
        Return gcNA
    End Function

    ''' <summary>
    ''' Tee the string passed to the form specific log box and optionally
    '''     to the tabbed log box
    ''' </summary>
    Public Sub LogWrite(ByRef aRtbLog As RichTextBox, ByVal logLevel As Integer, ByVal logString As String)
        ' Level 1 always logs; higher levels log only when Verbose is checked.
        If (logLevel > 1 And chk_LogModeVerbose.Checked = False) Then ' Verbose is not asserted
            Exit Sub
        End If
        rtbAppendLine(aRtbLog, logString)
    End Sub

    'Name: UpdateOnShown - updates control values when form window is shown
    'Description: Gets current hardware status and populates the form accordingly
    Private Sub UpdateOnShown()
        Dim lockReg As Byte
        Dim lockRegAddr As Byte

        ' Set hpstat lock whenever form is active
        lockRegAddr = CType(&H45 + (&H5 * s_portNo), Byte)
        lockReg = registerRead(s_chipNo, lockRegAddr)
        lockReg = lockReg Or 1
        registerWrite(s_chipNo, lockRegAddr, lockReg)
        rtbAppendLine(rtbCmdLog, "Set status lock for duration of form operation:")
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpfeatN Data: " & twoNibbleHex(lockReg))

        'convert boolean verbose state to checkbox checked value
        chk_LogModeVerbose.Checked = s_logMode

        'Initialize the screen
        GetPortControls(True)
        ' The order matters. GetPortControls sets the combos and the enable pattern, and
        ' GetPortStatus sets the LED visibility that the button and suggestion steps read.
        GetPortStatus() 'Handles LEDs, det/class status
        enableButtonsByPowerState()
        suggestCalculatedValuesByPowerState()

        'Start the timers
        PwrStatTimer.Enabled = True
        s_isStarted = True
    End Sub

    'Name: UpdateOnClosed - updates control values when form window is closed
    'Description: Releases status lock
    Private Sub UpdateOnClosed()
        Dim statLockReg As Byte
        Dim statLockRegAddr As Byte

        ' Release hpstat lock whenever form is closed
        statLockRegAddr = CType(&H45 + (&H5 * s_portNo), Byte)
        statLockReg = registerRead(s_chipNo, statLockRegAddr)
        ' Only the lock bit 0 is cleared; the autoclass bits are kept.
        statLockReg = statLockReg And (Not &H1)
        registerWrite(s_chipNo, statLockRegAddr, statLockReg)
    End Sub

    'Name: enableButtonsByPowerState - The sanity function to make sure only appropriate controls are active
    Private Sub enableButtonsByPowerState()
        ' The power-on buttons are only ever disabled here, never enabled.
        If (pbPortLEDOn1A.Visible = True And b_OnA.Enabled = True) Then
            b_OnA.Enabled = False
            b_OnBoth.Enabled = False
            LogWrite(rtbCmdLog, 2, "Channel A already powered. Disabling power on commands as appropriate.")
        End If
        If (pbPortLEDOn1B.Visible = True And b_OnB.Enabled = True) Then
            b_OnB.Enabled = False
            b_OnBoth.Enabled = False
            LogWrite(rtbCmdLog, 2, "Channel B already powered. Disabling power on commands as appropriate.")
        End If
        If (pbPortLEDOn1A.Visible = True Or pbPortLEDOn1B.Visible = True) Then
            b_PowerOffBoth.Enabled = True
        Else
            'This is the only place that we can disable this button
            b_PowerOffBoth.Enabled = False
        End If
    End Sub

    'Name: suggestCalculatedValuesByPowerState - Get the most up to date suggestion based upon the most recent hardware status check
    Private Sub suggestCalculatedValuesByPowerState()
        ' Suggestions are made only while no channel LED shows power, so settings on a powered
        ' port are not overwritten.
        If (pbPortLEDOn1A.Visible = False And pbPortLEDOn1B.Visible = False) Then
            rtbAppendLine(rtbCmdLog, "Port is not powered. Suggesting calculated values.")
            CalculateSuggestedValues()
            reportPortControls()
        End If
    End Sub

    'Name: GetPortStatus - Gets current hardware status and populates the form accordingly
    'Description: Reads the hardware registers when the timeout has occured or when an operation occured to refresh data that is on screen
    Private Sub GetPortStatus() Handles PwrStatTimer.Tick
        ' Reads queued in an i2cGroup run in one Execute, and PopByte returns them in the order
        ' added. The five pops below must match the five adds.
        Dim statusGroup As New m_address.i2cGroup
        Dim reg As Byte
        Dim detReg As Byte
        Dim detRegA As Byte
        Dim detRegB As Byte
        Dim clsBits As Byte
        Dim pwrBits As Byte
        Dim pwrStatGoodA As Boolean
        Dim pwrStatGoodB As Boolean

        'Verify that we can talk to the chip
        PwrStatTimer.[Stop]()
        ' The timer stays stopped while registers are read, so ticks cannot overlap. Register 0x1B
        ' must compare equal to 0x64 (100); any other value closes the form and the timer is not
        ' restarted. Closing runs UpdateOnClosed, which accesses the chip again.
        reg = registerRead(s_chipNo, &H1B)
        If (reg <> "&H64") Then
            MsgBox("Form disabled due to I2C error!")
            Me.Close()
        Else
            'Read the hw into the array.
            statusGroup.addRegisterRead(s_chipNo, CByte(&HC + s_portNo))
            statusGroup.addRegisterRead(s_chipNo, CByte(&H64 + (s_portNo << 1))) 'chASta, chBSta
            statusGroup.addRegisterRead(s_chipNo, CByte(&H65 + (s_portNo << 1))) 'chAPsta, chBPsta
            statusGroup.addRegisterRead(s_chipNo, CByte(&H49 + (&H5 * s_portNo)))
            statusGroup.addRegisterRead(s_chipNo, CByte(&H6C + (s_portNo >> 1))) 'pgstat[3:0], pgstat[7:4]
            statusGroup.Execute()

            'Pop the values in order, updating GUI summary as we go.
            detReg = statusGroup.PopByte()
            detRegA = statusGroup.PopByte()
            detRegB = statusGroup.PopByte()
            clsBits = statusGroup.PopByte()
            pwrBits = statusGroup.PopByte()

            '''''''''''''
            'Populate the top line channel from detReg
            lDetectResult.Text = statpDetTextMapper(detReg And &HF, True)
            ' Tag holds the numeric class that computeAssignedClass reads through Convert.ToByte.
            lClassResult.Text = statpClsTextMapper((detReg And &HF), (detReg And &HF0) >> 4, True)
            lClassResult.Tag = statpClsNumMapper((detReg And &HF), (detReg And &HF0) >> 4, True)
            _setBackColorBasedOnDetectionStatus(lDetectResult, detReg And &HF)

            lDetectResultA.Text = statpDetTextMapper(detRegA And &HF, False)
            lClassResultA.Text = statpClsTextMapper((detRegA And &HF), (detRegA And &HF0) >> 4, False)
            lClassResultA.Tag = statpClsNumMapper((detRegA And &HF), (detRegA And &HF0) >> 4, False)
            _setBackColorBasedOnDetectionStatus(lDetectResultA, detRegA And &HF)
            lDetectResultB.Text = statpDetTextMapper(detRegB And &HF, False)
            lClassResultB.Text = statpClsTextMapper((detRegB And &HF), (detRegB And &HF0) >> 4, False)
            lClassResultB.Tag = statpClsNumMapper((detRegB And &HF), (detRegB And &HF0) >> 4, False)
            _setBackColorBasedOnDetectionStatus(lDetectResultB, detRegB And &HF)

            'Check the power good bits of each channel
            pwrStatGoodA = ((pwrBits And (16 << (2 * (s_portNo And 1)))) <> 0)
            pwrStatGoodB = ((pwrBits And (32 << (2 * (s_portNo And 1)))) <> 0)

            'If power is good, light the appopriate LED
            If (pwrStatGoodA = True) Then
                pbPortLEDOn1A.Visible = True
            Else
                pbPortLEDOn1A.Visible = False
            End If
            If (pwrStatGoodB = True) Then
                pbPortLEDOn1B.Visible = True
            Else
                pbPortLEDOn1B.Visible = False
            End If

            'Update the allocated power labels
            If (pwrStatGoodA = True Or pwrStatGoodB = True) Then
                ' Port detect code 15 means per-channel (dual-signature) status. Each channel then
                ' gets its own allocation from clsBits bits 4:2 (A) and 7:5 (B). When neither
                ' channel is good, all three allocation labels keep their previous text.
                If ((detReg And &HF) = 15) Then
                    lPseAllocPwr.Text = "See Channel Status"
                    If (pwrStatGoodA = True) Then
                        ' TryGetValue writes back through the Text property. A code with no LUT
                        ' entry (5-7 for the DS table) sets the label text to Nothing.
                        s_PSEAllocPwrLutDS.TryGetValue(CType((clsBits And 28) >> 2, Byte), lPseAllocPwrA.Text)
                    End If
                    If (pwrStatGoodB = True) Then
                        s_PSEAllocPwrLutDS.TryGetValue(CType((clsBits And 224) >> 5, Byte), lPseAllocPwrB.Text)
                    End If
                Else
                    If (pwrStatGoodA = True) Then
                        ' Single-signature uses the A field when A is good, and the B field
                        ' otherwise.
                        s_PSEAllocPwrLutSS.TryGetValue(CType((clsBits And 28) >> 2, Byte), lPseAllocPwr.Text)
                    ElseIf (pwrStatGoodB = True) Then
                        s_PSEAllocPwrLutSS.TryGetValue(CType((clsBits And 224) >> 5, Byte), lPseAllocPwr.Text)
                    End If
                    lPseAllocPwrA.Text = "See Port Status"
                    lPseAllocPwrB.Text = "See Port Status"
                End If
            End If
            enableButtonsByPowerState()
            PwrStatTimer.Start()
        End If
    End Sub

    'Name: enableControlsBasedOnOpmd - Sets controls based upon the current operating mode
    'Description: There are 4 states that are configured, however enabled controls will vary.
    'Required: port_opmode - An integer that represents the operating mode to set the screen for.
    Private Sub enableControlsBasedOnOpmd(ByVal portOpmode As Byte)
        ' Cases match s_pseOpmdDict values. Shutdown and Manual leave only Apply enabled,
        ' Semi-Auto enables everything, and Auto enables only the max-power choices and status.
        ' Semi-Auto and Auto leave b_PowerOffBoth to enableButtonsByPowerState.
        Select Case portOpmode
            Case 0
                cb_MaxPwrSS.Enabled = False
                cb_MaxPwrDS.Enabled = False
                cb_Cut.Enabled = False
                cb_Lim.Enabled = False
                cb_Dis.Enabled = False
                ud_Pcut.Enabled = False
                ud_Tlim.Enabled = False
                b_SuggestThresh.Enabled = False
                b_Apply.Enabled = True
                gb_PortStatus.Enabled = False
                gb_AcsControls.Enabled = False
                b_OnA.Enabled = False
                b_OnB.Enabled = False
                b_OnBoth.Enabled = False
                b_PowerOffBoth.Enabled = False
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Port #" & CStr(s_portNo + 1) & " operating mode: Shutdown")
                LogWrite(rtbCmdLog, 2, "All port controls disabled.")
                rtbAppendLine(rtbCmdLog, "Enable port by changing 'Op Mode' and clicking 'Apply'.")
            Case 1
                cb_MaxPwrSS.Enabled = False
                cb_MaxPwrDS.Enabled = False
                cb_Cut.Enabled = False
                cb_Lim.Enabled = False
                ud_Pcut.Enabled = False
                cb_Dis.Enabled = False
                ud_Tlim.Enabled = False
                b_SuggestThresh.Enabled = False
                b_Apply.Enabled = True
                gb_PortStatus.Enabled = False
                gb_AcsControls.Enabled = False
                b_OnA.Enabled = False
                b_OnB.Enabled = False
                b_OnBoth.Enabled = False
                b_PowerOffBoth.Enabled = False
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Port #" & CStr(s_portNo + 1) & " operating mode: Manual")
                LogWrite(rtbCmdLog, 2, "All port controls disabled.")
                rtbAppendLine(rtbCmdLog, "Enable port by changing 'Op Mode' and clicking 'Apply'.")
            Case 2
                cb_MaxPwrSS.Enabled = True
                cb_MaxPwrDS.Enabled = True
                cb_Cut.Enabled = True
                cb_Lim.Enabled = True
                ud_Pcut.Enabled = True
                cb_Dis.Enabled = True
                ud_Tlim.Enabled = True
                b_SuggestThresh.Enabled = True
                b_Apply.Enabled = True
                gb_PortStatus.Enabled = True
                gb_AcsControls.Enabled = True
                b_OnA.Enabled = True
                b_OnB.Enabled = True
                b_OnBoth.Enabled = True
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Port #" & CStr(s_portNo + 1) & " operating mode: Semi-Auto")
                LogWrite(rtbCmdLog, 2, "All port controls enabled.")
            Case 3
                cb_MaxPwrSS.Enabled = True
                cb_MaxPwrDS.Enabled = True
                cb_Cut.Enabled = False
                cb_Lim.Enabled = False
                ud_Pcut.Enabled = False
                cb_Dis.Enabled = False
                ud_Tlim.Enabled = False
                b_SuggestThresh.Enabled = False
                b_Apply.Enabled = True
                gb_PortStatus.Enabled = True
                gb_AcsControls.Enabled = False
                b_OnA.Enabled = False
                b_OnB.Enabled = False
                b_OnBoth.Enabled = False
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Port #" & CStr(s_portNo + 1) & " operating mode: Auto")
                rtbAppendLine(rtbCmdLog, "Limited port control enabled.")
        End Select
    End Sub

    'Name: DictGetKey_StringByteFilterOut - Get a sting from the dictionary given a known byte value and filter back out assigned class
    Private Function DictGetKey_StringByteFilterOut(ByRef dict As Dictionary(Of String, Byte), ByVal expValue As Byte, ByVal filterOut As String) As String
        Dim findVal As Byte
        For Each s In dict.Keys
            findVal = dict.Item(s)
            ' InStr returns 0 when filterOut is absent, so keys containing it are skipped. Among
            ' the rest, the first key in insertion order with the value wins.
            If ((InStr(1, s, filterOut) = 0) And (findVal = expValue)) Then
                Return s
            End If
        Next
        Return "N/A"
    End Function

    'Name: _setBackColorBasedOnDetectionStatus - Sets the color of the Detection text boxes depending on detection
    Private Sub _setBackColorBasedOnDetectionStatus(ByRef labelName As Label, ByVal detVal As Byte)
        ' Only detect code 4 (Detect Good) gets the alarm colour.
        If (detVal = 4) Then
            labelName.BackColor = gcColorRwAlarmSet
        Else
            labelName.BackColor = gcColorRoCntlClr
        End If

    End Sub

    'Name: GetPortControls - Reads the hardware registers to populate the control conditions relatez to Pse
    'Description: Read the hardware registers to fill in all the controls
    'Optional: isInit - A Boolean that inicates whether or not we are initializing the form
    Private Sub GetPortControls(Optional ByVal isInit As Boolean = False)
        Dim temp As Byte
        Dim controlGroup As New m_address.i2cGroup


        'Read opmd and disable/enable all disabled or enabled boxes
        temp = CByte((registerRead(s_chipNo, &H12) And (3 << 2 * s_portNo)) >> 2 * s_portNo)
        cb_Opmd.SelectedIndex = temp
        cb_Opmd.Enabled = False
        ' The enable pattern is applied only at init, so later refreshes cannot re-enable buttons
        ' turned off after power-on.
        If (isInit = True) Then
            enableControlsBasedOnOpmd(temp)
        End If

        'Read Cntrl, Lim, Cut as a group
        controlGroup.addRegisterRead(s_chipNo, CByte(&H45 + (&H5 * s_portNo))) 'hpfeatN
        controlGroup.addRegisterRead(s_chipNo, CByte(&H46 + (&H5 * s_portNo))) 'hpmdN
        controlGroup.addRegisterRead(s_chipNo, CByte(&H15)) 'lopmd3p
        controlGroup.addRegisterRead(s_chipNo, CByte(&H1E + (s_portNo >> 1))) 'tlimN
        controlGroup.addRegisterRead(s_chipNo, CByte(&H47 + (&H5 * s_portNo))) 'cutN
        controlGroup.addRegisterRead(s_chipNo, CByte(&H48 + (&H5 * s_portNo))) 'limN
        controlGroup.addRegisterRead(s_chipNo, CByte(&H75 + s_portNo)) 'pcut4pN
        controlGroup.Execute()

        'autoclass
        temp = controlGroup.PopByte()
        ' hpfeatN bit 1 disables physical-layer autoclass, so the box is checked when it is clear.
        chk_AcsReqP.Checked = ((temp And &H2) = 0)

        'Read hpmdN as one byte
        temp = controlGroup.PopByte()
        ' In hpmdN, bit 1 is legacy, bits 5:3 are avail_pwr_ss and bits 7:6 are avail_pwr_ds.
        ' Codes with no dictionary key produce gcNA.
        cb_Legacy.SelectedItem = DictGetKey_StringByte(s_pseLegacyDict, CByte((temp And &H2) >> 1))
        cb_Legacy.Enabled = False
        cb_MaxPwrSS.SelectedItem = DictGetKey_StringByte(s_pseAvailPwrSSDict, CByte((temp And &H38) >> 3))
        cb_MaxPwrDS.SelectedItem = DictGetKey_StringByte(s_pseAvailPwrDSDict, CByte((temp And &HC0) >> 6))

        'Read lopmd3p
        temp = controlGroup.PopByte()
        'detect mode features (4pvalid)
        cb_4pvalid.SelectedItem = DictGetKey_StringByte(s_pse4validDict, CByte((CInt(temp) And (16 << s_portNo)) >> (4 + s_portNo)))
        ' The 4pvalid bit for the port is at bit 4+port of lopmd3p; port 2 uses bit 6 (0x40).
        cb_4pvalid.Enabled = False

        'Read Tlim
        temp = controlGroup.PopByte()
        ' tlimN at 0x1E + port/2 has even ports in bits 3:0 and odd ports in bits 7:4. A field of
        ' 0xA shows as 17.10.
        If ((s_portNo And 1) <> 0) Then
            ' Odd port
            temp = (temp And &HF0) >> 4
        Else
            ' Even port
            temp = (temp And &HF) >> 0
        End If
        ud_Tlim.Value = sc_tlim_increment * temp

        ' Since threshold values are per PD-signature, check for single-signature PD Class first
        Dim sigFilter As String
        ' The filter string is the label suffix to exclude. Port detect code 15 (dual-signature,
        ' "See Channel Status") excludes the "SS" labels; otherwise the "DS" labels are excluded.
        ' This picks between cut entries that share a value, such as 98 for "Cl. 4/DS" and "Cl.
        ' 4/SS".
        sigFilter = "DS"
        If ((registerRead(s_chipNo, CByte(&HC + s_portNo)) And &HF) = 15) Then
            sigFilter = "SS"
        End If

        'Read CUT, limit, dis levels
        temp = controlGroup.PopByte()
        ' cutN holds the cut code in bits 6:0 and the disconnect select in bit 7.
        cb_Cut.SelectedItem = DictGetKey_StringByteFilterOut(s_pseCutThreshDict, CByte(temp And &H7F), sigFilter)
        cb_Dis.SelectedItem = DictGetKey_StringByte(s_pseDisThreshDict, CByte((temp And &H80) >> 7))

        'Read limit threshold
        temp = controlGroup.PopByte()
        cb_Lim.SelectedItem = DictGetKey_StringByteFilterOut(s_pseLimThreshDict, temp, sigFilter)

        temp = controlGroup.PopByte()
        ' This is an 8-bit code at 0.54 W, so the largest value, 255, shows as 137.70, equal to
        ' the spinner maximum.
        ud_Pcut.Value = sc_pcut4p_increment * temp

    End Sub

    'Name: reportPortControls - Gives a textual display of current values being reported from the PSE
    Private Sub reportPortControls()
        'Gives a nice readout to the user.
        rtbAppendLine(rtbCmdLog, Environment.NewLine & "Selected port control values...")
        rtbAppendLine(rtbCmdLog, "opmd:             " & cb_Opmd.SelectedItem)
        rtbAppendLine(rtbCmdLog, "legen:            " & cb_Legacy.SelectedItem)
        rtbAppendLine(rtbCmdLog, "4pvalid:          " & cb_4pvalid.SelectedItem)
        rtbAppendLine(rtbCmdLog, "pse_avail_pwr_ss: " & cb_MaxPwrSS.SelectedItem)
        rtbAppendLine(rtbCmdLog, "pse_avail_pwr_ds: " & cb_MaxPwrDS.SelectedItem)
        rtbAppendLine(rtbCmdLog, "cut:              " & cb_Cut.SelectedItem)
        rtbAppendLine(rtbCmdLog, "lim:              " & cb_Lim.SelectedItem)
        rtbAppendLine(rtbCmdLog, "dis:              " & cb_Dis.SelectedItem)
        rtbAppendLine(rtbCmdLog, "pcut4p:           " & ud_Pcut.Value)
        rtbAppendLine(rtbCmdLog, "tlim:             " & ud_Tlim.Value)
    End Sub

    'Name: SetPortControls - Applies the desired configuration to the hardware based upon the GUI setup
    Private Sub SetPortControls()
        ' All five registers are read back first, so one whose control is disabled is written
        ' back unchanged.
        Dim hpmdn As Byte = 0
        Dim hpmdnReg As Byte = CByte(&H46 + (&H5 * s_portNo))
        Dim cutn As Byte = 0
        Dim cutnReg As Byte = CByte(&H47 + (&H5 * s_portNo))
        Dim limn As Byte = 0
        Dim limnReg As Byte = CByte(&H48 + (&H5 * s_portNo))
        Dim tlimn As Byte = 0
        Dim tlimnReg As Byte = CByte(&H1E + CByte(s_portNo >> 1))
        Dim pcut4pn As Byte = 0
        Dim pcut4pnReg As Byte = CByte(&H75 + s_portNo)
        Dim temp As Byte = 0
        Dim controlGroup As New m_address.i2cGroup

        'Read value of hbmdn, tlimn, cutn, limn and pcut4pn
        controlGroup.addRegisterRead(s_chipNo, hpmdnReg)
        controlGroup.addRegisterRead(s_chipNo, tlimnReg)
        controlGroup.addRegisterRead(s_chipNo, cutnReg)
        controlGroup.addRegisterRead(s_chipNo, limnReg)
        controlGroup.addRegisterRead(s_chipNo, pcut4pnReg)
        controlGroup.Execute()
        hpmdn = controlGroup.PopByte
        tlimn = controlGroup.PopByte
        cutn = controlGroup.PopByte
        limn = controlGroup.PopByte
        pcut4pn = controlGroup.PopByte

        'Add stuff as appropriate
        LogWrite(rtbCmdLog, 2, Environment.NewLine & "-----------------------------------------------")
        rtbAppendLine(rtbCmdLog, "Applying selected values...")
        If (cb_MaxPwrSS.Enabled = True) Then
            ' avail_pwr_ss occupies hpmdN bits 5:3 (mask 0x38).
            hpmdn = hpmdn And (Not CType(7 << 3, Byte))
            hpmdn = hpmdn Or (s_pseAvailPwrSSDict(CStr(cb_MaxPwrSS.SelectedItem)) << 3)
            LogWrite(rtbCmdLog, 2, "pse_avail_pwr_ss: " & cb_MaxPwrSS.SelectedItem)
        End If
        If (cb_MaxPwrDS.Enabled = True) Then
            ' avail_pwr_ds occupies hpmdN bits 7:6 (mask 0xC0).
            hpmdn = hpmdn And (Not CType(3 << 6, Byte))
            hpmdn = hpmdn Or (s_pseAvailPwrSSDict(CStr(cb_MaxPwrDS.SelectedItem)) << 6)
            LogWrite(rtbCmdLog, 2, "pse_avail_pwr_ds: " & cb_MaxPwrDS.SelectedItem)
        End If
        If (cb_Cut.Enabled = True) Then
            ' Cut codes are at most 116, which fits the 7-bit field in bits 6:0.
            cutn = cutn And (Not CType(127, Byte))
            cutn = cutn Or (s_pseCutThreshDict(CStr(cb_Cut.SelectedItem)) << 0)
            LogWrite(rtbCmdLog, 2, "cut:              " & cb_Cut.SelectedItem)
        End If
        If (cb_Lim.Enabled = True) Then
            limn = s_pseLimThreshDict(CStr(cb_Lim.SelectedItem))
            LogWrite(rtbCmdLog, 2, "lim:              " & cb_Lim.SelectedItem)
        End If
        If (cb_Dis.Enabled = True) Then
            ' Shift binds tighter than Not, so this clears bit 7 (mask 0x7F) before the disconnect
            ' select is placed there.
            cutn = cutn And (Not CType(1, Byte) << 7)
            cutn = cutn Or (s_pseDisThreshDict(CStr(cb_Dis.SelectedItem)) << 7)
            LogWrite(rtbCmdLog, 2, "dis:              " & cb_Dis.SelectedItem)
        End If
        If (ud_Pcut.Enabled = True) Then
            ' Decimal division, then CByte, which rounds half to even. For example, 10.00/0.54 =
            ' 18.52 gives code 19; 137.70/0.54 = 255 is the largest code that fits.
            pcut4pn = CByte(ud_Pcut.Value / sc_pcut4p_increment) 'register value is rounded
            LogWrite(rtbCmdLog, 2, "pcut4p:           " & ud_Pcut.Value)
        End If
        If (ud_Tlim.Enabled = True) Then
            ' tlimN holds two ports: even ports use bits 3:0 and odd ports bits 7:4. Only this
            ' port's nibble is cleared, so the neighbour port's limit survives the write.
            tlimn = tlimn And (Not CType(&HF << (4 * (s_portNo And 1)), Byte))
            ' The field is 4 bits in 1.71 steps. For example, 25.65/1.71 = 15 = 0xF, shifted into
            ' the high nibble for odd ports.
            tlimn = tlimn Or CByte(CByte(ud_Tlim.Value / sc_tlim_increment) << 4 * (s_portNo And 1))
            LogWrite(rtbCmdLog, 2, "tlim:             " & ud_Tlim.Value)
        End If

        'Rewrite the registers as an i2c group.
        controlGroup = New m_address.i2cGroup()
        controlGroup.addRegisterWrite(s_chipNo, hpmdnReg, hpmdn)
        controlGroup.addRegisterWrite(s_chipNo, cutnReg, cutn)
        controlGroup.addRegisterWrite(s_chipNo, limnReg, limn)
        controlGroup.addRegisterWrite(s_chipNo, tlimnReg, tlimn)
        controlGroup.addRegisterWrite(s_chipNo, pcut4pnReg, pcut4pn)
        controlGroup.Execute()
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpmdN   Data: " & twoNibbleHex(hpmdn))
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: cutN    Data: " & twoNibbleHex(cutn))
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: limN    Data: " & twoNibbleHex(limn))
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: pcut4pN Data: " & twoNibbleHex(pcut4pn))
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: tlimN   Data: " & twoNibbleHex(tlimn))
    End Sub

    'Name: lookupPcutBinary - Returns the value of Pcut(4p) Threshold in units of 0.54W or 0.27W per LSB
    Private Function lookupPcutBinary(ByVal assignedClass As Byte, ByVal isPort As Boolean) As Double

        ' Codes are in 0.54 W steps and isPort matters only for indexes 6-8. Any other index
        ' leaves the function at its default, 0.0.
        Select Case assignedClass
            Case 0
                lookupPcutBinary = CByte(36) 'Class 1: 36    x0.54 = 19.4W
            Case 1
                lookupPcutBinary = CByte(10) 'Class 2: 10(e) x0.27 =  2.7W
            Case 2
                lookupPcutBinary = CByte(16) 'Class 3: 16    x0.54 =  8.6W
            Case 3
                lookupPcutBinary = CByte(36) 'Class 4: 36    x0.54 = 19.4W
            Case 4
                lookupPcutBinary = CByte(68) 'Class 5: 68(e) x0.54 = 36.7W
            Case 5
                If (isPort) Then
                    lookupPcutBinary = CByte(89) '6(L1+L2): 89(e) x0.54 = 48w, this is port
                Else
                    lookupPcutBinary = CByte(89) '5(L1+L2): 89(e) x0.54 = 48w, this is chip for sanity only
                End If
            Case 6
                If (isPort) Then
                    lookupPcutBinary = CByte(118) '7(L1+L2): 118(e) x0.54 = 63W, this is port
                Else
                    lookupPcutBinary = CByte(0) 'N/A, chip%, this is chip for sanity only
                End If
            Case 7
                If (isPort) Then
                    lookupPcutBinary = CByte(148) '8(L1+L2): 148(e) x0.54 = 80W, this is port
                Else
                    lookupPcutBinary = CByte(0) 'N/A, chip%, this is chip for sanity only
                End If
            Case 8
                If (isPort) Then
                    lookupPcutBinary = CByte(178) 'N/A,      178(e) x0.54 = 96W, this is port
                Else
                    lookupPcutBinary = CByte(0) 'N/A, chip%, this is chip for sanity only
                End If
            Case Else 'N/A, scrap

        End Select
    End Function

    'Name: lookupPcutW - Returns the value of Pcut(4p) Threshold in Watts
    Private Function lookupPcutW(ByVal assignedClass As Byte, ByVal isPort As Boolean) As Double
        ' Index 4 gives 68 * 0.54 = 36.72 W.
        Return lookupPcutBinary(assignedClass, isPort) * 0.54
    End Function

    'compute the class allocation based upon available power and requested class
    Private Function computeAssignedClass(ByVal pseAvailablePower As Byte, ByVal pdReqClass As Byte) As Byte
        Dim assignedClass As Byte

        'set compClassLUT for available power (rows 0-5 = class 3,4,5,6,7,8) by requested class (0-8 = class 0-8)
        'ref MB table 7 & 8. PD ILs not modeled, IL=0 in default state
        Dim compClassLUT(,) As Byte = {
            {3, 1, 2, 3, 3, 3, 3, 3, 3},
            {3, 1, 2, 3, 4, 4, 4, 4, 4},
            {3, 1, 2, 3, 4, 5, 4, 4, 4},
            {3, 1, 2, 3, 4, 5, 6, 6, 6},
            {3, 1, 2, 3, 4, 5, 6, 7, 6},
            {3, 1, 2, 3, 4, 5, 6, 7, 8}
        }

        'Set to class 1 if power < class 3, or if requested class > class 8
        If pseAvailablePower > 5 Or pdReqClass > 8 Then
            assignedClass = 1
        Else
            ' Rows are the available-power code (0-5, matching the cb_MaxPwrSS order Cl. 3-8) and
            ' columns are the requested class (0-8). Row 2 with request 7 gives 4, and request 0
            ' gives 3. Out-of-range input, including the invalid class 15 from statpClsNumMapper,
            ' gives class 1.
            assignedClass = compClassLUT(pseAvailablePower, pdReqClass)
        End If
        Return assignedClass
    End Function

    'Name: lookupCutLimIndex - Returns the index value in the cb_Cut and cb_Lim drop down menus
    Private Function lookupCutLimIndex(ByVal pseAllocatedPwr As Byte, ByVal isSS As Boolean) As Object
        Dim classKey As String
        Dim cutLimIndexByClass As New Dictionary(Of String, Byte) From {
        {"1/SS", 0},
        {"2/SS", 1},
        {"3/SS", 2},
        {"4/SS", 4},
        {"5/SS", 5},
        {"6/SS", 7},
        {"7/SS", 8},
        {"8/SS", 9},
        {"1/DS", 0},
        {"2/DS", 1},
        {"3/DS", 2},
        {"4/DS", 3},
        {"5/DS", 6}
        }

        'comute key string
        classKey = pseAllocatedPwr.ToString & "/"
        ' The key is "<class>/SS" or "<class>/DS". Class 0, or DS classes above 5, are not in the
        ' map and throw KeyNotFoundException. With cb_MaxPwrDS at index 0-2, computeAssignedClass
        ' never returns more than 5.
        If isSS = True Then
            classKey = classKey & "SS"
        Else
            classKey = classKey & "DS"
        End If

        'return value
        Return cutLimIndexByClass(classKey)
    End Function

    'Name: CalculateSuggestedValues - Provides the recommendation
    Private Sub CalculateSuggestedValues()
        Dim assignedClass As Byte
        Dim assignedClassA As Byte
        Dim assignedClassB As Byte
        Dim assignedClassDual As Byte

        rtbAppendLine(rtbCmdLog, Environment.NewLine & "-----------------------------------------------")
        ' This branch needs both LEDs on. A single-signature PD with only one channel powered
        ' falls to the third branch.
        If ((lDetectResult.Text = statpDetTextMapper(4, True)) And (pbPortLEDOn1A.Visible = True) And (pbPortLEDOn1B.Visible = True)) Then
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "Single-signature PD is already on.")
        ElseIf (lDetectResult.Text = statpDetTextMapper(4, True)) And
            ((pbPortLEDOn1A.Visible = False) And (pbPortLEDOn1B.Visible = False)) Then
            'Single-signature PD detected and off
            'Update the port limits for the 4-pair default
            '4-PAIR OPERATION SERVED OR UNSERVED
            'SINGLE-SIGNATURE PD OPERATION
            'Compute the required power class
            assignedClass = computeAssignedClass(CByte(cb_MaxPwrSS.SelectedIndex), Convert.ToByte(lClassResult.Tag))
            'Apply suggested control values
            cb_Cut.SelectedIndex = lookupCutLimIndex(assignedClass, True)
            ' Cut and limit share the index because the two lists are aligned by class.
            cb_Lim.SelectedIndex = lookupCutLimIndex(assignedClass, True)
            cb_Dis.SelectedIndex = 0            '3.50mA, disconnect threshold (2P)
            ' The table maximum is 178 * 0.54 = 96.12 W, below the 137.70 spinner maximum, so
            ' setting Value cannot go out of range.
            ud_Pcut.Value = CDec(lookupPcutW(assignedClass, True))
            'Report class allocation
            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power: " & CStr(assignedClass))
            If ((assignedClass <= 4)) Then
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Two powering options exist. Port controls set for 4-pair operation.")
                'Single-signature PD, class 1-4
                'Set for default 4-pair operation, but also provide 2-pair instructions
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "#1: Single-signature PD awaiting power on 4-pairs:")
                rtbAppendLine(rtbCmdLog, "Disconnect (2P):     3.5mA")
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "#2: Single-signature PD, power on only Channel A or Channel B:")
                rtbAppendLine(rtbCmdLog, "Manually adjust Disconnect as shown here")
                rtbAppendLine(rtbCmdLog, "Then click [Power ON A] or [Power ON B] to apply 2-pair power")
                rtbAppendLine(rtbCmdLog, "Disconnect (2P):     7.5mA")

                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Selecting option #1 (described above)")
                rtbAppendLine(rtbCmdLog, "Single-signature PD awaiting power on 4-pairs:")
                rtbAppendLine(rtbCmdLog, "Click [Power On Both] to apply power")
            Else
                'Single-signature PD, class 5-8.
                'Set for default 4-pair operation, but will require both channel power on
                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Port controls set for 4-pair operation.")
                rtbAppendLine(rtbCmdLog, "PD must be 4-pair powered to allocate Class 5 power or greater.")

                rtbAppendLine(rtbCmdLog, Environment.NewLine & "Single-signature PD awaiting power on 4-pairs:")
                rtbAppendLine(rtbCmdLog, "Click [Power On Both] to apply power")
            End If
        ElseIf (lDetectResult.Text = statpDetTextMapper(4, True)) Then
            'Single-signature PD detected and 2-pair powered either A or B
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "Single-signature PD is 2-pair powered.")
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "Change Disconnect to 3.5mA for 4-pair operation.")
            cb_Dis.SelectedIndex = 0            '3.50mA, disconnect threshold (2P)

        ElseIf (lDetectResultA.Text = statpDetTextMapper(4, False) And pbPortLEDOn1A.Visible = False And lDetectResultB.Text = statpDetTextMapper(4, False) And pbPortLEDOn1B.Visible = False) Then
            'Dual-signature PD detected and neither 4P or 2P powered,
            rtbAppendLine(rtbCmdLog, "Three powering options exist, the 4-pairs option selected:")
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "#1: Dual-signature PD awaiting power on 4-pairs:")

            'get the allocated class
            assignedClassA = computeAssignedClass(CByte(cb_MaxPwrDS.SelectedIndex), Convert.ToByte(lClassResultA.Tag))
            assignedClassB = computeAssignedClass(CByte(cb_MaxPwrDS.SelectedIndex), Convert.ToByte(lClassResultB.Tag))
            ' The higher of the two channel classes sets cut and limit for both pairs.
            assignedClassDual = Math.Max(assignedClassA, assignedClassB)

            'For dual-signature PD, set Cut and Lim to the higher assigned class found
            'Note that class 5 is max dual signature cut/lim setting = 6, rather than 7
            cb_Cut.SelectedIndex = lookupCutLimIndex(assignedClassDual, False)
            cb_Lim.SelectedIndex = lookupCutLimIndex(assignedClassDual, False)
            cb_Dis.SelectedIndex = 0                                            '3.50mA disconnect threshold (2P)

            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power Channel A: Cl. " & assignedClassA & "/DS")
            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power Channel B: Cl. " & assignedClassB & "/DS")
            ' The power cutoff is the sum of both channels; class 3 on each gives 19.44 + 19.44 =
            ' 38.88 W.
            ud_Pcut.Value = CDec(lookupPcutW(assignedClassA, False) + lookupPcutW(assignedClassB, False))


            'Add 2-pair options
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "#2: Dual-signature PD, power only Channel A:")
            rtbAppendLine(rtbCmdLog, "Manually adjust controls as shown here")
            rtbAppendLine(rtbCmdLog, "Then click [Power ON A] to apply power")
            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power Channel A: " & cb_Cut.Items(lookupCutLimIndex(assignedClassA, False)).ToString)
            rtbAppendLine(rtbCmdLog, "Current Cutoff (2P): " & cb_Cut.Items(lookupCutLimIndex(assignedClassA, False)).ToString)
            rtbAppendLine(rtbCmdLog, "Current Limit (2P):  " & cb_Lim.Items(lookupCutLimIndex(assignedClassA, False)).ToString)
            rtbAppendLine(rtbCmdLog, "Disconnect (2P):     3.5mA")
            rtbAppendLine(rtbCmdLog, "Power Cutoff (4P):   " & CStr(lookupPcutW(assignedClassA, False))) 'Set pcut to assignedClass
            rtbAppendLine(rtbCmdLog, "tLim:                " & CStr(ud_Tlim.Value))
            rtbAppendLine(rtbCmdLog, Environment.NewLine & "#3: Dual-signature PD, power only Channel B:")
            rtbAppendLine(rtbCmdLog, "Manually adjust controls as shown here")
            rtbAppendLine(rtbCmdLog, "Then click [Power ON B] to apply power")
            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power Channel B: " & cb_Cut.Items(lookupCutLimIndex(assignedClassB, False)).ToString)
            rtbAppendLine(rtbCmdLog, "Current Cutoff (2P): " & cb_Cut.Items(lookupCutLimIndex(assignedClassB, False)).ToString)
            rtbAppendLine(rtbCmdLog, "Current Limit (2P):  " & cb_Lim.Items(lookupCutLimIndex(assignedClassB, False)).ToString)
            rtbAppendLine(rtbCmdLog, "Disconnect (2P):     3.5mA")
            rtbAppendLine(rtbCmdLog, "Power Cutoff (4P):   " & CStr(lookupPcutW(assignedClassB, False))) 'Set pcut to assignedClass
            rtbAppendLine(rtbCmdLog, "tLim:                " & CStr(ud_Tlim.Value))

            rtbAppendLine(rtbCmdLog, Environment.NewLine & "Selecting option #1 (described above)")
            rtbAppendLine(rtbCmdLog, "Dual-signature PD awaiting power on 4-pairs:")
            rtbAppendLine(rtbCmdLog, "Click [Power ON Both] to apply power")

        ElseIf (lDetectResultA.Text = statpDetTextMapper(4, False) And (pbPortLEDOn1A.Visible = False)) Then
            'Dual-signature PD detected and port A valid but not powered

            'Verify that the requested class will be met
            assignedClassA = computeAssignedClass(CByte(cb_MaxPwrDS.SelectedIndex), Convert.ToByte(lClassResultA.Tag))

            'Update the port limits for the default port A power
            '4-PAIR OPERATION
            'DUAL-SIGNATURE PD OPERATION ON PORT A
            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power Channel A: Cl. " & assignedClassA & "/DS")

            'Details vary depending on what the state is of the other port
            If (pbPortLEDOn1B.Visible = True) Then
                'Channel B is on so avoid overriding
                rtbAppendLine(rtbCmdLog, "Dual-signature PD:")
                rtbAppendLine(rtbCmdLog, "Channel B already on, prepare to turn on Channel A also:")

                'We must re-read from hw to find assigned class
                assignedClassB = registerRead(s_chipNo, CByte(&H49 + (s_portNo * 5)))
                ' Channel B's assigned class code is bits 7:5 of hpstatN; channel A's is bits 4:2,
                ' as read further down. Code 0 is class 1, as in processAutoclass.
                assignedClassB = CByte(((assignedClassB And &HE0) >> 5) + 1)

                'We must override the assigned class for the Channel B pin and
                'shunt the open pin LED for thermal protection by avoiding
                'class 3 allocation (it doesn't protect class 2 which runs really
                'close to max LED over temp current)
                assignedClassDual = Math.Max(assignedClassA, assignedClassB)

                cb_Cut.SelectedIndex = lookupCutLimIndex(assignedClassDual, False)
                cb_Lim.SelectedIndex = lookupCutLimIndex(assignedClassDual, False)
                cb_Dis.SelectedIndex = 0                                            '3.50mA disconnect threshold (2P)
                'Problem: since the 2 pairs look like different PDs we must overwrite
                'the 4-pair PD detection class here because they read like different PDs
                assignedClassB = computeAssignedClass(CByte(cb_MaxPwrDS.SelectedIndex), Convert.ToByte(lClassResultB.Tag))
                ' This is the smaller of the two-channel sum and the present spinner value plus A.
                ' For example, A 19.44, B 19.44 and a spinner of 20.00 give min(38.88, 39.44) =
                ' 38.88.
                ud_Pcut.Value = CDec(Math.Min(lookupPcutW(assignedClassA, False) + lookupPcutW(assignedClassB, False), CDbl(ud_Pcut.Value) + lookupPcutW(assignedClassA, False)))

            Else
                'In all of the other cases proceed in a straight forward manner
                rtbAppendLine(rtbCmdLog, "Dual-signature PD:")
                rtbAppendLine(rtbCmdLog, "Channel B invalid, prepare to turn on Channel A only:")

                cb_Cut.SelectedIndex = lookupCutLimIndex(assignedClassA, False)
                cb_Lim.SelectedIndex = lookupCutLimIndex(assignedClassA, False)
                cb_Dis.SelectedIndex = 0                                            '3.50mA disconnect threshold (2P)
                'assignedClass has already been written
                ud_Pcut.Value = CDec(lookupPcutW(assignedClassA, False))
            End If
            rtbAppendLine(rtbCmdLog, "Click [Power ON A] to apply power")

        ElseIf (lDetectResultB.Text = statpDetTextMapper(4, False) And pbPortLEDOn1B.Visible = False) Then
            'Dual-signature PD detected and ports B power is possible

            'Verify that the requested class will be met
            assignedClassB = computeAssignedClass(CByte(cb_MaxPwrDS.SelectedIndex), Convert.ToByte(lClassResultB.Tag))

            'Update the port limits for the default port B power
            '4-PAIR OPERATION
            'DUAL-SIGNATURE PD OPERATION ON PORT B
            rtbAppendLine(rtbCmdLog, "Predicted PSE Allocated Power Channel B: Cl. " & assignedClassB & "/DS")

            'Details vary depending on what the state is of the other port
            If (pbPortLEDOn1A.Visible = True) Then
                'Channel A is on so avoid overriding
                rtbAppendLine(rtbCmdLog, "Dual-signature PD:")
                rtbAppendLine(rtbCmdLog, "Channel A already on, prepare to turn on Channel B also:")

                'We must re-read from hw to find assigned class
                assignedClassA = registerRead(s_chipNo, CByte(&H49 + (s_portNo * 5)))
                assignedClassA = CByte(((assignedClassA And CInt(28)) >> 2) + 1)

                'We must override the assigned class for the Channel A pin and
                'shunt the open pin LED for thermal protection by avoiding
                'class 3 allocation (it doesn't protect class 2 which runs really
                'close to max LED over temp current)
                assignedClassDual = Math.Max(assignedClassA, assignedClassB)

                cb_Cut.SelectedIndex = lookupCutLimIndex(assignedClassDual, False)
                cb_Lim.SelectedIndex = lookupCutLimIndex(assignedClassDual, False)
                cb_Dis.SelectedIndex = 0                                            '3.50mA disconnect threshold (2P)

                'Problem: since the 2 pairs look like different PDs we must overwrite the 4-pair PD detection class here because the read like different PDs
                assignedClassA = computeAssignedClass(CByte(cb_MaxPwrDS.SelectedIndex), Convert.ToByte(lClassResultA.Tag))
                ud_Pcut.Value = CDec(Math.Min(lookupPcutW(assignedClassA, False) + lookupPcutW(assignedClassB, False), CDbl(ud_Pcut.Value) + lookupPcutW(assignedClassB, False)))

            Else
                'In all of the other cases proceed in a straight forward manner
                rtbAppendLine(rtbCmdLog, "Dual-signature PD:")
                rtbAppendLine(rtbCmdLog, "Channel A invalid, prepare to turn on Channel B only:")

                cb_Cut.SelectedIndex = lookupCutLimIndex(assignedClassB, False)
                cb_Lim.SelectedIndex = lookupCutLimIndex(assignedClassB, False)
                cb_Dis.SelectedIndex = 0                                            '3.50mA disconnect threshold (2P)
                'assignedClass has already been written
                ud_Pcut.Value = CDec(lookupPcutW(assignedClassB, False))
            End If
            rtbAppendLine(rtbCmdLog, "Click [Power ON B] to apply power")

        Else
            'Do not enable power controls, no advice.
        End If
    End Sub

    'Name: statpDetTextMapper - Gives viewable text description for the detection status register (statp)
    Public Function statpDetTextMapper(ByVal value As Byte, ByVal isPort As Boolean) As String
        ' The text for code 4 is compared with label Text in CalculateSuggestedValues and
        ' processAutoclass. Both sides come from this function, so changing a string keeps them
        ' consistent only if both still call it.
        Select Case value
            Case 0
                Return "Unknown"
            Case 1
                Return "Detect Short"
            Case 2
                Return "Detect Cpd Hi"
            Case 3
                Return "Detect Rsig Low"
            Case 4
                Return "Detect Good"
            Case 5
                Return "Detect Rsig Hi"
            Case 6
                Return "Detect Open"
            Case 7
                Return "Detect Precharged"
            Case 8
                Return "Detect CxnChk Invalid"
            Case 15
                If (isPort) Then
                    Return "See Channel Status" 'This line for port
                Else
                    Return "See Port Status" 'This line for channel
                End If
            Case Else
                Return "Detect Illegal Code"
        End Select
    End Function

    'Name: statpClsTextMapper - Gives viewable text description for the class status register (statp)
    Public Function statpClsTextMapper(ByVal detVal As Byte, ByVal clsVal As Byte, Optional ByVal isPort As Boolean = True) As String
        ' Port-level and channel-level class codes differ. Class 5 is 14 at port level and 13 at
        ' channel level, and channel codes 1-4 are the legacy classes.
        If (isPort = True) Then
            If ((detVal = 4) Or (detVal = 15)) Then
                Select Case clsVal
                    Case 0
                        Return "Unknown"
                    Case 1
                        Return "Class 1"
                    Case 2
                        Return "Class 2"
                    Case 3
                        Return "Class 3"
                    Case 4
                        Return "Class 4"
                    Case 6
                        Return "Class 0"
                    Case 7
                        Return "Class Overcurrent"
                    Case 8
                        Return "Class Sequence Invalid"
                    Case 9
                        Return "Class 6"
                    Case 10
                        Return "Class 7"
                    Case 11
                        Return "Class 8"
                    Case 14
                        Return "Class 5"
                    Case 15
                        Return "See Channel Status"
                    Case Else
                        Return "Class Reserved"
                End Select
            Else
                'not a valid class - detection status does not permit
                Return gcNA
            End If
        Else
            If ((detVal = 4) Or (detVal = 15)) Then
                Select Case clsVal
                    Case 0
                        Return "Unknown"
                    Case 1
                        Return "Class 1, Legacy"
                    Case 2
                        Return "Class 2, Legacy"
                    Case 3
                        Return "Class 3, Legacy"
                    Case 4
                        Return "Class 4, Legacy"
                    Case 6
                        Return "Class 0, Legacy"
                    Case 7
                        Return "Class Overcurrent"
                    Case 8
                        Return "Class Sequence Invalid"
                    Case 9
                        Return "Class 1"
                    Case 10
                        Return "Class 2"
                    Case 11
                        Return "Class 3"
                    Case 12
                        Return "Class 4"
                    Case 13
                        Return "Class 5"
                    Case 15
                        Return "See Port Status"
                    Case Else
                        Return "Class Reserved"
                End Select
            Else
                'not a valid class - detection status does not permit
                Return gcNA
            End If

        End If
    End Function

    'Name: statpClsNumMapper - Gives viewable numeric class description for the class status register (statp)
    Public Function statpClsNumMapper(ByVal detVal As Byte, ByVal clsVal As Byte, Optional ByVal isPort As Boolean = True) As Byte
        ' Port codes not listed fall out of the Select and return 0, the Byte default. The channel
        ' branch returns 15 instead.
        If (isPort = True) Then
            If ((detVal = 4) Or (detVal = 15)) Then
                Select Case clsVal
                    Case 1
                        Return 1
                    Case 2
                        Return 2
                    Case 3
                        Return 3
                    Case 4
                        Return 4
                    Case 6
                        Return 0
                    Case 9
                        Return 6
                    Case 10
                        Return 7
                    Case 11
                        Return 8
                    Case 14
                        Return 5
                End Select
            Else
                'a value which can be presented without confusion as an invalid class
                Return 15
            End If
        Else
            If ((detVal = 4) Or (detVal = 15)) Then
                Select Case clsVal
                    Case 1
                        Return 1
                    Case 2
                        Return 2
                    Case 3
                        Return 3
                    Case 4
                        Return 4
                    Case 6
                        Return 0
                    Case 9
                        Return 1
                    Case 10
                        Return 2
                    Case 11
                        Return 3
                    Case 12
                        Return 4
                    Case 13
                        Return 5
                    Case Else
                        Return 15
                End Select
            Else
                'a value which can be presented without confusion as an invalid class
                Return 15
            End If
        End If
    End Function

    'Name: chk_LogModeVerbose_CheckedChanged - Handles changes to the verbose checkbox
    Private Sub chk_LogModeVerbose_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LogModeVerbose.CheckedChanged
        ' Unchecked converts to False, while Checked and Indeterminate both convert to True.
        s_logMode = CType(chk_LogModeVerbose.CheckState, Boolean)
    End Sub


End Class
