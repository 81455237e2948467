''' <summary>
''' Loads a firmware package into a chip through register reads and writes and reports progress on
''' the calling form's cursor, status box, file-name box and progress bar. loadFileAndDownload is
''' the single entry point: it resets the chip, checks the base device's identity registers, fills a
''' byte buffer from an embedded resource or a user-chosen file, and then passes that buffer to
''' DownloadSoftware. DownloadSoftware switches the chip into a loading state through register
''' &amp;HEA, queues every package byte as a write to &amp;HED, starts programming, checks a status
''' bit, and then resets again and reads the firmware revision. Each hardware wait goes through the
''' polling helper doTimeout, and packageFileName keeps the last chosen path between calls.
''' </summary>
Module DownloadUtility
    ''' <summary>
    ''' Path of the most recently chosen package file. It stays empty until the first selection and
    ''' then seeds the file dialog on later calls.
    ''' </summary>
    Dim packageFileName As String = ""

    Const packageDefaultFileName As String = "valroro.obderen9101_1_01_09.bin"
    ''' <summary>
    ''' Sets the size of the initial buffer and the largest embedded resource accepted.
    ''' </summary>
    Const packageMaxSize As Integer = 32768 ' 34809 previous

    ' Print text to rich text window without/with line feed
    Private Sub doLog(ByRef tbStatus As RichTextBox, ByVal tbAppend As Boolean, ByVal someText As String)
        ' When tbAppend is False each message replaces the whole box, so only the latest message
        ' stays visible.
        If tbAppend Then
            rtbAppendLine(tbStatus, someText)
        Else
            tbStatus.Text = someText
        End If
    End Sub


    ' changes in v1.11: added option to download embedded package
    Friend Function loadFileAndDownload(ByRef callingForm As Form,
                                        ByRef tbStatus As RichTextBox, ByVal tbAppend As Boolean,
                                        ByRef tbFileName As TextBox,
                                        ByRef aProgress As ProgressBar,
                                        ByVal useEmbedded As Boolean) As Boolean

        ' The buffer starts at full size so the embedded loader can read straight into it. Both
        ' loaders may swap in an array of the exact package length through ByRef.
        Dim packageBinary(packageMaxSize - 1) As Byte

        ' Take OBDEREN9101 out of reset
        If Not resetOBDEREN9101(callingForm) Then
            callingForm.Cursor = Cursors.Default
            doLog(tbStatus, tbAppend, "ERROR: Pre-reset of OBDEREN9101 timeout)")
            Return False
        End If

        If useEmbedded Then
            ' The embedded package is accepted only for the variant whose register &H43 reads
            ' &H3A. A user-selected file also allows &H3B.
            If Not validateBaseOBDEREN9101dash1() Then
                callingForm.Cursor = Cursors.Default
                doLog(tbStatus, tbAppend, "ABORT: Download only valid for base quad (first quad I2C address in a OBDEREN9101.)")
                Return False
            End If

            If Not loadFirmwareFromEmbedded(callingForm, tbStatus, tbAppend, packageBinary) Then
                callingForm.Cursor = Cursors.Default
                Return False
            End If
        Else
            If Not (validateBaseOBDEREN9101dash1() Or validateBaseOBDEREN9101dash3()) Then
                callingForm.Cursor = Cursors.Default
                doLog(tbStatus, tbAppend, "ABORT: Download only valid for base quad (first quad I2C address in a OBDEREN9101.)")
                Return False
            End If

            If Not loadFirmwareByUserSelection(callingForm, tbStatus, tbAppend, tbFileName, packageBinary) Then
                callingForm.Cursor = Cursors.Default
                Return False
            End If
        End If

        ' Both loaders leave the wait cursor on, so every exit from here restores the default
        ' cursor.
        If Not DownloadSoftware(callingForm, tbStatus, tbAppend, aProgress, packageBinary) Then
            callingForm.Cursor = Cursors.Default
            Return False
        End If

        callingForm.Cursor = Cursors.Default
        Return True
    End Function

    ' Check a condition versus a mask for some duration
    ' returns false if timeout, true if condition met
    ' changes in version 1.09: reduced timeout from 5000ms to 1000ms
    Private Function doTimeout(ByVal timeLimitms As Integer, ByVal regAddr As Byte, ByVal expected As Byte, ByVal mask As Byte) As Boolean
        Dim readVal As Byte
        Dim timer As Integer = 0

        ' Sleeps before each read and checks every 50 ms. With timeLimitms = 1000 the loop ends
        ' once timer reaches 1050, after 21 reads, unless the masked value matches first.
        Do
            Threading.Thread.Sleep(50)
            timer += 50
            readVal = registerRead(chipBaseAddress, regAddr)
        Loop Until (readVal And mask) = expected Or timer > timeLimitms

        ' Judges the last value read rather than the timer, so a match on the final read still
        ' counts as success.
        If (readVal And mask) <> expected Then
            Return False
        Else
            Return True
        End If
    End Function

    ' Put the OBDEREN9101 chip in reset
    Private Function resetOBDEREN9101(ByRef callingForm As Form)
        ' VColan Microcontroller Reset

        registerWrite(chipBcastAddress, &HEA, &H0)

        ' Software reset all four CA-9000 chips.
        registerWrite(chipBcastAddress, &H1A, &H10)

        ' After the broadcast writes, waits about 1 s for the base chip's register &H1B to read
        ' exactly &H64, the same value both validation functions require.
        If Not doTimeout(1000, &H1B, &H64, &HFF) Then
            callingForm.Cursor = Cursors.Default
            Return False
        End If

        Return True
    End Function

    ' Validate a OBDEREN9101-1 is in place (first quad I2C base address)
    Private Function validateBaseOBDEREN9101dash1()
        Dim regRevision As Byte
        Dim regConfig As Byte
        Dim regStatus As Byte
        Dim progStat As Byte

        regRevision = registerRead(chipBaseAddress, &H1B)
        regConfig = registerRead(chipBaseAddress, &H43)
        regStatus = registerRead(chipBaseAddress, &HEA)

        ' Keeps bits 7..5 of &HEA as a value 0..7. The value 7 fails validation below.
        progStat = getBitField(regStatus, &HE0, 5)

        ' All three checks must pass. For example, if &H43 reads &H3B this returns False while
        ' validateBaseOBDEREN9101dash3 can return True.
        If regRevision <> &H64 Or regConfig <> &H3A Or progStat = &H7 Then
            Return False
        Else
            Return True
        End If
    End Function

    ' Validate a OBDEREN9101-3 is in place (first quad I2C base address)
    ' changes in v1.11: added to test for OBDEREN9101-3 version
    Private Function validateBaseOBDEREN9101dash3()
        Dim regRevision As Byte
        Dim regConfig As Byte
        Dim regStatus As Byte
        Dim progStat As Byte

        regRevision = registerRead(chipBaseAddress, &H1B)
        regConfig = registerRead(chipBaseAddress, &H43)
        regStatus = registerRead(chipBaseAddress, &HEA)

        progStat = getBitField(regStatus, &HE0, 5)

        ' The only difference from the dash-1 check is the expected &H43 value, &H3B.
        If regRevision <> &H64 Or regConfig <> &H3B Or progStat = &H7 Then
            Return False
        Else
            Return True
        End If
    End Function

    ' Load OBDEREN9101 firmware from embedded resources
    ' changes in version1.11: made embedded the default firmware
    Private Function loadFirmwareFromEmbedded(ByRef callingForm As Form, ByRef tbStatus As RichTextBox, ByVal tbAppend As Boolean, ByRef packageBinary() As Byte) As Boolean
        Dim _assembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()

        ' Returns Nothing if no manifest resource has exactly this name. Using accepts Nothing,
        ' and the check inside handles that case.
        Dim _stream As IO.Stream = _assembly.GetManifestResourceStream(packageDefaultFileName)

        Using _stream
            If _stream Is Nothing Then
                doLog(tbStatus, tbAppend, "Resource valroro.obderen9101_1_01_09.bin not found...")

                Return False
            End If

            Dim _buffer As Integer = CInt(_stream.Length())

            ' A shorter resource replaces the caller's array with one of exactly its length, so a
            ' 20000-byte resource yields 20000 download bytes. A resource of exactly
            ' packageMaxSize keeps the original buffer, and a larger one is rejected.
            If _buffer < packageMaxSize Then
                doLog(tbStatus, tbAppend, "Package size is (" & _buffer & ")...")
                ReDim packageBinary(_buffer - 1)
            ElseIf _buffer > packageMaxSize Then
                doLog(tbStatus, tbAppend, "Package length (" & _buffer & ") greater than max package length (" & packageMaxSize & ")...")
                Return False
            End If

            _stream.Read(packageBinary, 0, _buffer)
        End Using

        ' The wait cursor stays on for the download; loadFileAndDownload restores it at the end.
        callingForm.Cursor = Cursors.WaitCursor

        Return True
    End Function

    ' Load OBDEREN9101 firmware from user selection
    ' changes in version1.11: made embedded the default firmware
    Private Function loadFirmwareByUserSelection(ByRef callingForm As Form,
                                                  ByRef tbStatus As RichTextBox,
                                                  ByVal tbAppend As Boolean,
                                                  ByRef tbFileName As TextBox,
                                                  ByRef packageBinary() As Byte) As Boolean

        Dim selectedFilePath = ""

        ' Ask user for file location
        doLog(tbStatus, tbAppend, "Get Package From User...")

        Dim myDialog As OpenFileDialog = New OpenFileDialog()

        myDialog.FileName = packageFileName
        myDialog.Filter = "All Files (*.*)|*.*|uP Package Files(*.pkg)|*.pkg"
        ' FilterIndex counts from 1, so 2 preselects the *.pkg filter.
        myDialog.FilterIndex = 2
        myDialog.DefaultExt = ".obderen"
        myDialog.Title = ("Open Package to Download")

        ' A cancelled dialog overwrites the status box regardless of tbAppend.
        If myDialog.ShowDialog() <> DialogResult.OK Then
            tbStatus.Text = "Download aborted"
            Return False
        End If

        ' The path is stored before the read, so the dialog reopens on it even if reading fails.
        packageFileName = myDialog.FileName

        ' tbFileName may be Nothing; the full path is then appended to the log instead.
        If Not IsNothing(tbFileName) Then
            tbFileName.Text = myDialog.SafeFileName
        Else
            doLog(tbStatus, True, "Selected: " + packageFileName)
        End If

        callingForm.Cursor = Cursors.WaitCursor

        ' Read pkg file into packageBinary byte array
        doLog(tbStatus, tbAppend, "Parsing File...")
        ' Lets the form repaint the cursor and status text before the blocking file read.
        Application.DoEvents()

        ' Any error in the read jumps to fileReadFail. The Return True before the label keeps the
        ' success path out of the handler.
        On Error GoTo fileReadFail
        ' Replaces the preallocated buffer through ByRef with an array of exactly the file's
        ' length.
        packageBinary = IO.File.ReadAllBytes(packageFileName)

        Return True

fileReadFail:
        callingForm.Cursor = Cursors.Default
        doLog(tbStatus, tbAppend, "ERROR: Failed File Read")
        Return False
    End Function

    ' Sequence to download software
    Private Function DownloadSoftware(ByRef callingForm As Form,
                                        ByRef tbStatus As RichTextBox,
                                        ByVal tbAppend As Boolean,
                                        ByRef aProgress As ProgressBar,
                                        ByRef packageBinary() As Byte) As Boolean
        Dim progStatus As Byte
        Dim doReset As Boolean = False

        ' Preempt the uP firmware
        registerWrite(chipBaseAddress, &HEA, &HA)

        ' Wait for uP ready
        If Not doTimeout(2000, &HEA, 4, 4) Then
            ' Bit 2 of &HEA did not set within about 2 s. The chip is reset before failure is
            ' returned, and the result of that reset is not checked.
            doLog(tbStatus, tbAppend, "ERROR: Timeout (1) ")
            doLog(tbStatus, tbAppend, "Resetting PSE")
            resetOBDEREN9101(callingForm)

            Return False
        End If

        doLog(tbStatus, tbAppend, "uP ready, downloading package file...")
        Application.DoEvents()

        ' Both registers are zeroed before any package byte goes to &HED.
        registerWrite(chipBaseAddress, &HEB, &H0)
        registerWrite(chipBaseAddress, &HEC, &H0)

        ' Each byte becomes one queued write to &HED, kept in package order. Nothing reaches the
        ' chip until Execute runs, so a 20000-byte package queues 20000 writes.
        Dim programSignatureGroup As New i2cGroup
        Dim nbByte As Integer = 0

        For Each singleByte In packageBinary
            programSignatureGroup.addRegisterWrite(chipBaseAddress, &HED, singleByte)
            nbByte += 1

            If doReset Then
                If nbByte <= 4 Then
                    doLog(tbStatus, tbAppend, "DEBUG: Signature Byte Num (" & nbByte & "), " & "0x" & twoNibbleHex(singleByte))
                End If
            End If
        Next singleByte

        ' Sends the whole queued group and hands it the progress bar.
        programSignatureGroup.Execute(aProgress)

        doLog(tbStatus, tbAppend, "Wrote " & nbByte & " bytes...")

        ' Program instructions
        registerWrite(chipBaseAddress, &HEA, &HC)

        ' This wait is the reverse of the earlier one: it waits about 1 s for bit 2 of &HEA to
        ' clear.
        If Not doTimeout(1000, &HEA, 0, 4) Then
            doLog(tbStatus, tbAppend, "ERROR: Timeout (2)")
            doLog(tbStatus, tbAppend, "Resetting PSE")
            resetOBDEREN9101(callingForm)

            Return False
        End If

        progStatus = registerRead(chipBaseAddress, &HEA)

        ' Bit 4 (value 16) of &HEA marks a successful program. On failure bits 7..5 are reported,
        ' so for example &HA0 logs progstat 5.
        If (progStatus And 16) = 0 Then
            Dim progStat As Byte = getBitField(progStatus, &HE0, 5)

            doLog(tbStatus, tbAppend, "ERROR: Download Failure, progstat: " & progStat)
            resetOBDEREN9101(callingForm)
            Return False
        End If

        doLog(tbStatus, tbAppend, "Download procedure complete, attempt reset with new firmware")

        ' The third reset succeeds only if &H1B returns to &H64 with the new firmware running.
        If resetOBDEREN9101(callingForm) Then
            doLog(tbStatus, tbAppend, "Download Successful!")

            Dim regFwStatus As Byte
            Dim fwMajRev As Byte
            Dim fwMinRev As Byte

            ' Register 65 (&H41) holds the major revision in its high nibble and the minor
            ' revision in its low nibble, so &H23 logs "0x23, v2.3".
            regFwStatus = registerRead(chipBaseAddress, 65)
            fwMajRev = getBitField(regFwStatus, 240, 4)
            fwMinRev = getBitField(regFwStatus, 15, 0)

            doLog(tbStatus, tbAppend, "FW Revision: 0x" & twoNibbleHex(regFwStatus) & ", v" & fwMajRev & "." & fwMinRev)
        Else
            doLog(tbStatus, tbAppend, "Post-download reset failed")
        End If

        ' True once bit 4 passed, even if the reset after it failed; the caller then sees
        ' that failure only in the log.
        Return True
    End Function
End Module
