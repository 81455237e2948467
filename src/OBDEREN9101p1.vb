' Runs a Windows Forms panel for a four-port PSE chip on an I2C bus, reached through m_address and
' FTDImodule. On load it builds a regMap of register controls. It attaches hooks that turn raw
' fields into labelled choices and that enable or disable dependent registers, then scans
' addresses 20h-2Fh and connects to the first chip that responds. Selecting an address sets the
' generation flags that decide which registers and readings are live. While connected, PollTimer
' re-checks the chip, polls the map, and reads port, temperature and supply values under the FTDI
' semaphore before flushing queued writes. Label tags pick whether each reading shows scaled or
' raw.
Imports Microsoft.Win32

Public Class OBDEREN9101p1

  ''' <summary>
  ''' These are the design-time form size. Load divides the actual size by them to get the regMap
  ''' scale factors, so a 1026x737 form gives 1.0 on both axes.
  ''' </summary>
  Private gcFormWidth As Integer = 1026
  Private gcFormHeight As Integer = 737
  Private gButtonOffset As Integer = 69
  Private gButtonWidth As Integer = 53
  Private gButtonHeight As Integer = 17
  Private gComboHeight As Integer = 19

  ''' <summary>
  ''' Item order matches the 2-bit field value, so combo index 0 to 3 is the value for OPMD1.
  ''' opmdList2 to opmdList4 follow the same layout for the other three fields.
  ''' </summary>
  Private opmdList1() As String =
    { _
    "00 opmd1=Shutdwn", _
    "01 opmd1=Manual", _
    "10 opmd1=Semiaut", _
    "11 opmd1=Auto" _
    }
  Private opmdList2() As String =
    { _
    "00 opmd2=Shutdwn", _
    "01 opmd2=Manual", _
    "10 opmd2=Semiaut", _
    "11 opmd2=Auto" _
    }
  Private opmdList3() As String =
    { _
    "00 opmd3=Shutdwn", _
    "01 opmd3=Manual", _
    "10 opmd3=Semiaut", _
    "11 opmd3=Auto" _
    }
  Private opmdList4() As String =
    { _
    "00 opmd4=Shutdwn", _
    "01 opmd4=Manual", _
    "10 opmd4=Semiaut", _
    "11 opmd4=Auto" _
    }

  ''' <summary>
  ''' As with the opmd lists, each entry's position equals the two-bit code in its prefix, so index
  ''' 2 is code 10.
  ''' </summary>
  Private tSTARTList() As String =
    { _
    "00  tSTART=60ms", _
    "01  tSTART=30ms", _
    "10  tSTART=120ms", _
    "11  tSTART=240ms" _
    }
  Private tCUTList() As String =
    { _
    "00  tCUT=60ms", _
    "01  tCUT=30ms", _
    "10  tCUT=120ms", _
    "11  tCUT=240ms" _
    }
  Private tDISList() As String =
    { _
    "00  tDIS=360ms", _
    "01  tDIS=90ms", _
    "10  tDIS=180ms", _
    "11  tDIS=720ms" _
    }

  ''' <summary>
  ''' Both lists are filled once by makeLimList. Each entry starts with a two-digit hex register
  ''' code that limSetIndex parses. The 0p25 list is used when the port's rdis field (bit 7 of the
  ''' register just below the lim register) reads 1.
  ''' </summary>
  Private limSense0p5List As New List(Of String)
  Private limSense0p25List As New List(Of String)
  '
  ' Only read this string when shared semaphore is explicitly owned by you
  '
  Private portVoltageCurrentString As String

  '
  ' The register map may only be constructed within the OBDEREN427n form code
  '
  Private aRegMap As regMap
  ''' <summary>
  ''' Stays False until Load has built the register map. Until then SelectedIndexChanged and
  ''' PollTimer_Tick touch no registers, so the index change made early in Load is ignored.
  ''' </summary>
  Public isStarted As Boolean = False

  'declaration
  Public gPoeGeneration As Integer = 1  'Default Gen 1
  ''' <summary>
  ''' gPoeGeneration and these flags are recomputed each time an address is selected. Generation
  ''' comes from the model number in the row text, and the AT flag is set from generation 2 up. The
  ''' Type 1 and register 68 upper-bit flags come from substrings of the row.
  ''' </summary>
  Private gEnableAtRegisters As Boolean = False
  Private gEnableLTPoEppRegisters As Boolean = False
  Private gEnableType1Behavior As Boolean = False

  '---------------------------------------------------------------------------
  Private Sub OBDEREN427n_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    ' This runs while isStarted is still False, so SelectedIndexChanged skips its register-enable
    ' logic. That logic first runs when the scan below picks a device.
    cbI2CAddress.SelectedIndex = 0  'sets the default address
    gbRegMap.Visible = False
    gbPortVoltage.Visible = False
    ' The scale is actual size over design size; for example, a form 1539 pixels wide gives 1539 /
    ' 1026 = 1.5 horizontally.
    createRegMap(Me.Size.Width / gcFormWidth, Me.Size.Height / gcFormHeight)
    ' Lets the form rescan on resume and drop to the disconnected state before the machine sleeps.
    AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf PowerModeChanged
    isStarted = True
    ' The scan may auto-connect through bScanControl.PerformClick, which is why the connection
    ' state is tested right after it.
    bScanDevices_Click(bScanDevices, e)
    ' Only a connected form forces the register map and port readings visible; otherwise they stay
    ' as the scan left them.
    If (bScanControl.Text = "Connect") Then
    Else
      gbRegMap.Visible = True
      gbPortVoltage.Visible = True
    End If

  End Sub
  '---------------------------------------------------------------------------

  Private Sub PowerModeChanged(sender As Object, e As PowerModeChangedEventArgs)
    ' Resume reruns the scan, which reconnects if a device answers. Suspend goes through
    ' bScanControl_Click to the disconnected state, but only when currently connected.
    Select Case e.Mode
      Case Microsoft.Win32.PowerModes.Resume
        bScanDevices_Click(bScanDevices, e)
      Case Microsoft.Win32.PowerModes.Suspend
        If (bScanControl.Text = "Connect") Then
        Else
          '
          ' Here on Laptop sleep
          '
          Call bScanControl_Click(bScanControl, e)
        End If
    End Select
  End Sub
  '---------------------------------------------------------------------------

  Private Sub PollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PollTimer.Tick

    ' The timer stops itself while working so slow I2C traffic cannot overlap the next tick. When
    ' FTDItestSemaphore reports True, the tick does nothing and the timer keeps running.
    If ((isStarted) And (Not FTDImodule.FTDItestSemaphore())) Then
      PollTimer.Stop()
      If (bScanControl.Text = "Disconnect") Then
        '
        ' Can't use aRegMap here, since it only applies to one chip
        '
        Const cRegisterOffset As Byte = 27
        ' Val reads the leading hex digits of the row text and stops at the "h", so "2Ch - ..."
        ' gives &H2C = 44.
        Dim addr As Byte = CType(Val("&H" + cbI2CAddress.Text), Byte)
        Dim lvarRead As Byte = m_address.registerRead(addr, cRegisterOffset)
        ' This is the same presence test the scan uses: register 27 must read 100. Otherwise the
        ' form flips to Connect, tells the user to rescan, and keeps ticking idle.
        If (lvarRead <> 100) Then
          '
          ' Connection lost
          '
          bScanControl.Text = "Connect"
          MsgBox("Click [Scan PSEs] to attempt reconnection", MsgBoxStyle.OkOnly, "I2C Error")
          PollTimer.Start()
          Exit Sub
        End If
        '
        ' Read registers and update GUI
        '
        aRegMap.pollRegMap()
        updatePortVoltageCurrents()
        updateMeasurements()
        '
        ' Write registers bits as necessary
        '
        aRegMap.performQueuedWrites()
        ' Flipping visibility on each successful tick makes the LED blink as a heartbeat; while
        ' disconnected it is held off.
        pbLedOn.Visible = Not (pbLedOn.Visible)
      Else
        pbLedOn.Visible = False
      End If
      PollTimer.Start()
    End If

  End Sub
  '---------------------------------------------------------------------------

  Private Sub bMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMacro.Click

    If (bScanControl.Text = "Connect") Then
      MsgBox("A device must be connected")
    Else
      ' The Tag holds the numeric address stored by cbI2CAddress_SelectedIndexChanged.
      i2cMacro.tbI2CChip.Text = twoNibbleHex(cbI2CAddress.Tag)
      i2cMacro.Show()
    End If

  End Sub
  '---------------------------------------------------------------------------

  Private Sub createRegMap(ByVal scaleX As Double, ByVal scaleY As Double)

    '
    ' Get rid of flickering during re-draw
    '
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
    Me.UpdateStyles()
    ' Layout stays suspended while the regMap adds its controls and the builders below rewrite
    ' combo items; it is resumed once at the end.
    gbRegMap.SuspendLayout()
    aRegMap = New regMap(gbRegMap, scaleX, scaleY, ToolTip1, False)
    buildStatusRegisters() 'it comes after making registers and fields
    ' Every builder looks fields up in aRegMap, so all must run after the constructor. makeLimList
    ' must come before the lim pairs because refreshLimList reads its lists.
    buildOpmdRegisters()
    buildWdisList(66, 1)
    ' Bits 0-3 of register 68 each get an hpen hook, one per port; each hook runs once as it is
    ' installed.
    configureHpenButton(68, 0)
    configureHpenButton(68, 1)
    configureHpenButton(68, 2)
    configureHpenButton(68, 3)
    makeLimList()
    ' The lim fields at 72, 77, 82 and 87 are five registers apart, one per port. Each is paired
    ' with bit 7 of the register before it.
    configureLimComboButtonPair(72, 0)
    configureLimComboButtonPair(77, 0)
    configureLimComboButtonPair(82, 0)
    configureLimComboButtonPair(87, 0)
    ' This string is built once, using the address selected at this point;
    ' updatePortVoltageCurrents builds its own copy on every poll.
    portVoltageCurrentString = formPortVoltageString()
    gbRegMap.ResumeLayout()
  End Sub

  ''' <summary>
  ''' Register 18 holds four 2-bit opmd fields at bits 0, 2, 4 and 6. Each field gets a mapper for
  ''' its displayed text and a combo list whose index equals the field value.
  ''' </summary>
  Public Sub buildOpmdRegisters()
    Dim aRegField As regField
    Dim cbox As regFieldComboBox

    '
    ' OPMD1 is in bits 0-1 of reg 18
    '
    aRegField = aRegMap.lookupRegField(18, 0)
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf opmdTextMapper)
    cbox = CType(aRegField.f_Control, regFieldComboBox)
    cbox.Items.Clear()
    cbox.Items.AddRange(opmdList1)
    cbox = Nothing
    '
    ' OPMD2 is in bits 2-3 of reg 18
    '
    aRegField = aRegMap.lookupRegField(18, 2)
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf opmdTextMapper)
    cbox = CType(aRegField.f_Control, regFieldComboBox)
    cbox.Items.Clear()
    cbox.Items.AddRange(opmdList2)
    cbox = Nothing
    '
    ' OPMD3 is in bits 4-5 of reg 18
    '
    aRegField = aRegMap.lookupRegField(18, 4)
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf opmdTextMapper)
    cbox = CType(aRegField.f_Control, regFieldComboBox)
    cbox.Items.Clear()
    cbox.Items.AddRange(opmdList3)
    cbox = Nothing
    '
    ' OPMD4 is in bits 6-7 of reg 18
    '
    aRegField = aRegMap.lookupRegField(18, 6)
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf opmdTextMapper)
    cbox = CType(aRegField.f_Control, regFieldComboBox)
    cbox.Items.Clear()
    cbox.Items.AddRange(opmdList4)
    cbox = Nothing
  End Sub

  ''' <summary>
  ''' Maps a 2-bit value to a label prefixed by its binary code. Any value above 3 falls to the XX
  ''' text.
  ''' </summary>
  Public Function opmdTextMapper(ByVal name As String, ByVal value As Byte) As String
    Select Case value
      Case 0
        Return "00 " + name + "=Shutdwn"
      Case 1
        Return "01 " + name + "=Manual"
      Case 2
        Return "10 " + name + "=Semi"
      Case 3
        Return "11 " + name + "=Auto"
      Case Else
        Return "XX " + name + "=Unknown"
    End Select
  End Function
  '---------------------------------------------------------------------------

  Public Sub buildStatusRegisters()

    Dim aRegField As regField


    ' Registers 12-15 are the status registers for ports 1-4. From bit 0 sits a detect field
    ' decoded as 3 bits, and from bit 4 a class field decoded as 4 bits; each gets its own mapper.
    aRegField = aRegMap.lookupRegField(12, 0) 'statp1
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpDetTextMapper)
    aRegField = aRegMap.lookupRegField(12, 4) 'statp1
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpClsTextMapper)

    aRegField = aRegMap.lookupRegField(13, 0) 'statp2
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpDetTextMapper)
    aRegField = aRegMap.lookupRegField(13, 4) 'statp2
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpClsTextMapper)


    aRegField = aRegMap.lookupRegField(14, 0) 'statp3
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpDetTextMapper)
    aRegField = aRegMap.lookupRegField(14, 4) 'statp3
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpClsTextMapper)

    aRegField = aRegMap.lookupRegField(15, 0) 'statp4
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpDetTextMapper)
    aRegField = aRegMap.lookupRegField(15, 4) 'statp4
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf statpClsTextMapper)

  End Sub

  'Detect status register text mapper
  Public Function statpDetTextMapper(ByVal name As String, ByVal value As Byte) As String
    ' The port digit comes from character index 6 of the field name and is echoed in the text. The
    ' value is the 3-bit detect code; for example, 4 gives "100  Port n Detect Good".
    Dim regindx As Char
    Dim portIndex As Byte
    Dim lvarRF As regField

    regindx = name(6)
    portIndex = CByte(Val(regindx) - 1)
    lvarRF = aRegMap.lookupRegField(CByte(12 + portIndex), 0)

    Select Case value
      Case &B000
        Return "000  Port " + regindx + " Detect Unknown"
      Case &B001
        Return "001  Port " + regindx + " Detect Short"
      Case &B010
        Return "010  Port " + regindx + " Detect Cpd Hi"
      Case &B011
        Return "011  Port " + regindx + " Detect Rsig Low"
      Case &B100
        Return "100  Port " + regindx + " Detect Good"
      Case &B101
        Return "101  Port " + regindx + " Detect Rsig Hi"
      Case &B110
        Return "110  Port " + regindx + " Detect Open"
      Case &B111
        Return "111  Port " + regindx + " Detect Reserved"
      Case Else
        Return "XXX  Port " + regindx + " Detect N/A"
    End Select

  End Function

  'Class status register text mapper
  Public Function statpClsTextMapper(ByVal name As String, ByVal value As Byte) As String
    ' Here the port digit is character index 5 of the field name. The value is the 4-bit class
    ' code, shown with its binary prefix.
    Dim regindx As Char = name(5)

    Select Case value

      Case &B0
        Return "0000  Port " + regindx + " Class Unknown"
      Case &B1
        Return "0001  Port " + regindx + " Class 1 4W"
      Case &B10
        Return "0010  Port " + regindx + " Class 2 7W"
      Case &B11
        Return "0011  Port " + regindx + " Class 3 13W"
      Case &B100
        ' The Class 4 text depends on gEnableType1Behavior, which is set for 4259 rows and rows
        ' containing "C " when an address is selected.
        If (gEnableType1Behavior) Then
          Return "0100  Port " + regindx + " Class 4 (.af) 13W"
        Else
          Return "0100  Port " + regindx + " Class 4 25.5W"
        End If
      Case &B101
        Return "0101  Port " + regindx + " Class Reserved"
      Case &B110
        Return "0110  Port " + regindx + " Class 0 13W"
      Case &B111
        Return "0111  Port " + regindx + " Class Overcurrent"
      Case &B1000
        Return "1000  Port " + regindx + " Class Reserved"
      Case &B1001
        Return "1001  Port " + regindx + " Class PoE++ 52.7W"
      Case &B1010
        Return "1010  Port " + regindx + " Class PoE++ 70W"
      Case &B1011
        Return "1011  Port " + regindx + " Class PoE++ 90W"
      Case &B1100
        Return "1100  Port " + regindx + " Class Reserved"
      Case &B1101
        Return "1101  Port " + regindx + " Class Reserved"
      Case &B1110
        Return "1110  Port " + regindx + " Class PoE++ 38.7W"
      Case &B1111
        Return "1111  Port " + regindx + " Class Reserved"
      Case Else
        Return "XXXX  Port " + regindx + " Class N/A"
    End Select

  End Function
  '---------------------------------------------------------------------------

  Public Sub buildWdisList(ByVal addr As Byte, ByVal lsb As Byte)
    Dim aRegField As regField
    Dim aRegControl As regFieldComboBox

    aRegField = aRegMap.lookupRegField(addr, lsb)
    aRegField.f_TextMapperHook = New regField.TextMapperDelegate(AddressOf wddisTextMapper)
    aRegControl = CType(aRegField.f_Control, regFieldComboBox)
    aRegControl.MaxDropDownItems = &H10
    aRegControl.Items.Clear()
    For i As Integer = 0 To &HF
      aRegControl.Items.Add(wddisTextMapper(aRegField.f_Name, CType(i, Byte)))
    Next
    aRegControl = Nothing
  End Sub

  Public Function wddisTextMapper(name As String, value As Byte) As String

    ' Only code &HB (binary 1011) is labelled as disabled; the other fifteen values show as
    ' enabled.
    If (value = &HB) Then
      Return nCharBin(value, 4) + "  Watchdog Disabled <---"
    End If
    Return nCharBin(value, 4) + "  Watchdog Enabled"

  End Function
  '---------------------------------------------------------------------------

  Public Sub configureHpenButton(addr As Byte, lsb As Byte)
    Dim aRegField As regField

    ' The hook is invoked once right away so the port's per-port registers match the field's
    ' current value before any user change.
    aRegField = aRegMap.lookupRegField(addr, lsb)
    aRegField.f_setValueHook = New regField.setValueDelegate(AddressOf hpenSetValue)
    aRegField.f_setValueHook.Invoke(aRegField.f_Name, aRegField.f_Value)
  End Sub
  ''' <summary>
  ''' Takes the port digit from character index 4 of the field name. Port n controls registers
  ''' 70+5(n-1) through 73+5(n-1), so port 2 toggles 75-78. It acts only when an address is selected
  ''' and gEnableAtRegisters is set; otherwise enable states are left alone. It returns value
  ''' unchanged in both paths.
  ''' </summary>
  Public Function hpenSetValue(name As String, value As Byte) As Integer

    Dim port As Byte = CType(Val(name(4)), Byte)
    Dim aRegister As regRegister
    Dim shouldEnable As Boolean

    If (cbI2CAddress.SelectedItem <> Nothing AndAlso gEnableAtRegisters) Then
      If (value = 1) Then
        shouldEnable = True
      Else
        shouldEnable = False
      End If
      aRegister = aRegMap.lookupRegister(CByte(70 + (port - 1) * 5))
      aRegister.setEnable(shouldEnable)
      aRegister = aRegMap.lookupRegister(CByte(71 + (port - 1) * 5))
      aRegister.setEnable(shouldEnable)
      aRegister = aRegMap.lookupRegister(CByte(72 + (port - 1) * 5))
      aRegister.setEnable(shouldEnable)
      aRegister = aRegMap.lookupRegister(CByte(73 + (port - 1) * 5))
      aRegister.setEnable(shouldEnable)
    End If
    Return value
  End Function
  '---------------------------------------------------------------------------

  Public Sub makeLimList()
    ' Entries rise in current, and the first two characters are the register code. The same code
    ' can mean different currents in the two lists: 88h is 53mA here and 106mA in the 0.25 list.
    limSense0p5List.Add("88h   iLIM = 53mA")
    limSense0p5List.Add("08h   iLIM = 106mA")
    limSense0p5List.Add("89h   iLIM = 159mA")
    limSense0p5List.Add("80h   iLIM = 213mA")
    limSense0p5List.Add("8Ah   iLIM = 266mA")
    limSense0p5List.Add("09h   iLIM = 319mA")
    limSense0p5List.Add("8Bh   iLIM = 372mA")
    limSense0p5List.Add("00h   iLIM = 425mA")
    limSense0p5List.Add("8Eh   iLIM = 478mA")
    limSense0p5List.Add("92h   iLIM = 531mA")
    limSense0p5List.Add("CBh   iLIM = 584mA")
    limSense0p5List.Add("10h   iLIM = 638mA")
    limSense0p5List.Add("D2h   iLIM = 744mA")
    limSense0p5List.Add("40h   iLIM = 850mA")
    limSense0p5List.Add("4Ah   iLIM = 956mA")
    limSense0p5List.Add("50h   iLIM = 1063mA")
    limSense0p5List.Add("5Ah   iLIM = 1169mA")
    limSense0p5List.Add("60h   iLIM = 1275mA")
    limSense0p5List.Add("52h   iLIM = 1488mA")

    limSense0p25List.Add("88h   iLIM = 106mA")
    limSense0p25List.Add("08h   iLIM = 213mA")
    limSense0p25List.Add("89h   iLIM = 319mA")
    limSense0p25List.Add("80h   iLIM = 425mA")
    limSense0p25List.Add("8Ah   iLIM = 531mA")
    limSense0p25List.Add("90h   iLIM = 638mA")
    limSense0p25List.Add("9Ah   iLIM = 744mA")
    limSense0p25List.Add("C0h   iLIM = 850mA")
    limSense0p25List.Add("CAh   iLIM = 956mA")
    limSense0p25List.Add("D0h   iLIM = 1063mA")
    limSense0p25List.Add("DAh   iLIM = 1169mA")
    limSense0p25List.Add("10h   iLIM = 1275mA")
    limSense0p25List.Add("49h   iLIM = 1488mA")
    limSense0p25List.Add("40h   iLIM = 1700mA")
    limSense0p25List.Add("4Ah   iLIM = 1913mA")
    limSense0p25List.Add("50h   iLIM = 2125mA")
    limSense0p25List.Add("5Ah   iLIM = 2338mA")
    limSense0p25List.Add("60h   iLIM = 2550mA")
    limSense0p25List.Add("52h   iLIM = 2975mA")

  End Sub
  ''' <summary>
  ''' Wires one port's current-limit combo. setIndex turns a chosen row into the register byte, and
  ''' setValue turns a read byte back into a row. The bit 7 field of the register just below (71 for
  ''' 72) gets rdisSetValue, so changing it swaps the list.
  ''' </summary>
  Public Sub configureLimComboButtonPair(ByVal addr As Byte, ByVal lsb As Byte)
    Dim aRegField As regField
    Dim aRegControl As regFieldComboBox
    Dim aRdisField As regField

    aRegField = aRegMap.lookupRegField(addr, lsb)
    aRdisField = aRegMap.lookupRegField(CByte(addr - 1), 7)
    aRegField.f_setIndexHook = New regField.setIndexDelegate(AddressOf limSetIndex)
    aRegField.f_setValueHook = New regField.setValueDelegate(AddressOf limSetValue)
    aRegControl = CType(aRegField.f_Control, regFieldComboBox)
    aRegControl.MaxDropDownItems = &H10
    refreshLimList(addr, lsb)
    aRegControl = Nothing
    aRdisField.f_setValueHook = New regField.setValueDelegate(AddressOf rdisSetValue)

  End Sub

  ''' <summary>
  ''' When the rdis bit changes, reloads the matching lim combo with the list for the new bit. It
  ''' then re-derives the row from the lim field's current byte; port 3, for example, gives caddr
  ''' 82. It returns value unchanged.
  ''' </summary>
  Public Function rdisSetValue(name As String, value As Byte) As Integer
    Dim caddr As Byte
    Dim port As Byte = CType(Val(name(4)), Byte)
    '
    ' ilim reg is compliment of rdis usage, so calulate the corresponding address from the port
    '
    caddr = CByte(72 + (port - 1) * 5)
    Dim aRegField As regField = aRegMap.lookupRegField(caddr, 0)
    refreshLimList(caddr, 0)
    Dim index As Integer = limSetValue(aRegField.f_Name, aRegField.f_Value)
    limSetIndex(aRegField.f_Name, index)
    limTextMapper(aRegField.f_Name, CByte(index))
    Return value
  End Function

  ''' <summary>
  ''' Rebuilds the combo from limTextMapper for indices 0-15, so only the first 16 of each 19-entry
  ''' list are offered. It resets the selection to row 0, so a caller that needs the row for the
  ''' current register byte must reselect afterwards, as rdisSetValue does.
  ''' </summary>
  Public Sub refreshLimList(ByVal addr As Byte, ByVal lsb As Byte)
    Dim aRegField As regField
    Dim aRegControl As regFieldComboBox

    aRegField = aRegMap.lookupRegField(addr, lsb)
    aRegControl = CType(aRegField.f_Control, regFieldComboBox)
    aRegControl.MaxDropDownItems = &H10
    aRegControl.Items.Clear()
    For i As Integer = 0 To &HF
      aRegControl.Items.Add(limTextMapper(aRegField.f_Name, CType(i, Byte)))
    Next
    aRegControl.SelectedIndex = 0
    aRegControl = Nothing
  End Sub

  ''' <summary>
  ''' Picks the list by the port's rdis field: lim1 uses 71 bit 7, lim2 uses 76, and so on, and a
  ''' bit value of 1 selects the 0.25 list. Index 13 gives "40h   iLIM = 850mA" from the 0.5 list
  ''' but "40h   iLIM = 1700mA" from the 0.25 list.
  ''' </summary>
  Public Function limTextMapper(ByVal name As String, index As Byte) As String
    Dim rdisField As regField
    Select Case name
      Case "lim1"
        rdisField = aRegMap.lookupRegField(71, 7)
      Case "lim2"
        rdisField = aRegMap.lookupRegField(76, 7)
      Case "lim3"
        rdisField = aRegMap.lookupRegField(81, 7)
      Case "lim4"
        rdisField = aRegMap.lookupRegField(86, 7)
      Case Else
        Return "Internal GUI Error"
    End Select

    If (rdisField.f_Value = 1) Then
      Return limSense0p25List(index)
    Else
      Return limSense0p5List(index)
    End If
  End Function

  ''' <summary>
  ''' Converts a combo row to the byte to write by parsing the row's first two characters as hex;
  ''' the row "8Ah   iLIM = 266mA" gives &amp;H8A = 138. An unrecognised name shows a message box
  ''' and falls back to the lim1 combo.
  ''' </summary>
  Public Function limSetIndex(ByVal name As String, ByVal index As Integer) As Byte
    Dim cbox As regFieldComboBox
    Dim fhandle As regField
    Select Case name
      Case "lim1"
        fhandle = aRegMap.lookupRegField(72, 0)
      Case "lim2"
        fhandle = aRegMap.lookupRegField(77, 0)
      Case "lim3"
        fhandle = aRegMap.lookupRegField(82, 0)
      Case "lim4"
        fhandle = aRegMap.lookupRegField(87, 0)
      Case Else
        MsgBox("Internal GUI Error")
        fhandle = aRegMap.lookupRegField(72, 0)
    End Select
    cbox = CType(fhandle.f_Control, regFieldComboBox)
    Return CByte(Val("&H" & cbox.Items(index).Substring(0, 2)))
  End Function

  ''' <summary>
  ''' Does the reverse of limSetIndex, returning the first row whose first two characters equal
  ''' twoNibbleHex(value). A byte not in the list gets an "Undocumented value" row appended, and the
  ''' old item count is returned as its index. Each such byte adds one row until refreshLimList next
  ''' rebuilds the list.
  ''' </summary>
  Public Function limSetValue(ByVal name As String, ByVal value As Integer) As Integer
    Dim fhandle As regField
    Select Case name
      Case "lim1"
        fhandle = aRegMap.lookupRegField(72, 0)
      Case "lim2"
        fhandle = aRegMap.lookupRegField(77, 0)
      Case "lim3"
        fhandle = aRegMap.lookupRegField(82, 0)
      Case "lim4"
        fhandle = aRegMap.lookupRegField(87, 0)
      Case Else
        Return ("Internal GUI Error")
    End Select
    Dim cbox As regFieldComboBox = CType(fhandle.f_Control, regFieldComboBox)
    Dim index As Integer = 0

    For Each s As String In cbox.Items
      If (s.Substring(0, 2) = twoNibbleHex(value)) Then
        Return index
      End If
      index = index + 1
    Next
    cbox.Items.Add(twoNibbleHex(value) + "h  iLIM = Undocumented value")
    Return index

  End Function

  ''' <summary>
  ''' Concatenates the read strings for the 16 registers 30h-3Fh at the selected address; the caller
  ''' passes the result to FTDIsend.
  ''' </summary>
  Private Function formPortVoltageString() As String
    Dim reply As String = ""
    For addr As Byte = &H30 To &H3F
      reply = reply + m_address.addRegisterReadString(CType(Val("&H" + cbI2CAddress.Text), Byte), addr)
    Next
    Return reply
  End Function

  Private Sub updateMeasurements()
    Dim buffer As String
    Dim lvarRead As Integer
    ' Temperature and supply voltage are read only when gPoeGeneration is 3 or more (4271 rows);
    ' other devices get placeholder text.
    If (gPoeGeneration < 3) Then
      lTemperature.Text = "Gen 4 feature..."
      lVeeVoltage.Text = "Gen 4 feature..."
    Else

      ' The semaphore is held across the send and all three pops, so no other traffic can
      ' interleave with these replies.
      FTDImodule.FTDIwaitSemaphore()

      '
      ' Add register strings to I2C buffer
      '
      buffer = ""
      ' Replies are popped in the order the reads are queued: 2Ch first, then 2Eh as the low byte
      ' and 2Fh as the high byte.
      buffer += m_address.addRegisterReadString(CType(Val("&H" + cbI2CAddress.Text), Byte), &H2C)
      buffer += m_address.addRegisterReadString(CType(Val("&H" + cbI2CAddress.Text), Byte), &H2E)
      buffer += m_address.addRegisterReadString(CType(Val("&H" + cbI2CAddress.Text), Byte), &H2F)
      FTDImodule.FTDIsend(buffer)

      '
      ' Interpret reply
      '
      lvarRead = FTDImodule.FTDIBytePop()
      If (lTemperature.Tag = "Pretty") Then
        Dim tmp As Double
        ' The raw byte is divided by gcTempLSBPerK, offset by 40 and rounded to whole degrees.
        tmp = Math.Round((lvarRead / gcTempLSBPerK) - 40)
        lTemperature.Text = CStr(tmp) + " degrees C"
      Else
        lTemperature.Text = " Temperature (raw) = " + twoNibbleHex(lvarRead) + "h"
      End If

      lvarRead = FTDImodule.FTDIBytePop()
      ' maskMSBit is applied to the high byte before it is weighted by 256. In the Pretty view the
      ' sum is scaled by gcVoltsPerLSB and rounded to two decimals.
      lvarRead += (maskMSBit(FTDImodule.FTDIBytePop) * 256)
      If (lVeeVoltage.Tag = "Pretty") Then
        lVeeVoltage.Text = "Voltage = " + CType(Math.Round(gcVoltsPerLSB * lvarRead, 2), String) + "V"
      Else
        lVeeVoltage.Text = "Voltage (raw) = " + fourNibbleHex(lvarRead) + "h"
      End If
      FTDImodule.FTDIfreeSemaphore()
    End If

  End Sub

  Private Sub updatePortVoltageCurrents()
    Dim bufferString As String
    Dim lvarRead As Integer

    ' gbPortVoltage.Enabled mirrors gEnableAtRegisters, so devices without AT registers skip the
    ' I2C reads and get placeholder labels.
    If (gbPortVoltage.Enabled) Then
      FTDImodule.FTDIwaitSemaphore()

      ' The 16 queued reads return four bytes per port, in port order: current low, current high,
      ' voltage low, voltage high. Every branch below pops all four bytes, which keeps the next
      ' port's bytes aligned.
      bufferString = formPortVoltageString()
      '
      ' Read port nibbles from I2C, translate and display
      '
      FTDImodule.FTDIsend(bufferString)
      '
      ' Scroll through the different ports
      '
      For i0 As Byte = 0 To 3
        Dim labelVoltID As String
        Dim labelIcurID As String
        Dim voltLabel As Label
        Dim icurLabel As Label

        ' Bit i0 of register 16 is tested as the on flag for port i0+1. The port's rdis bit sits
        ' at bit 7 of register 71, 76, 81 or 86.
        Dim portOnField As regField = aRegMap.lookupRegField(16, i0)  'port is on
        Dim rdisField As regField = aRegMap.lookupRegField(CByte(71 + (i0 * 5)), 7)

        labelVoltID = "lVP" + CType((i0 + 1), String)
        labelIcurID = "lIP" + CType((i0 + 1), String)
        ' The labels are found by name (lVP1-lVP4 and lIP1-lIP4) anywhere inside the group box, so
        ' they must exist under exactly these names.
        voltLabel = CType(gbPortVoltage.Controls.Find(labelVoltID, True)(0), Label)
        icurLabel = CType(gbPortVoltage.Controls.Find(labelIcurID, True)(0), Label)

        '
        ' PI.i_current register
        '
        lvarRead = FTDImodule.FTDIBytePop()
        lvarRead += (maskMSBit(FTDImodule.FTDIBytePop) * 256)
        If (icurLabel.Tag = "Pretty") Then

          If (portOnField.f_Value <> 0) Then
            ' With the rdis bit set, the raw count is doubled before scaling by gcMilliAmpsPerLSB.
            ' This matches the 0.25 list, whose limits are twice those of the 0.5 list.
            If Not rdisField.f_Value = 0 Then
              lvarRead = lvarRead * 2
            End If
            icurLabel.Text = "Port " + CType((i0 + 1), String) + " Current = " + (gcMilliAmpsPerLSB * lvarRead).ToString("#,###0.00") + "mA"
          Else
            icurLabel.Text = "Port " + CType((i0 + 1), String) + " must be on to show current"
          End If
        Else
          icurLabel.Text = "Port " + CType((i0 + 1), String) + " Current (raw) = " + fourNibbleHex(lvarRead) + "h"
        End If

        If (portOnField.f_Value <> 0) Then
          lvarRead = FTDImodule.FTDIBytePop()
          lvarRead += (maskMSBit(FTDImodule.FTDIBytePop) * 256)
          ' While the port is on, the FI view also shows scaled volts, and the Class view falls
          ' through to raw hex.
          If (voltLabel.Tag = "Pretty" Or voltLabel.Tag = "FI") Then
            voltLabel.Text = "Port " + CType((i0 + 1), String) + " Voltage = " + (gcVoltsPerLSB * lvarRead).ToString("#,###0.00") + "V"
          Else
            voltLabel.Text = "Port " + CType((i0 + 1), String) + " Voltage (raw) = " + fourNibbleHex(lvarRead) + "h"
          End If

        Else

          lvarRead = FTDImodule.FTDIBytePop()
          ' For a port that is off, the high byte is not masked, so all 16 bits are kept for the
          ' class calculation below.
          lvarRead += (FTDImodule.FTDIBytePop * 256)
          If (voltLabel.Tag = "Class") Then
            ' Class takes the 16-bit two's-complement negation of the reading: raw FF00h (65280)
            ' becomes 256, and 256 / 51.4 = 4.98 mA. FI divides by 221, so a reading of 2210 shows
            ' 10.0 kohms. The Pretty view shows a prompt instead.
            voltLabel.Text = "Port " + CType((i0 + 1), String) + " Class Current = " + CType(Math.Round(((-1 * lvarRead And &HFFFF) / 51.4), 2), String) + "mA"
          ElseIf (voltLabel.Tag = "FI") Then
            voltLabel.Text = "Port " + CType((i0 + 1), String) + " Force I = " + CType(Math.Round((lvarRead / 221), 1), String) + "kohms"
          ElseIf (voltLabel.Tag = "Raw") Then
            voltLabel.Text = "Port " + CType((i0 + 1), String) + " Voltage (raw) = " + fourNibbleHex(lvarRead) + "h"
          Else
            voltLabel.Text = "Port " + CType((i0 + 1), String) + " must be on to show voltage"
          End If
        End If
      Next
      '
      ' Done with I2C connection
      '
      FTDImodule.FTDIfreeSemaphore()
    Else
      ' Without AT registers, every port label gets placeholder text and no bytes are read.
      For i0 As Byte = 0 To 3
        Dim labelVoltID As String
        Dim labelIcurID As String
        Dim voltLabel As Label
        Dim icurLabel As Label

        labelVoltID = "lVP" + CType((i0 + 1), String)
        labelIcurID = "lIP" + CType((i0 + 1), String)
        voltLabel = CType(gbPortVoltage.Controls.Find(labelVoltID, True)(0), Label)
        icurLabel = CType(gbPortVoltage.Controls.Find(labelIcurID, True)(0), Label)
        icurLabel.Text = "Reserved for OBDEREN4259"
        voltLabel.Text = "Reserved for OBDEREN4259"
      Next
    End If
  End Sub
  '---------------------------------------------------------------------------

  Private Sub bScanControl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bScanControl.Click

    ' Connecting depends only on openPort succeeding. Disconnecting just flips the UI and turns
    ' help off; PollTimer_Tick treats the button text as the connection state.
    If (bScanControl.Text = "Connect") Then
      If (m_address.openPort()) Then
        bScanControl.Text = "Disconnect"
        bReadARA.Enabled = True
        tbARAValue.Enabled = True
        bClearEvents.Enabled = True
        bMacro.Enabled = True
      End If
    Else
      bScanControl.Text = "Connect"
      ToolTip1.Active = False
      bHelp.Text = "Show Help"
      bReadARA.Enabled = False
      tbARAValue.Enabled = False
      bClearEvents.Enabled = False
      bMacro.Enabled = False
    End If

  End Sub
  '---------------------------------------------------------------------------

  Private Sub bHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bHelp.Click

    ' Help stays in step on this form and on OBDEREN9101p1_aux. The connection instructions appear
    ' only when help is turned on while disconnected.
    If (ToolTip1.Active) Then
      ToolTip1.Active = False
      OBDEREN9101p1_aux.ToolTip1.Active = False
      bHelp.Text = "Show Help"
    Else
      ToolTip1.Active = True
      OBDEREN9101p1_aux.ToolTip1.Active = True
      bHelp.Text = "Hide Help"
      If (bScanControl.Text = "Connect") Then
        MsgBox("To connect to a OBDEREN PSE:" + Chr(13) + Chr(10) _
             + "  1) Connect the DC590B USB cable and power the PSE board per Quick Start Guide" + Chr(13) + Chr(10) _
             + "  2) Click the Scan Devices button" + Chr(13) + Chr(10) _
             + "  3) Use the I2C Address Combo Box to select a valid device" + Chr(13) + Chr(10) _
             + "  4) Click the Connect button (if successful, form controls will be activated")
      End If
    End If

  End Sub
  '---------------------------------------------------------------------------

  Private Sub bReadARA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bReadARA.Click
    ' Bit 0 is dropped and the rest shifted right by one, so 59h becomes 58h and then 2Ch.
    Dim ara As Byte = m_address.registerAra()
    ara = (ara And &HFE) / 2
    tbARAValue.Text = twoNibbleHex(ara)
  End Sub
  '---------------------------------------------------------------------------

  Private Sub bClearEvents_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bClearEvents.Click
    ' Registers 3, 5, 7, 9 and 11 at the selected address are read for their effect on the chip;
    ' the values themselves are discarded.
    Dim tmp As Byte = m_address.registerRead(cbI2CAddress.Tag, 3)
    tmp = m_address.registerRead(cbI2CAddress.Tag, 5)
    tmp = m_address.registerRead(cbI2CAddress.Tag, 7)
    tmp = m_address.registerRead(cbI2CAddress.Tag, 9)
    tmp = m_address.registerRead(cbI2CAddress.Tag, 11)
  End Sub
  '--------------------------------------------------------------------------

  Private Sub iLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lIP1.Click, lIP2.Click, lIP3.Click, lIP4.Click
    ' Toggles a current label between Pretty and Raw, and any other tag becomes Pretty. The new
    ' view appears on the next poll.
    Dim thisLabel As Label = CType(sender, Label)
    If (thisLabel.Tag = "Pretty") Then
      thisLabel.Tag = "Raw"
    Else
      thisLabel.Tag = "Pretty"
    End If
  End Sub
  '---------------------------------------------------------------------------

  Private Sub vLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lVP1.Click, lVP2.Click, lVP3.Click, lVP4.Click
    Dim thisLabel As Label = CType(sender, Label)
    ' Voltage labels cycle Pretty, Raw, FI, Class and back to Pretty; an unknown tag also restarts
    ' at Pretty.
    If (thisLabel.Tag = "Pretty") Then
      thisLabel.Tag = "Raw"
    ElseIf (thisLabel.Tag = "Raw") Then
      thisLabel.Tag = "FI"
    ElseIf (thisLabel.Tag = "FI") Then
      thisLabel.Tag = "Class"
    Else
      thisLabel.Tag = "Pretty"
    End If
  End Sub
  '---------------------------------------------------------------------------

  Private Sub bScanDevices_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bScanDevices.Click
    If (m_address.openPort()) Then
      ' The scan covers the 16 addresses 20h-2Fh. Each gives one combo row that starts with its
      ' two-digit hex address, which later code parses with Val.
      Const cmin As Byte = &H20
      Const cmax As Byte = &H2F
      Dim startSelection As Integer = cbI2CAddress.SelectedIndex
      Me.Cursor = Cursors.WaitCursor
      cbI2CAddress.Items.Clear()
      For i As Byte = cmin To cmax    ' Ignoring ARA 0x60 here
        Dim addr As Byte = i
        Dim lvarRead As Byte
        Dim newLine As String = twoNibbleHex(addr) + "h - "
        Const reg As Byte = 27
        ' Register 27 = 100 marks a responding chip. Then 170 is written to register 69 and read
        ' back, and only if it sticks is register 67 used to pick the model; otherwise the chip is
        ' listed as OBDEREN4259. The scan therefore writes to each responding device.
        lvarRead = m_address.registerRead(addr, reg)
        If (lvarRead = 100) Then
          Const revreg As Byte = 69
          Const testPattern As Byte = 170
          m_address.registerWrite(addr, revreg, testPattern)
          lvarRead = m_address.registerRead(addr, revreg)
          If (lvarRead = testPattern) Then
            Const memreg As Byte = 67
            lvarRead = m_address.registerRead(addr, memreg)
            Select Case (lvarRead)
              Case 0
                newLine += "OBDEREN4266 25.5W"
              Case 128
                newLine += "OBDEREN4266C 13W"
              Case 64
                newLine += "OBDEREN4266A-1 38.7W"
              Case 80
                newLine += "OBDEREN4266A-2 52.7W"
              Case 96
                newLine += "OBDEREN4266A-3 70W"
              Case 112
                newLine += "OBDEREN4266A-4 90W"
              Case &H9
                newLine += "OBDEREN4271/90B 25.5W"
              Case &H89
                newLine += "OBDEREN4271/90C 13W"
              Case &H49
                newLine += "OBDEREN4271/90A 38.7W"
              Case &H59
                newLine += "OBDEREN4271/90A 52.7W"
              Case &H69
                newLine += "OBDEREN4271/90A 70W"
              Case &H79
                newLine += "OBDEREN4271/90A 90W"
              Case &HA
                newLine += "OBDEREN4271/70B 25.5W"
              Case &H8A
                newLine += "OBDEREN4271/70C 13W"
              Case &H4A
                newLine += "OBDEREN4271/70A 38.7W"
              Case &H5A
                newLine += "OBDEREN4271/70A 52.7W"
              Case &H6A
                newLine += "OBDEREN4271/70A 70W"
              Case &H7A
                newLine += "OBDEREN4271/70A 90W"
              Case Else
                newLine += "Unknown PSE"
            End Select
          Else
            newLine += "OBDEREN4259"
          End If
          gbRegMap.Visible = True
          gbPortVoltage.Visible = True
        ElseIf (lvarRead = 10) Then
          Dim memreg As Byte = 65
          lvarRead = m_address.registerRead(addr, memreg)
          If (lvarRead = 2) Then
            newLine += "OBDEREN4271beta"
          End If
          gbRegMap.Visible = True
          gbPortVoltage.Visible = True
        Else
          newLine += "Empty"
        End If
        cbI2CAddress.Items.Add(newLine)
      Next
      ' The selection is cleared and rebuilt. The previous index is kept if it still holds a
      ' device; otherwise the first non-Empty row is taken. The loop assigns only while nothing is
      ' selected, so the first hit wins.
      cbI2CAddress.SelectedIndex = -1
      If cbI2CAddress.Items.Count > startSelection Then
        Dim item As String = cbI2CAddress.Items.Item(startSelection).ToString
        If Not item.EndsWith("Empty") Then
          cbI2CAddress.SelectedIndex = startSelection
        End If
      End If
      For i As Integer = 0 To cbI2CAddress.Items.Count - 1
        If cbI2CAddress.SelectedIndex < 0 Then
          If Not cbI2CAddress.Items(i).EndsWith("Empty") Then
            cbI2CAddress.SelectedIndex = i
          End If
        End If
      Next
      ' If no device is found, index 0 is selected and the instructions are shown. If one is
      ' found, the form connects automatically unless it is already connected.
      If (cbI2CAddress.SelectedIndex < 0) Then
        cbI2CAddress.SelectedIndex = 0
        MsgBox("To connect to a OBDEREN PSE:" + Chr(13) + Chr(10) _
             + "  1) Connect the DC590B USB cable and power the PSE board per Quick Start Guide" + Chr(13) + Chr(10) _
             + "  2) Click the Scan Devices button" + Chr(13) + Chr(10) _
             + "  3) Use the I2C Address Combo Box to select a valid device" + Chr(13) + Chr(10) _
             + "  4) Click the Connect button (if successful, form controls will be activated")
      Else
        If (bScanControl.Text = "Connect") Then
          bScanControl.PerformClick()
        End If
      End If
      Me.Cursor = Cursors.Default
    End If

  End Sub
  '---------------------------------------------------------------------------

  Private Sub cbI2CAddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbI2CAddress.SelectedIndexChanged
    Dim selectionString As String = cbI2CAddress.SelectedItem.ToString
    If (isStarted) Then  'if isStarted is true then you read an I2C selection

      ' The generation is chosen from the model number in the row text: 4259 gives 1, 4266 gives
      ' 2, 4271 gives 3, and anything else gives 0.
      If (selectionString.Contains("4259")) Then
        gPoeGeneration = 1
      ElseIf (selectionString.Contains("4266")) Then
        gPoeGeneration = 2
      ElseIf (selectionString.Contains("4271")) Then
        gPoeGeneration = 3
      Else
        gPoeGeneration = 0 'default
      End If

      ' Type 1 class text applies to 4259 rows and to rows containing "C ", such as "OBDEREN4266C
      ' 13W". Any capital A in the row, as in "4266A-1", enables bits 4-7 of register 68.
      gEnableType1Behavior = (selectionString.Contains("4259") Or selectionString.Contains("C "))
      gEnableLTPoEppRegisters = (selectionString.Contains("A"))

      If (gPoeGeneration >= 2) Then
        gEnableAtRegisters = True
      Else
        gEnableAtRegisters = False
      End If

      ' Registers 65-68 follow the AT flag first, and the field-level calls on register 68 bits
      ' 4-7 then override those bits. This order must be kept.
      aRegMap.lookupRegister(65).setEnable(gEnableAtRegisters)
      aRegMap.lookupRegister(66).setEnable(gEnableAtRegisters)
      aRegMap.lookupRegister(67).setEnable(gEnableAtRegisters)
      aRegMap.lookupRegister(68).setEnable(gEnableAtRegisters)

      aRegMap.lookupRegField(68, 7).setEnable(gEnableLTPoEppRegisters)
      aRegMap.lookupRegField(68, 6).setEnable(gEnableLTPoEppRegisters)
      aRegMap.lookupRegField(68, 5).setEnable(gEnableLTPoEppRegisters)
      aRegMap.lookupRegField(68, 4).setEnable(gEnableLTPoEppRegisters)

      ' For each port (registers 70-73, plus 5 per port), a device without AT registers gets all
      ' four registers and the rdis bit disabled. Otherwise the hpen hook for bit i of register 68
      ' is re-run so the port's registers follow that bit, and rdis is enabled.
      For i As Byte = 0 To 3
        If (gEnableAtRegisters = False) Then
          aRegMap.lookupRegister(CByte(70 + i * 5)).setEnable(False)
          aRegMap.lookupRegister(CByte(71 + i * 5)).setEnable(False)
          aRegMap.lookupRegField(CByte(71 + i * 5), 7).setEnable(False)
          aRegMap.lookupRegister(CByte(72 + i * 5)).setEnable(False)
          aRegMap.lookupRegister(CByte(73 + i * 5)).setEnable(False)
        Else
          Dim aRegField As regField = aRegMap.lookupRegField(68, i)
          aRegField.f_setValueHook.Invoke(aRegField.f_Name, aRegField.f_Value)
          aRegMap.lookupRegField(CByte(71 + i * 5), 7).setEnable(True)
        End If
      Next

      gbPortVoltage.Enabled = gEnableAtRegisters
      If gPoeGeneration >= 3 Then
        bDownload.Enabled = True  'activate the download button
        bGen4.Enabled = True
      Else
        bDownload.Enabled = False
        bGen4.Enabled = False
      End If

      ' Stores the numeric address (44 for a row starting "2Ch") for use by bMacro_Click and
      ' bClearEvents_Click.
      cbI2CAddress.Tag = Val("&H" & cbI2CAddress.SelectedItem.Substring(0, 2))

    End If
  End Sub
  '----------------esto fue agregado para ajustar la nueva ventana de registros----------

  Private Sub lTemperature_Click(sender As Object, e As EventArgs) Handles lVeeVoltage.Click, lTemperature.Click
    ' Both the temperature and supply labels toggle between Pretty and Raw; any other tag becomes
    ' Pretty.
    Dim thislabel As Label = CType(sender, Label)
    If (thislabel.Tag = "Pretty") Then
      thislabel.Tag = "Raw"
    Else
      thislabel.Tag = "Pretty"
    End If
  End Sub

  Private Sub bGen4_Click(sender As Object, e As EventArgs) Handles bGen4.Click
    ' Reuses the aux form's default instance, bringing it to the front if it is already open
    ' instead of opening a second one.
    If OBDEREN9101p1_aux.Visible Then
      OBDEREN9101p1_aux.BringToFront()
    Else
      OBDEREN9101p1_aux.Show()
    End If
  End Sub


End Class
