Public Class i2cExecute

    Sub LogWaitEvent(waitMS As Integer)
        rtbAppendLine(rtbRegress, String.Format("{0:G} - {1,-10} - {2,5} -    -    -    -    -    -   ", DateTime.Now, "Wait", waitMS))
    End Sub

    Sub LogMacroEvent(readWrite As String, transType As String, chip As Byte, regAddress As Byte, value As Byte)
        rtbAppendLine(rtbRegress, String.Format("{0:G} - {1,-10} - {2,-5} - {3:X2} - {4:X2} - {5:X2} -    -    -   ", DateTime.Now, transType, readWrite, chip, regAddress, value))
    End Sub

    Sub LogMacroEventExtended(readWrite As String, transType As String, chip As Byte, regAddress As Byte, value As Byte, expData As Byte, maskData As Byte)
        Dim xor_data As Byte

        ' Only masked bits that differ survive, e.g. expected 5A, read 4A, mask F0 gives XOR 10.
        xor_data = (expData Xor value) And maskData
        rtbAppendLine(rtbRegress, String.Format("{0:G} - {1,-10} - {2,-5} - {3:X2} - {4:X2} - {5:X2} - {6:X2} - {7:X2} - {8:X2}", DateTime.Now, transType, readWrite, chip, regAddress, value, expData, maskData, xor_data))
    End Sub

    Sub i2cRegressExecute(cmdText As String)
        Dim cmdSplit() As String
        Dim transType, readWrite As String
        Dim chip, regAddress, writeByte, expData, maskData, readByte As Byte
        Dim readByteErr As Boolean = False

        'Parse command
        cmdSplit = Split(cmdText, " - ")
        ' A line with fewer than seven " - " separated fields gets empty ones, which read as 0.
        ReDim Preserve cmdSplit(Math.Max(cmdSplit.Length, 7) - 1)

        'Extract test data - just to make things more readable
        transType = Trim(cmdSplit(0))
        readWrite = Trim(cmdSplit(1))
        chip = hexStringToByte(cmdSplit(2))
        regAddress = hexStringToByte(cmdSplit(3))
        writeByte = hexStringToByte(cmdSplit(4))
        expData = hexStringToByte(cmdSplit(5))
        maskData = hexStringToByte(cmdSplit(6))

        'Do transaction based on the transaction type (normal or macro)
        If transType = "Normal" Then
            'Do transaction
            If readWrite = "Write" Then
                registerWrite(chip, regAddress, writeByte)
                LogMacroEvent(readWrite, "Normal", chip, regAddress, writeByte)
            ElseIf readWrite = "Read" Then
                readByte = registerRead(chip, regAddress)
                LogMacroEvent(readWrite, "Normal", chip, regAddress, readByte)
            ElseIf readWrite = "RdVer" Then
                readByte = registerRead(chip, regAddress)
                LogMacroEventExtended(readWrite, "Normal", chip, regAddress, readByte, expData, maskData)
            Else
                rtbAppendLine(rtbRegress, "** Unsupported command type: " & readWrite)
            End If
        ElseIf transType = "Wait" Then
            'Do a "Wait" event
            Dim waitMS As Integer

            Try
                ' Val reads only the leading number in the first six characters, so "250ms" waits
                ' 250 and text with no number waits 0.
                waitMS = CInt(Val(Microsoft.VisualBasic.Left(readWrite, 6)))
            Catch ex As ArgumentException
                waitMS = 0
            End Try
            ' Sleep blocks the UI, so a Cancel click is only handled once the wait ends.
            System.Threading.Thread.Sleep(waitMS)
            Application.DoEvents()
            LogWaitEvent(waitMS)
        Else
            'Unknown transacation type
            rtbAppendLine(rtbRegress, "** Unsupported transaction type: " & transType)
        End If

        'Flag a read-verify mismatch
        If readWrite = "RdVer" Then
            ' A mismatch does not stop the run. Because the status is no longer "Running...", the
            ' run is not reported as passed.
            If (readByte And maskData) <> (expData And maskData) And tbStatus.Text <> "Aborted" Then
                tbStatus.Text = "Mismatch"
                tbStatus.Refresh()
            End If
        End If

        rtbRegress.Refresh()


    End Sub

    Private Sub bRun_Click(sender As Object, e As EventArgs) Handles bRun.Click
        Dim lineIndex As Integer

        'Run the script
        If bRun.Text = "Run" Then

            'Update the UI button
            Me.Cursor = Cursors.WaitCursor
            bRun.Text = "Cancel"
            bRun.Refresh()

            'Update status
            tbStatus.Text = "Running..."
            tbStatus.Refresh()

            'Run all the lines...
            For lineIndex = 0 To i2cMacro.rtbMacro.Lines.Length - 1
                'Execute non-empty lines that are not comments
                If i2cMacro.rtbMacro.Lines(lineIndex) <> "" And Not i2cMacro.rtbMacro.Lines(lineIndex).StartsWith("//") Then
                    i2cRegressExecute(i2cMacro.rtbMacro.Lines(lineIndex))
                Else        'Otherwise, ignore the row (scripter can add rows with a slash at start of line for comment)
                    ' Empty and "//" lines are copied to the log unchanged.
                    rtbAppendLine(rtbRegress, i2cMacro.rtbMacro.Lines(lineIndex))
                End If

                'Allow pause/abort
                If tbStatus.Text = "Aborted" Or Not Me.Visible Then
                    bRun.Text = "Run"
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' DoEvents lets a Cancel click re-enter bRun_Click and set "Aborted", which the
                ' check above sees after the next line runs.
                Application.DoEvents()
            Next

            'If not aborted, then we passed!
            If tbStatus.Text = "Running..." Then
                ' Any other status, such as "Mismatch", is kept.
                tbStatus.Text = "Passed!"
            End If

            'Update the button
            bRun.Text = "Run"
            Me.Cursor = Cursors.Default

        Else        'otherwise, abort
            'Update UI
            bRun.Text = "Run"
            ' This branch only runs re-entrantly during a run, through DoEvents.
            tbStatus.Text = "Aborted"
        End If
    End Sub

    Private Sub timeOutTimer_Tick(sender As Object, e As EventArgs) Handles timeOutTimer.Tick
        timeOutTimer.Enabled = False
    End Sub

    Private Sub bClear_Click(sender As Object, e As EventArgs) Handles bClear.Click
        rtbRegress.Text = ""
    End Sub
End Class
