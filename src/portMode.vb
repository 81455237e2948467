''' <summary>
''' A form for viewing and changing one port's mode settings on a chip over I2C. The constructor
''' fills each combo box from its dictionary. Once the form is shown, it checks that register 27
''' reads &amp;H64, sets the port's status lock and loads the current register fields into the
''' boxes. Apply checks the link again, then does a read-modify-write of registers 18, 21 and the
''' port's two per-port registers. Closing the form clears the lock bit again.
''' </summary>
Public Class portMode
    Private s_portNo As Byte
    Private s_chipNo As Byte
    ''' <summary>
    ''' Stays False until UpdateOnShown passes its check, so selectionHandler does no I2C read for
    ''' the SelectedIndex changes made in the constructor or after a failed start.
    ''' </summary>
    Private s_isStarted As Boolean = False

    ''' <summary>
    ''' Only copied into the verbose checkbox when the form is shown; nothing in this class sets it
    ''' to True.
    ''' </summary>
    Private s_logMode As Boolean = False

    ''' <summary>
    ''' Keys are listed in value order (0 to 3), and GetPortControls depends on that: it assigns the
    ''' raw 2-bit opmd field straight to cb_Opmd.SelectedIndex.
    ''' </summary>
    Private ReadOnly s_pseOpmdDict As New Dictionary(Of String, Byte) From {
        {"Shutdown", Convert.ToByte(0)},
        {"Manual", Convert.ToByte(1)},
        {"Semi-Auto", Convert.ToByte(2)},
        {"Auto", Convert.ToByte(3)}
    }
    Private ReadOnly s_pseLegacyDict As New Dictionary(Of String, Byte) From {
        {"Disabled", Convert.ToByte(0)},
        {"Enabled", Convert.ToByte(1)}
    }
    Private ReadOnly s_pse4validDict As New Dictionary(Of String, Byte) From {
        {"Disabled", Convert.ToByte(0)},
        {"Enabled", Convert.ToByte(1)}
    }
    ''' <summary>
    ''' Values 0 to 5 fill the 3-bit field at bits 3 to 5 (mask 56) of the port's hpmd register.
    ''' </summary>
    Private ReadOnly s_pseAvailPwrSSDict As New Dictionary(Of String, Byte) From {
        {"Cl. 3", Convert.ToByte(0)},
        {"Cl. 4", Convert.ToByte(1)},
        {"Cl. 5", Convert.ToByte(2)},
        {"Cl. 6", Convert.ToByte(3)},
        {"Cl. 7", Convert.ToByte(4)},
        {"Cl. 8", Convert.ToByte(5)}
    }
    ''' <summary>
    ''' Values 0 to 2 go into the 2-bit field at bits 6 to 7 (mask 192) of the same register.
    ''' </summary>
    Private ReadOnly s_pseAvailPwrDSDict As New Dictionary(Of String, Byte) From {
        {"Cl. 3", Convert.ToByte(0)},
        {"Cl. 4", Convert.ToByte(1)},
        {"Cl. 5", Convert.ToByte(2)}
    }
    Private ReadOnly s_pseAtModeDict As New Dictionary(Of String, Byte) From {
        {"Disabled", Convert.ToByte(0)},
        {"Enabled", Convert.ToByte(1)}
    }

    Public Sub New(newPortNo As Byte, newChipNo As Byte)
        InitializeComponent()
        s_portNo = newPortNo
        s_chipNo = newChipNo
        ' The `+` binds tighter than `&`, so the title shows the port one-based: s_portNo 0 gives
        ' "Port 1".
        Me.Text = "Port Mode Configuration - Port " & s_portNo + 1

        For Each keyString As String In s_pseOpmdDict.Keys
            cb_Opmd.Items.Add(keyString)
        Next
        ' Each SelectedIndex assignment raises selectionHandler, which checks the I2C link only
        ' once the form has been shown.
        cb_Opmd.SelectedIndex = 0
        For Each keyString As String In s_pseLegacyDict.Keys
            cb_Legacy.Items.Add(keyString)
        Next
        cb_Legacy.SelectedIndex = 0
        For Each keyString As String In s_pse4validDict.Keys
            cb_4pvalid.Items.Add(keyString)
        Next
        cb_4pvalid.SelectedIndex = 0
        For Each keyString As String In s_pseAvailPwrSSDict.Keys
            cb_MaxPwrSS.Items.Add(keyString)
        Next
        cb_MaxPwrSS.SelectedIndex = 0
        For Each keyString As String In s_pseAvailPwrDSDict.Keys
            cb_MaxPwrDS.Items.Add(keyString)
        Next
        cb_MaxPwrDS.SelectedIndex = 0
        For Each keyString As String In s_pseAtModeDict.Keys
            cb_atMode.Items.Add(keyString)
        Next
        cb_atMode.SelectedIndex = 0

        ' Attached here, so the link check and register access wait until the form is actually
        ' displayed.
        AddHandler Shown, AddressOf UpdateOnShown
        AddHandler Closed, AddressOf UpdateOnClosed
    End Sub

    Private Sub UpdateOnShown()
        Dim i2cReadVal As Byte
        i2cReadVal = registerRead(s_chipNo, 27)

        ' Any value other than &H64 is treated as a failed link. The form closes, and Closed still
        ' runs UpdateOnClosed.
        If i2cReadVal <> &H64 Then
            MsgBox("Form disabled due to I2C error!")
            Me.Close()
        Else
            ' The port's register is at 69 + 5 * port, for example 74 for port 1. UpdateOnClosed
            ' clears the same bit with the same arguments.
            registerSetBit(s_chipNo, 69 + 5 * s_portNo, 1)
            rtbAppendLine(rtbCmdLog, "Set status lock for duration of form operation:")
            chk_LogModeVerbose.Checked = s_logMode
            ' Set before GetPortControls, so every SelectedIndex/SelectedItem change it makes
            ' fires selectionHandler, and each of those re-reads register 27.
            s_isStarted = True
            GetPortControls(True)
        End If
    End Sub

    Private Sub UpdateOnClosed()
        registerClearBit(s_chipNo, (69 + 5 * s_portNo), 1)
    End Sub

    Private Sub GetPortControls(Optional isInit As Boolean = False)
        Dim updateI2C As New i2cGroup
        Dim i2cReadVal1 As Byte
        Dim i2cReadVal2 As Byte

        ' Pulls out the port's 2-bit field from register 18. For port 2 the mask is 3 << 4 = 48,
        ' so a register value of 32 gives (32 And 48) >> 4 = 2, which is "Semi-Auto".
        i2cReadVal1 = ((registerRead(s_chipNo, 18) And (3 << 2 * s_portNo)) >> 2 * s_portNo)
        cb_Opmd.SelectedIndex = i2cReadVal1

        ' Values are popped in the order queued: hpmd (70 + 5 * port), then hpfeat (69 + 5 *
        ' port), then register 21.
        updateI2C.addRegisterRead(s_chipNo, 70 + 5 * s_portNo)
        updateI2C.addRegisterRead(s_chipNo, 69 + 5 * s_portNo)
        updateI2C.addRegisterRead(s_chipNo, 21)
        updateI2C.Execute(Nothing)

        i2cReadVal2 = updateI2C.PopByte()
        ' From hpmd: bit 1 is legacy, bits 3 to 5 are single-signature power and bits 6 to 7 are
        ' dual-signature power. A field with no matching dictionary value maps to gcNA.
        cb_Legacy.SelectedItem = DictGetKey_StringByte(s_pseLegacyDict, (i2cReadVal2 And 2) >> 1)
        cb_MaxPwrSS.SelectedItem = DictGetKey_StringByte(s_pseAvailPwrSSDict, (i2cReadVal2 And 56) >> 3)
        cb_MaxPwrDS.SelectedItem = DictGetKey_StringByte(s_pseAvailPwrDSDict, (i2cReadVal2 And 192) >> 6)

        i2cReadVal2 = updateI2C.PopByte()
        cb_atMode.SelectedItem = DictGetKey_StringByte(s_pseAtModeDict, (i2cReadVal2 And 16) >> 4)

        i2cReadVal2 = updateI2C.PopByte()
        ' Shifts bind looser than `+`, so the shift is by 4 + port. For port 3 the mask is 128 and
        ' the shift is 7.
        cb_4pvalid.SelectedItem = DictGetKey_StringByte(s_pse4validDict, (i2cReadVal2 And (16 << s_portNo)) >> 4 + s_portNo)
    End Sub

    Private Sub b_Apply_Click(sender As Object, e As EventArgs) Handles b_Apply.Click
        Dim i2cReadVal As Byte
        i2cReadVal = registerRead(s_chipNo, 27)

        If i2cReadVal <> &H64 Then
            MsgBox("Form disabled due to I2C error!")
            Me.Close()
        Else
            SetPortControls()
        End If
    End Sub

    Private Sub SetPortControls()
        ' Same per-port addresses as in UpdateOnShown and GetPortControls. Port 0 gives 70 and 69,
        ' and each later port adds 5.
        Dim regHpmdAddr As Byte = 70 + 5 * s_portNo
        Dim regHpfeatAddr As Byte = 69 + 5 * s_portNo

        Dim hpmdNVal As Byte
        Dim detpbVal As Byte
        Dim opmdVal As Byte
        Dim dconfVal As Byte
        Dim hpfeatNVal As Byte
        Dim updateI2C As New i2cGroup

        updateI2C.addRegisterRead(s_chipNo, 18)
        updateI2C.addRegisterRead(s_chipNo, 21)
        updateI2C.addRegisterRead(s_chipNo, regHpmdAddr)
        updateI2C.addRegisterRead(s_chipNo, regHpfeatAddr)
        ' The pops below must follow this order: 18, 21, hpmd, hpfeat.
        updateI2C.Execute(Nothing)

        ' Keep current values of registers if not adjusting related bits
        opmdVal = updateI2C.PopByte()
        dconfVal = updateI2C.PopByte()
        hpmdNVal = updateI2C.PopByte()
        hpfeatNVal = updateI2C.PopByte()

        LogWrite(rtbCmdLog, 2, Environment.NewLine & "-----------------------------------------------")
        rtbAppendLine(rtbCmdLog, "Applying selected values...")

        'port mode
        opmdVal = opmdVal And Not (3 << (2 * s_portNo))
        ' Clears, then sets, only this port's two bits. For port 1 with "Auto" (3), mask 12 is
        ' cleared and 12 is ORed in, so other ports' modes stay as read.
        opmdVal = opmdVal Or (s_pseOpmdDict(cb_Opmd.SelectedItem) << 2 * s_portNo)
        rtbAppendLine(rtbCmdLog, "opmd:             " & cb_Opmd.SelectedItem)
        detpbVal = 0
        If cb_Opmd.SelectedItem Is "Semi-Auto" Or cb_Opmd.SelectedItem Is "Auto" Then
            ' Sets bits port and port + 4, for example 68 (&H44) for port 2. Register 24 is
            ' written only when this value is nonzero.
            detpbVal = 17 << s_portNo
        End If

        ' legacy enable
        If cb_Legacy.Enabled Then
            hpmdNVal = hpmdNVal And Not 2
            hpmdNVal = hpmdNVal Or (s_pseLegacyDict(cb_Legacy.SelectedItem) << 1)
            LogWrite(rtbCmdLog, 2, "legen:            " & cb_Legacy.SelectedItem)
        End If

        ' 4P valid enable
        If cb_4pvalid.Enabled Then
            dconfVal = dconfVal And Not (16 << s_portNo)
            dconfVal = dconfVal Or (s_pse4validDict(cb_4pvalid.SelectedItem) << (4 + s_portNo))
            LogWrite(rtbCmdLog, 2, "4pvalid:          " & cb_4pvalid.SelectedItem)
        End If

        ' max power, single sig protocol
        If cb_MaxPwrSS.Enabled Then
            hpmdNVal = hpmdNVal And Not 56
            hpmdNVal = hpmdNVal Or (s_pseAvailPwrSSDict(cb_MaxPwrSS.SelectedItem) << 3)
            LogWrite(rtbCmdLog, 2, "pse_avail_pwr_ss: " & cb_MaxPwrSS.SelectedItem)
        End If

        ' max power, dual sig protocol
        If cb_MaxPwrDS.Enabled Then
            hpmdNVal = hpmdNVal And Not 192
            hpmdNVal = hpmdNVal Or (s_pseAvailPwrSSDict(cb_MaxPwrDS.SelectedItem) << 6)
            LogWrite(rtbCmdLog, 2, "pse_avail_pwr_ds: " & cb_MaxPwrDS.SelectedItem)
        End If

        ' at mode  
        If cb_atMode.Enabled Then
            hpfeatNVal = hpfeatNVal And Not 16
            hpfeatNVal = hpfeatNVal Or (s_pseAtModeDict(cb_atMode.SelectedItem) << 4)
            LogWrite(rtbCmdLog, 2, "at_mode:            " & cb_atMode.SelectedItem)
        End If

        ' Execute I2C funtion calls
        updateI2C = New i2cGroup
        updateI2C.addRegisterWrite(s_chipNo, 18, opmdVal)
        If detpbVal <> 0 Then
            updateI2C.addRegisterWrite(s_chipNo, 24, detpbVal)
        End If
        updateI2C.addRegisterWrite(s_chipNo, 21, dconfVal)
        updateI2C.addRegisterWrite(s_chipNo, regHpmdAddr, hpmdNVal)
        updateI2C.addRegisterWrite(s_chipNo, regHpfeatAddr, hpfeatNVal)
        updateI2C.Execute(Nothing)

        ' Logged at level 2, so these lines appear only when verbose logging is checked.
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: opmd    Data: " & twoNibbleHex(opmdVal))
        If detpbVal <> 0 Then
            LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: detpb   Data: " & twoNibbleHex(detpbVal))
        End If
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: dconf   Data: " & twoNibbleHex(dconfVal))
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpmdN   Data: " & twoNibbleHex(hpmdNVal))
        LogWrite(rtbCmdLog, 2, "Wrote Chip 0x" & twoNibbleHex(s_chipNo) & " RegAddr: hpfeatN   Data: " & twoNibbleHex(hpfeatNVal))
    End Sub

    Private Sub b_Close_Click(sender As Object, e As EventArgs) Handles b_Close.Click
        Me.Close()
    End Sub

    Private Sub selectionHandler(sender As Object, e As EventArgs) Handles cb_Opmd.SelectedIndexChanged, cb_Legacy.SelectedIndexChanged, cb_4pvalid.SelectedIndexChanged,
                                                                           cb_MaxPwrSS.SelectedIndexChanged, cb_MaxPwrDS.SelectedIndexChanged,
                                                                           cb_atMode.SelectedIndexChanged
        Dim i2cReadVal As Byte
        ' Skips the link check for changes made before startup completes.
        If Not s_isStarted Then Return
        i2cReadVal = registerRead(s_chipNo, 27)

        If i2cReadVal <> &H64 Then
            MsgBox("Form disabled due to I2C error!")
            Me.Close()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Linear search that returns the first key whose value equals expValue, or gcNA when none
    ''' does, for example an SS field of 6 or 7.
    ''' </summary>
    Private Function DictGetKey_StringByte(ByRef dict As Dictionary(Of String, Byte), expValue As Byte) As String
        For Each iStr In dict.Keys
            If dict(iStr) = expValue Then
                Return iStr
            End If
        Next
        Return gcNA
    End Function

    Private Function DictGetKey_StringByteFilterOut(ByRef dict As Dictionary(Of String, Byte), expValue As Byte, filterOut As String) As String
        For Each iStr In dict.Keys
            ' InStr returns 0 when filterOut does not occur, so keys that contain filterOut are
            ' skipped even if their value matches.
            If InStr(1, iStr, filterOut) = 0 And dict(iStr) = expValue Then
                Return iStr
            End If
        Next
        Return gcNA
    End Function

    Sub LogWrite(ByRef aRtbLog As RichTextBox, logLevel As Integer, logString As String)
        ' Levels 0 and 1 are always appended. Higher levels are appended only while the verbose
        ' box is checked.
        If logLevel <= 1 Or chk_LogModeVerbose.Checked Then
            rtbAppendLine(aRtbLog, logString)
        End If
    End Sub

End Class
