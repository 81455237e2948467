Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.valroro.ConnectToPSE
        End Sub
    End Class
End Namespace
