''' <summary>
''' Builds I2C register transactions as text commands and sends them through FTDI helper routines to
''' a USB interface board, alongside scale constants for converting raw readings. Chip addresses are
''' 7-bit: each register command doubles the address for the write form and adds one for the read
''' form. The send routines take the FTDI semaphore, send, optionally pop the reply, and free the
''' semaphore. The i2cGroup class instead joins many transactions into one string, sends them under
''' a single semaphore hold and collects the read bytes in order.
''' </summary>
Module m_address
    Public chipBaseAddress As Byte
    Public chipQuadAddress As Byte


    Public Const chipAraAddress As Byte = &H19
    Public Const chipBcastAddress As Byte = &H30

    Public Const chipSuperPDBase As Byte = &H40
    Public Const chipSuperPDPairBase As Byte = &H50
    Public Const chipSuperPDBcast As Byte = &H3F

    ''' <summary>
    ''' These are scale factors from raw register counts to units, applied by multiplying the raw
    ''' value. For example, a DAC code of 1000 at 0.038148 mA per LSB is 38.148 mA.
    ''' </summary>
    Public Const superPdDacmAPerLSB As Double = 0.038148 ' mA 
    Public Const superPdAdcmAPerLSB As Double = 0.1526 ' mA 
    Public Const superPdAdcmVPerLSB As Double = 4.087 ' mV
    Public Const gcTempLSBPerK As Double = 1.394 'LSB/K
    Public Const gcTempRoffset As Double = 23.0
    Public Const gcVoltsPerLSB As Double = 0.0100525 'volt
    Public Const gcMilliAmpsPerLSB As Double = 0.41 'mA per LSB
    Public Const gcWattsPerLSB As Double = 0.0337635328


    Public FTDIaccessCount As Integer = 0

    Private firstOpen As Boolean
    '----------------------------------------------------
    Public Function openPort() As Boolean
        Dim serialNum As String

        serialNum = "MI"
        ' Any open handle is closed first, so each call starts from a freshly opened port.
        If (ftdIsOpen) Then
            FTDIclose()
        End If
        If Not FTDIopen() Then
            MsgBox("DC590B USB Board Not Located" & vbCrLf & vbCrLf _
                   & "  Is the DC590B USB Cable plugged into a powered USB port?")
            Return False
        End If

        ' The "MI" string goes out under the semaphore like every other send. A False return means
        ' only that the open failed, after the user has been shown a message.
        FTDIwaitSemaphore()
        FTDIsend(serialNum)
        FTDIfreeSemaphore()
        Return True
    End Function
    '------------------------------------------

    Public Function registerAra() As Byte
        Dim cmdString As String
        Dim temp As Byte
        ' Unlike the other register routines, this one puts chipAraAddress into the command as it
        ' stands, without doubling it. It pops a single reply byte and sends no register number.
        cmdString = "sS" + twoNibbleHex(chipAraAddress) + "Rp"
        FTDIwaitSemaphore()
        FTDIsend(cmdString)
        temp = FTDIBytePop()
        FTDIfreeSemaphore()
        Return temp
    End Function

    '------------------------------------------
    Public Function addRegisterWriteString(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef registerData As Byte) As String

        Dim cmdString As String
        Dim aString As String
        Dim bString As String
        Dim cString As String
        Dim tempByte As Byte

        ' The 7-bit chip address is shifted left one place to form the write address, so &H19 (25)
        ' gives &H32 (50). Addresses above 127 make CByte throw OverflowException. The returned
        ' string is the same one registerWrite sends, so i2cGroup can join it without sending.
        tempByte = CByte(chipAddress * 2)

        aString = twoNibbleHex(tempByte)
        bString = twoNibbleHex(registerAddress)
        cString = twoNibbleHex(registerData)

        cmdString = "sS" + aString + "S" + bString + "S" + cString + "p"

        Return cmdString

    End Function

    '------------------------------------------

    Public Sub registerWrite(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef registerData As Byte)
        Dim cmdString As String
        Dim aString As String
        Dim bString As String
        Dim cString As String
        Dim tempByte As Byte

        tempByte = CByte(chipAddress * 2)

        aString = twoNibbleHex(tempByte)
        bString = twoNibbleHex(registerAddress)
        cString = twoNibbleHex(registerData)

        ' The write transaction carries three bytes in order: the write-form address, the register
        ' number, then the data. The semaphore is held only around the send, and no reply is read.
        cmdString = "sS" + aString + "S" + bString + "S" + cString + "p"
        FTDIwaitSemaphore()
        FTDIsend(cmdString)
        FTDIfreeSemaphore()
    End Sub

    ''' <summary>
    ''' Read-modify-write ORs the mask into the current value, so current &amp;H05 with mask
    ''' &amp;H02 gives &amp;H07. The read and the write each take the semaphore separately, so
    ''' another caller can reach the chip between them.
    ''' </summary>
    Public Sub registerSetBit(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef registerBitMask As Byte)
        Dim tempByte As Byte
        tempByte = registerRead(chipAddress, registerAddress)
        tempByte = CByte(tempByte Or registerBitMask)
        registerWrite(chipAddress, registerAddress, tempByte)
    End Sub

    Public Sub registerClearBit(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef registerBitMask As Byte)
        Dim tempByte As Byte
        tempByte = registerRead(chipAddress, registerAddress)
        ' Not on a Byte flips all eight bits, so &H07 And Not &H02 leaves &H05. Bits outside the
        ' mask keep the value that was read.
        tempByte = CByte(tempByte And (Not registerBitMask))
        registerWrite(chipAddress, registerAddress, tempByte)
    End Sub

    '------------------------------------------

    Public Function addRegisterReadString(ByRef chipAddress As Byte, ByRef registerAddress As Byte) As String

        Dim cmdString As String
        Dim aString As String
        Dim bString As String
        Dim cString As String
        Dim tempByte As Byte

        ' A read needs two addresses. The write form (address*2) selects the register, and the
        ' read form (address*2+1) follows the repeated "sS" to fetch the byte. For &H19 these are
        ' &H32 and &H33.
        tempByte = CByte(chipAddress * 2)
        aString = twoNibbleHex(tempByte)
        cString = twoNibbleHex(registerAddress)
        tempByte = CByte(chipAddress * 2 + 1)
        bString = twoNibbleHex(tempByte)

        cmdString = "sS" + aString + "S" + cString + "sS" + bString + "Rp"

        Return cmdString
    End Function

    '------------------------------------------

    Public Function registerRead(ByRef chipAddress As Byte, ByRef registerAddress As Byte) As Byte

        Dim cmdString As String
        Dim aString As String
        Dim bString As String
        Dim cString As String
        Dim tempByte As Byte
        Dim temp As Byte

        tempByte = CByte(chipAddress * 2)
        bString = twoNibbleHex(tempByte)
        cString = twoNibbleHex(registerAddress)
        tempByte = CByte(chipAddress * 2 + 1)
        aString = twoNibbleHex(tempByte)

        cmdString = "sS" + bString + "S" + cString + "sS" + aString + "Rp"

        FTDIwaitSemaphore()
        FTDIsend(cmdString)
        ' The reply byte is popped while the semaphore is still held, so no other send's traffic
        ' comes between the command and its reply.
        temp = FTDIBytePopNackHardened()
        FTDIfreeSemaphore()

        Return temp
    End Function
    '------------------------------------------
    Public Function registerReadVerify(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef expectedData As Byte) As Boolean
        Dim cmdString As String
        Dim aString As String
        Dim bString As String
        Dim cString As String
        Dim tempByte As Byte
        Dim temp As String

        tempByte = CByte(chipAddress * 2)
        bString = twoNibbleHex(tempByte)
        cString = twoNibbleHex(registerAddress)
        tempByte = CByte(chipAddress * 2 + 1)
        aString = twoNibbleHex(tempByte)

        cmdString = "sS" + bString + "S" + cString + "sS" + aString + "Rp"

        FTDIwaitSemaphore()
        FTDIsend(cmdString)
        ' The byte is compared through its string form, which VB converts back to a number for the
        ' test. On both paths expectedData is overwritten with the value actually read, so the
        ' caller sees it even when False is returned.
        temp = CStr(FTDIBytePop())
        FTDIfreeSemaphore()

        If (temp <> expectedData) Then
            expectedData = CByte(temp)
            Return False
        Else
            expectedData = CByte(temp)
            Return True
        End If

    End Function
    '------------------------------------------

    Public Sub registerReadArray(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef returnData() As Byte, ByRef numberOfBytes As Integer)
        '     Equivalent to the multibyte i2c datareads but the group is interpreted as asequantial locations starting from
        '     ending at NumberOfBytes-1. NumberOfBytes may be >255
        Dim cmdString As String
        Dim nLoops As Integer
        Dim bString As String
        Dim cString As String
        Dim dString As String
        Dim tempByte As Byte
        Dim count As Integer

        tempByte = CByte(chipAddress * 2)
        bString = twoNibbleHex(tempByte)
        cString = twoNibbleHex(registerAddress)

        FTDIwaitSemaphore()
        ' Data is fetched in passes of at most 256 bytes. For numberOfBytes = 600, Int(599/256) =
        ' 2 gives passes 0, 1 and 2 with counts 256, 256 and 600 Mod 256 = 88. When numberOfBytes
        ' is 0 the bound is -1 and no pass runs, though the semaphore is still taken and freed.
        For nLoops = 0 To CInt(Int((numberOfBytes - 1) / 256))
            If (nLoops = CInt(Int((numberOfBytes - 1) / 256))) Then
                count = numberOfBytes Mod &H100
                ' An exact multiple of 256 leaves remainder 0 on the last pass, so that pass is
                ' given a full 256. For 512 the passes are 256 and 256.
                If (count = 0) Then
                    count = &H100
                End If
            Else
                count = 256
            End If
            dString = fourNibbleHex(count)
            ' Each pass sends the same chip, register and "0000" field, and only the count
            ' changes. Placement in returnData comes from the offset 256*nLoops passed to
            ' FTDIReadArray.
            cmdString = "b" + bString + cString + "0000" + dString
            FTDIsend(cmdString)
            FTDIReadArray(returnData, count, &H100 * nLoops)
        Next nLoops
        FTDIfreeSemaphore()
    End Sub
    ' ---------------------------------------------
    Public Class i2cGroup
        Implements ICloneable
        '        This class queues up a set of register reads and writes and executes them
        '        all with one low level FTDI access, through an interface similar to the single register commands.
        '       A calling program calls addRegisterRead for each desired register and keeps the returned index
        '        of that register within the group.
        '       When all writes and reads are queued up the caller does one Execute, which sends to the FTDI and reads into readVals().
        '       The read values are then taken with lookupRead(index) or, in order, with the Pop methods.
        '       Execute may be passed a progress bar which it advances while sending.
        '        The calling program must handle cleanup if it is used.

        Private cmdString As String
        ''' <summary>
        ''' readVals holds reply bytes in the order reads were queued. readIndex is the cursor
        ''' shared by all the Pop methods, and numReadBytes counts the queued reads.
        ''' </summary>
        Private readVals() As Byte
        Private readIndex As Integer
        Private numReadBytes As Integer

        Public Sub New()
            Me.cmdString = ""
            Me.readIndex = 0
            Me.numReadBytes = 0
        End Sub

        Public Sub Execute(Optional ByRef aBar As ProgressBar = Nothing)
            ' An empty group does nothing, not even reset the cursor. cmdString is not cleared
            ' afterwards, so calling Execute again repeats the same transactions and refreshes
            ' readVals.
            If (Me.cmdString <> "") Then
                FTDIwaitSemaphore()
                FTDIsendArray(Me.cmdString, aBar)
                If (Me.numReadBytes <> 0) Then
                    FTDIReadArray(Me.readVals, Me.numReadBytes, 0)
                End If
                FTDIfreeSemaphore()
                Me.readIndex = 0
            End If
        End Sub

        ''' <summary>
        ''' index is the value returned by addRegisterRead. Indexes at or past the number of queued
        ''' reads return 0.
        ''' </summary>
        Public Function lookupRead(index As Integer) As Byte
            If (index < Me.numReadBytes) Then
                Return Me.readVals(index)
            Else
                Return 0
            End If
        End Function

        Public Function PopByte() As Byte
            Dim temp As Integer
            temp = Me.readIndex
            ' The cursor stops at the last byte, so with three reads, successive pops return bytes
            ' 0, 1, 2, 2, 2.
            If (Me.readIndex < Me.numReadBytes - 1) Then
                Me.readIndex += 1
            End If
            Return Me.readVals(temp)
        End Function
        Public Function PopByteHexString() As String
            Return twoNibbleHex(Me.PopByte)
        End Function

        Public Function PopWord(Optional littleEndian As Boolean = True) As UInt16
            Dim value As Integer
            ' If fewer than two bytes remain, the cursor is parked on the last byte and 0 is
            ' returned. Otherwise little-endian takes the low byte first, so bytes &H34, &H12 give
            ' &H1234, while big-endian gives &H3412.
            If (Me.readIndex > Me.numReadBytes - 2) Then
                Me.readIndex = Me.numReadBytes - 1
                Return 0
            Else
                If (littleEndian) Then
                    value = Me.readVals(Me.readIndex)
                    value = value + (&H100 * Me.readVals(Me.readIndex + 1))
                Else
                    value = &H100 * Me.readVals(Me.readIndex)
                    value = value + Me.readVals(Me.readIndex + 1)
                End If
            End If
            Me.readIndex += 2
            Return CType(value, UInt16)
        End Function
        Public Function PopWordHexString() As String
            Return fourNibbleHex(Me.PopWord())
        End Function


        Public Sub addRegisterWrite(ByRef chipAddress As Byte, ByRef registerAddress As Byte, ByRef registerData As Byte)
            Me.cmdString += addRegisterWriteString(chipAddress, registerAddress, registerData)
        End Sub

        ''' <summary>
        ''' The low byte is queued before the high byte. For example, &amp;H1234 writes &amp;H34 to
        ''' registerAddressLsb, then &amp;H12 to registerAddressMsb.
        ''' </summary>
        Public Sub addRegisterWriteWord(ByRef chipAddress As Byte, ByRef registerAddressMsb As Byte, ByRef registerAddressLsb As Byte, ByRef registerData As UInt16)
            Dim temp As Integer
            temp = registerData Mod &H100
            Me.addRegisterWrite(chipAddress, registerAddressLsb, temp)
            temp = registerData \ 256
            Me.addRegisterWrite(chipAddress, registerAddressMsb, temp)
        End Sub

        Public Function addRegisterRead(ByRef chipAddress As Byte, ByRef registerAddress As Byte) As Integer
            Me.cmdString += addRegisterReadString(chipAddress, registerAddress)
            Me.numReadBytes += 1
            ' ReDim with the new count as the upper bound leaves one spare slot beyond the last
            ' read. Writes queued in between take no index, so indexes follow the order of reads
            ' only.
            ReDim Preserve Me.readVals(Me.numReadBytes)
            Return Me.numReadBytes - 1
        End Function

        ''' <summary>
        ''' The copy gets its own command string, its own copy of the byte array and a cursor at 0,
        ''' so popping from it leaves the original's cursor untouched.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim newGroup As New i2cGroup
            newGroup.cmdString = Me.cmdString
            newGroup.readVals = CType(Me.readVals.Clone, Byte())
            newGroup.readIndex = 0
            newGroup.numReadBytes = Me.numReadBytes
            Return newGroup
        End Function
    End Class

End Module
