''' <summary>
''' Windows form that finds PSE controllers on the I2C bus, checks or downloads their firmware,
''' initializes the chosen one and then hands off to allMode. A scan probes addresses &amp;H20 to
''' &amp;H2F through m_address and labels one combo entry per address from its ID and variant
''' registers. Choosing an entry stores its address as a number in cbI2CAddress.Tag, which all later
''' register reads and writes use, and validateMode compares the firmware revision with
''' gcPseLatestFirmware. Controls unlock in order: download or skip enables initialization,
''' initialization or skip enables Launch, and Quick Launch bypasses both, while resetForm locks
''' them again. The "Empty" and "4-pair" substrings in the entry text carry state between the
''' handlers.
''' </summary>
Public Class ConnectToPSE
    ''' <summary>
    ''' cbI2CAddress_SelectedIndexChanged does nothing until Load sets this, so the initial
    ''' SelectedIndex assignment in Load causes no register reads.
    ''' </summary>
    Friend isStarted As Boolean = False    'Prevent pre-execution of code
    Dim gI2CErrorCounter As Integer = 0
    Dim gWarnedAboutAutoMode As Boolean = False
    ''' <summary>
    ''' Compared with the revision read from register &amp;H41 in validateMode, and shown as two
    ''' lowercase hex digits in the auto-download label.
    ''' </summary>
    Friend Const gcPseLatestFirmware As Byte = &H9
    Private Sub ConnectToPSE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbI2CAddress.SelectedIndex = 0

        'Try block to avoid issues with VS execution
        Try
            lVersion.Text = "Version " + deploymentVersion().Remove(5)
        Catch ex As Exception
            lVersion.Text = "N/A"
        End Try

        ' Set after the address index is chosen but before the power combos, so only later user
        ' selections reach the device.
        isStarted = True
        cbPSEMaxPowerSS.SelectedIndex = 0
        cbPSEMaxPowerDS.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Locks every step of the workflow. Called when an "Empty" entry is selected, when a scan
    ''' finds no device, and when chip verification fails during initialization.
    ''' </summary>
    Friend Sub resetForm()
        gbDownload.Enabled = False
        gbInitPSE.Enabled = False
        bLaunch.Enabled = False
        bAdvancedOptions.Enabled = False
        bQuickLaunch.Enabled = False
    End Sub

    Private Sub bScanDevices_Click(sender As Object, e As EventArgs) Handles bScanDevices.Click
        ' If the port does not open, nothing else runs and the address list keeps its old entries.
        Dim port_ok As Boolean = m_address.openPort
        If port_ok = True Then
            Dim maxaddr As Byte = &H2F
            Dim prevSelection As Integer = cbI2CAddress.SelectedIndex
            Dim addr As Byte
            Dim regVal As Byte
            Dim addrStr As String

            Me.Cursor = Cursors.WaitCursor 'Temporarily set cursor execution indicator
            cbI2CAddress.Items.Clear() 'Clear old items list

            'Scan for PSE controllers
            LogEvent("Begin PSE scan")
            ' Every address from &H20 to &H2F adds exactly one entry, in order, so entry index
            ' equals address minus &H20. That is why the previous selection can be restored by
            ' index.
            For addr = &H20 To maxaddr
                ' The selection handler parses the first two characters of the entry back as the
                ' hex address, so the entry must start with the two-digit address.
                addrStr = twoNibbleHex(addr) + "h - "
                regVal = m_address.registerRead(addr, &H1B)
                ' &H64 in register &H1B marks a supported controller, and bInitPSE_Click uses the
                ' same test as its chip ID check. Any other value marks the address as "Empty".
                If regVal = &H64 Then
                    'OBDEREN4266 Family
                    regVal = m_address.registerRead(addr, &H43)
                    If regVal = &H0 Then
                        addrStr += "OBDEREN4266 (Type 2 PSE)"
                    ElseIf regVal = &H80 Then
                        addrStr += "OBDEREN4266C (Type 1 PSE)"
                    ElseIf regVal = &H40 Then
                        addrStr += "OBDEREN4266A-1 (LTPoE++ 38.7W PSE)"
                    ElseIf regVal = &H50 Then
                        addrStr += "OBDEREN4266A-2 (LTPoE++ 52.7W PSE)"
                    ElseIf regVal = &H60 Then
                        addrStr += "OBDEREN4266A-3 (LTPoE++ 70W PSE)"
                    ElseIf regVal = &H70 Then
                        addrStr += "OBDEREN4266A-4 (LTPoE++ 90W PSE)"

                    ElseIf regVal = &H9 Then
                        'OBDEREN4271 Family
                        addrStr += "OBDEREN4271/90B (Type 2 PSE)"
                    ElseIf regVal = &H89 Then
                        addrStr += "OBDEREN4271/90C (Type 1 PSE)"
                    ElseIf regVal = &H49 Then
                        addrStr += "OBDEREN4271/90A (LTPoE++ 38.7W PSE)"
                    ElseIf regVal = &H59 Then
                        addrStr += "OBDEREN4271/90A (LTPoE++ 52.7W PSE)"
                    ElseIf regVal = &H69 Then
                        addrStr += "OBDEREN4271/90A (LTPoE++ 70W PSE)"
                    ElseIf regVal = &H79 Then
                        addrStr += "OBDEREN4271/90A (LTPoE++ 90W PSE)"

                    ElseIf regVal = &HA Then
                        'OBDEREN4271 Family
                        addrStr += "OBDEREN4271/70B (Type 2 PSE)"
                    ElseIf regVal = &H8A Then
                        addrStr += "OBDEREN4271/70C (Type 1 PSE)"
                    ElseIf regVal = &H4A Then
                        addrStr += "OBDEREN4271/70A (LTPoE++ 38.7W PSE)"
                    ElseIf regVal = &H5A Then
                        addrStr += "OBDEREN4271/70A (LTPoE++ 52.7W PSE)"
                    ElseIf regVal = &H6A Then
                        addrStr += "OBDEREN4271/70A (LTPoE++ 70W PSE)"
                    ElseIf regVal = &H7A Then
                        addrStr += "OBDEREN4271/70A (LTPoE++ 90W PSE)"
                    ElseIf regVal = &H38 Then
                        addrStr += "OBDEREN4291 PSE"
                    ElseIf regVal = &H3A Then
                        'Need to check if the device is 2 or 4-port
                        regVal = m_address.registerRead(addr, &H6F)
                        ' Bit 1 of register &H6F decides the "4-pair" text, and both launch
                        ' handlers later test for that text to pass the four-pair flag to allMode.
                        If regVal And (1 << 1) Then
                            addrStr += "OBDEREN9101-1 Platform PSE -- 4-pair Quad"
                        Else
                            addrStr += "OBDEREN9101-1 Platform PSE -- 2-pair Quad"
                        End If
                    ElseIf regVal = &H3B Then
                        addrStr += "OBDEREN9101-3 PSE"
                    Else
                        addrStr += "Unknown PSE"
                    End If
                    rtbAppendLine(rtbLog, "  Found " + addrStr)
                Else
                    ' The "Empty" suffix is the only marker the selection logic uses to skip
                    ' unusable addresses.
                    addrStr += "Empty"
                End If
                cbI2CAddress.Items.Add(addrStr)
            Next
            LogEvent("End PSE scan" + Environment.NewLine)


            'Reset previous selection
            cbI2CAddress.SelectedIndex = -1
            ' The old index is reused only if that address still shows a device after the rescan.
            If cbI2CAddress.Items.Count > prevSelection Then
                Dim getSelection As String = cbI2CAddress.Items(prevSelection).ToString
                If Not getSelection.EndsWith("Empty") Then
                    cbI2CAddress.SelectedIndex = prevSelection
                End If
            End If

            ' Otherwise the first non-empty entry is taken. Once SelectedIndex is set, the check
            ' stops any later entry from replacing it.
            For i = 0 To cbI2CAddress.Items.Count - 1
                If cbI2CAddress.SelectedIndex < 0 Then
                    If Not cbI2CAddress.Items(i).EndsWith("Empty") Then
                        cbI2CAddress.SelectedIndex = i
                    End If
                End If
            Next


            If cbI2CAddress.SelectedIndex < 0 Then
                ' With no device found, index 0 (address &H20, an "Empty" entry) is selected, so
                ' the selection handler also runs resetForm.
                cbI2CAddress.SelectedIndex = 0
                MsgBox("To connect to a OBDEREN PSE:" + Environment.NewLine + _
                       "  1) Connect the DC590B USB cable And power the PSE board per Quick Start Guide" + Environment.NewLine + _
                       "  2) Click the Scan Devices button" + Environment.NewLine + _
                       "  3) Use the I2C Address Combo Box to select a valid device", _
                       MsgBoxStyle.OkOnly, "Communication Error")

                ' The same instructions go into the log in bold, so they remain visible after the
                ' message box closes.
                LogEventBold("To connect to a OBDEREN PSE:" + Environment.NewLine + _
                "  1) Connect the DC590B USB cable And power the PSE board per Quick Start Guide" + Environment.NewLine + _
                "  2) Click the Scan Devices button" + Environment.NewLine + _
                "  3) Use the I2C Address Combo Box to select a valid device" + Environment.NewLine)

                'Need to reset a bunch of variables and components
                resetForm()
            End If

            'Reset execution indicator
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub LogEvent(ByVal logString As String)
        ' The "G" format gives the general short date and long time before each message.
        rtbAppendLine(rtbLog, String.Format("{0:G}", DateTime.Now) + " - " + logString)
        ' Refresh repaints the log right away, so entries appear during long synchronous work such
        ' as the scan loop.
        rtbLog.Refresh()
    End Sub

    Private Sub LogEventBold(logString As String)
        ' The caret is moved to the end so the appended text takes the bold font. The font is then
        ' reset so later log entries are regular.
        rtbLog.Select(rtbLog.TextLength, 0)
        rtbLog.SelectionFont = New Font(rtbLog.Font, FontStyle.Bold)
        rtbAppendLine(rtbLog, logString)
        rtbLog.Select(rtbLog.TextLength, 0)
        rtbLog.SelectionFont = rtbLog.Font
    End Sub

    Private Sub cbI2CAddress_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbI2CAddress.SelectedIndexChanged
        ' Tag takes the numeric address, e.g. "2Ah - ..." gives Val("&H2A") = 42, which the
        ' register calls use as the chip address.
        Dim activeSelection As String = cbI2CAddress.SelectedItem.ToString
        If isStarted Then
            cbI2CAddress.Tag = Val("&H" + activeSelection.Substring(0, 2))
            If Not activeSelection.Contains("Empty") Then
                Dim hpmdValue As Byte
                Dim maxSingleValue As Byte
                Dim maxDualValue As Byte

                ' Runs first so the firmware label and buttons match the newly selected chip
                ' before its power classes are shown.
                validateMode()
                hpmdValue = m_address.registerRead(cbI2CAddress.Tag, &H46)  'Get Power Class Value for PSE
                ' Bits 5..3 give the single-side class index and bits 7..6 the dual-side index.
                ' For example &HD0 gives (&H10 >> 3) = 2 and (&HC0 >> 6) = 3. These indexes must
                ' exist in the combo boxes.
                maxSingleValue = (hpmdValue And &H38) >> 3
                maxDualValue = (hpmdValue And &HC0) >> 6
                cbPSEMaxPowerSS.SelectedIndex = maxSingleValue
                cbPSEMaxPowerDS.SelectedIndex = maxDualValue
            Else
                resetForm()
            End If
        End If
    End Sub

    Private Sub validateMode()
        Dim currentFirmwareRev As Byte
        Dim cConfigureRegister As Byte

        ' Register &H11 is read only for the AUTO pin check below, and register &H41 holds the
        ' firmware revision.
        cConfigureRegister = m_address.registerRead(cbI2CAddress.Tag, &H11)
        currentFirmwareRev = m_address.registerRead(cbI2CAddress.Tag, &H41)
        lFirmwareRev.Text = "0x" + currentFirmwareRev.ToString("X2")
        rbAutoDownload.Text = "Auto-download Firmware is available [Rev. 0x" + CStr(String.Format("{0:x2}", gcPseLatestFirmware)) + "]"

        ' A matching revision defaults to keeping the loaded firmware. An older one selects file
        ' download, which also enables the download button through rbDownload_Select. A higher
        ' revision matches neither branch and leaves the buttons unchanged.
        If currentFirmwareRev = gcPseLatestFirmware Then
            'currently loaded firmware is the present version so default to that selection
            rbCurrentlyLoaded.Checked = True
            bDownloadFirmware.Enabled = False
            bQuickLaunch.Enabled = True
            bAdvancedOptions.Enabled = True
            bDownloadSkip.Enabled = True
        ElseIf currentFirmwareRev < gcPseLatestFirmware Then
            LogEventBold(Environment.NewLine + "PSE is running out-of-date firmware code." + Environment.NewLine + _
            "Code Download is recommended." + Environment.NewLine)
            rbFileDownload.Checked = True
            bQuickLaunch.Enabled = True
            bAdvancedOptions.Enabled = True
            bDownloadSkip.Enabled = True
        End If
        ' The warning appears at most once per form instance, because gWarnedAboutAutoMode is
        ' never cleared.
        If gWarnedAboutAutoMode = False And testBit(cConfigureRegister, &H0) Then
            gWarnedAboutAutoMode = True
            MsgBox("PSE is configured for AUTO Pin operation." + Environment.NewLine + _
                   "To exit AUTO pin mode, change the AUTO pin jumper to LO and reset" + Environment.NewLine + _
                   "OR select different PSE initialization option. " + Environment.NewLine + Environment.NewLine + _
                   "   This message is shown only once.")
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all three radio buttons. Download is enabled only when a file or
    ''' auto-download source is chosen.
    ''' </summary>
    Private Sub rbDownload_Select(sender As Object, e As EventArgs) Handles rbFileDownload.CheckedChanged, rbAutoDownload.CheckedChanged, rbCurrentlyLoaded.CheckedChanged
        If rbFileDownload.Checked Or rbAutoDownload.Checked Then
            bDownloadFirmware.Enabled = True
        Else
            bDownloadFirmware.Enabled = False
        End If
    End Sub

    Private Sub rbPseInit_Select(sender As Object, e As EventArgs) Handles rbAutoPinMode.CheckedChanged, rbInitAuto.CheckedChanged, rbInitSemiAuto.CheckedChanged
        ' AUTO pin mode disables the class choices and Initialize, because initialization would
        ' overwrite those settings.
        If rbAutoPinMode.Checked Then
            cbPSEMaxPowerDS.Enabled = False
            cbPSEMaxPowerSS.Enabled = False
            bInitPSE.Enabled = False
        Else
            cbPSEMaxPowerDS.Enabled = True
            cbPSEMaxPowerSS.Enabled = True
            bInitPSE.Enabled = True
        End If
    End Sub

    Private Sub bDownload_Click(sender As Object, e As EventArgs) Handles bDownloadFirmware.Click
        Dim downloadSuccess As Boolean = False
        Dim retryCount As Integer = 0
        ' chipBaseAddress is set to the selected address before the download utility is called.
        m_address.chipBaseAddress = cbI2CAddress.Tag
        ' The final argument is True only for auto-download. Each pass lowers retryCount by one
        ' and the loop stops on success or once retryCount is below zero, so the attempts number
        ' one more than the starting count.
        Do
            If rbAutoDownload.Checked Then
                downloadSuccess = DownloadUtility.loadFileAndDownload(Me, rtbLog, True, Nothing, pbProgress, True)
            Else
                downloadSuccess = DownloadUtility.loadFileAndDownload(Me, rtbLog, True, Nothing, pbProgress, False)
            End If
            If downloadSuccess = False And retryCount > 0 Then
                rtbAppendLine(rtbLog, "Retrying ...")
            End If
            retryCount = retryCount - 1
        Loop Until downloadSuccess = True Or retryCount < 0

        'Follow through only if download is performed successfully

        If downloadSuccess Then
            ' The revision is read again to show what the chip now reports. "X" has no padding, so
            ' revision 9 shows as "0x9" rather than "0x09".
            Dim cfg_rev As Byte = m_address.registerRead(cbI2CAddress.Tag, &H41)
            lFirmwareRev.Text = "0x" + cfg_rev.ToString("X")
            bQuickLaunch.Enabled = True
            gbInitPSE.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Skipping download still unlocks initialization, just as a successful download does.
    ''' </summary>
    Private Sub bDownloadSkip_Click(sender As Object, e As EventArgs) Handles bDownloadSkip.Click
        'Re-read firmware revision
        Dim cfg_rev As Byte = m_address.registerRead(cbI2CAddress.Tag, &H41)

        LogEventBold(Environment.NewLine + "Skipped download")
        gbInitPSE.Enabled = True
    End Sub

    Private Sub bInitPSE_Click(sender As Object, e As EventArgs) Handles bInitPSE.Click
        Dim addr As Byte = cbI2CAddress.Tag
        If rbInitAuto.Checked Then
            LogEventBold(Environment.NewLine + "Initializing PSE in Auto Mode")
        Else
            LogEventBold(Environment.NewLine + "Initializing PSE in Semi-auto Mode")
        End If
        LogEvent("  Verifying chip id...")

        'Variables needed for this procedure
        Dim maxPowerClassSS As Byte
        Dim maxPowerClassDS As Byte
        Dim initHpmd As Byte
        Dim rVal As Byte
        Dim tlimValue As Byte
        Dim ctr1 As Byte

        'Step 1: Validate the code is not frozen
        rVal = m_address.registerRead(addr, &H1B)
        ' The same &H64 ID test as the scan. On failure the form is reset and no registers are
        ' written.
        If rVal = &H64 Then
            LogEvent("    Verified")
        Else
            LogEventBold("    Verification failed, aborting initialization")
            resetForm()
            Exit Sub    'Exit the routine
        End If

        'Step 2: Reset all PD's 
        m_address.registerWrite(addr, &H1A, &H10)
        ' The value &H10 written to register &H1A is logged as the reset-all mask in rstpb.
        LogEvent("  registerWrite(chip, rstpb, msk_rstpb_rstall)")

        'Wait for all PD's to reset
        LogEvent("  Wait 10ms")
        ' The pause lets the reset complete before the interrupt and mode registers are written.
        System.Threading.Thread.Sleep(50)

        'Step 3: Enable interrupts
        If rbInitAuto.Checked Then
            ' Auto mode also writes intmask and sets opmd to &HFF. Semi-auto writes only opmd,
            ' with &HAA.
            m_address.registerWrite(addr, &H1, &HE4)
            LogEvent("  registerWrite(chip, intmask, &HE4)")
            'Step 3.a Set AUTO bit
            m_address.registerWrite(addr, &H12, &HFF)
            LogEvent("  registerWrite(chip, opmd, &HFF)")
        Else
            m_address.registerWrite(addr, &H12, &HAA)
            LogEvent("  registerWrite(chip, opmd, &HAA)")
        End If

        'Step 4: Enable all ports
        m_address.registerWrite(addr, &H13, &HF)
        LogEvent("  registerWrite(chip, disena, &HF)")

        'Step 5: Set Tlim to &H55 (class 5) if Class 5 is selected on at least one side.
        'Step 5: Set Tlim to &H88 (class 2.5) if class 5 was not selected for either side.
        If cbPSEMaxPowerSS.SelectedIndex >= 2 Or cbPSEMaxPowerDS.SelectedIndex >= 2 Then
            ' Index 2 or higher on either side selects &H55. For example, single 1 and dual 2 give
            ' &H55, while both at 1 or lower give &H88.
            tlimValue = &H55  'Set to &H55
        Else
            tlimValue = &H88  'Set to &H88
        End If
        ' The same limit value goes to both tlim12 (&H1E) and tlim34 (&H1F), so all four ports get
        ' it.
        m_address.registerWrite(addr, &H1E, tlimValue)
        LogEvent("  registerWrite(chip, tlim12, " & twoNibbleHex(tlimValue) + ")")
        m_address.registerWrite(addr, &H1F, tlimValue)
        LogEvent("  registerWrite(chip, tlim34, " & twoNibbleHex(tlimValue) + ")")

        'Step 6: Soft init powered devices to requested classes
        maxPowerClassSS = cbPSEMaxPowerSS.SelectedIndex
        maxPowerClassDS = cbPSEMaxPowerDS.SelectedIndex
        ' The masks 7<<3 and 3<<6, with shifts 3 and 6, match the decoding in the selection
        ' handler. With each value placed under its mask, classes 2 and 3 give &H10 + &HC0 = &HD0,
        ' which decodes back to 2 and 3.
        initHpmd = setBitField(maxPowerClassSS, 7 << (3), 3) + setBitField(maxPowerClassDS, 3 << (6), 6)

        ' The four hpmd registers sit five apart, at &H46, &H4B, &H50 and &H55, and all four get
        ' the same value.
        For ctr1 = 0 To 3
            m_address.registerWrite(addr, &H46 + ctr1 * 5, initHpmd)
            LogEvent("  registerWrite(chip, hpmd" + CStr(ctr1 + 1) + ", " + twoNibbleHex(initHpmd) + ")")
        Next

        'step 7: Set detc ena bits
        m_address.registerWrite(addr, &H14, &HFF)
        ' Detection is enabled last, after the mode, limits and classes are set.
        LogEvent("  registerWrite(chip, detena, &HFF)")

        LogEventBold("Initialization complete")
        bLaunch.Enabled = True
    End Sub

    Private Sub bInitSkip_Click(sender As Object, e As EventArgs) Handles bInitSkip.Click
        LogEventBold(Environment.NewLine + "Skipped init")
        bLaunch.Enabled = True
    End Sub

    ''' <summary>
    ''' Passes the numeric address, the full entry text and a four-pair flag. The form is hidden
    ''' rather than closed.
    ''' </summary>
    Private Sub bLaunch_Click(sender As Object, e As EventArgs) Handles bLaunch.Click
        Me.Hide()
        ' Like Quick Launch, the third argument comes from the entry text.
        allMode.Show(cbI2CAddress.Tag, cbI2CAddress.Text, cbI2CAddress.Text.Contains("4-pair"))
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        ' Reads the revision again and shows it in the same two-digit format as validateMode.
        Dim cfg_rev As Byte = m_address.registerRead(cbI2CAddress.Tag, &H41)
        lFirmwareRev.Text = "0x" + cfg_rev.ToString("X2")
    End Sub

    Private Sub bAdvancedOptions_Click(sender As Object, e As EventArgs) Handles bAdvancedOptions.Click
        ' gbDownload is enabled only here and disabled by resetForm.
        gbDownload.Enabled = True
    End Sub

    Private Sub pbLinearLabel_Click(sender As Object, e As EventArgs) Handles pbLinearLabel.Click
        ' The OBDEREN9101p1 form opens only when the application is not network-deployed; if it is
        ' already visible, it is brought to the front instead of shown again.
        If Not My.Application.IsNetworkDeployed Then
            If OBDEREN9101p1.Visible Then
                OBDEREN9101p1.BringToFront()
            Else
                'Pop up'
                OBDEREN9101p1.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips the download and initialization steps. The address and entry text go to allMode just
    ''' as in bLaunch_Click.
    ''' </summary>
    Private Sub bQuickLaunch_Click(sender As Object, e As EventArgs) Handles bQuickLaunch.Click
        Dim fourPort As Boolean
        Me.Hide()
        ' A "4-pair" entry is only produced when bit 1 of register &H6F was set during the scan.
        If cbI2CAddress.Text.Contains("4-pair") Then
            fourPort = True
        Else
            fourPort = False
        End If
        allMode.Show(cbI2CAddress.Tag, cbI2CAddress.Text, fourPort)
    End Sub
End Class
