Namespace My
    Partial Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.EditorExample.EditorHost
        End Sub
    End Class
End Namespace
