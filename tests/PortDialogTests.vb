Public Class PortDialogTests

    ' Port 2 of a semi-auto quad, with its settings; status and power are added by each test.
    Private Const Chip As String =
        "20 1B=64 43=3A 6F=02 41=09 12=08 15=20 1E=A0 4B=5A 4C=62 4D=C0 76=30 2E=10 2F=13 36=20 37=01"

    ' Opens Port 2 Actions from the dashboard, runs work on it while it is open, and closes it.
    Private Shared Sub WithPortActions(ByVal board As String, ByVal work As Action(Of PortControls))
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Chip & vbLf & board)
                ' The watcher is armed before the click, because PerformClick on bPortActions2
                ' returns only after the modal dialog has been closed.
                Dim check = WhenModal(work)
                dashboard.bPortActions2.PerformClick()
                check()
            End Sub)
    End Sub

    ''' <summary>
    ''' For port 2, 0x6C=CC sets both channels' pe bits (0x0C) and pg bits (0xC0), and 0x10=22 sets
    ''' its port bits; Detected leaves all of them clear.
    ''' </summary>
    Private Const Powered As String = "20 0D=44 66=C4 67=C4 4E=6C 10=22 6C=CC"
    Private Const Detected As String = "20 0D=44 66=C4 67=C4"

    <Fact>
    Public Sub OpeningShowsTheSettingsAndTheLiveStatus()
        ' 0x4A is port 2's hpfeat; with bit 1, autoclass disable, clear, chk_AcsReqP is checked,
        ' and 4A=02 unchecks it.
        WithPortActions(Powered & " 4A=00",
            Sub(dialog)
                Assert.Equal("Semi-Auto", dialog.cb_Opmd.Text)
                Assert.True(dialog.chk_AcsReqP.Checked)
                Assert.Equal("Enabled", dialog.cb_Legacy.Text)
                Assert.Equal("Enabled", dialog.cb_4pvalid.Text)
                Assert.Equal("Cl. 6", dialog.cb_MaxPwrSS.Text)
                Assert.Equal("Cl. 4", dialog.cb_MaxPwrDS.Text)
                Assert.Equal(17.1D, dialog.ud_Tlim.Value)
                Assert.Equal("Cl. 4/SS", dialog.cb_Cut.Text)
                Assert.Equal("3.5mA", dialog.cb_Dis.Text)
                Assert.Equal("Cl. 4-6/SS", dialog.cb_Lim.Text)
                ' 0x76=30 is 48 counts of 0.54 W, which is 25.92 W; the Apply test's 10.8 W
                ' likewise becomes 20.
                Assert.Equal(25.92D, dialog.ud_Pcut.Value)
                Assert.Equal("Detect Good", dialog.lDetectResult.Text)
                Assert.Equal(gcColorRwAlarmSet, dialog.lDetectResult.BackColor)
                Assert.Equal("Class 4", dialog.lClassResult.Text)
                Assert.Equal("Class 4 (25.5W)", dialog.lPseAllocPwr.Text)
                Assert.True(dialog.pbPortLEDOn1A.Visible AndAlso dialog.pbPortLEDOn1B.Visible)
                Assert.Equal(1, m_address.registerRead(&H20, &H4A))      ' status lock while open
            End Sub)
    End Sub

    <Fact>
    Public Sub OpeningAndClosingLeavesTheAutoclassDisableBit()
        WithPortActions(Powered & " 4A=02",
            Sub(dialog)
                Assert.False(dialog.chk_AcsReqP.Checked)
            End Sub)
        Assert.Equal(2, m_address.registerRead(&H20, &H4A))
    End Sub

    <Fact>
    Public Sub ApplyWritesTheChosenLimits()
        WithPortActions(Powered,
            Sub(dialog)
                dialog.cb_Cut.SelectedItem = "Cl. 5/SS"
                dialog.cb_Dis.SelectedItem = "7.5mA"
                dialog.cb_Lim.SelectedItem = "Cl. 7/SS"
                dialog.cb_MaxPwrSS.SelectedItem = "Cl. 8"
                dialog.ud_Pcut.Value = 10.8D
                dialog.ud_Tlim.Value = 3.42D
                dialog.b_Apply.PerformClick()
            End Sub)
        Assert.Equal(&H5F Or &H80, m_address.registerRead(&H20, &H4C))
        Assert.Equal(208, m_address.registerRead(&H20, &H4D))
        Assert.Equal(&H6A, m_address.registerRead(&H20, &H4B))
        Assert.Equal(20, m_address.registerRead(&H20, &H76))
        Assert.Equal(&H20, m_address.registerRead(&H20, &H1E))
        ' In Auto mode the limit controls are off, and Apply keeps what the chip holds.
        WithPortActions("20 12=0C", Sub(dialog) dialog.b_Apply.PerformClick())
        Assert.Equal(&H62, m_address.registerRead(&H20, &H4C))
        Assert.Equal(&HC0, m_address.registerRead(&H20, &H4D))
        Assert.Equal(&H30, m_address.registerRead(&H20, &H76))
    End Sub

    <Fact>
    Public Sub PowerOnChannelAPowersIt()
        WithPortActions(Detected,
            Sub(dialog)
                dialog.chk_LogModeVerbose.Checked = True
                dialog.b_OnA.PerformClick()
                Assert.Contains("Power On Complete", dialog.rtbCmdLog.Text)
                Assert.Contains("RegAddr: lpwrpb  Data: 02", dialog.rtbCmdLog.Text)
                Assert.True(WaitFor(Function() dialog.pbPortLEDOn1A.Visible))
                Assert.False(dialog.pbPortLEDOn1B.Visible)
            End Sub)
        Assert.Equal(&H44, m_address.registerRead(&H20, &H6C))
    End Sub

    <Fact>
    Public Sub PowerOnBothWithAutoclassShowsThePdsAutoclassPower()
        WithPortActions(Detected & " 4A=00 4E=6D",
            Sub(dialog)
                Assert.True(dialog.chk_AcsReqP.Checked)
                dialog.b_OnBoth.PerformClick()
                Assert.Contains("Physical Layer Autoclass was requested by PD", dialog.rtbCmdLog.Text)
                ' The board's 36=20 37=01 give 0x0120 = 288 once the done bit is left out, and 288
                ' counts of 0.03375 W, the dashboard's power scale, are 9.72 W.
                Assert.Equal("9.72W", dialog.lAcsPower.Text)
            End Sub)
        ' 9.72 W is 18 counts of 0.54 W, and the cut lands one count above, at 19.
        Assert.Equal(19, m_address.registerRead(&H20, &H76))
    End Sub

    <Fact>
    Public Sub PowerOnAnAlreadyPoweredChannelSaysSoAndWritesNothing()
        WithPortActions(Detected,
            Sub(dialog)
                ' 0x40 is the pg bit of port 2 channel A, so A reads as powered before the click.
                m_address.registerWrite(&H20, &H6C, &H40)
                dialog.b_OnA.PerformClick()
                Assert.Contains("Channel A is already powered", dialog.rtbCmdLog.Text)
            End Sub)
        ' 0x6E, lpwrpb, is not in the board, so 0 shows that no power-on command was written.
        Assert.Equal(0, m_address.registerRead(&H20, &H6E))
    End Sub

    <Fact>
    Public Sub ManualAutoclassMeasuresAndSetsThePowerCut()
        WithPortActions(Powered & " 4A=02",
            Sub(dialog)
                dialog.b_AcsReqL.PerformClick()
                Assert.Equal("Power = 9.72W", dialog.lAcsPower.Text)
            End Sub)
        Assert.Equal(19, m_address.registerRead(&H20, &H76))
        Assert.Equal(2, m_address.registerRead(&H20, &H4A) And &H6)     ' request cleared, autoclass still disabled
    End Sub

    <Fact>
    Public Sub PowerOffClearsThePower()
        WithPortActions(Powered,
            Sub(dialog)
                dialog.b_PowerOffBoth.PerformClick()
                Assert.True(WaitFor(Function() Not dialog.pbPortLEDOn1A.Visible AndAlso Not dialog.pbPortLEDOn1B.Visible))
            End Sub)
        Assert.Equal(0, m_address.registerRead(&H20, &H6C))
        Assert.Equal(0, m_address.registerRead(&H20, &H10))
    End Sub

    <Fact>
    Public Sub SuggestionForChannelAWithChannelBOnCountsBsClass()
        ' Dual signature: A class 1 detected, B class 4 on (allocated code 3).
        WithPortActions("20 0D=4F 66=94 67=C4 6C=88 4E=60",
            Sub(dialog)
                dialog.b_SuggestThresh.PerformClick()
                Assert.Contains("Channel B already on", dialog.rtbCmdLog.Text)
                Assert.Equal("Cl. 4/DS", dialog.cb_Cut.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PortModeApplyWritesModeAndClassesThatReopenShows()
        RunUi(
            Sub()
                Dim dashboard = LaunchedDashboard(Chip)
                Dim check = WhenModal(Of portMode)(
                    Sub(dialog)
                        Assert.Equal("Semi-Auto", dialog.cb_Opmd.Text)
                        dialog.cb_Opmd.SelectedItem = "Auto"
                        dialog.cb_atMode.SelectedItem = "Enabled"
                        dialog.cb_Legacy.SelectedItem = "Disabled"
                        dialog.cb_4pvalid.SelectedItem = "Disabled"
                        dialog.cb_MaxPwrSS.SelectedItem = "Cl. 7"
                        dialog.cb_MaxPwrDS.SelectedItem = "Cl. 5"
                        dialog.b_Apply.PerformClick()
                    End Sub)
                dashboard.bPortMode2.PerformClick()
                check()
                ' Bits 2 and 3 of 0x12 hold port 2's mode: Chip's 0x08 reads as Semi-Auto, and
                ' Auto writes 0x0C.
                Assert.Equal(&HC, m_address.registerRead(&H20, &H12))
                Assert.Equal(&H10, m_address.registerRead(&H20, &H4A))
                check = WhenModal(Of portMode)(
                    Sub(dialog)
                        Assert.Equal("Auto", dialog.cb_Opmd.Text)
                        Assert.Equal("Enabled", dialog.cb_atMode.Text)
                        Assert.Equal("Disabled", dialog.cb_Legacy.Text)
                        Assert.Equal("Disabled", dialog.cb_4pvalid.Text)
                        Assert.Equal("Cl. 7", dialog.cb_MaxPwrSS.Text)
                        Assert.Equal("Cl. 5", dialog.cb_MaxPwrDS.Text)
                    End Sub)
                dashboard.bPortMode2.PerformClick()
                check()
                ' A link that stops answering is reported once, when the dialog opens.
                m_address.registerWrite(&H20, &H1B, 0)
                Dim messages As New List(Of String)
                ' The watcher returns False after each message box, so it keeps watching and would
                ' catch a second message too; portMode, skipped at once, is already marked seen
                ' and is not offered again.
                OnModal(Function(box)
                            If TypeOf box Is portMode Then Return False
                            messages.Add(MessageText(box))
                            box.Close()
                            Return False
                        End Function)
                dashboard.bPortMode2.PerformClick()
                Assert.Equal({"Form disabled due to I2C error!"}, messages)
            End Sub)
    End Sub

End Class
