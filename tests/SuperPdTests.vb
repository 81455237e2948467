''' <summary>
''' Exercises the super PD tool, opened from the dashboard's logo, against a board whose devices the
''' grid reads and writes through m_address. Grid rows are indexed by address minus 40h, and only
''' rows for devices that report as super PDs are visible, so row 1 is 41h and row 5 is 45h. Tests
''' edit cells or press preset and config buttons, then check register bytes directly. They also
''' write to m_address to check that an explicit read or polling brings the change back into the
''' grid.
''' </summary>
Public Class SuperPdTests

    ' Super PDs at 0x40, 0x41 and 0x45; 0x42 answers but is no super PD.
    Private Const Board As String =
        "20 1B=64 43=3A 6F=02 41=09 2E=10 2F=13" & vbLf &
        "40 00=01 10=0C 20=71 21=13 22=09 23=05 25=13 12=30 13=04" & vbLf &
        "41 00=01 10=00 20=00 21=06 22=00 25=02" & vbLf &
        "42 00=02" & vbLf &
        "45 00=01 10=0B 20=01 21=03 22=06 25=03"

    ' The super PD tool as a click on the dashboard's logo opens it.
    Private Shared Function OpenedSuperPd() As superPd
        ' The dashboard is launched without a wizard scan, and the tool is then taken from the
        ' default form instance.
        ClickOn(LaunchedDashboard(Board).pbLinearLabel)
        Return Global.valroro.My.MyProject.Forms.superPd
    End Function

    Private Shared Function Cell(ByVal tool As superPd, ByVal row As Integer, ByVal column As String) As Object
        ' The column is named, and the raw Value is returned, so tests compare strings or Booleans
        ' exactly as stored.
        Return tool.dgvPd.Rows(row).Cells(column).Value
    End Function

    <Fact>
    Public Sub GridListsTheBoardsSuperPdsWithTheirSettings()
        RunUi(
            Sub()
                Dim tool = OpenedSuperPd()
                ' 42h answers with 00h=02h and stays hidden, so only rows 0, 1 and 5 are visible.
                Dim shown = tool.dgvPd.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) r.Index)
                Assert.Equal({0, 1, 5}, shown)
                ' Row 0 decodes 40h's registers, for example 10h=0Ch as POWERED and 21h=13h as R
                ' Good Nominal.
                Assert.Equal("POWERED", Cell(tool, 0, "State"))
                Assert.True(Cell(tool, 0, "PdEn"))
                Assert.True(Cell(tool, 0, "clsEn"))
                Assert.False(Cell(tool, 0, "AutoClsEn"))
                Assert.Equal("R Good Nominal", Cell(tool, 0, "Detect"))
                Assert.Equal("4 - Hi", Cell(tool, 0, "Cls"))
                Assert.True(Cell(tool, 0, "clsOver"))
                Assert.True(Cell(tool, 0, "markOver"))
                Assert.Equal("type3", Cell(tool, 0, "pdtype"))
                Assert.True(Cell(tool, 0, "DualSig"))
                Assert.Equal("3", Cell(tool, 0, "clsPulseCnt"))
                Assert.Equal("4", Cell(tool, 0, "ClsGranted"))
                Assert.Equal("Legacy A", Cell(tool, 1, "Detect"))
                Assert.Equal("INRUSH", Cell(tool, 5, "State"))
                ' Setting 45h's state register to 0Ch shows in the grid only after an explicit
                ' read of all rows.
                m_address.registerWrite(&H45, &H10, &HC)
                tool.bReadAll.PerformClick()
                Assert.Equal("POWERED", Cell(tool, 5, "State"))
                ' With no button pressed, polling must pick up 41h's new state within three
                ' seconds.
                m_address.registerWrite(&H41, &H10, &H2)
                Assert.True(WaitFor(Function() "MARK_1".Equals(Cell(tool, 1, "State")), 3000))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditedCellIsWrittenByWriteOutstandingAndReadBack()
        RunUi(
            Sub()
                Dim tool = OpenedSuperPd()
                ' In manual write mode an edit is only marked yellow until Write All sends it.
                tool.rbWriteManual.Checked = True
                tool.dgvPd.Rows(1).Cells("Detect").Value = "R Good High"
                Assert.Equal(Color.Yellow, tool.dgvPd.Rows(1).Cells("Detect").Style.BackColor)
                ' Write All sends only the edited row, so 41h's 21h becomes 14h while 40h keeps
                ' 13h.
                tool.bWriteAll.PerformClick()
                Assert.Equal(&H14, m_address.registerRead(&H41, &H21))
                Assert.Equal(&H13, m_address.registerRead(&H40, &H21))      ' untouched row kept
                tool.bReadAll.PerformClick()
                Assert.Equal("R Good High", Cell(tool, 1, "Detect"))
                ' In automatic mode an edit is written on its own, and 2 - Hi lands as 5 in
                ' register 22h.
                tool.rbWriteAuto.Checked = True
                tool.dgvPd.Rows(5).Cells("Cls").Value = "2 - Hi"
                Assert.True(WaitFor(Function() m_address.registerRead(&H45, &H22) = 5, 3000))
            End Sub)
    End Sub

    <Fact>
    Public Sub PresetsConfigureThePorts()
        RunUi(
            Sub()
                Dim tool = OpenedSuperPd()
                ' The single-signature class 5 preset writes 10 into 40h's 22h and 0 into 41h's, 3
                ' into each 25h, and 128 into 45h's 26h.
                tool.bAllSSClass5.PerformClick()
                Assert.Equal(10, m_address.registerRead(&H40, &H22))
                Assert.Equal(0, m_address.registerRead(&H41, &H22))
                Assert.Equal(3, m_address.registerRead(&H40, &H25))
                Assert.Equal(3, m_address.registerRead(&H41, &H25))
                Assert.Equal(128, m_address.registerRead(&H45, &H26))
                ' After a read, row 0 shows class 5 low, every visible row is enabled and dual
                ' signature is off.
                tool.bReadAll.PerformClick()
                Assert.Equal("5 - Lo", Cell(tool, 0, "Cls"))
                Assert.True({0, 1, 5}.All(Function(row) CBool(Cell(tool, row, "PdEn"))))
                Assert.False(Cell(tool, 0, "DualSig"))
                ' The dual-signature class 2 preset sets 41h's 22h to 4 and its 25h to 13h.
                tool.bAllDSClass2.PerformClick()
                Assert.Equal(4, m_address.registerRead(&H41, &H22))
                Assert.Equal(&H13, m_address.registerRead(&H41, &H25))
                ' Class 4 writes 8 and 49 into 45h's 22h and 20h, and reset then writes 128 into
                ' register 20h.
                tool.bAllClass4.PerformClick()
                Assert.Equal(8, m_address.registerRead(&H45, &H22))
                Assert.Equal(49, m_address.registerRead(&H45, &H20))
                tool.bAllReset.PerformClick()
                Assert.Equal(128, m_address.registerRead(&H41, &H20))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClassConfigAppliesCurrentCodesThatItReadsBack()
        RunUi(
            Sub()
                Dim tool = OpenedSuperPd()
                ' The class 5 current code 0289h is placed in 3Ah and 3Bh, low byte first, and the
                ' dialog shows it as 25.00.
                m_address.registerWrite(&H41, &H3A, &H89)
                m_address.registerWrite(&H41, &H3B, &H2)
                ' Column 13 of row 1 opens the class dialog for the PD at 41h.
                ClickCell(tool.dgvPd, 13, 1)
                Dim config As superClassConfig = Global.valroro.My.MyProject.Forms.superClassConfig
                Assert.True(config.Visible)
                Assert.Equal("OK", config.tbStatus.Text)
                Assert.Equal(25D, Math.Round(config.udClass5Current.Value, 2))
                config.udClass1Current.Value = 25D
                config.udMarkCurrent.Value = 10.24D
                ' Apply writes the class 1 current of 25 as the same code, 0289h, into 30h and
                ' 31h.
                config.bApply.PerformClick()
                Assert.Equal(&H89, m_address.registerRead(&H41, &H30))
                Assert.Equal(&H2, m_address.registerRead(&H41, &H31))
                Assert.Equal(&H6, m_address.registerRead(&H41, &H36))     ' 262 = 0x0106
                Assert.Equal(&H1, m_address.registerRead(&H41, &H37))
                ' Refresh rereads the registers, so the zeroed box returns to 25.
                config.udClass1Current.Value = 0
                config.bRefresh.PerformClick()
                Assert.Equal(25D, Math.Round(config.udClass1Current.Value, 2))
                ' Broadcast copies the settings to the other super PDs, 45h among them, and the PD
                ' box then reads 1.
                config.bBroadcast.PerformClick()
                Assert.Equal(m_address.registerRead(&H41, &H30), m_address.registerRead(&H45, &H30))
                Assert.Equal("1", config.tbPD.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CurrentConfigAppliesLoadSettingsAndPulses()
        RunUi(
            Sub()
                Dim tool = OpenedSuperPd()
                ' Column 16 of row 5 opens the current dialog for the PD at 45h.
                ClickCell(tool.dgvPd, 16, 5)
                Dim config As superCurrentConfig = Global.valroro.My.MyProject.Forms.superCurrentConfig
                Assert.True(config.Visible)
                config.udCurrent1.Value = 100D
                config.udTime1.Value = 300
                config.udInrushCurrent.Value = 50D
                config.chkEvilPD.Checked = True
                config.rbPulse.Checked = True
                ' Apply stores each value low byte first: 100 as 2615 in 42h and 43h, and the 300
                ' time in 52h and 53h. It also puts 3 in 58h and leaves bit 3 of 23h clear.
                config.bApply.PerformClick()
                Assert.Equal(&H37, m_address.registerRead(&H45, &H42))    ' 2615 = 0x0A37
                Assert.Equal(&HA, m_address.registerRead(&H45, &H43))
                Assert.Equal(&H2C, m_address.registerRead(&H45, &H52))    ' 300 = 0x012C
                Assert.Equal(&H1, m_address.registerRead(&H45, &H53))
                Assert.Equal(&H3, m_address.registerRead(&H45, &H58))
                Assert.Equal(0, m_address.registerRead(&H45, &H23) And &H8)
                ' Pulse Now sets bit 4 of register 23h.
                config.bPulseNow.PerformClick()
                Assert.Equal(&H10, m_address.registerRead(&H45, &H23) And &H10)
                config.udCurrent1.Value = 0
                ' Refresh restores both the current and the evil PD box from the device.
                config.bRefresh.PerformClick()
                Assert.Equal(100D, Math.Round(config.udCurrent1.Value, 2))
                Assert.True(config.chkEvilPD.Checked)
                ' Broadcast reaches 40h too, which then matches 45h's 42h.
                config.bBroadcast.PerformClick()
                Assert.Equal(m_address.registerRead(&H45, &H42), m_address.registerRead(&H40, &H42))
            End Sub)
    End Sub

End Class
