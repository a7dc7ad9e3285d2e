Imports System.ComponentModel
Imports System.Threading
Imports GARTALIN.Date

''' <summary>
''' 004: MonthViewCAL put on a form and shown as a host does, up to its subscription and licence
''' checks.
''' </summary>
Public Class MonthViewCALTests

    ''' <summary>Shows view on a form; returns what its Load threw (WinForms hands that on as a thread exception).</summary>
    Private Shared Function ShowOnForm(host As Form, view As MonthViewCAL) As List(Of Exception)
        Dim thrown As New List(Of Exception)
        Dim handler As ThreadExceptionEventHandler = Sub(sender, e) thrown.Add(e.Exception)
        AddHandler Application.ThreadException, handler
        Try
            host.Controls.Add(view)
            host.Show()
            Application.DoEvents()
        Finally
            RemoveHandler Application.ThreadException, handler
        End Try
        Return thrown
    End Function

    Private Shared Function Cell(view As MonthViewCAL, index As Integer) As Control
        Return view.tblDays.Controls("btnDay" & index)
    End Function

    <Fact>
    Public Sub ShowingEndsInTheLicenceRefusalWithTheGridUndrawnWhileUnpaid()
        OnUi(Sub()
                 Using host As New Form()
                     Dim view As New MonthViewCAL()
                     Dim thrown = ShowOnForm(host, view)
                     Dim refusal = Assert.IsType(Of TypeInitializationException)(Assert.Single(thrown))
                     Assert.IsType(Of LicenseException)(refusal.InnerException)
                     Assert.All(Enumerable.Range(1, 42), Sub(i) Assert.Equal("", Cell(view, i).Text))
                     Assert.Equal("Saturday", view.Day1Button.Text)
                     Assert.Equal(DateTime.Now.ToString("yyyy/MM/dd", New Globalization.CultureInfo("en-US")), view.DToday.Tag)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub PaidSubscriptionFillsTheMonthBeforeTheRefusal()
        OnUi(Sub()
                 Try
                     Using host As New Form()
                         Dim view As New MonthViewCAL()
                         ShowOnForm(host, view)
                         ' Paid once shown (today's month, the first shown, needs the hidden today
                         ' image), then the year view, back to 2024, and February.
                         GARTALIN.Warning.NO_Abonnement = False
                         view.DMonth.PerformClick()
                         Assert.Equal(CStr(DateTime.Now.Year), view.btnT.Text)
                         For year As Integer = DateTime.Now.Year To 2025 Step -1
                             view.GlassButton3.PerformClick()
                         Next
                         AssertLicenceRefused(Sub() view.MonthButton2.PerformClick())
                         ' 2024/02/01 is a Thursday: column 6 when the week starts on Saturday.
                         Assert.All(Enumerable.Range(1, 5), Sub(i) Assert.Equal("", Cell(view, i).Text))
                         Assert.Equal("01", Cell(view, 6).Text)
                         Assert.Equal("2024/02/01", Cell(view, 6).Tag)
                         Assert.Equal("29", Cell(view, 34).Text)
                         Assert.Equal("2024/02/29", Cell(view, 34).Tag)
                         Assert.All(Enumerable.Range(35, 8), Sub(i) Assert.Equal("", Cell(view, i).Text))
                     End Using
                 Finally
                     GARTALIN.Warning.NO_Abonnement = True
                 End Try
             End Sub)
    End Sub
End Class
