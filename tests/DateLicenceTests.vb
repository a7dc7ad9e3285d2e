Imports GARTALIN.Date

''' <summary>
''' 004: the licence-checked classes end in the licence refusal of the licence service.
''' </summary>
Public Class DateLicenceTests

    <Fact>
    Public Sub CalendarIsRefused()
        AssertLicenceRefused(Sub() Call New Calendar().GregorianToJalali("2024/02/14"))
    End Sub

    <Fact>
    Public Sub SunCalendarIsRefused()
        AssertLicenceRefused(Sub() SunCalendar.SunCalendar.IsShamsi("1402/11/25"))
    End Sub

    <Fact>
    Public Sub SunCalendarNowIsRefused()
        AssertLicenceRefused(Sub() Call SunCalendar.Now.Current.ShortDate.ToString())
    End Sub

    <Fact>
    Public Sub CalendarViewIsRefused()
        OnUi(Sub() AssertLicenceRefused(Sub()
                                       Dim view As New CalendarView()
                                   End Sub))
    End Sub
End Class
