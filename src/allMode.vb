''' <summary>
''' A Windows form that monitors a four-port PSE chip over I2C through the m_address and FTDImodule
''' helpers, showing each port's detection, classification, allocated power, current and power. Show
''' stores the chip address and pair mode before the form loads, Load wires up four PortStatus
''' controls, and PollTimer then checks a chip ID register on each tick and, when it matches, runs
''' updatePorts and updatePortVoltageCurrents. Those methods queue register reads into i2cGroup
''' objects and pop the bytes back in the same order they were queued. Two shared flags tie the
''' cycle together: gForceUpdate requests a full refresh after a disconnect or a port dialog, and
''' s_ioError, set on any unexpected register value, keeps the timer stopped until the user
''' reconnects. Buttons open per-port dialogs, dump the register map to the log, and save or copy
''' the log.
''' </summary>
Public Class allMode

    ''' <summary>
    ''' Gates the poll timer and the register dump until Load has filled s_portStatus, so no tick
    ''' can dereference an empty control slot.
    ''' </summary>
    Private isStarted As Boolean = False
    Private gI2CErrorCounter As Integer = 0
    Private is4pMode As Boolean
    ''' <summary>
    ''' Starts True so the first successful poll refreshes every port even when the chip reports no
    ''' power events. It is set again whenever the form shows "not connected" or a port dialog
    ''' closes, and cleared at the end of a full pass of updatePorts.
    ''' </summary>
    Private gForceUpdate As Boolean = True

    ''' <summary>
    ''' Allocated-power text for single-signature ports, keyed by the 3-bit code taken from bits 2–4
    ''' of the port's power register (0x49 + 5 × port). Codes 0–7 are all present.
    ''' </summary>
    Private ReadOnly s_PSEAllocPwrLutSS As New Dictionary(Of Byte, String) From {
        {0, "Class 1 (3.84W)"}, {1, "Class 2 (6.49W)"}, {2, "Class 3 (13.0W)"},
        {3, "Class 4 (25.5W)"}, {4, "Class 5 (40.0W)"}, {5, "Class 6 (51.0W)"},
        {6, "Class 7 (62.0W)"}, {7, "Class 8 (71.3W)"}
        }
    ''' <summary>
    ''' Per-channel allocated-power text used when a port reports detect code 15. Only codes 0–4
    ''' exist, so a channel code of 5–7 fails the lookup, and updatePorts treats that as a broken
    ''' link and disconnects.
    ''' </summary>
    Private ReadOnly s_PSEAllocPwrLutDS As New Dictionary(Of Byte, String) From {
        {0, "Class 1 (3.84W)"}, {1, "Class 2 (6.49W)"}, {2, "Class 3 (13.0W)"},
        {3, "Class 4 (25.5W)"}, {4, "Class 5 (35.6W)"}
        }
    ''' <summary>
    ''' Text for the single-signature available-power field read from register 70 + 5 × port. Codes
    ''' outside 0–5 make updatePorts disconnect.
    ''' </summary>
    Private ReadOnly s_pseAvailPwrSSDict As New Dictionary(Of Byte, String) From {
        {0, "Class 3"}, {1, "Class 4"}, {2, "Class 5"}, {3, "Class 6"},
        {4, "Class 7"}, {5, "Class 8"}
        }

    ''' <summary>
    ''' Text for the dual-signature available-power field. Only codes 0–2 are accepted, and anything
    ''' else disconnects just like the single-signature table.
    ''' </summary>
    Private ReadOnly s_pseAvailPwrDSDict As New Dictionary(Of Byte, String) From {
        {0, "Class 3"}, {1, "Class 4"}, {2, "Class 5"}
        }

    ''' <summary>
    ''' The four PortStatus controls, where index 0–3 is port 1–4. The button Tags set in Load index
    ''' into this array.
    ''' </summary>
    Private s_portStatus(3) As portStatus
    Private m_chipAddr As Byte
    Private m_chipDescription As String

    ''' <summary>
    ''' Stays set for the life of the form once a 48V UVLO has been reported, so the second and
    ''' every later UVLO report marks the chip as not connected.
    ''' </summary>
    Private s_uvloSeen As Boolean = False
    ''' <summary>
    ''' Set by every disconnect path. Only a new form instance clears it, because nothing here
    ''' resets it; while it is True the poll timer is not restarted.
    ''' </summary>
    Private s_ioError As Boolean = False

    ''' <summary>
    ''' Stores the address and pair mode before MyBase.Show, because the first Show raises Load, and
    ''' Load reads is4pMode to enable or disable the per-channel labels. A later call updates the
    ''' fields but Load does not run again.
    ''' </summary>
    Public Overloads Sub Show(ByVal chipAddr As Byte, ByVal chipDescription As String, Optional ByVal lcl4pMode As Boolean = True)
        m_chipAddr = chipAddr
        m_chipDescription = chipDescription
        tbI2CAddress.Text = m_chipDescription
        is4pMode = lcl4pMode

        MyBase.Show()

    End Sub

    ''' <summary>
    ''' Runs once when the form first loads: sets the version label, prepares the four port panels,
    ''' tags the port buttons, and finally sets isStarted so polling can begin.
    ''' </summary>
    Private Sub allMode_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Set the Welcome Label
        Try
            ' Keeps only the first five characters of the deployment version; a shorter string or
            ' a failing call lands in the Catch and shows "N/A".
            lVersion.Text = "Version " + deploymentVersion().Remove(5)
        Catch ex As Exception
            lVersion.Text = "N/A"
        End Try


        ' Collect the port status controls.  The next loop below initializes
        ' them somewhat.
        s_portStatus(0) = PortStatus1
        s_portStatus(1) = PortStatus2
        s_portStatus(2) = PortStatus3
        s_portStatus(3) = PortStatus4


        'Set the label on group boxes for channel status'
        Dim k As Byte = 0
        ' Runs for k = 0 to 3, so panel k is titled with port number k + 1.
        Do
            With s_portStatus(k)
                .gbRegMap.Text = "Port " & CStr(k + 1) & " Status"
                .lPortA.Text = "Port " & CStr(k + 1) & "A:"
                .lPortB.Text = "Port " & CStr(k + 1) & "B:"

                'Disable the power-related things on the port status if not in 4-pair mode
                .lDetectResult1A.Enabled = is4pMode
                .lClassResult1A.Enabled = is4pMode
                .lPseAllocPwr1A.Enabled = is4pMode

                .lDetectResult1B.Enabled = is4pMode
                .lClassResult1B.Enabled = is4pMode
                .lPseAllocPwr1B.Enabled = is4pMode

                .lMaxPowerDS1.Enabled = is4pMode

                ' The click handlers toggle each label's Tag between "Pretty" and "Raw", and
                ' updatePortVoltageCurrents reads that Tag to choose between scaled units and raw
                ' hex.
                AddHandler .lCurrent1.Click, AddressOf iLabels_Click
                AddHandler .lPower1.Click, AddressOf pLabels_Click
            End With
            k = k + 1
        Loop While k <= 3

        'Tag the button controls with their index value to use in the control callback
        bPortMode1.Tag = 0
        bPortMode2.Tag = 1
        bPortMode3.Tag = 2
        bPortMode4.Tag = 3
        bPortActions1.Tag = 0
        bPortActions2.Tag = 1
        bPortActions3.Tag = 2
        bPortActions4.Tag = 3

        ' SystemEvents is static and holds this handler until FormClosing removes it.
        AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf PowerModeChanged

        isStarted = True
    End Sub

    Private Sub PowerModeChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.PowerModeChangedEventArgs)
        Select Case e.Mode
            Case Microsoft.Win32.PowerModes.Resume
            Case Microsoft.Win32.PowerModes.Suspend
        End Select
    End Sub

    ''' <summary>
    ''' Stops the timer for the whole tick so a slow I2C transaction cannot overlap the next tick,
    ''' and skips the tick entirely if another part of the program holds the FTDI semaphore.
    ''' </summary>
    Private Sub PollTimer_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles PollTimer.Tick

        Dim chipIdReg As Byte

        If isStarted And Not FTDImodule.FTDItestSemaphore Then
            PollTimer.Stop()

            If tbI2CAddress.Text <> "Not connected" Then
                'Look for the UVLO alarm as a proxy for an I2C error.'
                chipIdReg = m_address.registerRead(m_chipAddr, &H1B)
                If chipIdReg <> &H64 Then
                    'we've got a problem'
                    LogMacroEvent("I2C Error")
                    rtbAppendLine(rtbLog, "      Disconnecting, click [Re-connect]...")
                    tbI2CAddress.Text = "      Not connected"
                    resetDialogBoxes()
                    bReconnect.BackColor = gcColorRwAlarmSet
                    s_ioError = True
                Else
                    gI2CErrorCounter = 0
                    ' updatePorts runs first because it can itself set s_ioError and blank the
                    ' panels; updatePortVoltageCurrents then overwrites only the current and power
                    ' labels.
                    updatePorts()
                    updatePortVoltageCurrents()
                End If

            Else
                resetDialogBoxes()
                ' Requests a full refresh so that, once a connection is restored, every port is
                ' redrawn rather than only ports with pending events.
                gForceUpdate = True
            End If

            If s_ioError = True Then    'resetDialogBoxes doesn't clear the s_ioError flag
                'New connection detected by ConnectToPSE'
            Else
                PollTimer.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Queues three reads for one port and executes them as a single batch. Callers must pop the
    ''' bytes in this order: status, channel A, channel B. For port 2 the registers are 14, 104 and
    ''' 105.
    ''' </summary>
    Friend Function getPortStatus(ByVal portNo As Byte) As m_address.i2cGroup
        Dim statusGroup As New m_address.i2cGroup

        statusGroup.addRegisterRead(m_chipAddr, 12 + portNo)          'PxISTAT
        statusGroup.addRegisterRead(m_chipAddr, 100 + portNo * 2)     'PxDET
        statusGroup.addRegisterRead(m_chipAddr, 101 + portNo * 2)     'PxCLS

        statusGroup.Execute()
        Return statusGroup
    End Function

    ''' <summary>
    ''' Batches nine global reads in one transaction. updatePorts pops them in exactly this order,
    ''' so adding or moving a read here requires the same change there.
    ''' </summary>
    Friend Function getGlobalInfo() As m_address.i2cGroup

        Dim statusGroup As New m_address.i2cGroup

        statusGroup.addRegisterRead(m_chipAddr, &H11)          'Pin info'
        statusGroup.addRegisterRead(m_chipAddr, &HB)           'GSTAT'
        statusGroup.addRegisterRead(m_chipAddr, &H5)           'Detect/class events'
        statusGroup.addRegisterRead(m_chipAddr, &H7)           'Fault events'
        statusGroup.addRegisterRead(m_chipAddr, &H9)           'Startup/current limit events'
        statusGroup.addRegisterRead(m_chipAddr, &H3)           'Power events'


        statusGroup.addRegisterRead(m_chipAddr, &H2E)           'PSE voltage LSB'
        statusGroup.addRegisterRead(m_chipAddr, &H2F)           'PSE voltage MSB'
        statusGroup.addRegisterRead(m_chipAddr, &H41)           'Firmware revision'

        statusGroup.Execute()

        Return statusGroup
    End Function

    ''' <summary>
    ''' Returns every port field to gcUnknown and hides the channel LEDs. It is called on every
    ''' disconnect path and on each tick while not connected.
    ''' </summary>
    Friend Sub resetDialogBoxes()
        Dim k As Byte = 0
        Do
            With s_portStatus(k)
                .lDetectResult1.Text = gcUnknown
                .lClassResult1.Text = gcUnknown
                .lPseAllocPwr1.Text = gcUnknown

                .lDetectResult1A.Text = gcUnknown
                .lClassResult1A.Text = gcUnknown
                .lPseAllocPwr1A.Text = gcUnknown

                .lDetectResult1B.Text = gcUnknown
                .lClassResult1B.Text = gcUnknown
                .lPseAllocPwr1B.Text = gcUnknown

                .lMaxPowerSS1.Text = gcUnknown
                .lMaxPowerDS1.Text = gcUnknown

                .lPower1.Text = gcUnknown
                .lCurrent1.Text = gcUnknown

                .lAcsPower1.Text = gcUnknown
                .pbPortLEDOn1A.Visible = False
                .pbPortLEDOn1B.Visible = False

            End With
            k = k + 1
        Loop While k <= 3

        'Set the reconnect button back to Windows' default button color, used to 
        'distinguish color from the rw alarm guy on the main form.
        bReconnect.UseVisualStyleBackColor = True

    End Sub
    ''' <summary>
    ''' Decodes the global status batch, logs chip-level alarms, then walks ports 0–3, logging and
    ''' clearing fault events, refreshing LEDs, detection, class and allocated power when an event
    ''' or forced update calls for it, and finally checking available power. Any lookup miss sets
    ''' s_ioError and returns early, leaving gForceUpdate unchanged.
    ''' </summary>
    Public Sub updatePorts()
        Dim regData As New m_address.i2cGroup
        Dim rawPinModes As Byte
        Dim rawSystemStatus As Byte
        Dim rawDetectClassEvent As Byte
        Dim rawFaultEvent As Byte
        Dim rawStartupEvent As Byte
        Dim rawPowerEvent As Byte
        Dim rawSupplyVoltage As UInt32
        Dim chipFirmware As Byte

        ' Starts a fresh transaction and replaces the empty group created in the declaration.
        regData = getGlobalInfo()
        rawPinModes = regData.PopByte()
        rawSystemStatus = regData.PopByte()
        rawDetectClassEvent = regData.PopByte()
        rawFaultEvent = regData.PopByte()
        rawStartupEvent = regData.PopByte()
        rawPowerEvent = regData.PopByte()
        rawSupplyVoltage = regData.PopByte()
        ' Builds a 14-bit value from two bytes: with an LSB of 0x10 and an MSB of 0xC2, the result
        ' is 0x10 + (0xC2 And 0x3F) × 256 = 16 + 2 × 256 = 528, which is then scaled by
        ' gcVoltsPerLSB.
        rawSupplyVoltage = rawSupplyVoltage + (regData.PopByte() And &H3F) * 256
        chipFirmware = regData.PopByte()

        lFirmwareRev.Text = "0x" + chipFirmware.ToString("X")
        lSystemVoltage.Text = (gcVoltsPerLSB * rawSupplyVoltage).ToString("#0.00") + "V"

        'Get the actual pin modes from the raw data
        If rawPinModes And &H1 Then
            lAUTOPinMode.Text = "HI"
        Else
            lAUTOPinMode.Text = "LO"
        End If
        If rawPinModes And &H2 Then
            l4pValidPinMode.Text = "HI"
        Else
            l4pValidPinMode.Text = "LO"
        End If

        'Look for overtemp conditions
        If rawSystemStatus And &H80 Then
            LogMacroEvent("PSE Overtemp Event")
        End If
        If rawSystemStatus And &H40 Then
            LogMacroEvent("PSE FETBAD Event")
        End If
        If rawSystemStatus And &H20 Then
            LogMacroEvent("PSE UVLO 3.3V Event")
        End If
        ' A 48V UVLO skips the whole per-port pass, so gForceUpdate stays True and the next good
        ' poll still refreshes every port.
        If rawSystemStatus And &H10 Then
            LogMacroEvent("PSE UVLO 48V Event")
            resetDialogBoxes()
            If s_uvloSeen Then
                rtbAppendLine(rtbLog, "      Disconnecting, click [Re-connect]...")
                tbI2CAddress.Text = "Not connected"
                s_ioError = True
            End If
            s_uvloSeen = True
        Else
            Dim k As Integer = 0
            Do
                Dim tmpByte As Byte
                Dim pdet1ADetected As Boolean = False
                Dim pdet1BDetected As Boolean = False
                ' Never changes within the loop, so each clear below runs whenever its event bit
                ' is set.
                Dim okayToAutoclass As Boolean = True

                With s_portStatus(k)

                    'Look for and clear *bad* interrupts'
                    'Start with OSTAT, indicates an event somewhere
                    If rawFaultEvent And (1 << k) Then
                        LogMacroEvent("Port " & CStr(k + 1) & " Overcurrent Event")
                        If okayToAutoclass Then
                            ' Clears bit 1 of the port's register 69 + 5k, which for port 3 is 84.
                            ' The same bit is set and cleared around the status read further down.
                            m_address.registerClearBit(m_chipAddr, 69 + k * 5, 1)
                        End If
                    End If
                    If rawFaultEvent And (16 << k) Then
                        LogMacroEvent("Port " & CStr(k + 1) & " DC Disconnect Event")
                        If okayToAutoclass Then
                            m_address.registerClearBit(m_chipAddr, 69 + k * 5, 1)
                        End If
                    End If

                    If rawStartupEvent And (1 << k) Then
                        LogMacroEvent("Port " & CStr(k + 1) & " Startup Event")
                        If okayToAutoclass Then
                            m_address.registerClearBit(m_chipAddr, 69 + k * 5, 1)
                        End If
                    End If
                    If rawStartupEvent And (16 << k) Then
                        LogMacroEvent("Port " & CStr(k + 1) & " Current Limit Event")
                        If okayToAutoclass Then
                            m_address.registerClearBit(m_chipAddr, 69 + k * 5, 1)
                        End If
                    End If


                    ' In VB, And binds tighter than Or, so this reads as gForceUpdate Or
                    ' (rawPowerEvent And (1 << k)).
                    If gForceUpdate Or rawPowerEvent And (1 << k) Then
                        'There's been a change in status or a forced update

                        'Read the port status register to get the LED status bits.'
                        Dim result As Byte
                        Dim rowIndex As Byte
                        Dim pIndex As Byte
                        ' Register 108 holds two ports with two bits each: the even port uses bits
                        ' 0–1, and the odd port uses bits 2–3 (pIndex = 2). For port 3 that means
                        ' register 109 and masks 4 and 8.
                        result = m_address.registerRead(m_chipAddr, 108 + (k >> 1))
                        If (k And 1) Then
                            pIndex = 2
                        Else
                            pIndex = 0
                        End If

                        'if gForceUpdate is true look for detected ports
                        If gForceUpdate Then
                            If result And CInt(1 << pIndex) Then
                                pdet1ADetected = True
                            End If
                            If result And CInt(2 << pIndex) Then
                                pdet1BDetected = True
                            End If
                        End If

                        'check to see if the LED is on (local channel A LED), write the flag if so
                        If result And CInt(1 << pIndex) Then
                            .pbPortLEDOn1A.Visible = True
                        Else
                            .pbPortLEDOn1A.Visible = False
                        End If
                        If result And CInt(2 << pIndex) Then
                            .pbPortLEDOn1B.Visible = True
                        Else
                            .pbPortLEDOn1B.Visible = False
                        End If

                        'If the register's bit is active print an event log alert
                        If rawPowerEvent And (1 << k) Then
                            LogMacroEvent("Port " & CStr(k + 1) & " Power Enabled Event")
                            pdet1ADetected = True
                            pdet1BDetected = True
                            .lPseAllocPwr1.Text = gcNA
                            .lPseAllocPwr1A.Text = gcNA
                            .lPseAllocPwr1B.Text = gcNA
                        End If
                    End If

                    'Pick up on portgood change of status events
                    If rawPowerEvent And (16 << k) Then
                        LogMacroEvent("Port " & CStr(k + 1) & " Power Good Event")
                    End If


                    'Check and see if and updated detection/class result is available, get it if so
                    If pdet1ADetected Or pdet1BDetected Or rawDetectClassEvent And (17 << k) Then
                        Dim pdetResult1 As Byte
                        Dim pdetResult1A As Byte
                        Dim pdetResult1B As Byte
                        Dim statuspDetResult1 As Byte


                        tmpByte = 69 + k * 5            'autoclass
                        ' The port's bit 1 in register 69 + 5k is held set only while the three
                        ' status bytes are read, then cleared right after.
                        m_address.registerSetBit(m_chipAddr, tmpByte, 1)

                        regData = getPortStatus(k)

                        m_address.registerClearBit(m_chipAddr, 69 + k * 5, 1)
                        pdetResult1 = regData.PopByte()
                        pdetResult1A = regData.PopByte()
                        pdetResult1B = regData.PopByte()


                        If pdet1ADetected Or pdet1BDetected Or rawDetectClassEvent And (1 << k) Then
                            ' The low nibble is the detection code passed to statpDetTextMapper.
                            ' Code 4 highlights the label, and code 15 points the user to the
                            ' channel fields.
                            statuspDetResult1 = pdetResult1 And &HF  'THIS check is for legacy only'
                            .lDetectResult1.Text = statpDetTextMapper(statuspDetResult1, True)
                            _setBackColorBasedOnDetectionStatus(.lDetectResult1, statuspDetResult1)
                        End If

                        If pdet1ADetected Or rawDetectClassEvent And (1 << k) Then
                            statuspDetResult1 = pdetResult1A And &HF
                            .lDetectResult1A.Text = statpDetTextMapper(statuspDetResult1, False)
                            _setBackColorBasedOnDetectionStatus(.lDetectResult1A, statuspDetResult1)
                        End If

                        If pdet1BDetected Or rawDetectClassEvent And (1 << k) Then
                            statuspDetResult1 = pdetResult1B And &HF
                            .lDetectResult1B.Text = statpDetTextMapper(statuspDetResult1, False)
                            _setBackColorBasedOnDetectionStatus(.lDetectResult1B, statuspDetResult1)
                        End If

                        ' Class results and allocated power are refreshed only for a class event
                        ' (bit k + 4) or a forced or power-enabled detection.
                        If pdet1ADetected Or pdet1BDetected Or rawDetectClassEvent And (16 << k) Then
                            Dim pwrStatA, pwrStatB As Byte
                            Dim pwrStatAB As Byte

                            'See if the port is ready'
                            ' if it is we can report it out
                            'get the data
                            pwrStatA = m_address.registerRead(m_chipAddr, &H6C + (k >> 1))
                            ' These are the same per-port LED bits as register 108 above, since
                            ' 0x6C = 108. For port 1 the channel A mask is 4 and the channel B
                            ' mask is 8, and power is read only if either channel is on.
                            pwrStatAB = (1 << ((k Mod 2) * 2))
                            pwrStatB = (2 << ((k Mod 2) * 2))
                            If pwrStatA And (pwrStatAB Or pwrStatB) Then
                                Dim pwrReg As Byte = m_address.registerRead(m_chipAddr, &H49 + 5 * k)

                                ' Detect code 15 in the port status means the port is reported per
                                ' channel, so each lit channel gets its own code from the power
                                ' register: channel A from bits 2–4, channel B from bits 5–7. For
                                ' example, pwrReg 0x6C gives A = 0x0C >> 2 = 3 and B = 0x60 >> 5 =
                                ' 3, both "Class 4 (25.5W)".
                                If (pdetResult1 And &HF) = &HF Then

                                    'In 4pair mode, Report out that the detailed info is in the port status"
                                    .lPseAllocPwr1.Text = "See Channel Status"

                                    If pwrStatA And pwrStatAB Then
                                        Dim pwrAllocCode As Byte = (pwrReg And &H1C) >> 2
                                        ' TryGetValue writes straight into the label text when the
                                        ' lookup succeeds. On a miss, the form treats the value as
                                        ' a bad read and abandons the whole update.
                                        If Not s_PSEAllocPwrLutDS.TryGetValue(pwrAllocCode, .lPseAllocPwr1A.Text) Then
                                            .lPseAllocPwr1A.Text = gcNA
                                            rtbAppendLine(rtbLog, "      Disconnecting, click [Re-connect]...")
                                            tbI2CAddress.Text = "Not connected"
                                            s_ioError = True
                                            resetDialogBoxes()
                                            Return
                                        End If
                                    Else
                                        .lPseAllocPwr1A.Text = gcNA
                                    End If

                                    If pwrStatA And pwrStatB Then
                                        Dim pwrAllocCode As Byte = (pwrReg And &HE0) >> 5
                                        If Not s_PSEAllocPwrLutDS.TryGetValue(pwrAllocCode, .lPseAllocPwr1B.Text) Then
                                            .lPseAllocPwr1B.Text = gcNA
                                            rtbAppendLine(rtbLog, "      Disconnecting, click [Re-connect]...")
                                            tbI2CAddress.Text = "Not connected"
                                            s_ioError = True
                                            resetDialogBoxes()
                                            bReconnect.BackColor = gcColorRwAlarmSet
                                            Return
                                        End If
                                    Else
                                        .lPseAllocPwr1B.Text = gcNA
                                    End If
                                Else
                                    ' Single-signature ports use the same bits 2–4 but look them
                                    ' up in the eight-entry table, so any 3-bit code succeeds
                                    ' here.
                                    Dim pwrAllocCode As Byte = (pwrReg And &H1C) >> 2
                                    If Not s_PSEAllocPwrLutSS.TryGetValue(pwrAllocCode, .lPseAllocPwr1.Text) Then
                                        .lPseAllocPwr1.Text = gcNA
                                        rtbAppendLine(rtbLog, "      Disconnecting, click [Re-connect]...")
                                        tbI2CAddress.Text = "Not connected"
                                        resetDialogBoxes()
                                        bReconnect.BackColor = gcColorRwAlarmSet
                                        s_ioError = True
                                        Return
                                    End If
                                    .lPseAllocPwr1A.Text = "See Port Status"
                                    .lPseAllocPwr1B.Text = "See Port Status"
                                End If
                            End If

                            'PxCLS Results, show class results
                            Dim clsResult1 As Byte
                            Dim clsResult1A As Byte
                            Dim clsResult1B As Byte

                            clsResult1 = pdetResult1 And &HF
                            clsResult1A = (pdetResult1 And &HF0) >> 4                   'legacy and 4PM'

                            clsResult1 = pdetResult1 And &HF
                            clsResult1A = (pdetResult1 And &HF0) >> 4
                            ' The status byte packs detection in the low nibble and class in the
                            ' high nibble. For 0xE4, detection is 4 and class is 14, so the port
                            ' shows "Class 5". Any detection other than 4 or 15 shows gcNA.
                            .lClassResult1.Text = statpClsTextMapper(clsResult1, clsResult1A)

                            If pdet1ADetected Or rawDetectClassEvent And (16 << k) Then
                                'Do the alt-A side if requested by the event'
                                clsResult1A = pdetResult1A And &HF
                                clsResult1B = (pdetResult1A And &HF0) >> 4
                                ' Channel bytes use the same nibble layout but are decoded with
                                ' the channel table, so the same class code can read differently
                                ' than at port level.
                                .lClassResult1A.Text = statpClsTextMapper(clsResult1A, clsResult1B, False)
                            End If
                            If pdet1BDetected Or rawDetectClassEvent And (16 << k) Then
                                'do the alt-B side if requested by the event'
                                clsResult1A = pdetResult1B And &HF
                                clsResult1B = (pdetResult1B And &HF0) >> 4
                                .lClassResult1B.Text = statpClsTextMapper(clsResult1A, clsResult1B, False)
                            End If

                        Else        'i.e. no events here'
                            ' Reached when only a detect event arrived. Class and allocated power
                            ' are set to N/A, except where that channel's detection is good (4),
                            ' so values from a still-valid good detection are kept.
                            If Not pdet1ADetected And Not pdet1BDetected And (CByte(pdetResult1A And &HF) <> 4) And (CByte(pdetResult1B And &HF) <> 4) Then
                                .lClassResult1.Text = gcNA
                                .lPseAllocPwr1.Text = gcNA
                            End If
                            If Not pdet1ADetected And (CByte(pdetResult1A And &HF) <> 4) Then
                                .lClassResult1A.Text = gcNA
                                .lPseAllocPwr1A.Text = gcNA
                            End If
                            If Not pdet1BDetected And (CByte(pdetResult1B And &HF) <> 4) Then
                                .lClassResult1B.Text = gcNA
                                .lPseAllocPwr1B.Text = gcNA
                            End If
                        End If
                    End If

                    'Now do the PSE available powerin classification, register pinfo (register)'
                    Dim pSeAvailPwr As Byte
                    Dim pSeAvailPwrSS As Byte
                    Dim pSeAvailPwrDS As Byte

                    ' Register 70 + 5k holds both available-power fields. The single-signature
                    ' field is taken from the bits under mask 56 and the dual-signature field from
                    ' the bits under mask 192, with 3 and 6 as the matching arguments.
                    pSeAvailPwr = m_address.registerRead(m_chipAddr, 70 + k * 5)
                    pSeAvailPwrSS = utilities.getBitField(pSeAvailPwr, 56, 3)
                    pSeAvailPwrDS = utilities.getBitField(pSeAvailPwr, 192, 6)


                    ' Both lookups always run, because VB's Or does not short-circuit. A miss in
                    ' either table disconnects, so this check guards every port on every poll.
                    If s_pseAvailPwrSSDict.TryGetValue(pSeAvailPwrSS, .lMaxPowerSS1.Text) = False Or s_pseAvailPwrDSDict.TryGetValue(pSeAvailPwrDS, .lMaxPowerDS1.Text) = False Then
                        rtbAppendLine(rtbLog, "      Disconnecting, click [Re-connect]...")
                        tbI2CAddress.Text = "Not connected"
                        s_ioError = True
                        resetDialogBoxes()
                        bReconnect.BackColor = gcColorRwAlarmSet
                        Return
                    End If
                End With
                k = k + 1

            Loop While k <= 3

            'Reset the forced update flag so that we won't force an update again'
            gForceUpdate = False
        End If

    End Sub

    ''' <summary>
    ''' Detection code 4 (good) gets the highlight color, and every other code gets the normal
    ''' read-only color.
    ''' </summary>
    Private Sub _setBackColorBasedOnDetectionStatus(ByRef labelName As Label, ByVal detVal As Byte)

        If detVal = 4 Then      'detection is good, highlight case'
            labelName.BackColor = gcColorRwAlarmSet
        Else
            labelName.BackColor = gcColorRoCntlClr
        End If
    End Sub

    ''' <summary>
    ''' Prefixes the message with the chip address in hex unless showAddr is False, and stamps it
    ''' with the current local date and time in the culture's general format.
    ''' </summary>
    Public Sub LogMacroEvent(ByVal logString As String, Optional ByVal showAddr As Boolean = True)
        Dim temp As String

        If showAddr Then
            temp = "Chip 0x" + utilities.twoNibbleHex(m_chipAddr) + " " + logString
        Else
            temp = logString
        End If

        rtbAppendLine(rtbLog, String.Format("{0:G}", System.DateTime.Now) + " - " + temp)
    End Sub

    ''' <summary>
    ''' Maps the 4-bit detection code to text. Codes 9–14 fall to "Detect Illegal Code", and code 15
    ''' points the user to the other level of detail, chosen by isPort.
    ''' </summary>
    Public Function statpDetTextMapper(ByVal value As Byte, ByVal isPort As Boolean) As String

        'This routine maps a *STAT detection result to text
        'Inputs:
        '   value - detection byte
        Select Case value
            Case 0
                statpDetTextMapper = "Unknown"
            Case 1
                statpDetTextMapper = "Detect Short"
            Case 2
                statpDetTextMapper = "Detect Cpd Hi"
            Case 3
                statpDetTextMapper = "Detect Rsig Low"
            Case 4
                statpDetTextMapper = "Detect Good"
            Case 5
                statpDetTextMapper = "Detect Rsig Hi"
            Case 6
                statpDetTextMapper = "Detect Open"
            Case 7
                statpDetTextMapper = "Detect Precharged"
            Case 8
                statpDetTextMapper = "Detect CxnChk Invalid"
            Case 15
                If isPort Then
                    statpDetTextMapper = "See Channel Status"
                Else
                    statpDetTextMapper = "See Port Status"
                End If
            Case Else
                statpDetTextMapper = "Detect Illegal Code"
        End Select

    End Function

    ''' <summary>
    ''' Class text is shown only when detection is good (4) or split (15); otherwise the result is
    ''' gcNA. isPort selects between two tables that give different meanings to codes 9–13, for
    ''' example 9 is "Class 6" for a port and "Class 1" for a channel.
    ''' </summary>
    Public Function statpClsTextMapper(ByVal detVal As Byte, ByVal clsVal As Byte, Optional ByVal isPort As Boolean = True) As String

        'This routine maps a result code into a presentable string, 
        'inputs:
        ' detVal - detection value, port status field
        ' clsVal - classification value
        Dim tempString As String

        If isPort Then
            If detVal = 4 Or detVal = 15 Then
                Select Case clsVal
                    Case 0
                        tempString = "Unknown"
                    Case 1
                        tempString = "Class 1"
                    Case 2
                        tempString = "Class 2"
                    Case 3
                        tempString = "Class 3"
                    Case 4
                        tempString = "Class 4"
                    Case 6
                        tempString = "Class 0"
                    Case 7
                        tempString = "Class Overcurrent"
                    Case 8
                        tempString = "Class Sequence Invalid"
                    Case 9
                        tempString = "Class 6"
                    Case 10
                        tempString = "Class 7"
                    Case 11
                        tempString = "Class 8"
                    Case 14
                        tempString = "Class 5"
                    Case 15
                        tempString = "See Channel Status"
                    Case Else
                        tempString = "Class Reserved"
                End Select
            Else
                tempString = gcNA
            End If
        Else                'Legacy-led results'
            If detVal = 4 Or detVal = 15 Then
                Select Case clsVal
                    Case 0
                        tempString = "Unknown"
                    Case 1
                        tempString = "Class 1, Legacy"
                    Case 2
                        tempString = "Class 2, Legacy"
                    Case 3
                        tempString = "Class 3, Legacy"
                    Case 4
                        tempString = "Class 4, Legacy"
                    Case 6
                        tempString = "Class 0, Legacy"
                    Case 7
                        tempString = "Class Overcurrent"
                    Case 8
                        tempString = "Class Sequence Invalid"
                    Case 9
                        tempString = "Class 1"
                    Case 10
                        tempString = "Class 2"
                    Case 11
                        tempString = "Class 3"
                    Case 12
                        tempString = "Class 4"
                    Case 13
                        tempString = "Class 5"
                    Case 15
                        tempString = "See Port Status"
                    Case Else
                        tempString = "Class Reserved"
                End Select
            Else
                tempString = gcNA
            End If
        End If

        statpClsTextMapper = tempString

    End Function

    Private Function formPortVoltageString() As String
        Dim tempString As String

        tempString = ""

        'kick off the reads'
        tempString = tempString + m_address.addRegisterReadString(m_chipAddr, &H10)      'PSE voltage
        For k As Byte = &H30 To &H3F                                                               'We'll do them one at a time here...
            tempString = tempString + m_address.addRegisterReadString(m_chipAddr, k)
        Next

        formPortVoltageString = tempString

    End Function

    ''' <summary>
    ''' Reads register 0x10 followed by the sixteen registers 0x30–0x3F in one batch. Each port then
    ''' consumes four bytes in order: current LSB, current MSB, power LSB, power MSB. Bit k of the
    ''' first byte decides whether port k's values are shown.
    ''' </summary>
    Private Sub updatePortVoltageCurrents()
        Dim pad, tempByte As Byte

        Dim allPorts(3) As Byte
        Dim regData As New m_address.i2cGroup

        'kick off the reads'
        regData.addRegisterRead(m_chipAddr, &H10)      'PSE voltage
        For k As Byte = &H30 To &H3F                                                               'We'll do them one at a time here...
            regData.addRegisterRead(m_chipAddr, k)
        Next
        regData.Execute()

        pad = regData.PopByte()

        For k As Byte = 0 To 3
            Dim lPower As Label = s_portStatus(k).lPower1
            Dim lCurrent As Label = s_portStatus(k).lCurrent1
            Dim lAcsPower As Label = s_portStatus(k).lAcsPower1
            Dim lPseAllocPwr1 As Label = s_portStatus(k).lPseAllocPwr1

            Dim pData As Integer

            'now do the current
            pData = regData.PopByte()                                            'first byte is a short'
            ' Both values are 14-bit. For example, bytes 0x34 and 0x12 give 52 + 18 × 256 = 4660
            ' before scaling.
            pData = pData + (regData.PopByte() And &H3F) * 256

            If utilities.testBit(pad, k) Then       'only show current if port is on
                ' Any Tag other than "Pretty", including an unset one, shows the raw value as
                ' four-digit hex.
                If lCurrent.Tag = "Pretty" Then
                    lCurrent.Text = "Port " & CStr(k + 1) & " Current = " & (gcMilliAmpsPerLSB * pData).ToString("#,###0.00") + "mA"
                Else
                    lCurrent.Text = "Port " & CStr(k + 1) & " Current (raw) = " & fourNibbleHex(pData) & "h"
                End If
            Else
                ' The bytes are still popped for an off port, which keeps the following ports
                ' aligned in the batch.
                lCurrent.Text = "Port " & CStr(k + 1) & " must be on to show current"
            End If

            'now do the power'
            pData = regData.PopByte()
            tempByte = regData.PopByte()
            pData = pData + (tempByte And &H3F) * 256

            If utilities.testBit(pad, k) Then       'only show power if port is on
                ' The power label also accepts the Tag "FI" as scaled, while the current label
                ' accepts only "Pretty".
                If lPower.Tag = "Pretty" Or lPower.Tag = "FI" Then
                    lPower.Text = "Port " & CStr(k + 1) & " Power = " & (gcWattsPerLSB * pData).ToString("#,###0.00") + "W"
                Else
                    lPower.Text = "Port " & CStr(k + 1) & " Power (raw) = " & fourNibbleHex(pData) & "h"
                End If
            Else
                lPower.Text = "Port " & CStr(k + 1) & " must be on to show power"
            End If
        Next k
    End Sub


    Private Sub iLabels_Click(sender As Object, e As EventArgs)
        Dim tmp As Label
        tmp = sender

        If tmp.Tag = "Pretty" Then
            tmp.Tag = "Raw"
        Else
            tmp.Tag = "Pretty"
        End If
    End Sub

    Private Sub pLabels_Click(sender As Object, e As EventArgs)
        Dim tmp As Label
        tmp = sender

        If tmp.Tag = "Pretty" Then
            tmp.Tag = "Raw"
        Else
            tmp.Tag = "Pretty"
        End If
    End Sub
    Private Sub lI2CAddr_Click(sender As Object, e As EventArgs) Handles lI2CAddr.Click
        ' Toggles the label's Tag between a fixed marker string and an empty string.
        If lI2CAddr.Tag = "OBDEREN4271" Then
            lI2CAddr.Tag = ""
        Else
            lI2CAddr.Tag = "OBDEREN4271"
        End If
    End Sub
    Private Sub bClearLog_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles bClearLog.Click
        rtbLog.Clear()
    End Sub

    Private Sub bCopyToClipboard_Click(sender As Object, e As EventArgs) Handles bCopyToClipboard.Click
        rtbLog.SelectAll()
        rtbLog.Copy()
        'Deselect and scroll back to the bottom of the view
        rtbLog.SelectionStart = rtbLog.TextLength
        rtbLog.ScrollToCaret()
    End Sub

    Private Sub bSaveLog_Click(sender As Object, e As EventArgs) Handles bSaveLog.Click
        Dim tmlRTBsaveToFileDialog As New SaveFileDialog()
        tmlRTBsaveToFileDialog.DefaultExt = "*.txt"
        tmlRTBsaveToFileDialog.Filter = "Text Files|*.txt"
        If (tmlRTBsaveToFileDialog.ShowDialog() = DialogResult.OK And tmlRTBsaveToFileDialog.FileName.Length > 0) Then
            ' Saving as PlainText drops any rich-text formatting from the log.
            rtbLog.SaveFile(tmlRTBsaveToFileDialog.FileName, RichTextBoxStreamType.PlainText)          'One time'
        End If
    End Sub

    Private Sub bPollAllRegisters_Click(sender As Object, e As EventArgs) Handles bPollAllRegisters.Click
        pollBlock()
    End Sub


    Private Sub pollPretty()

        Dim allBytes As String = ""
        Dim numBytes As Integer = 0
        Dim rByte As Byte

        If isStarted And Not FTDImodule.FTDItestSemaphore Then
            PollTimer.Stop()

            'first accumulate all the data and send to FT4222
            For j As Byte = 0 To &H74
                If j = &H1C Or j = &H1D Or (j >= &H23 And j <= &H2D) Or j = &H40 Or (j >= &H59 And j <= &H5A) Or (j >= &H5C And j <= &H63) Then     '0x1C - 0x1D, 0x23 - 0x2D, 0x40, 0x59 - 0x5A, and 0x5C - 0x63 are only writable'
                Else
                    allBytes = allBytes + m_address.addRegisterReadString(m_chipAddr, j)           'add register read'
                    numBytes += 1
                End If
            Next
            'give it a semaphore and write it'
            FTDImodule.FTDIwaitSemaphore()
            FTDImodule.FTDIsend(allBytes)
            LogMacroEvent("Start Dump")
            For j As Byte = 0 To &H74
                If j = &H1C Or j = &H1D Or (j >= &H23 And j <= &H2D) Or j = &H40 Or (j >= &H59 And j <= &H5A) Or (j >= &H5C And j <= &H63) Then     '0x1C - 0x1D, 0x23 - 0x2D, and 0x40 are protected'
                Else
                    rByte = FTDImodule.FTDIBytePop
                    LogMacroEvent("Reg. 0x" & utilities.twoNibbleHex(j) & " - " & "0x" & utilities.twoNibbleHex(rByte))
                End If
            Next
            LogMacroEvent("End Dump")

            FTDImodule.FTDIfreeSemaphore()
            PollTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Dumps the chip's register map to the log as a 16-column hex grid. Reads for every readable
    ''' address from 0 to 0x74 are queued into one FTDI send under the semaphore, and the replies
    ''' are popped back while the grid is printed. Of the 117 addresses, 24 are excluded, so 93
    ''' bytes are read.
    ''' </summary>
    Private Sub pollBlock()

        Dim allBytes As String = ""
        Dim numBytes As Integer = 0
        Dim rByte As Byte
        Dim rByteIndex As Byte
        Dim rByteCountPrint As Integer = 0


        If isStarted And Not FTDImodule.FTDItestSemaphore Then
            PollTimer.Stop()

            'first accumulate all the data and send to FT4222
            For j As Byte = 0 To &H74
                ' This exclusion list must match the one in the print loop exactly; otherwise each
                ' pop would land on the wrong address.
                If j = &H1C Or j = &H1D Or (j >= &H23 And j <= &H2D) Or j = &H40 Or (j >= &H59 And j <= &H5A) Or (j >= &H5C And j <= &H63) Then     '0x1C - 0x1D, 0x23 - 0x2D, 0x40, 0x59 - 0x5A, and 0x5C - 0x63 are only writable'
                Else
                    allBytes = allBytes + m_address.addRegisterReadString(m_chipAddr, j)           'add register read'
                    rByteIndex += 1
                End If
            Next
            'give it a semaphore and write it'
            FTDImodule.FTDIwaitSemaphore()
            FTDImodule.FTDIsend(allBytes)
            LogMacroEvent("Start Dump")

            'Do a pretty print if we want'
            rtbLog.AppendText(Environment.NewLine + "Address  x0 x1 x2 x3 x4 x5 x6 x7 x8 x9 xA xB xC xD xE xF")

            ' The grid always covers 0x00–0x7F, eight rows of sixteen. Addresses above 0x74 and
            ' the excluded registers print "--" without popping a byte.
            For j As Byte = 0 To &H7F
                If (j Mod &H10) = 0 Then             'present a nice header'
                    rtbLog.AppendText(Environment.NewLine + "     " + CByte((j >> 4)).ToString("X") + "x: ")
                End If

                If j = &H1C Or j = &H1D Or (j >= &H23 And j <= &H2D) Or j = &H40 Or (j >= &H59 And j <= &H5A) Or (j >= &H5C And j <= &H63) Or j > &H74 Then  'Protected registers lead with a "--"'
                    rtbLog.AppendText("-- ")
                Else
                    rByte = FTDImodule.FTDIBytePop
                    rtbLog.AppendText(utilities.twoNibbleHex(rByte) + " ")
                End If
            Next

            LogMacroEvent("End Dump")

            ' The semaphore is released before polling resumes, and polling resumes only if no
            ' disconnect has been flagged.
            FTDImodule.FTDIfreeSemaphore()
            If Not s_ioError Then PollTimer.Start()
        End If
    End Sub


    Private Sub bReconnect_Click(sender As Object, e As EventArgs) Handles bReconnect.Click
        ' ConnectToPSE is shown before Me.Close, so FormClosing sees it visible and does not exit
        ' the application.
        ConnectToPSE.Show()
        If i2cMacro.Visible Then
            i2cMacro.Hide()         'hide this form if they reconnect so we don't control the wrong chip'
        End If
        If i2cExecute.Visible Then
            i2cExecute.Hide()
        End If
        Me.Close()              'Close this form because we are probably talking to a different chip now'
    End Sub

    Private Sub bI2cMacro_Click(sender As Object, e As EventArgs) Handles bI2cMacro.Click
        If i2cMacro.Visible Then
            i2cMacro.BringToFront()
        Else
            'Pop up'
            i2cMacro.Show()
        End If
    End Sub

    Private Sub pbLinearLabel_Click(sender As Object, e As EventArgs) Handles pbLinearLabel.Click
        ' Opens only when the application is not network deployed; otherwise a click does nothing.
        If Not My.Application.IsNetworkDeployed Then
            If superPd.Visible Then
                superPd.BringToFront()
            Else
                'Pop up'
                superPd.Show()
            End If
        End If
    End Sub

    Private Sub allMode_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RemoveHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf PowerModeChanged
        ' Closing this form exits the application unless the connection dialog is showing or the
        ' close came from Application.Exit itself.
        If Not ConnectToPSE.Visible And e.CloseReason <> CloseReason.ApplicationExitCall Then
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' The button's Tag, 0–3, picks the port. The dialog receives the current autoclass text and
    ''' returns a measurement that replaces it once the modal dialog closes.
    ''' </summary>
    Private Sub portControl_Click(ByVal sender As Button, e As EventArgs) Handles bPortActions1.Click, bPortActions2.Click, bPortActions3.Click, bPortActions4.Click
        Dim port As Byte = Convert.ToByte(sender.Tag)
        Dim portForm As PortControls = New PortControls(port, m_chipAddr, s_portStatus(port).lAcsPower1.Text)

        portForm.ShowDialog()

        s_portStatus(port).lAcsPower1.Text = portForm.GetAutoclassMeasurement
        portForm.Dispose()
        ' Forces the next poll to re-read every port, since the dialog may have changed port
        ' settings.
        gForceUpdate = True
    End Sub

    Private Sub portMode_Click(ByVal sender As Button, e As EventArgs) Handles bPortMode1.Click, bPortMode2.Click, bPortMode3.Click, bPortMode4.Click
        Dim port As Byte = Convert.ToByte(sender.Tag)
        ' Opens the port's mode dialog modally. The dialog is disposed after it closes, and the
        ' next poll is forced to refresh every port.
        Dim portForm As portMode = New portMode(port, m_chipAddr)

        portForm.ShowDialog()
        portForm.Dispose()

        gForceUpdate = True
    End Sub
End Class
