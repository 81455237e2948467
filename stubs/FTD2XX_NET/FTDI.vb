' Stand-in for the FTDI D2XX driver class FTD2XX_NET.FTDI and for the DC590B USB-to-I2C board with
' the chips on its I2C bus. It is not the vendor's driver: it keeps a register file for each chip
' named in a board file and answers the DC590B command text that the program sends. A few writes
' get the reaction the program waits for: firmware download status, clear-on-read events, power
' push buttons, autoclass measurements and super PD setcontrols.
'
' Board file: one line per chip (or several), the 7-bit address in hex, then register=value pairs in
' hex; # starts a comment. The file named by the environment variable VALRORO_BOARD is used, else
' board.txt next to this assembly. The registers last for the whole process and are loaded afresh
' when the variable names another file.

Namespace FTD2XX_NET

    Public Class FTDI

        Public Const BoardVariable As String = "VALRORO_BOARD"
        Private Const AraAddressByte As Integer = &H19     ' SMBus alert response address, read

        Private Shared chips As New Dictionary(Of Integer, Byte())
        Private Shared pointers As New Dictionary(Of Integer, Integer)
        Private Shared loadedBoard As String = Nothing
        Private Shared downloadCount As Integer = 0

        Private pending As String = ""
        Private reply As String = ""
        Private addressByte As Integer = -1
        Private expectAddress As Boolean = False
        Private registerSet As Boolean = False

        Public Function OpenByIndex(ByVal index As UInteger) As Integer
            Dim board As String = Environment.GetEnvironmentVariable(BoardVariable)
            If String.IsNullOrEmpty(board) Then
                board = Path.Combine(Path.GetDirectoryName(GetType(FTDI).Assembly.Location), "board.txt")
            End If
            If board <> loadedBoard Then
                If Not File.Exists(board) Then Return 2    ' device not found
                LoadBoard(board)
            End If
            Return 0
        End Function

        Public Function SetTimeouts(ByVal readTimeout As UInteger, ByVal writeTimeout As UInteger) As Integer
            Return 0
        End Function

        Public Function Close() As Integer
            Return 0
        End Function

        Public Function Write(ByVal data As String, ByVal length As Integer, ByRef written As UInteger) As Integer
            pending += data.Substring(0, length)
            written = CUInt(length)
            Parse()
            Return 0
        End Function

        Public Function Read(ByRef data As String, ByVal count As UInteger, ByRef numRead As UInteger) As Integer
            Dim n As Integer = Math.Min(CInt(count), reply.Length)
            data = reply.Substring(0, n)
            reply = reply.Substring(n)
            numRead = CUInt(n)
            Return 0
        End Function

        Private Shared Sub LoadBoard(ByVal board As String)
            chips.Clear()
            pointers.Clear()
            downloadCount = 0
            For Each line As String In File.ReadAllLines(board)
                Dim hash As Integer = line.IndexOf("#"c)
                If hash >= 0 Then line = line.Substring(0, hash)
                Dim words() As String = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If words.Length = 0 Then Continue For
                Dim chip As Integer = Convert.ToInt32(words(0), 16)
                If Not chips.ContainsKey(chip) Then
                    chips(chip) = New Byte(255) {}
                    pointers(chip) = 0
                End If
                For i As Integer = 1 To words.Length - 1
                    Dim pair() As String = words(i).Split("="c)
                    chips(chip)(Convert.ToInt32(pair(0), 16)) = Convert.ToByte(pair(1), 16)
                Next
            Next
            loadedBoard = board
        End Sub

        ' Takes every complete command from the pending text; an incomplete one waits for the next Write.
        Private Sub Parse()
            Dim i As Integer = 0
            Do While i < pending.Length
                Select Case pending(i)
                    Case "s"c
                        expectAddress = True
                        i += 1
                    Case "p"c
                        addressByte = -1
                        i += 1
                    Case "S"c
                        If pending.Length < i + 3 Then Exit Do
                        SendByte(Convert.ToInt32(pending.Substring(i + 1, 2), 16))
                        i += 3
                    Case "R"c
                        reply += ReadByte()
                        i += 1
                    Case "b"c
                        If pending.Length < i + 13 Then Exit Do
                        Dim chip As Integer = Convert.ToInt32(pending.Substring(i + 1, 2), 16) >> 1
                        Dim reg As Integer = Convert.ToInt32(pending.Substring(i + 3, 2), 16)
                        Dim count As Integer = Convert.ToInt32(pending.Substring(i + 9, 4), 16)
                        For k As Integer = 0 To count - 1
                            reply += If(chips.ContainsKey(chip), GetRegister(chip, (reg + k) And &HFF).ToString("X2"), "NN")
                        Next
                        i += 13
                    Case Else
                        i += 1     ' "M", "I" and anything else get no answer
                End Select
            Loop
            pending = pending.Substring(i)
        End Sub

        Private Sub SendByte(ByVal value As Integer)
            If expectAddress Then
                addressByte = value
                expectAddress = False
                registerSet = False
                Return
            End If
            If addressByte < 0 OrElse (addressByte And 1) = 1 Then Return
            For Each chip As Integer In Targets(addressByte >> 1)
                If Not registerSet Then
                    pointers(chip) = value
                Else
                    SetRegister(chip, pointers(chip), CByte(value))
                    pointers(chip) = (pointers(chip) + 1) And &HFF
                End If
            Next
            registerSet = True
        End Sub

        Private Function ReadByte() As String
            If addressByte = AraAddressByte Then Return AlertResponse()
            Dim chip As Integer = addressByte >> 1
            If addressByte < 0 OrElse Not chips.ContainsKey(chip) Then Return "NN"
            Dim value As Byte = GetRegister(chip, pointers(chip))
            pointers(chip) = (pointers(chip) + 1) And &HFF
            Return value.ToString("X2")
        End Function

        ' The chips a write reaches: one chip, all PSEs (0x30), all super PDs (0x3F), or both halves
        ' of a super PD port through its pair address (0x50 + 2k).
        Private Shared Function Targets(ByVal address As Integer) As List(Of Integer)
            Dim list As New List(Of Integer)
            For Each chip As Integer In chips.Keys
                If chip = address _
                    OrElse (address = &H30 AndAlso IsPse(chip)) _
                    OrElse (address = &H3F AndAlso IsSuperPd(chip)) _
                    OrElse (address >= &H50 AndAlso address <= &H57 AndAlso (address And 1) = 0 AndAlso (chip And &HFE) = address - &H10) Then
                    list.Add(chip)
                End If
            Next
            list.Sort()
            Return list
        End Function

        Private Shared Function IsPse(ByVal chip As Integer) As Boolean
            Return chip >= &H20 AndAlso chip <= &H2F
        End Function

        Private Shared Function IsSuperPd(ByVal chip As Integer) As Boolean
            Return chip >= &H40 AndAlso chip <= &H4F
        End Function

        ' Marks a PSE port's autoclass measurement done: bit 6 of its xpNmsb.
        Private Shared Sub AutoclassDone(ByVal regs() As Byte, ByVal port As Integer)
            regs(&H33 + 4 * port) = CByte(regs(&H33 + 4 * port) Or &H40)
        End Sub

        Private Shared Function AlertResponse() As String
            Dim list As New List(Of Integer)(chips.Keys)
            list.Sort()
            For Each chip As Integer In list
                If IsPse(chip) AndAlso (chips(chip)(0) And chips(chip)(1)) <> 0 Then Return (chip << 1).ToString("X2")
            Next
            Return "NN"
        End Function

        Private Shared Function GetRegister(ByVal chip As Integer, ByVal reg As Integer) As Byte
            Dim regs() As Byte = chips(chip)
            If IsPse(chip) AndAlso reg >= &H3 AndAlso reg <= &HB AndAlso (reg And 1) = 1 Then
                ' Clear-on-read copy of the event register just below it.
                Dim events As Byte = regs(reg - 1)
                regs(reg - 1) = 0
                Return events
            End If
            Return regs(reg)
        End Function

        ' Turns one channel (0 = A, 1 = B) of a PSE port on or off; the port's status and events follow.
        Private Shared Sub SetChannel(ByVal regs() As Byte, ByVal port As Integer, ByVal channel As Integer, ByVal isOn As Boolean)
            Dim statusReg As Integer = &H6C + (port >> 1)
            Dim bits As Integer = &H11 << (2 * (port And 1) + channel)     ' pe and pg
            regs(statusReg) = CByte(If(isOn, regs(statusReg) Or bits, regs(statusReg) And Not bits))
            Dim portOn As Boolean = (regs(statusReg) And (&H3 << (2 * (port And 1)))) <> 0
            Dim portBits As Integer = &H11 << port
            regs(&H10) = CByte(If(portOn, regs(&H10) Or portBits, regs(&H10) And Not portBits))
            regs(&H2) = CByte(regs(&H2) Or portBits)
        End Sub

        Private Shared Sub SetRegister(ByVal chip As Integer, ByVal reg As Integer, ByVal value As Byte)
            Dim regs() As Byte = chips(chip)
            If IsPse(chip) AndAlso reg = &HEA Then
                ' Download status: ready after 0x0A; after 0x0C done, with bit 4 when bytes were taken in.
                If value = &HA Then
                    downloadCount = 0
                    value = value Or CByte(4)
                ElseIf value = &HC Then
                    value = (value And Not CByte(4)) Or If(downloadCount > 0, CByte(&H10), CByte(0))
                End If
            ElseIf IsPse(chip) AndAlso reg = &HED Then
                downloadCount += 1
            ElseIf IsPse(chip) AndAlso (reg = &H19 OrElse reg = &H6E) Then
                ' pwrpb: bit N powers port N on, bit N+4 off; lpwrpb: bit N channel A on, bit N+4 B on.
                For port As Integer = 0 To 3
                    Dim onBit As Boolean = (value And (1 << port)) <> 0
                    Dim highBit As Boolean = (value And (16 << port)) <> 0
                    If reg = &H19 Then
                        If onBit OrElse highBit Then
                            SetChannel(regs, port, 0, onBit)
                            SetChannel(regs, port, 1, onBit)
                        End If
                    Else
                        If onBit Then SetChannel(regs, port, 0, True)
                        If highBit Then SetChannel(regs, port, 1, True)
                    End If
                    ' A port turned on whose PD asked for autoclass (hpstatN bit 0), with autoclass
                    ' not disabled (hpfeatN bit 1), has its measurement done.
                    If (onBit OrElse (highBit AndAlso reg = &H6E)) AndAlso (regs(&H45 + 5 * port) And 2) = 0 AndAlso (regs(&H49 + 5 * port) And 1) <> 0 Then
                        AutoclassDone(regs, port)
                    End If
                Next
            ElseIf IsPse(chip) AndAlso reg >= &H45 AndAlso reg <= &H54 AndAlso (reg - &H45) Mod 5 = 0 AndAlso (value And 4) <> 0 Then
                ' hpfeatN acs_req_l: the port's autoclass measurement reads as done.
                AutoclassDone(regs, (reg - &H45) \ 5)
            ElseIf IsSuperPd(chip) AndAlso reg = &H26 Then
                ' Super PD setcontrols: setpden (bit 7) sets pden, bit 0 of pdcontrol (0x20), and
                ' bits 0-5 set the same bits of overen (0x23).
                If (value And &H80) <> 0 Then regs(&H20) = CByte(regs(&H20) Or 1)
                regs(&H23) = CByte(regs(&H23) Or (value And &H3F))
            End If
            regs(reg) = value
        End Sub

    End Class

End Namespace
