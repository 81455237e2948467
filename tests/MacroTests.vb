Public Class MacroTests

    Private Const Board As String = "20 1B=64 43=3A 6F=02 41=09 2E=10 2F=13 12=AA 14=3C"

    ' The macro tool as the dashboard's Macro... button opens it.
    Private Shared Function OpenedMacroTool() As i2cMacro
        LaunchedDashboard(Board).bI2cMacro.PerformClick()
        Return Global.valroro.My.MyProject.Forms.i2cMacro
    End Function

    <Fact>
    Public Sub ReadVerifyWriteAndWaitEachAddALine()
        RunUi(
            Sub()
                Dim macro = OpenedMacroTool()
                macro.tbI2CChip.Text = "20"
                macro.tbI2CAddress.Text = "13"
                macro.tbI2CWrData.Text = "C3"
                macro.bWrI2C.PerformClick()
                macro.bRdI2C.PerformClick()
                Assert.Equal("C3", macro.tbI2CRdData.Text)
                macro.tbRdExpected.Text = "C0"
                macro.tbRdMask.Text = "F0"
                ' C3 masked with F0 is C0, the expected value; the logged line keeps read,
                ' expected and mask in that order.
                macro.bRdVerifyI2C.PerformClick()
                macro.tbWaitMS.Text = "250"
                macro.bWait.PerformClick()
                Assert.Equal({"Normal     - Write - 20 - 13 - C3 -    -    -   ",
                              "Normal     - Read  - 20 - 13 - C3 -    -    -   ",
                              "Normal     - RdVer - 20 - 13 - C3 - C0 - F0 - 00",
                              "Wait       -   250 -    -    -    -    -    -   "}, macro.rtbMacro.Lines)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavedMacroOpensAgainTheSame()
        RunUi(
            Sub()
                Dim macro = OpenedMacroTool()
                macro.tbI2CChip.Text = "20"
                macro.tbI2CAddress.Text = "12"
                macro.bRdI2C.PerformClick()
                macro.bWait.PerformClick()
                Dim text = macro.rtbMacro.Text
                Dim file = TempPath("macro.i2c")
                ' One path answers both the save and the open dialog; each watcher stops once
                ' FillFileDialog has filled its dialog.
                OnModal(Function(dialog) FillFileDialog(dialog, file))
                macro.bSaveMacro.PerformClick()
                macro.bClearMacro.PerformClick()
                Assert.Equal("", macro.rtbMacro.Text)
                OnModal(Function(dialog) FillFileDialog(dialog, file))
                macro.bLoadMacro.PerformClick()
                ' Loading may add trailing line feeds, so they are trimmed before comparing.
                Assert.Equal(text, macro.rtbMacro.Text.TrimEnd(ControlChars.Lf))
            End Sub)
    End Sub

    ' Runs a macro text in the Execute window and returns it after the run.
    Private Shared Sub RunMacro(ByVal lines As String, ByVal check As Action(Of i2cExecute))
        RunUi(
            Sub()
                Dim macro = OpenedMacroTool()
                macro.rtbMacro.Text = lines
                macro.bRegress.PerformClick()
                Dim runner As i2cExecute = Global.valroro.My.MyProject.Forms.i2cExecute
                Assert.True(runner.Visible)
                runner.bRun.PerformClick()
                check(runner)
            End Sub)
    End Sub

    <Fact>
    Public Sub RunReplaysTheMacroAndPasses()
        ' Comment lines and both the padded and the short Wait forms must be accepted; Passed!
        ' needs 0x14 to read back 0F under mask FF.
        RunMacro("// set detena" & vbLf &
                 "Normal     - Write - 20 - 14 - 0F -    -    -   " & vbLf &
                 "Wait       -    50 -    -    -    -    -    -   " & vbLf &
                 "Wait - 10" & vbLf &
                 "Normal     - RdVer - 20 - 14 - 00 - 0F - FF - 00",
            Sub(runner)
                Assert.Equal("Passed!", runner.tbStatus.Text)
                Assert.Equal(&HF, m_address.registerRead(&H20, &H14))
                Assert.Contains("// set detena", runner.rtbRegress.Text)
                Assert.Contains("Wait       -    50", runner.rtbRegress.Text)
                runner.bClear.PerformClick()
                Assert.Equal("", runner.rtbRegress.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadVerifyAgainstAnotherValueIsAMismatch()
        ' 0x14 still holds the board's 3C, and 3C masked with F0 is 30, not 50.
        RunMacro("Normal     - RdVer - 20 - 14 - 00 - 50 - F0 - 00",
            Sub(runner) Assert.Equal("Mismatch", runner.tbStatus.Text))
    End Sub

    <Fact>
    Public Sub CancelAbortsTheRun()
        RunUi(
            Sub()
                Dim macro = OpenedMacroTool()
                macro.rtbMacro.Text = String.Join(vbLf, Enumerable.Repeat("Wait       -   200 -    -    -    -    -    -   ", 5)) &
                                      vbLf & "Normal     - Write - 20 - 14 - 0F -    -    -   "
                macro.bRegress.PerformClick()
                Dim runner As i2cExecute = Global.valroro.My.MyProject.Forms.i2cExecute
                ' The timer clicks bRun only once its text reads Cancel, while the run is under
                ' way; five 200 ms waits leave about a second before the write.
                Dim canceller As New Timer With {.Interval = 50}
                AddHandler canceller.Tick, Sub()
                                               If runner.bRun.Text = "Cancel" Then canceller.Stop() : runner.bRun.PerformClick()
                                           End Sub
                canceller.Start()
                ' The checks follow at once, so PerformClick returns only after the run, cancel
                ' included, has ended.
                runner.bRun.PerformClick()
                Assert.Equal("Aborted", runner.tbStatus.Text)
                Assert.Equal("Run", runner.bRun.Text)
                ' 0x14 still holds the board's 0x3C, so the write after the waits never ran.
                Assert.Equal(&H3C, m_address.registerRead(&H20, &H14))
            End Sub)
    End Sub

End Class
