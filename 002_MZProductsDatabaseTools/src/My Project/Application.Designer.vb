Namespace My
    Partial Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MZ_Products_Database_Tools.Form1
        End Sub
    End Class
End Namespace
