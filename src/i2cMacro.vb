''' <summary>
''' Reads and writes single bytes on I2C devices, either from button clicks or by replaying a text
''' macro, and records each transaction as a fixed-column line in rtbMacro. Button handlers parse
''' hex text boxes, call registerRead or registerWrite, then log the transaction through
''' LogMacroEvent or LogMacroEventExtended. The log line format doubles as the macro language:
''' i2cMacroExecute splits a line on " - ", performs the same transaction again and logs it again.
''' Macros are saved and loaded as plain text, so a saved log can be replayed later.
''' </summary>
Public Class i2cMacro
    Private Sub bRdI2C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRdI2C.Click
        Dim chipAddress As Byte
        Dim regAddress As Byte
        Dim dataByte As Byte

        chipAddress = hexStringToByte(tbI2CChip.Text)
        regAddress = hexStringToByte(tbI2CAddress.Text)
        dataByte = registerRead(chipAddress, regAddress)
        tbI2CRdData.Text = twoNibbleHex(dataByte)
        LogMacroEvent("Read", "Normal", chipAddress, regAddress, dataByte)
    End Sub

    Private Sub bRdVerifyI2C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRdVerifyI2C.Click
        Dim chipAddress As Byte
        Dim regAddress As Byte
        Dim readByte As Byte

        chipAddress = hexStringToByte(tbI2CChip.Text)
        regAddress = hexStringToByte(tbI2CAddress.Text)
        readByte = registerRead(chipAddress, regAddress)
        tbI2CRdData.Text = twoNibbleHex(readByte)
        ' Expected value and mask come from their own boxes, so the pass/fail result appears only
        ' in the logged line's last column, not in tbI2CRdData.
        LogMacroEventExtended("RdVer", "Normal", chipAddress, regAddress, readByte, _
                        hexStringToByte(tbRdExpected.Text), hexStringToByte(tbRdMask.Text))
    End Sub

    Private Sub bWrI2C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bWrI2C.Click
        Dim chipAddress As Byte
        Dim regAddress As Byte
        Dim dataByte As Byte

        chipAddress = hexStringToByte(tbI2CChip.Text)
        regAddress = hexStringToByte(tbI2CAddress.Text)
        dataByte = hexStringToByte(tbI2CWrData.Text)
        registerWrite(chipAddress, regAddress, dataByte)
        LogMacroEvent("Write", "Normal", chipAddress, regAddress, dataByte)
    End Sub
    Public Sub LogWaitEvent(ByVal waitMS As Integer)
        ' Blank padded columns keep a wait line splitting into the same eight " - " fields as a
        ' transaction line. Put "Wait" first so i2cMacroExecute sees it as the transaction type
        ' and the milliseconds as the second field.
        rtbAppendLine(rtbMacro, String.Format("{0,-10} - {1,5} -    -    -    -    -    -   ", "Wait", waitMS))
    End Sub
    Public Sub LogMacroEvent(ByVal readWrite As String, ByVal transType As String, ByVal chip As Byte, _
                            ByVal regAddress As Byte, ByVal value As Byte)
        ' Transaction type comes first and direction second, matching the field order
        ' i2cMacroExecute reads back. For example, ("Read","Normal",&H50,&H10,&HA5) gives "Normal
        ' - Read  - 50 - 10 - A5 -    -    -   ".
        rtbAppendLine(rtbMacro, String.Format("{0,-10} - {1,-5} - {2:X2} - {3:X2} - {4:X2} -    -    -   ", transType, readWrite, chip, regAddress, value))
    End Sub
    Public Sub LogMacroEventExtended(ByVal readWrite As String, ByVal transType As String, ByVal chip As Byte, _
                            ByVal regAddress As Byte, ByVal value As Byte, ByVal expData As Byte, ByVal maskData As Byte)
        Dim xorData As Byte

        ' Keeps only the bits that differ from the expected value and are set in the mask, so zero
        ' means the read passed. For example, expected &H3C, read &H34 and mask &H0F give &H08, a
        ' mismatch in bit 3; with mask &HF0 the result is &H00.
        xorData = (expData Xor value) And maskData
        rtbAppendLine(rtbMacro, String.Format("{0,-10} - {1,-5} - {2:X2} - {3:X2} - {4:X2} - {5:X2} - {6:X2} - {7:X2}", _
                    transType, readWrite, chip, regAddress, value, expData, maskData, xorData))
    End Sub
    Public Sub i2cMacroExecute(ByVal cmdText As String)
        Dim errorFlag As Boolean = False
        Dim textLines() As String, transType, readWrite As String
        Dim chip, reg, wrData, exp, msk, rdData As Byte


        ' The line needs at least seven fields, because indices 0 through 6 are read below; lines
        ' written by the log methods have eight.
        textLines = Split(cmdText, " - ")
        transType = Trim(textLines(0))
        readWrite = Trim(textLines(1))
        chip = hexStringToByte(textLines(2))
        reg = hexStringToByte(textLines(3))
        ' For Read and RdVer lines, this field holds the value read when the line was logged, and
        ' it is not used on replay.
        wrData = hexStringToByte(textLines(4))
        exp = hexStringToByte(textLines(5))
        msk = hexStringToByte(textLines(6))
        ' A line whose type or direction matches none of these strings is ignored without logging.
        If transType = "Normal" Then
            If readWrite = "Write" Then
                registerWrite(chip, reg, wrData)
                LogMacroEvent(readWrite, "Normal", chip, reg, wrData)
            ElseIf readWrite = "Read" Then
                rdData = registerRead(chip, reg)
                LogMacroEvent(readWrite, "Normal", chip, reg, rdData)
            ElseIf readWrite = "RdVer" Then
                rdData = registerRead(chip, reg)
                LogMacroEventExtended(readWrite, "Normal", chip, reg, rdData, exp, msk)
            End If
        ElseIf transType = "Wait" Then
            Dim i As Integer
            Try
                ' The wait is taken from at most the first six characters, so the longest wait is
                ' 999999 ms. Val stops at the first non-numeric character and returns 0 when there
                ' is no number.
                i = Val(Microsoft.VisualBasic.Left(readWrite, 6))
            Catch e As ArgumentException
                i = 0
            End Try
            ' The sleep runs on the calling thread, so the form does not respond during a wait.
            System.Threading.Thread.Sleep(i)
            LogWaitEvent(i)
        End If
    End Sub

    Private Sub bSaveMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles bSaveMacro.Click

        CommonDialogDebuggerSave.FileName = "macro.i2c"
        CommonDialogDebuggerSave.Filter = _
                    "All Files (*.*)|*.*|I2C Macro Files|*.i2c"
        ' A FilterIndex of 2 selects the second description/pattern pair, the *.i2c filter.
        CommonDialogDebuggerSave.FilterIndex = 2
        CommonDialogDebuggerSave.DefaultExt = ".i2c"
        CommonDialogDebuggerSave.Title = "Save Trace File"
        ' Show the CommonDialog.
        If (CommonDialogDebuggerSave.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' Plain text keeps each log entry as one line, in the form i2cMacroExecute parses.
            rtbMacro.SaveFile(CommonDialogDebuggerSave.FileName, RichTextBoxStreamType.PlainText)
        End If
    End Sub
    Private Sub bLoadMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles bLoadMacro.Click
        CommonDialogDebuggerOpen.FileName = "macro.i2c"
        CommonDialogDebuggerOpen.Filter = _
                    "All Files (*.*)|*.*|I2C Macro Files|*.i2c"
        CommonDialogDebuggerOpen.FilterIndex = 2
        CommonDialogDebuggerOpen.DefaultExt = ".i2c"
        CommonDialogDebuggerOpen.Title = "Open Trace File"
        ' Show the CommonDialog.
        If (CommonDialogDebuggerOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            rtbMacro.LoadFile(CommonDialogDebuggerOpen.FileName, RichTextBoxStreamType.PlainText)
        End If
    End Sub

    Private Sub bClearMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bClearMacro.Click
        rtbMacro.Text = ""
    End Sub
    Private Sub bExecuteMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim cmdText As String
        Dim lastLine As Integer

        lastLine = (rtbMacro.Lines.Length() - 1)
        Me.Cursor = Cursors.WaitCursor
        For i = 0 To rtbMacro.Lines.Length - 1
            ' Skips empty lines and any line containing "//" anywhere, which lets comment lines
            ' sit inside a macro.
            If (rtbMacro.Lines(i) <> "") And InStr(rtbMacro.Lines(i), "//") = 0 Then
                cmdText = rtbMacro.Lines(i)
                i2cMacroExecute(cmdText)
            End If
        Next i
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub bMaskAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMaskAll.Click
        ' Mask FF makes a read-verify compare all eight bits.
        tbRdMask.Text = "FF"
    End Sub
    Private Sub bWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bWait.Click
        Dim waitTime As Integer

        ' Only logs the wait; the delay itself happens when the macro is replayed. Text that does
        ' not start with a number gives 0.
        waitTime = Val(tbWaitMS.Text)
        LogWaitEvent(waitTime)
    End Sub
    Private Sub bRegress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRegress.Click
        If i2cExecute.Visible Then
            i2cExecute.Hide()
        Else
            i2cExecute.Show()
        End If
    End Sub


    Private Sub hexData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbRdMask.KeyPress, tbRdExpected.KeyPress, tbI2CChip.KeyPress, tbI2CAddress.KeyPress, tbI2CWrData.KeyPress, tbI2CRdData.KeyPress
        ' Lets through hex digits of either case and backspace (Chr(8)); setting Handled discards
        ' every other typed key.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar >= "A" And e.KeyChar <= "F") Or (e.KeyChar >= "a" And e.KeyChar <= "f") Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
End Class
