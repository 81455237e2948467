''' <summary>
''' Drives the register interface window end to end against a simulated board. Each test opens the
''' window through the scanned wizard's logo, and most tests then select the generation-3 chip at
''' 24h and wait for it to be polled. The tests act on controls and check the resulting bytes in
''' m_address, which holds the board's registers. Field finds a register-map control by the address
''' and least significant bit of the regField that FieldOf pulls from it, so a lookup works only
''' after the map is built for the selected chip. Writes made straight to m_address reach the window
''' only through its polling, hence the WaitFor calls.
''' </summary>
Public Class RegisterWindowTests

    ' A quad the window does not know, and a generation-3 chip with measurements, a pending
    ' detection interrupt and port 3's high power limit from the rdis list.
    Private Const Board As String =
        "20 1B=64 43=3A 41=09" & vbLf &
        "24 1B=64 43=09 41=09 00=08 01=EC 02=11 04=11 12=AA 10=11 47=00 2C=5A 2E=10 2F=12 61=40" & vbLf &
        "24 30=F4 31=01 32=80 33=12 36=15 37=15 44=04 51=80 52=CA"

    ' The register interface as the wizard's logo opens it.
    Private Shared Function OpenedRegisterWindow() As OBDEREN9101p1
        ClickOn(ScannedWizard(Board).pbLinearLabel)
        ' The window is taken from the application's default form instance, the one the logo click
        ' made visible.
        Return Global.valroro.My.MyProject.Forms.OBDEREN9101p1
    End Function

    ' The register interface with the generation-3 chip selected and polled.
    Private Shared Function Gen3Window() As OBDEREN9101p1
        Dim window = OpenedRegisterWindow()
        ' Combo entries run upward from address 20h at index 0, so index 4 is the chip at 24h. The
        ' current label gains "mA" only after the first poll of that chip, which the wait covers.
        window.cbI2CAddress.SelectedIndex = 4
        WaitFor(Function() window.lIP1.Text.Contains("mA"))
        Return window
    End Function

    Private Shared Function Field(Of T As Control)(ByVal window As OBDEREN9101p1, ByVal address As Byte, ByVal lsb As Byte) As T
        ' Addresses and bits are given in decimal, so callers pass 71 for register 47h. First
        ' throws if no control of type T matches, for example when a combo box is asked for at an
        ' address that holds a button.
        Return window.gbRegMap.Controls.OfType(Of T)().First(Function(c) FieldOf(c).isMatch(address, lsb))
    End Function

    ' Moves a scroll bar as a user's drag does.
    Private Shared Sub ScrollTo(ByVal bar As ScrollBar, ByVal value As Integer)
        ' Setting Value alone raises no Scroll event, so the window's scroll handling runs only
        ' through the OnScroll raised next.
        bar.Value = value
        Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, value))
    End Sub

    Private Shared Function FieldOf(ByVal c As Control) As regField
        If TypeOf c Is regFieldButton Then Return DirectCast(c, regFieldButton).f_regField
        If TypeOf c Is regFieldComboBox Then Return DirectCast(c, regFieldComboBox).f_regField
        ' Any control that is neither a button nor a combo box is cast as an iCUT scroll bar, so
        ' any other control type fails the cast here.
        Return DirectCast(c, regFieldIcutScrollBar).f_regField
    End Function

    <Fact>
    Public Sub WizardLogoOpensItAndItScansAndConnects()
        RunUi(
            Sub()
                Dim window = OpenedRegisterWindow()
                Assert.True(window.Visible)
                Dim items = window.cbI2CAddress.Items.Cast(Of String).ToList()
                Assert.Equal("20h - Unknown PSE", items(0))
                Assert.Equal("24h - OBDEREN4271/90B 25.5W", items(4))
                ' Only 20h and 24h answer on Board, so the other 14 addresses are listed as Empty.
                Assert.Equal(14, items.Where(Function(i) i.EndsWith("Empty")).Count())
                Assert.Equal(0, window.cbI2CAddress.SelectedIndex)
                ' The window opens connected, which the button shows by offering Disconnect.
                Assert.Equal("Disconnect", window.bScanControl.Text)
                ' Register 45h is absent from Board, yet it must read 170 (AAh) once the window is
                ' open.
                Assert.Equal(170, m_address.registerRead(&H24, &H45))
                ' Disconnecting disables the ARA read, and a fresh device scan connects again.
                window.bScanControl.PerformClick()
                Assert.Equal("Connect", window.bScanControl.Text)
                Assert.False(window.bReadARA.Enabled)
                window.bScanDevices.PerformClick()
                Assert.Equal("Disconnect", window.bScanControl.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RegisterMapShowsFieldsAndWritesButtonComboAndScrollBarChanges()
        RunUi(
            Sub()
                Dim window = Gen3Window()
                ' Register 12h holds AAh, and the combo's label shows its two low bits, 10, as
                ' semi-automatic.
                Dim opmd1 = Field(Of regFieldComboBox)(window, 18, 0)
                Assert.Equal("10 opmd1=Semiaut", opmd1.f_label.Text)
                ' Clicking the button for bit 7 of register 01h toggles that bit, so ECh becomes
                ' 6Ch.
                ClickOn(Field(Of regFieldButton)(window, 1, 7))
                Assert.True(WaitFor(Function() m_address.registerRead(&H24, 1) = &H6C))
                ' The label is clicked first, as a user does to reach the list. Committing index 3
                ' sets the two low bits to 11, turning AAh into ABh while the upper six bits stay.
                ClickOn(opmd1.f_label)
                opmd1.SelectedIndex = 3
                Raise(Of ComboBox)(opmd1, "OnSelectionChangeCommitted", EventArgs.Empty)
                Assert.True(WaitFor(Function() m_address.registerRead(&H24, &H12) = &HAB))
                Dim cut1 = Field(Of regFieldIcutScrollBar)(window, 71, 0)
                ' Moving the bar to 10h updates its label at once and writes 10h to register 47h.
                ScrollTo(cut1, &H10)
                Assert.Equal("iCUT = 300ma", cut1.f_FullLabel.Text)
                Assert.True(WaitFor(Function() m_address.registerRead(&H24, &H47) = &H10))
                ' A write made behind the window's back, 55h with low bits 01, reaches the label
                ' only through polling.
                m_address.registerWrite(&H24, &H12, &H55)
                Assert.True(WaitFor(Function() opmd1.f_label.Text = "01 opmd1=Manual"))
            End Sub)
    End Sub

    <Fact>
    Public Sub LimitListOpensOnTheRegistersValueAndLeavingItWritesNothing()
        RunUi(
            Sub()
                Dim window = Gen3Window()
                ' Field 82 is register 52h, which Board sets to CAh as port 3's limit.
                Dim lim3 = Field(Of regFieldComboBox)(window, 82, 0)
                Assert.True(WaitFor(Function() lim3.f_label.Text.StartsWith("CAh")), lim3.f_label.Text)
                ' Opening the list must select the entry for the register's current value, not the
                ' first entry.
                ClickOn(lim3.f_label)
                Assert.Equal("CAh   iLIM = 956mA", lim3.Text)
                ' Leaving the control and pumping messages for 600 ms gives any deferred write
                ' time to land. The register must still hold CAh afterwards.
                Raise(Of Control)(lim3, "OnLeave", EventArgs.Empty)
                Pump(600)
                Assert.Equal(&HCA, m_address.registerRead(&H24, &H52))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddressClickQueriesTheRegisterAndWritesIt()
        RunUi(
            Sub()
                Dim window = Gen3Window()
                ' The dialog's assertions are set up before the click that opens the dialog
                ' modally, and the returned check runs once that click returns.
                Dim check = WhenModal(Of regQuery)(
                    Sub(query)
                        Assert.Equal("12", query.tbI2CAddress.Text)
                        Assert.Equal("AA", query.tbI2CRdData.Text)
                        ' Lowercase input is shown in upper case after the write, and the register
                        ' ends up holding A5h.
                        query.tbI2CWrData.Text = "a5"
                        query.bWrI2C.PerformClick()
                        Assert.Equal("A5", query.tbI2CWrData.Text)
                    End Sub)
                ' The exact-type test skips field labels derived from Label, so only the plain
                ' address label reading 12 matches.
                ClickOn(window.gbRegMap.Controls.OfType(Of Label).First(Function(l) l.GetType() Is GetType(Label) AndAlso l.Text = "12"))
                check()
                Assert.Equal(&HA5, m_address.registerRead(&H24, &H12))
            End Sub)
    End Sub

    <Fact>
    Public Sub MeasurementsShowAndCycleTheirDisplayModes()
        RunUi(
            Sub()
                Dim window = Gen3Window()
                ' Registers 30h and 31h hold F4h and 01h. The raw view later shows them combined
                ' as 01F4h, the value behind 205.00mA.
                Assert.Equal("Port 1 Current = 205.00mA", window.lIP1.Text)
                Assert.True(WaitFor(Function() window.lVP1.Text = "Port 1 Voltage = 47.61V"), window.lVP1.Text)
                ' Port 2's voltage is withheld while the port is off, even though 36h and 37h hold
                ' 15h each.
                Assert.Equal("Port 2 must be on to show voltage", window.lVP2.Text)
                Assert.Equal("25 degrees C", window.lTemperature.Text)
                Assert.Equal("Voltage = 46.48V", window.lVeeVoltage.Text)
                ' Each click on a measurement label moves it to its next display mode, here from
                ' converted to raw.
                ClickOn(window.lIP1)
                ClickOn(window.lTemperature)
                Assert.True(WaitFor(Function() window.lIP1.Text = "Port 1 Current (raw) = 01F4h"), window.lIP1.Text)
                Assert.True(WaitFor(Function() window.lTemperature.Text = " Temperature (raw) = 5Ah"), window.lTemperature.Text)
                ClickOn(window.lVP2)
                Assert.True(WaitFor(Function() window.lVP2.Text = "Port 2 Voltage (raw) = 1515h"), window.lVP2.Text)
                ClickOn(window.lVP2)
                Assert.True(WaitFor(Function() window.lVP2.Text = "Port 2 Force I = 24.4kohms"), window.lVP2.Text)
                ClickOn(window.lVP2)
                Assert.True(WaitFor(Function() window.lVP2.Text = "Port 2 Class Current = 1170.02mA"), window.lVP2.Text)
                ' Switching to the unknown quad at 20h turns the generation-4 readings into a
                ' placeholder and disables the port voltage group.
                window.cbI2CAddress.SelectedIndex = 0
                Assert.True(WaitFor(Function() window.lTemperature.Text = "Gen 4 feature..."))
                Assert.False(window.gbPortVoltage.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AraClearEventsHelpAndMacro()
        RunUi(
            Sub()
                Dim window = Gen3Window()
                ' The alert response read reports 24, the chip whose interrupt is pending.
                window.bReadARA.PerformClick()
                Assert.Equal("24", window.tbARAValue.Text)
                ' Clearing events zeroes registers 02h and 04h, which Board sets to 11h.
                window.bClearEvents.PerformClick()
                Assert.Equal(0, m_address.registerRead(&H24, 2))
                Assert.Equal(0, m_address.registerRead(&H24, 4))
                ' Help toggles both the tooltip and the button's caption.
                window.bHelp.PerformClick()
                Assert.True(window.ToolTip1.Active)
                Assert.Equal("Hide Help", window.bHelp.Text)
                window.bHelp.PerformClick()
                Assert.False(window.ToolTip1.Active)
                ' The macro window opens preset to the selected chip.
                window.bMacro.PerformClick()
                Dim macro As i2cMacro = Global.valroro.My.MyProject.Forms.i2cMacro
                Assert.True(macro.Visible)
                Assert.Equal("24", macro.tbI2CChip.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AuxiliaryWindowPollsItsRegisters()
        RunUi(
            Sub()
                Dim window = Gen3Window()
                ' The auxiliary window is reached through bGen4, which must be enabled for this
                ' chip.
                Assert.True(window.bGen4.Enabled)
                window.bGen4.PerformClick()
                Dim aux As OBDEREN9101p1_aux = Global.valroro.My.MyProject.Forms.OBDEREN9101p1_aux
                Assert.True(aux.Visible)
                ' The police bar is found by field name, not by address. Register 61h holds 40h,
                ' shown as 1000ma.
                Dim police = aux.gbRegMap.Controls.OfType(Of regFieldPoliceScrollBar).First(Function(c) c.f_regField.f_Name = "p1_polcurravg")
                Assert.True(WaitFor(Function() police.f_FullLabel.Text = "p1_polcurravg = 1000ma"), police.f_FullLabel.Text)
                ' Scrolling to 20h writes 20h to register 61h.
                ScrollTo(police, &H20)
                Assert.True(WaitFor(Function() m_address.registerRead(&H24, &H61) = &H20))
            End Sub)
    End Sub

End Class
