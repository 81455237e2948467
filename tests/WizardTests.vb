''' <summary>
''' Walks the start-up wizard through scanning, chip selection, firmware download, initialisation
''' and launch. Each board is described as one line per address with register=value pairs, which
''' ScannedWizard builds and scans. The download and init steps stay disabled until a chip is found
''' and Advanced Options is pressed, and launching needs both steps finished or skipped. Helpers
''' that run the wizard inside RunUi copy the log or register values into locals and return them, so
''' several assertions run after the UI run ends.
''' </summary>
Public Class WizardTests

    ''' <summary>
    ''' The chips at 21h and 25h differ in 43h and 6Fh and are listed as a 4-pair platform quad and
    ''' a type 2 chip.
    ''' </summary>
    Private Const TwoChips As String = "21 1B=64 43=3A 6F=02 41=09" & vbLf & "25 1B=64 43=09 41=09"

    <Fact>
    Public Sub ScanListsEachChipAtItsAddressAndSelectsTheFirst()
        RunUi(
            Sub()
                Dim wizard = ScannedWizard(TwoChips)
                Dim items = wizard.cbI2CAddress.Items.Cast(Of String).ToList()
                ' The list has 16 entries, one per address from 20h, so index 1 is 21h. The first
                ' chip found is selected and its address is kept in Tag.
                Assert.Equal(16, items.Count)
                Assert.Equal("21h - OBDEREN9101-1 Platform PSE -- 4-pair Quad", items(1))
                Assert.Equal("25h - OBDEREN4271/90B (Type 2 PSE)", items(5))
                Assert.Equal(14, items.Where(Function(i) i.EndsWith("Empty")).Count())
                Assert.Equal(1, wizard.cbI2CAddress.SelectedIndex)
                Assert.Equal(&H21, CInt(wizard.cbI2CAddress.Tag))
            End Sub)
    End Sub

    <Fact>
    Public Sub ScanWithNoChipSaysSoAndKeepsTheStepsOff()
        RunUi(
            Sub()
                Dim caption As String = Nothing
                ' The handler records the modal box's caption and closes it, and it must be
                ' registered before the scan that shows the box.
                OnModal(Function(box)
                            caption = box.Text
                            box.Close()
                            Return True
                        End Function)
                ' The only device sits at 40h, outside the scanned addresses, so the scan finds no
                ' chip.
                Dim wizard = ScannedWizard("# no chips" & vbLf & "40 00=01")
                Assert.Equal("Communication Error", caption)
                Assert.Equal(0, wizard.cbI2CAddress.SelectedIndex)
                Assert.False(wizard.bQuickLaunch.Enabled)
                Assert.False(wizard.bAdvancedOptions.Enabled)
                Assert.False(wizard.gbDownload.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAChipShowsItsRevisionAndMaxPowerAndWarnsOnceOfAutoPin()
        RunUi(
            Sub()
                Dim warnings As Integer = 0
                ' Every modal box is closed, and each one mentioning the AUTO Pin counts as a
                ' warning.
                OnModal(Function(box)
                            If MessageText(box).Contains("AUTO Pin") Then warnings += 1
                            box.Close()
                            Return False
                        End Function)
                ' Chip 23h adds firmware 08h plus registers 46h and 11h, which show as the single-
                ' and dual-signature max power choices.
                Dim wizard = ScannedWizard(TwoChips & vbLf & "23 1B=64 43=3A 41=08 46=5A 11=01")
                wizard.cbI2CAddress.SelectedIndex = 3
                Pump(400)
                Assert.Equal("0x08", wizard.lFirmwareRev.Text)
                Assert.Equal("Class 6", wizard.cbPSEMaxPowerSS.Text)
                Assert.Equal("(2x) Class 4", wizard.cbPSEMaxPowerDS.Text)
                Assert.True(wizard.bQuickLaunch.Enabled AndAlso wizard.bAdvancedOptions.Enabled)
                ' Reselecting the chip after another one must not warn again, so the count stays
                ' at one.
                wizard.cbI2CAddress.SelectedIndex = 1
                wizard.cbI2CAddress.SelectedIndex = 3
                Pump(400)
                Assert.Equal(1, warnings)
            End Sub)
    End Sub

    <Fact>
    Public Sub DownloadChoiceFollowsTheSelectedChipsRevision()
        RunUi(
            Sub()
                ' Chip 23h reports firmware 07h, below the 09h of the chip at 21h.
                Dim wizard = ScannedWizard(TwoChips & vbLf & "23 1B=64 43=3A 41=07")
                wizard.bAdvancedOptions.PerformClick()
                ' For the first chip, at 09h, the wizard keeps the loaded firmware and disables
                ' download.
                Assert.True(wizard.rbCurrentlyLoaded.Checked)
                Assert.False(wizard.bDownloadFirmware.Enabled)
                ' Selecting the older chip logs a recommendation and switches to file download.
                wizard.cbI2CAddress.SelectedIndex = 3
                Assert.Contains("Code Download is recommended", wizard.rtbLog.Text)
                Assert.True(wizard.rbFileDownload.Checked)
                Assert.True(wizard.bDownloadFirmware.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedOptionsOpensStepTwoAndTheRevisionLabelRereadsIt()
        RunUi(
            Sub()
                Dim wizard = ScannedWizard(TwoChips)
                wizard.bAdvancedOptions.PerformClick()
                Assert.True(wizard.gbDownload.Enabled)
                ' The new revision shows only after the label is clicked to reread it.
                m_address.registerWrite(&H21, &H41, &H7)
                ClickOn(wizard.Label4)
                Assert.Equal("0x07", wizard.lFirmwareRev.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EmbeddedDownloadWritesThePackage()
        RunUi(
            Sub()
                Dim wizard = ScannedWizard(TwoChips)
                wizard.bAdvancedOptions.PerformClick()
                ' Automatic download writes the built-in package of 256 bytes and enables the init
                ' step on success.
                wizard.rbCurrentlyLoaded.Checked = True
                wizard.rbAutoDownload.Checked = True
                wizard.bDownloadFirmware.PerformClick()
                Assert.Contains("Wrote 256 bytes", wizard.rtbLog.Text)
                Assert.Contains("Download Successful!", wizard.rtbLog.Text)
                Assert.True(wizard.gbInitPSE.Enabled)
            End Sub)
    End Sub

    Private Shared Function DownloadFromFile(ByVal bytes As Integer) As String
        Dim log As String = Nothing
        RunUi(
            Sub()
                ' A file of the given length filled with 5Ah is written, and the file dialog
                ' handler supplies its path.
                Dim package As String = TempPath("package")
                File.WriteAllBytes(package, Enumerable.Repeat(CByte(&H5A), bytes).ToArray())
                OnModal(Function(dialog) FillFileDialog(dialog, package))
                Dim wizard = ScannedWizard(TwoChips)
                wizard.bAdvancedOptions.PerformClick()
                wizard.rbFileDownload.Checked = True
                wizard.bDownloadFirmware.PerformClick()
                ' The log is copied out so the assertions can run after RunUi returns.
                log = wizard.rtbLog.Text
            End Sub)
        Return log
    End Function

    <Fact>
    Public Sub FileDownloadWritesTheChosenFile()
        Dim log = DownloadFromFile(100)
        Assert.Contains("Wrote 100 bytes", log)
        Assert.Contains("Download Successful!", log)
    End Sub

    <Fact>
    Public Sub EmptyFileDownloadFails()
        ' An empty file must log a failure and no success.
        Dim log = DownloadFromFile(0)
        Assert.Contains("Download Failure", log)
        Assert.DoesNotContain("Download Successful!", log)
    End Sub

    Private Shared Function Initialised(ByVal auto As Boolean) As Dictionary(Of Integer, Byte)
        Dim regs As New Dictionary(Of Integer, Byte)
        RunUi(
            Sub()
                Dim wizard = ScannedWizard(TwoChips)
                wizard.bAdvancedOptions.PerformClick()
                wizard.bDownloadSkip.PerformClick()
                Assert.Contains("Skipped download", wizard.rtbLog.Text)
                If auto Then wizard.rbInitAuto.Checked = True Else wizard.rbInitSemiAuto.Checked = True
                wizard.cbPSEMaxPowerSS.SelectedIndex = 4
                wizard.cbPSEMaxPowerDS.SelectedIndex = 2
                wizard.bInitPSE.PerformClick()
                Assert.True(wizard.bLaunch.Enabled)
                ' The registers are read from 21h inside the UI run and handed back for the
                ' callers' assertions.
                For Each reg As Integer In {&H12, &H13, &H14, &H1E, &H46, &H4B, &H50, &H55}
                    regs(reg) = m_address.registerRead(&H21, reg)
                Next
            End Sub)
        Return regs
    End Function

    <Fact>
    Public Sub AutoInitWritesModeAndClasses()
        Dim regs = Initialised(True)
        Assert.Equal(&HFF, regs(&H12))
        Assert.Equal(&HF, regs(&H13))
        Assert.Equal(&HFF, regs(&H14))
        Assert.Equal(&H55, regs(&H1E))
        For Each hpmd As Integer In {&H46, &H4B, &H50, &H55}
            Assert.Equal(&HA0, regs(hpmd))      ' class 7 (4 << 3) and dual class 5 (2 << 6)
        Next
    End Sub

    <Fact>
    Public Sub SemiAutoInitWritesSemiAutoMode()
        ' Semi-automatic init writes AAh to 12h, where automatic init writes FFh.
        Assert.Equal(&HAA, Initialised(False)(&H12))
    End Sub

    <Fact>
    Public Sub SkipInitThenLaunchShowsTheDashboardForTheChip()
        RunUi(
            Sub()
                Dim wizard = ScannedWizard(TwoChips)
                wizard.bAdvancedOptions.PerformClick()
                wizard.bDownloadSkip.PerformClick()
                wizard.bInitSkip.PerformClick()
                Assert.Contains("Skipped init", wizard.rtbLog.Text)
                ' Launch hides the wizard and shows the dashboard titled with the chosen entry,
                ' with port 1's pair A detection enabled for the 4-pair chip.
                wizard.bLaunch.PerformClick()
                Dim dashboard = Global.valroro.My.MyProject.Forms.allMode
                Assert.True(dashboard.Visible)
                Assert.False(wizard.Visible)
                Assert.Equal("21h - OBDEREN9101-1 Platform PSE -- 4-pair Quad", dashboard.tbI2CAddress.Text)
                Assert.True(dashboard.PortStatus1.lDetectResult1A.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub QuickLaunchTakesTwoPairModeFromTheEntry()
        RunUi(
            Sub()
                ' A chip at 22h without 6Fh=02h is listed as a 2-pair quad, and quick launch goes
                ' straight to the dashboard.
                Dim wizard = ScannedWizard("22 1B=64 43=3A 41=09")
                wizard.bQuickLaunch.PerformClick()
                Dim dashboard = Global.valroro.My.MyProject.Forms.allMode
                Assert.True(dashboard.Visible)
                Assert.Equal("22h - OBDEREN9101-1 Platform PSE -- 2-pair Quad", dashboard.tbI2CAddress.Text)
                ' In 2-pair mode, port 1's pair A detection label stays disabled.
                Assert.False(dashboard.PortStatus1.lDetectResult1A.Enabled)
            End Sub)
    End Sub

End Class
