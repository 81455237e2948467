''' <summary>
''' A dialog that moves six current settings between on-screen controls and a device reached over
''' I2C. Apply converts each setting from milliamps to a DAC code and queues a word write to a
''' register pair. Then it sends all six writes in one group. Refresh reads the same register pairs
''' and converts them back for display. Both paths address the device as chipSuperPDBase plus the
''' number typed in tbPD, so that box must hold a number before either runs.
''' </summary>
Public Class superClassConfig

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()

    End Sub

    Private Sub bOk_Click(sender As Object, e As EventArgs) Handles bOk.Click
        ' Apply runs first so the values are sent before the form closes.
        bApply_Click(sender, e)
        Me.Close()
    End Sub

    Private Sub bApply_Click(sender As Object, e As EventArgs) Handles bApply.Click
        Dim myI2cGroup As New m_address.i2cGroup()
        Dim myDacValue As UInt16
        ' The text in tbPD is converted implicitly and added to the base, so non-numeric text
        ' fails here before anything is queued.
        Dim myPortAddress As Byte = chipSuperPDBase + Me.tbPD.Text

        myDacValue = RemoveCurrentOffset(udClass1Current.Value)
        myI2cGroup.addRegisterWriteWord(myPortAddress, 49, 48, myDacValue)

        myDacValue = RemoveCurrentOffset(udClass2Current.Value)
        myI2cGroup.addRegisterWriteWord(myPortAddress, 51, 50, myDacValue)

        myDacValue = RemoveCurrentOffset(udClass3Current.Value)
        myI2cGroup.addRegisterWriteWord(myPortAddress, 53, 52, myDacValue)

        myDacValue = RemoveCurrentOffset(udClass4Current.Value)
        ' Class 4 and 5 use registers 56 to 59, while the Mark setting below uses 54 and 55.
        myI2cGroup.addRegisterWriteWord(myPortAddress, 57, 56, myDacValue)

        myDacValue = RemoveCurrentOffset(udClass5Current.Value)
        myI2cGroup.addRegisterWriteWord(myPortAddress, 59, 58, myDacValue)

        myDacValue = RemoveCurrentOffset(udMarkCurrent.Value)
        myI2cGroup.addRegisterWriteWord(myPortAddress, 55, 54, myDacValue)

        ' The queued writes go out only here, so nothing reaches the device until all six
        ' conversions have succeeded.
        myI2cGroup.Execute()

    End Sub

    ''' <summary>
    ''' Reverses the 0.24 offset and scales to DAC steps. For example, 0.24 plus ten times
    ''' superPdDacmAPerLSB gives 10. Any input below 0.24 clamps to 0. CUShort rounds to the nearest
    ''' step and throws if the result exceeds 65535.
    ''' </summary>
    Public Function RemoveCurrentOffset(currentValue As Double) As UInt16
        Dim mydoublevalue As Double

        mydoublevalue = currentValue - 0.24
        If mydoublevalue < 0 Then mydoublevalue = 0

        RemoveCurrentOffset = CUShort(mydoublevalue / superPdDacmAPerLSB)
    End Function

    Public Sub populateControls()
        Dim myI2cGroup As New m_address.i2cGroup()
        Dim myAddress As Byte = chipSuperPDBase + Me.tbPD.Text
        Dim myDblValue As Double

        ' The reads are queued in the same order as the PopWord calls below, with Mark last, so
        ' the order of the two lists must match.
        myI2cGroup.addRegisterRead(myAddress, 48)
        myI2cGroup.addRegisterRead(myAddress, 49)
        myI2cGroup.addRegisterRead(myAddress, 50)
        myI2cGroup.addRegisterRead(myAddress, 51)
        myI2cGroup.addRegisterRead(myAddress, 52)
        myI2cGroup.addRegisterRead(myAddress, 53)
        myI2cGroup.addRegisterRead(myAddress, 56)
        myI2cGroup.addRegisterRead(myAddress, 57)
        myI2cGroup.addRegisterRead(myAddress, 58)
        myI2cGroup.addRegisterRead(myAddress, 59)
        myI2cGroup.addRegisterRead(myAddress, 54)
        myI2cGroup.addRegisterRead(myAddress, 55)
        myI2cGroup.Execute()
        ' The status starts as OK and is replaced by "Read Error" if any value is out of range. A
        ' rejected value leaves its control unchanged.
        tbStatus.Text = "OK"
        myDblValue = myI2cGroup.PopWord(True) * superPdDacmAPerLSB + 0.24
        If myDblValue >= 0 And myDblValue <= udClass1Current.Maximum Then
            udClass1Current.Value = myDblValue
        Else
            tbStatus.Text = "Read Error"
        End If
        myDblValue = myI2cGroup.PopWord(True) * superPdDacmAPerLSB + 0.24
        If myDblValue >= 0 And myDblValue <= udClass2Current.Maximum Then
            udClass2Current.Value = myDblValue
        Else
            tbStatus.Text = "Read Error"
        End If
        myDblValue = myI2cGroup.PopWord(True) * superPdDacmAPerLSB + 0.24
        If myDblValue >= 0 And myDblValue <= udClass3Current.Maximum Then
            udClass3Current.Value = myDblValue
        Else
            tbStatus.Text = "Read Error"
        End If
        myDblValue = myI2cGroup.PopWord(True) * superPdDacmAPerLSB + 0.24
        If myDblValue >= 0 And myDblValue <= udClass4Current.Maximum Then
            udClass4Current.Value = myDblValue
        Else
            tbStatus.Text = "Read Error"
        End If
        myDblValue = myI2cGroup.PopWord(True) * superPdDacmAPerLSB + 0.24
        If myDblValue >= 0 And myDblValue <= udClass5Current.Maximum Then
            udClass5Current.Value = myDblValue
        Else
            tbStatus.Text = "Read Error"
        End If


        myDblValue = myI2cGroup.PopWord(True) * superPdDacmAPerLSB + 0.24
        If myDblValue >= 0 And myDblValue <= udMarkCurrent.Maximum Then
            udMarkCurrent.Value = myDblValue
        Else
            tbStatus.Text = "Read Error"
        End If


    End Sub

    Private Sub bRefresh_Click(sender As Object, e As EventArgs) Handles bRefresh.Click
        '  Read back the current values from the part and view them on the screen.

        populateControls()


    End Sub

    Private Sub bBroadcast_Click(sender As Object, e As EventArgs) Handles bBroadcast.Click

        Dim savedPD As String = Me.tbPD.Text

        ' Apply is sent once to the address one below chipSuperPDBase. The selected number is then
        ' restored so later Apply and Refresh calls still target it.
        Me.tbPD.Text = -1
        bApply_Click(sender, e)
        Me.tbPD.Text = savedPD

    End Sub
End Class
