<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Test harness: each test runs on a UI thread of its own, so the program's default form instances
' start fresh; it brings its own board file for the device stand-in, pumps window events, and
' answers the program's modal windows from a timer.
Module Harness

    Public Sub RunUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                    For Each path As String In tempFiles
                        File.Delete(path)
                    Next
                    tempFiles.Clear()
                End Try
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private ReadOnly tempFiles As New List(Of String)

    ' A path for a file of the test's own, deleted when the test ends.
    Public Function TempPath(ByVal kind As String) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "valroro-" & Guid.NewGuid().ToString("N") & "-" & kind)
        tempFiles.Add(path)
        Return path
    End Function

    ' Writes a board file of the test's own and points the stand-in at it.
    Public Function UseBoard(ByVal text As String) As String
        Dim path As String = TempPath("board")
        File.WriteAllText(path, text)
        Environment.SetEnvironmentVariable("VALRORO_BOARD", path)
        Return path
    End Function

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    ' Pumps events until the condition holds or the time is up.
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            If condition() Then Return True
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < until
        Return condition()
    End Function

    ' Calls answer for each modal window that opens from now on, until it returns True.
    Public Sub OnModal(ByVal answer As Func(Of Form, Boolean))
        Dim seen As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Modal AndAlso f.Visible AndAlso seen.Add(f) AndAlso answer(f) Then
                        timer.Stop()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ' Runs work on the next modal window of type T while it is open, then closes it; the returned
    ' check, called after the window has gone, rethrows what work threw.
    Public Function WhenModal(Of T As Form)(ByVal work As Action(Of T)) As Action
        Dim shown As Boolean = False
        Dim failure As Exception = Nothing
        OnModal(Function(f)
                    If Not TypeOf f Is T Then Return False
                    shown = True
                    Try
                        work(DirectCast(f, T))
                    Catch ex As Exception
                        failure = ex
                    End Try
                    f.Close()
                    Return True
                End Function)
        Return Sub()
                   Assert.True(shown, GetType(T).Name & " was not shown")
                   If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
               End Sub
    End Function

    ' The text of a message box window.
    Public Function MessageText(ByVal box As Form) As String
        Dim field = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, box.Text, CStr(field.GetValue(box)))
    End Function

    ' Raises a control's event through its protected On... method, as a user's action does.
    Public Sub Raise(Of T As Control)(ByVal target As T, ByVal onMethod As String, ByVal args As EventArgs)
        GetType(T).GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    ' Clicks a control that has no PerformClick, such as a label or a picture.
    Public Sub ClickOn(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ' Clicks the content of a grid cell, as a click on a cell's button does.
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(column, row))
    End Sub

    ' Fills a file dialog window with a path and confirms it.
    Public Function FillFileDialog(ByVal dialog As Form, ByVal path As String) As Boolean
        Dim nameBox = dialog.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        If nameBox Is Nothing Then Return False
        nameBox.Text = path
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
        Return True
    End Function

    ' Shows the connection wizard as the program starts it and scans the bus.
    Public Function ScannedWizard(ByVal board As String) As ConnectToPSE
        UseBoard(board)
        Dim wizard As ConnectToPSE = Global.valroro.My.MyProject.Forms.ConnectToPSE
        wizard.Show()
        wizard.bScanDevices.PerformClick()
        Return wizard
    End Function

    ' The dashboard as Quick Launch opens it for the first chip of the board, after its first poll.
    Public Function LaunchedDashboard(ByVal board As String) As allMode
        ScannedWizard(board).bQuickLaunch.PerformClick()
        Dim dashboard As allMode = Global.valroro.My.MyProject.Forms.allMode
        WaitFor(Function() dashboard.lSystemVoltage.Text.EndsWith("V"))
        Return dashboard
    End Function

End Module
