''' <summary>
''' Form that reads and programs one device's three current/time pairs, inrush current and time, a
''' flag bit in register &amp;H58 and waveshape bits in register &amp;H23 over I2C. Its address is
''' chipSuperPDBase plus the number typed in tbPD. Loading or refreshing queues eighteen reads in
''' one i2cGroup, runs them, then pops the results in the same order to fill the controls. Apply
''' queues every write and only sets bit 0 of &amp;H58 in its last write. localOverEn carries
''' register &amp;H23 from the last read into Apply and Pulse.
''' </summary>
Public Class superCurrentConfig
    ''' <summary>
    ''' Holds register &amp;H23 as last read; Apply changes only bits 3 and 5, so any other bits are
    ''' written back unchanged.
    ''' </summary>
    Dim localOverEn As Byte

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Close()
    End Sub

    Private Sub bOk_Click(sender As Object, e As EventArgs) Handles bOk.Click
        bApply_Click(sender, e)
        Close()
    End Sub

    Private Sub bApply_Click(sender As Object, e As EventArgs) Handles bApply.Click
        Dim I2C As New i2cGroup
        Dim a, b As Byte
        Dim x As UShort
        Dim z As Double

        'Get the address of the PD to modify
        a = chipSuperPDBase + tbPD.Text

        'STEP 1: load the currents
        z = (Convert.ToDouble(udCurrent1.Value) - 0.24) / superPdDacmAPerLSB
        ' The current becomes a DAC code by removing the 0.24 mA offset and dividing by mA per
        ' LSB, so a setting of 0.24 gives code 0; lower settings clamp to 0 instead of going
        ' negative.
        If (z < 0) Then z = 0

        ' Assigning Double to UShort rounds to the nearest integer, ties to even, and throws
        ' OverflowException above 65535.
        x = z
        ' Each word spans an adjacent register pair; the read side fetches the same pairs in the
        ' same order.
        I2C.addRegisterWriteWord(a, &H43, &H42, x)
        ' Writing the converted value back makes the control show the whole number actually sent.
        x = Convert.ToUInt16(udTime1.Value) : I2C.addRegisterWriteWord(a, &H53, &H52, x) : udTime1.Value = x

        z = (Convert.ToDouble(udCurrent2.Value) - 0.24) / superPdDacmAPerLSB
        If (z < 0) Then z = 0

        x = z
        I2C.addRegisterWriteWord(a, &H45, &H44, x)
        x = Convert.ToUInt16(udTime2.Value) : I2C.addRegisterWriteWord(a, &H55, &H54, x) : udTime2.Value = x

        z = (Convert.ToDouble(udCurrent3.Value) - 0.24) / superPdDacmAPerLSB
        If (z < 0) Then z = 0

        x = z
        I2C.addRegisterWriteWord(a, &H47, &H46, x)
        x = Convert.ToUInt16(udTime3.Value) : I2C.addRegisterWriteWord(a, &H57, &H56, x) : udTime3.Value = x

        'Now handle evil PD designation
        b = registerRead(a, &H58)
        ' &H58 is read at once, outside the batch, so only bit 1 follows the checkbox and the
        ' other bits keep their device values.
        If chkEvilPD.Checked Then
            b = b Or &H2
        Else
            b = b And &HFD
        End If

        ' Bit 0 is written as read here; it is set only by the final write, after all settings are
        ' queued.
        I2C.addRegisterWrite(a, &H58, b)


        'STEP 2: program the inrush current
        z = Convert.ToDouble(udInrushCurrent.Value) / superPdDacmAPerLSB
        ' Unlike the three currents, inrush has no 0.24 offset and no clamp below zero.
        x = z
        I2C.addRegisterWriteWord(a, &H41, &H40, x)
        x = Convert.ToUInt16(udInrushTime.Value) : I2C.addRegisterWriteWord(a, &H51, &H50, x) : udInrushTime.Value = x

        'enable the waveshape options
        If rbContinous.Checked Then
            localOverEn = localOverEn Or &H8
        Else
            localOverEn = localOverEn And &HF7
        End If

        If chkLimTest.Checked Then
            localOverEn = localOverEn Or &H20
        Else
            localOverEn = localOverEn And &HDF
        End If

        I2C.addRegisterWrite(a, &H23, localOverEn)

        'STEP 3: turn on
        I2C.addRegisterWrite(a, &H58, b Or &H1)
        ' Nothing reaches the device until this runs all queued writes in order.
        I2C.Execute()
    End Sub

    Private Sub superCurrentConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        populateControls()
    End Sub

    Public Sub populateControls()
        Dim I2C As New i2cGroup
        Dim z As Double
        Dim q As Integer
        Dim pd As Byte

        ' The text is converted to a number for the addition, so non-numeric text throws.
        pd = chipSuperPDBase + tbPD.Text

        'read current values for that PD
        I2C.addRegisterRead(pd, &H42)
        I2C.addRegisterRead(pd, &H43)
        I2C.addRegisterRead(pd, &H52)
        I2C.addRegisterRead(pd, &H53)
        I2C.addRegisterRead(pd, &H44)
        I2C.addRegisterRead(pd, &H45)
        I2C.addRegisterRead(pd, &H54)
        I2C.addRegisterRead(pd, &H55)
        I2C.addRegisterRead(pd, &H46)
        I2C.addRegisterRead(pd, &H47)
        I2C.addRegisterRead(pd, &H56)
        I2C.addRegisterRead(pd, &H57)

        I2C.addRegisterRead(pd, &H40)
        I2C.addRegisterRead(pd, &H41)
        I2C.addRegisterRead(pd, &H50)
        I2C.addRegisterRead(pd, &H51)
        I2C.addRegisterRead(pd, &H58)
        I2C.addRegisterRead(pd, &H23)

        I2C.Execute()

        ' Any out-of-range value below replaces this with Read Error, and that control keeps its
        ' previous value.
        tbStatus.Text = "OK"

        'current #1
        z = (I2C.PopWord(True) * superPdDacmAPerLSB) + 0.24
        ' Reverses Apply's conversion: code times mA per LSB plus 0.24.
        If z >= 0 And z <= Convert.ToDouble(udCurrent1.Maximum) Then udCurrent1.Value = z Else tbStatus.Text = "Read Error"

        'time #1
        q = I2C.PopWord(True)
        If q >= 0 And q <= udTime1.Maximum Then udTime1.Value = q Else tbStatus.Text = "Read Error"

        'current #2
        z = (I2C.PopWord(True) * superPdDacmAPerLSB) + 0.24
        If z >= 0 And z <= Convert.ToDouble(udCurrent2.Maximum) Then udCurrent2.Value = z Else tbStatus.Text = "Read Error"

        'time #2
        q = I2C.PopWord(True)
        If q >= 0 And q <= udTime2.Maximum Then udTime2.Value = q Else tbStatus.Text = "Read Error"

        'current #3
        z = (I2C.PopWord(True) * superPdDacmAPerLSB) + 0.24
        If z >= 0 And z <= Convert.ToDouble(udCurrent3.Maximum) Then udCurrent3.Value = z Else tbStatus.Text = "Read Error"

        'time #3
        q = I2C.PopWord(True)
        If q >= 0 And q <= udTime3.Maximum Then udTime3.Value = q Else tbStatus.Text = "Read Error"

        'inrush current
        z = (I2C.PopWord(True) * superPdDacmAPerLSB)
        If z >= 0 And z <= Convert.ToDouble(udInrushCurrent.Maximum) Then udInrushCurrent.Value = z Else tbStatus.Text = "Read Error"

        'inrush time
        q = I2C.PopWord(True)
        If q >= 0 And q <= udInrushTime.Maximum Then udInrushTime.Value = q Else tbStatus.Text = "Read Error"

        'evil PD checkbox
        chkEvilPD.Checked = maskToCheckBox(I2C.PopByte(), &H2)

        'waveshape
        localOverEn = I2C.PopByte()
        ' Kept in localOverEn so later writes to &H23 start from the device's value.
        If testBit(localOverEn, 3) Then rbContinous.Checked = True Else rbContinous.Checked = False
        If testBit(localOverEn, 5) Then chkLimTest.Checked = True Else chkLimTest.Checked = False

    End Sub

    Private Sub rbContinous_CheckedChanged(sender As Object, e As EventArgs) Handles rbContinous.CheckedChanged
        ' Pulsing is offered only when continuous mode is off.
        If rbContinous.Checked Then bPulseNow.Enabled = False Else bPulseNow.Enabled = True
    End Sub

    Private Sub bPulseNow_Click(sender As Object, e As EventArgs) Handles bPulseNow.Click
        Dim pd As Byte
        pd = chipSuperPDBase + tbPD.Text

        bApply_Click(sender, e)
        ' Bit 4 goes only into this direct write, not into localOverEn, so a later Apply does not
        ' resend it.
        registerWrite(pd, &H23, localOverEn Or &H10)
    End Sub

    Private Sub bRefresh_Click(sender As Object, e As EventArgs) Handles bRefresh.Click
        populateControls()
    End Sub

    Private Sub bBroadcast_Click(sender As Object, e As EventArgs) Handles bBroadcast.Click
        Dim x As String
        x = tbPD.Text
        ' With -1 the address becomes chipSuperPDBase minus one. The original text is restored
        ' afterwards, and the controls are not re-read.
        tbPD.Text = -1
        bApply_Click(sender, e)
        tbPD.Text = x
    End Sub
End Class
