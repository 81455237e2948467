Module utilities
    'Declare Sleep function
    Private Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Long)

    Public Function testBit(ByRef register As Byte, ByRef bit As Byte) As Boolean
        Dim mask As Byte = 2 ^ bit
        If (mask And register) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    'Version that works with long registers
    Public Function testBitLong(ByRef register As Integer, ByRef bit As Short) As Boolean
        Dim mask As Integer = 1 << bit
        If (mask And register) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    'Returns binary value of data as string in space of width number of bits
    Public Function nCharBin(ByVal data As Byte, ByVal width As Byte) As String
        ' Padding never truncates: 5 with width 8 gives "00000101", but a width below the bit
        ' count returns the full string.
        Dim bin As String = Convert.ToString(data, 2)

        'Append 0s until stirng length is equal to specified bin width.
        While Len(bin) < width
            bin = "0" & bin
        End While

        Return bin

    End Function

    'Return 1-nibble hexidecimal value of data as string
    Public Function oneNibbleHex(ByRef data As Byte) As String
        Return Hex(data)
    End Function
    Public Function twoNibbleHex(ByRef data As Byte) As String
        Dim hexStr = Hex(data)
        'Add leading zero if neccessary
        If Len(hexStr) < 2 Then
            hexStr = "0" & hexStr
        End If
        Return hexStr
    End Function
    Public Function threeNibbleHex(ByRef data As Short) As String
        Dim hexStr = Hex(data)
        'Add leading zero if neccessary
        If Len(hexStr) < 2 Then
            hexStr = "00" & hexStr
        ElseIf Len(hexStr) < 3 Then
            hexStr = "0" & hexStr
        End If
        Return hexStr
    End Function
    Public Function fourNibbleHex(ByRef data As UShort) As String
        Dim hexStr = Hex(data)
        'Add leading zero if neccessary
        If Len(hexStr) < 2 Then
            hexStr = "000" & hexStr
        ElseIf Len(hexStr) < 3 Then
            hexStr = "00" & hexStr
        ElseIf Len(hexStr) < 4 Then
            hexStr = "0" & hexStr
        End If
        Return hexStr
    End Function
    Public Function fourNibbleHex(ByRef data As Short) As String
        Dim hexStr = Hex(data)
        'Add leading zero if neccessary
        If Len(hexStr) < 2 Then
            hexStr = "000" & hexStr
        ElseIf Len(hexStr) < 3 Then
            hexStr = "00" & hexStr
        ElseIf Len(hexStr) < 4 Then
            hexStr = "0" & hexStr
        End If
        Return hexStr
    End Function
    Public Function fourNibbleHex(ByRef data As Integer) As String
        ' Values above &HFFFF come back with more than four digits; nothing is cut.
        Dim hexStr = Hex(data)
        'Add leading zero if neccessary
        If Len(hexStr) < 2 Then
            hexStr = "000" & hexStr
        ElseIf Len(hexStr) < 3 Then
            hexStr = "00" & hexStr
        ElseIf Len(hexStr) < 4 Then
            hexStr = "0" & hexStr
        End If
        Return hexStr
    End Function
    Public Function fourNibbleHex(ByRef data As Double) As String
        Dim hexStr As String
        ' Math.Round uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
        Dim int As Integer = CInt(Math.Round(data, 0))
        hexStr = Hex(int)
        'Add leading zero if neccessary
        If Len(hexStr) < 2 Then
            hexStr = "000" & hexStr
        ElseIf Len(hexStr) < 3 Then
            hexStr = "00" & hexStr
        ElseIf Len(hexStr) < 4 Then
            hexStr = "0" & hexStr
        End If
        Return hexStr
    End Function

    'Returns the first two characters of a hex string
    Public Function cleanHex(ByRef readVal As String) As String
        Return Left(readVal, 2)
    End Function

    'returns byte value of hex string. For an 8-bit register
    Public Function hexStringToByte(ByRef hexString As String) As Byte
        Try
            ' Only the first two characters are read, so "1F3" gives &H1F. Text that is not hex
            ' returns 0, the same result as a real "00".
            Return Byte.Parse(Left(hexString, 2), System.Globalization.NumberStyles.HexNumber)
        Catch ex As FormatException
            Return CType(0, Byte)
        End Try
    End Function
    Public Function hexStringToUShort(ByRef hexString As String) As UShort
        Try
            Return UShort.Parse(Left(hexString, 4), System.Globalization.NumberStyles.HexNumber)
        Catch ex As FormatException
            Return CType(0, UShort)
        End Try
    End Function
    Public Function hexStringToInteger(ByRef hexString As String) As Integer
        Try
            ' Eight hex digits fill all 32 bits, so "FFFFFFFF" parses as -1, not a large positive
            ' value.
            Return Integer.Parse(Left(hexString, 8), System.Globalization.NumberStyles.HexNumber)
        Catch ex As FormatException
            Return CType(0, Integer)
        End Try
    End Function

    ' yes I know about max and min function
    Public Sub inforceBoundryReal(ByRef inputVar As Double, ByRef lowLimit As Double, ByRef highLimit As Double)
        ' The caller's variable is changed in place; a value equal to a limit is left as is.
        If inputVar < lowLimit Then
            inputVar = lowLimit
        ElseIf inputVar > highLimit Then
            inputVar = highLimit
        End If
    End Sub

    'Returns true if any bit of the check mask is set (single bit not a field)
    Public Function maskToCheckBox(ByVal dVal As Byte, ByVal dMask As Byte) As Boolean
        Return (dVal And dMask) <> 0
    End Function

    'Returns the bits of dVal selected by dMask, shifted right by dOrd
    Public Function getBitField(ByVal dVal As Byte, ByVal dMask As Byte, ByVal dOrd As Byte) As Byte
        ' The shift count is masked to 0–7. Example: dVal &HB4 with mask &H30 and dOrd 4 gives
        ' &H30 >> 4 = 3.
        Return CByte(CInt(dVal And dMask) >> (dOrd And 7))
    End Function
    Public Function setBitField(ByVal dVal As Byte, ByVal dMask As Byte, ByVal dOrd As Byte) As Byte
        ' Shift binds tighter than And, so the value is shifted into place and then masked, and
        ' bits pushed past bit 7 are lost. Example: 3 with dOrd 4 and mask &H30 gives &H30.
        Return dVal << (dOrd And 7) And dMask
    End Function

    'Returns the value of all bits from [msb:lsb] in register. result is not left-shifted
    Public Function getBitsByLMsb(ByVal dVal As Byte, ByVal lsb As Byte, ByVal msb As Byte) As Byte
        Dim mask As Byte
        ' If msb is below lsb the loop never runs, the mask stays 0 and the result is 0. Example:
        ' lsb 2 to msb 4 builds mask &H1C.
        For aInt As Byte = lsb To msb
            mask = mask Or 1 << aInt
        Next
        Return (dVal And mask) >> lsb
    End Function

    'Returns the value of the register with MSBit masked.
    Public Function maskMSBit(ByVal dVal As Byte) As Byte
        Return dVal And 127
    End Function

    'Wrappers for byte parse so program doesn't crash.
    Public Function byteParse(ByVal str As String) As Byte
        Try
            ' This parses decimal text, not hex, so "FF" fails. A failure shows a message and
            ' returns 0, which the caller cannot tell apart from a parsed "0".
            Dim tmp As Byte = Byte.Parse(str)
            Return CType(tmp, Byte)
        Catch ex As Exception
            MsgBox("Incorrect numberFormat " & str)
            Return 0
        End Try
    End Function

    ' appends str to rtf control, sets scroll point, etc.
    Public Sub rtbAppendLine(ByRef aRtb As RichTextBox, ByVal aString As String)
        Dim newString As String = aString
        If aRtb.Text <> "" Then
            newString = Environment.NewLine & newString
        End If
        aRtb.AppendText(newString)
        ' Moving the caret to the end before scrolling keeps the newest line in view.
        aRtb.SelectionStart = aRtb.TextLength
        aRtb.ScrollToCaret()
    End Sub

    'This subroutines avoid commit action loop while setting datagridview checkboxes
    Public Sub setDGVChkBox(dgv As DataGridView, col As String, row As Integer, value As Boolean)
        'If in an error state, do not update
        If dgv.Rows(row).Cells(col).Style.BackColor <> Color.Yellow Then
            'Avoid committing action loop. This segment will still fire, but wont actually perform action on i2c bus, changing back to initial settings
            If dgv.Rows(row).Cells(col).Value <> value Then
                'Update value
                dgv.Rows(row).Cells(col).Value = value
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cells colored yellow mark an error state and are never overwritten. The value is written
    ''' only when it differs, so writing the same value raises no change event.
    ''' </summary>
    Public Sub setDGVComboBox(dgv As DataGridView, col As String, row As Integer, value As Object)
        'If in an error state, do not update
        If dgv.Rows(row).Cells(col).Style.BackColor <> Color.Yellow Then
            'Avoid committing action loop. This segment will still fire, but wont actually perform action on i2c bus, changing back to initial settings
            If dgv.Rows(row).Cells(col).Value <> value Then
                'Update value
                dgv.Rows(row).Cells(col).Value = value
            End If
        End If
    End Sub
    Public Sub setDGVTextBox(ByVal dgv As DataGridView, ByVal col As String, ByVal row As Integer, ByVal textValue As Object)
        ' Unlike the two setters above, this writes even to yellow cells and even when the value
        ' is unchanged.
        dgv.Rows(row).Cells(col).Value = textValue
    End Sub
    ' The deployment version, read apart from the forms' Load so that a missing deployment
    ' library fails inside their Try.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Public Function deploymentVersion() As String
        Return My.Application.Deployment.CurrentVersion.ToString
    End Function

    'Wait X seconds using sub, but refresh CPU periodically to avoid locking up.
    ' this appears to work a little better than the app.DoEvents
    Public Sub fancyWait(ByVal waitMs As Integer)
        ' Example: 2500 ms becomes two 1000 ms sleeps and one 500 ms sleep. Zero or negative input
        ' sleeps not at all. Queued events, including user clicks, run inside this call.
        Dim seconds As Integer = waitMs \ 1000
        Dim subMilliseconds As Integer = waitMs Mod 1000
        For i As Integer = 0 To seconds - 1
            System.Threading.Thread.Sleep(1000) 'Wait 1000 and update
            System.Windows.Forms.Application.DoEvents()
        Next
        If subMilliseconds > 0 Then
            System.Threading.Thread.Sleep(subMilliseconds)
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Module
