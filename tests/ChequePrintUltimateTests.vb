''' <summary>
''' 003: the program's start opens its main window.
''' </summary>
Public Class ChequePrintUltimateTests

    <Fact>
    Public Sub StartOpensFrmMain()
        OnUi(Sub()
                 Dim opened = StartedMainForm(New Global.MZ_Cheque_Print_Ultimate.My.MyApplication())
                 Assert.IsType(Of Global.MZ_Cheque_Print_Ultimate.frmMain)(opened)
                 Assert.IsAssignableFrom(Of DevExpress.XtraEditors.XtraForm)(opened)
             End Sub)
    End Sub
End Class
