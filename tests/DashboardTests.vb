Public Class DashboardTests

    ' Port 2 powered with a class 4 single-signature PD, a power event pending.
    Private Const Board As String =
        "20 1B=64 43=3A 6F=02 41=09 12=AA 2E=10 2F=13 11=02" & vbLf &
        "20 02=02 0D=44 10=22 66=C4 67=C4 6C=0C 4E=6C 4B=58 34=F4 35=01 36=30 37=01"

    <Fact>
    Public Sub PollShowsThePortsThePinsAndTheEventsOnce()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                Dim port = dashboard.PortStatus2
                ' Registers 0x34 and 0x35 make the raw current 0x01F4 = 500, shown as 205.00mA at
                ' 0.41 mA per count; WaitFor covers polls that have not yet filled the label.
                Assert.True(WaitFor(Function() port.lCurrent1.Text.Contains("205.00mA")), port.lCurrent1.Text)
                Assert.Equal("Detect Good", port.lDetectResult1.Text)
                Assert.Equal("Class 4", port.lClassResult1.Text)
                Assert.Equal("Class 4 (25.5W)", port.lPseAllocPwr1.Text)
                Assert.Equal("Class 4", port.lClassResult1A.Text)
                Assert.Equal("Class 6", port.lMaxPowerSS1.Text)
                Assert.Equal("Class 4", port.lMaxPowerDS1.Text)
                ' Registers 0x36 and 0x37 make the raw power 0x0130 = 304, and 304 counts of
                ' 0.03375 W give the 10.26W here.
                Assert.Equal("Port 2 Power = 10.26W", port.lPower1.Text)
                Assert.True(port.pbPortLEDOn1A.Visible AndAlso port.pbPortLEDOn1B.Visible)
                Assert.Equal("Port 1 must be on to show current", dashboard.PortStatus1.lCurrent1.Text)
                Assert.Equal("49.06V", dashboard.lSystemVoltage.Text)
                Assert.Equal("0x9", dashboard.lFirmwareRev.Text)
                Assert.Equal("LO", dashboard.lAUTOPinMode.Text)
                Assert.Equal("HI", dashboard.l4pValidPinMode.Text)
                Pump(1500)
                Dim events = dashboard.rtbLog.Text.Split(ControlChars.Lf).Where(Function(l) l.Contains("Port 2 Power Enabled Event"))
                Assert.Single(events)
            End Sub)
    End Sub

    <Fact>
    Public Sub LostChipShowsNotConnected()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                ' Zeroing 0x1B, which the board sets to 0x64, is what the next poll takes as the
                ' chip being gone.
                m_address.registerWrite(&H20, &H1B, 0)
                Assert.True(WaitFor(Function() dashboard.tbI2CAddress.Text.Contains("Not connected")))
                Assert.Contains("I2C Error", dashboard.rtbLog.Text)
                Assert.Equal("Unknown", dashboard.PortStatus2.lDetectResult1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClickingCurrentAndPowerSwitchesToRawAndBack()
        RunUi(
            Sub()
                Dim port = LaunchedDashboard(Board).PortStatus2
                ' Each click toggles a label between scaled and raw text, so the second click on
                ' lCurrent1 brings back 205.00mA.
                ClickOn(port.lCurrent1)
                ClickOn(port.lPower1)
                Assert.True(WaitFor(Function() port.lCurrent1.Text = "Port 2 Current (raw) = 01F4h"), port.lCurrent1.Text)
                Assert.True(WaitFor(Function() port.lPower1.Text = "Port 2 Power (raw) = 0130h"), port.lPower1.Text)
                ClickOn(port.lCurrent1)
                Assert.True(WaitFor(Function() port.lCurrent1.Text = "Port 2 Current = 205.00mA"), port.lCurrent1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PollAllRegistersDumpsEachRegisterAtItsPlace()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                ' The checks follow at once, so the dump is already in the log by the time
                ' PerformClick returns.
                dashboard.bPollAllRegisters.PerformClick()
                ' Each row shows 16 registers from its base: 0x34 to 0x37 hold F4 01 30 01, and
                ' 0x10 to 0x12 and 0x1B hold the board's 22 02 AA and 64, with -- expected at 0x1C
                ' and 0x1D.
                Assert.Contains("     3x: 00 00 00 00 F4 01 30 01 ", dashboard.rtbLog.Text)
                Assert.Contains("     1x: 22 02 AA 00 00 00 00 00 00 00 00 64 -- -- 00 00 ", dashboard.rtbLog.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LogIsSavedToTheChosenFileAndCleared()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                Dim saved As String = TempPath("log.txt")
                ' The watcher fills the save dialog with a temp path that RunUi deletes when the
                ' test ends.
                OnModal(Function(dialog) FillFileDialog(dialog, saved))
                dashboard.bSaveLog.PerformClick()
                Assert.Contains("Port 2 Power Enabled Event", File.ReadAllText(saved))
                dashboard.bClearLog.PerformClick()
                Assert.Equal("", dashboard.rtbLog.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LogIsCopiedToTheClipboard()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                dashboard.bCopyToClipboard.PerformClick()
                Assert.Contains("Port 2 Power Enabled Event", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub ReconnectGoesBackToTheWizard()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                dashboard.bReconnect.PerformClick()
                Assert.True(Global.valroro.My.MyProject.Forms.ConnectToPSE.Visible)
                Assert.False(dashboard.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheDashboardWithTheWizardHiddenClosesTheProgramOnce()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                Dim closings As New List(Of CloseReason)
                AddHandler dashboard.FormClosing, Sub(sender, e) closings.Add(e.CloseReason)
                dashboard.Close()
                ' The user's close calls Application.Exit, which closes the form once more, inside it.
                Assert.Equal("ApplicationExitCall UserClosing", String.Join(" ", closings))
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub

    <Fact>
    Public Sub MacroButtonAndLogoOpenTheirTools()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Board)
                dashboard.bI2cMacro.PerformClick()
                Assert.True(Global.valroro.My.MyProject.Forms.i2cMacro.Visible)
                ClickOn(dashboard.pbLinearLabel)
                Assert.True(Global.valroro.My.MyProject.Forms.superPd.Visible)
            End Sub)
    End Sub

End Class
