Namespace My
    Partial Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DateExample.DateHost
        End Sub
    End Class
End Namespace
