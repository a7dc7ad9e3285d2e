Imports System.ComponentModel
Imports GARTALIN.Date

''' <summary>
''' 004: the licence-checked classes end in the licence refusal of the licence service.
''' </summary>
Public Class DateLicenceTests

    Private Shared Sub AssertRefused(use As Action)
        Dim ex = Assert.Throws(Of TypeInitializationException)(use)
        Assert.IsType(Of LicenseException)(ex.InnerException)
    End Sub

    <Fact>
    Public Sub CalendarIsRefused()
        AssertRefused(Sub() Call New Calendar().GregorianToJalali("2024/02/14"))
    End Sub

    <Fact>
    Public Sub SunCalendarIsRefused()
        AssertRefused(Sub() SunCalendar.SunCalendar.IsShamsi("1402/11/25"))
    End Sub

    <Fact>
    Public Sub SunCalendarNowIsRefused()
        AssertRefused(Sub() Call SunCalendar.Now.Current.ShortDate.ToString())
    End Sub

    <Fact>
    Public Sub CalendarViewIsRefused()
        OnUi(Sub() AssertRefused(Sub()
                                       Dim view As New CalendarView()
                                   End Sub))
    End Sub
End Class
