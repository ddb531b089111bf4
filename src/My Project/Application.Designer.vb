Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ralneNex.MainForm
        End Sub
    End Class
End Namespace
