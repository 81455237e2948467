''' <summary>
''' Sends one register write: clicking write parses the two hex text boxes and passes them to
''' registerWrite, with a value read from another form's combo box Tag, while a keypress filter
''' limits the data box to hex digits.
''' </summary>
Public Class regQuery
    Private Sub bWrI2C_Click(sender As Object, e As EventArgs) Handles bWrI2C.Click
        Dim regAddress As Byte = OBDEREN9101p1.cbI2CAddress.Tag
        Dim rdData, wrData As Byte

        rdData = hexStringToByte(tbI2CAddress.Text)
        wrData = hexStringToByte(tbI2CWrData.Text)

        registerWrite(regAddress, rdData, wrData)

        OBDEREN9101p1.cbI2CAddress.Tag = regAddress
        ' Shows the entered data again in twoNibbleHex's two-digit form.
        tbI2CWrData.Text = twoNibbleHex(hexStringToByte(tbI2CWrData.Text))

    End Sub

    Private Sub bClose_Click(sender As Object, e As EventArgs) Handles bClose.Click
        Close()
    End Sub

    Private Sub tbI2CWrData_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbI2CWrData.KeyPress
        ' Chr(8) is backspace, so deleting still works while every other non-hex key is swallowed.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar >= "A" And e.KeyChar <= "F") Or (e.KeyChar >= "a" And e.KeyChar <= "f") Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
End Class
