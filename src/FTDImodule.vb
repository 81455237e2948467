''' <summary>
''' Drives one FTDI D2xx device, opened by index 0, for text exchanges with a USB board. Strings are
''' written out, and replies arrive as two ASCII hex characters per byte, which are turned into
''' bytes or integers. FTDIopen must run before any send or read, because they all use the shared
''' device object. A Boolean flag, polled with DoEvents, keeps callers from overlapping. Apart from
''' FTDIopen returning False, failures show a message box and then End the program, so no routine
''' returns an error to its caller.
''' </summary>
Module FTDImodule

    'This program assumes a FTDI D2xx USB driver subsystem has been installed and provides
    ' low level services for the comm process to and from the I2C USB controller, version 3. 

    Dim myFtdiDevice As FTD2XX_NET.FTDI
    Dim lngHandle As Integer
    Dim strWriteBuffer As String
    Dim lngBytesWritten As UInt32
    Dim strReadBuffer As String
    Dim lngBytesRead As Integer
    Dim lngEventStatus As Integer
    ''' <summary>
    ''' Count filled by every read routine and checked against the number of characters each one
    ''' requested.
    ''' </summary>
    Dim lngTotalBytesRead As UInt32
    Dim ftdCode As Integer
    Dim WriteStr As String

    ''' <summary>
    ''' Set only by FTDIopen after a successful open, and cleared only by FTDIclose.
    ''' </summary>
    Public ftdIsOpen As Boolean = False
    ''' <summary>
    ''' True while a caller holds the device through FTDIwaitSemaphore; cleared by
    ''' FTDIfreeSemaphore.
    ''' </summary>
    Private FTDSemaphore As Boolean = False

    'Low Level commands for comm with USB Board
    Public Function FTDIopen() As Boolean
        myFtdiDevice = New FTD2XX_NET.FTDI
        ' A status of 0 means success; on failure ftdIsOpen keeps its old value and the new device
        ' object stays unopened.
        If myFtdiDevice.OpenByIndex(0) <> 0 Then
            FTDIopen = False
            Exit Function
        End If
        ftdIsOpen = True
        ' Both timeouts are 5000 ms, so a silent board makes a read come back short, which the
        ' read routines treat as fatal.
        myFtdiDevice.SetTimeouts(5000, 5000)
        FTDIopen = True
        Exit Function
    End Function

    Public Sub FTDIclose()
        If myFtdiDevice.Close() <> 0 Then
            MsgBox("DC590B USB Board Not Located" + vbNewLine + vbNewLine + "  Is the DC590B USB Cable plugged into a powered USB port?", 0, "Fatal Communication Error")
            End
        End If
        ftdIsOpen = False
    End Sub

    Public Function FTDItestSemaphore() As Boolean
        Return FTDSemaphore
    End Function


    Public Sub FTDIwaitSemaphore()
        ' This is a plain flag, not a thread lock: the test and the set are separate steps, and
        ' DoEvents lets other UI handlers run and release it meanwhile.
        While FTDSemaphore
            Application.DoEvents()
        End While
        FTDSemaphore = True

    End Sub

    Public Sub FTDIfreeSemaphore()
        ' Releasing a flag that nobody holds is treated as fatal.
        If Not FTDSemaphore Then
            MsgBox("USB Error 1")
            End
        End If
        FTDSemaphore = False
    End Sub

    Public Sub FTDIsend(ByRef strWriteBuffer As String)
        lngBytesWritten = 0
        ' Only the status is checked here, not the number of bytes written.
        If myFtdiDevice.Write(strWriteBuffer, Len(strWriteBuffer), lngBytesWritten) <> 0 Then

            MsgBox("USB Error 2")
            End
        End If
    End Sub

    'This sub takes a big string, breaks it into blocks <= 3k, then sends each block
    Public Sub FTDIsendArray(ByRef strWriteBuffer As String, Optional ByRef aBar As System.Windows.Forms.ProgressBar = Nothing)
        Dim currentBuff As String, chunkSize%, totalLengthAllChunks%, totalBytesWritten%, totalChunks%
        Const maxChunkSize% = 3 * 1024

        totalLengthAllChunks = Len(strWriteBuffer)
        ' Rounds the chunk count up; for 7000 characters, Int(6999/3072)+1 = 3 chunks of 3072,
        ' 3072 and 856. An empty string gives Int(-1/3072)+1 = 0, so nothing is sent.
        totalChunks = Int((totalLengthAllChunks - 1) / maxChunkSize) + 1
        For k = 0 To totalChunks - 1
            If k = (totalChunks - 1) Then
                chunkSize = (totalLengthAllChunks Mod maxChunkSize)
                ' An exact multiple, such as 6144, leaves remainder 0, so the last chunk is a full
                ' 3072.
                If chunkSize = 0 Then chunkSize = maxChunkSize
            Else
                chunkSize = maxChunkSize
            End If

            currentBuff = strWriteBuffer.Substring(k * maxChunkSize, chunkSize)
            totalBytesWritten = Len(currentBuff)
            FTDIsendChunk(currentBuff)
            If aBar IsNot Nothing Then
                If totalChunks > 1 Then
                    ' Scaled so that the last chunk fills the bar; with 3 chunks and Maximum 100
                    ' the values are 0, 50 and 100.
                    aBar.Value = (k * aBar.Maximum) / (totalChunks - 1)   'Show progress
                Else
                    aBar.Value = aBar.Maximum
                End If
                Application.DoEvents() 'Process UI events
            End If

        Next k

    End Sub


    Private Sub FTDIsendChunk(ByRef strWriteBuffer As String)

        'NOTE: uses the global variable ftdCode

        lngBytesWritten = 0
        ftdCode = myFtdiDevice.Write(strWriteBuffer, Len(strWriteBuffer), lngBytesWritten)

        ' Unlike FTDIsend, a partial write is also fatal here.
        If ftdCode <> 0 Or Len(strWriteBuffer) <> lngBytesWritten Then

            MsgBox("USB Error 3")
            End
        End If

        'Delay program by awfull small time to feel like we waited---
        Dim t# = Len(strWriteBuffer) / 25
        ' Waits about 1 ms per 25 characters, so a 3072-character chunk sleeps Fix(122.88) = 122
        ' ms.
        System.Threading.Thread.Sleep(CInt(Fix(t)))
    End Sub

    Public Sub FTDIReadArray(ByRef readArray() As Byte, bytesToRead As Integer, Optional arrayBaseIndex As Integer = 0)
        Dim totalNumOfbytesToRead% = bytesToRead
        ' Two hex characters per byte, plus one spare character.
        Dim strReadBuffer As String = Space(2 * totalNumOfbytesToRead + 1)

        ftdCode = myFtdiDevice.Read(strReadBuffer, bytesToRead * 2, lngTotalBytesRead)

        ' Exactly two characters per requested byte must arrive.
        If ftdCode <> 0 Or lngTotalBytesRead <> bytesToRead * 2 Then
            MsgBox("USB Error 4 ")
            End
        End If

        If readArray.Length < bytesToRead Then
            MsgBox("USB Error 5")
            End
        End If

        For q = 0 To (bytesToRead - 1)
            ' The pair at offset 2q lands at arrayBaseIndex+q; "1AFF" fills two elements from "1A"
            ' and then "FF".
            readArray(arrayBaseIndex + q) = hexStringToByte(strReadBuffer.Substring(q * 2, 2))
        Next q

    End Sub

    Public Sub FTDIrec()
        'NOTE: uses the global variable ftdCode
        strReadBuffer = Space(3)

        ' The two characters are discarded; only the status and the count are checked.
        ftdCode = myFtdiDevice.Read(strReadBuffer, 2, lngTotalBytesRead)

        If ftdCode <> 0 Or lngTotalBytesRead <> 2 Then

            MsgBox("USB Error 6")
            End
        End If
    End Sub

    Public Function FTDIpop() As String
        'NOTE: uses the global variable ftdCode

        strReadBuffer = Space(3)

        ftdCode = myFtdiDevice.Read(strReadBuffer, 2, lngTotalBytesRead)

        If ftdCode <> 0 Or lngTotalBytesRead <> 2 Then

            MsgBox("IO Error")
            End
        End If
        FTDIpop = cleanHex(strReadBuffer)
    End Function

    Public Function FTDIBytePop() As Byte
        'NOTE: uses the global variable ftdCode

        strReadBuffer = Space(3)

        ftdCode = myFtdiDevice.Read(strReadBuffer, 2, lngTotalBytesRead)

        If ftdCode <> 0 Or lngTotalBytesRead <> 2 Then

            MsgBox("USB Error 7")
            End
        End If
        ' The "&H" prefix makes Val parse hex, so "3F" becomes 63.
        FTDIBytePop = CByte(Val("&H" & cleanHex(strReadBuffer)))
    End Function

    Public Function FTDIBytePopNackHardened() As Byte
        'NOTE: uses the global variable ftdCode

        strReadBuffer = Space(3)
        ftdCode = myFtdiDevice.Read(strReadBuffer, 2, lngTotalBytesRead)

        If ftdCode <> 0 Or lngTotalBytesRead <> 2 Then

            MsgBox("USB Error 8")
            End
        End If

        ' On an "NN" reply the device is closed and reopened, the result of FTDIopen is ignored,
        ' and 255 is returned in place of data.
        If strReadBuffer = "NN" Then
            FTDIclose() 'Close and reopen the FTDI port
            FTDIopen()
            strReadBuffer = "FF"  'Set expected return value to weird number FF 
        End If

        FTDIBytePopNackHardened = CByte(Val("&H" & cleanHex(strReadBuffer)))
    End Function

    Public Function FTDIIntPop(Optional littleEndian As Boolean = False) As Integer
        Dim tmpRe%

        strReadBuffer = Space(5)

        ftdCode = myFtdiDevice.Read(strReadBuffer, 4, lngTotalBytesRead)

        If ftdCode <> 0 Or lngTotalBytesRead <> 4 Then

            MsgBox("USB Error 9")
            End
        End If

        ' With True the first pair is the high byte: "12AB" gives 18*256+171 = 4779, while False
        ' gives 18+171*256 = 43794.
        If littleEndian Then
            tmpRe = 256 * Val("&H" & cleanHex(strReadBuffer.Substring(0, 2)))
            tmpRe = tmpRe + Val("&H" & cleanHex(strReadBuffer.Substring(2, 2)))
        Else
            tmpRe = Val("&H" & cleanHex(strReadBuffer.Substring(0, 2)))
            tmpRe = tmpRe + 256 * Val("&H" & cleanHex(strReadBuffer.Substring(2, 2)))
        End If

        FTDIIntPop = tmpRe
    End Function

End Module
