Namespace My
    Partial Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MZ_Cheque_Print_Ultimate.frmMain
        End Sub
    End Class
End Namespace
