Imports System.Globalization

Partial Public Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

    Dim _hijriCulture As CultureInfo

    Private Sub ShowMonth(ByVal pYear As Integer, ByVal pMonth As Integer)

        Dim nFirstDayInWeek As Integer = -1

        Dim egm As GregorianMonth
        Dim ehm As HijriMonth
        Dim ejm As JalaliMonth

        ' Clear all 42 day labels (six rows of seven) first, so days left over from the previously
        ' shown month never remain.
        For i As Integer = 1 To 42
            Me.tblDays.Controls("lbl" & i).Text = ""
        Next
        If Me.CalenderType = CalendarStyle.Gregorian Then
            Dim m1 As Date = Date.ParseExact(pYear & "/" & Format(pMonth, "00") & "/01", "yyyy/MM/dd", _gregorianCulture)
            Dim strMic As String = m1.ToString("ddd", _gregorianCulture.DateTimeFormat)

            nFirstDayInWeek = ParseNameToIndex(strMic)

            Dim nDaysInMonth As Integer = System.DateTime.DaysInMonth(m1.Year, m1.Month)
            RenderCalendarDays(nFirstDayInWeek, nDaysInMonth, m1.Year, m1.Month)
            ShowDate(Date.Now)
        ElseIf Me.CalenderType = CalendarStyle.Hijri Then
            Dim H As New HijriCalendar
            Dim Tarikh As New Date(pYear, pMonth, 1, H)
            ' The weekday is taken after stepping back _hijriDayOffset days, so that offset shifts
            ' where the grid starts.
            Dim StrTarikh As String = Tarikh.AddDays(-1 * _hijriDayOffset).ToString("ddd")

            nFirstDayInWeek = ParseNameToIndex(StrTarikh)
            Dim nDaysInMonth As Integer = _hijriCulture.Calendar.GetDaysInMonth(pYear, pMonth)

            RenderCalendarDays(nFirstDayInWeek, nDaysInMonth, pYear, pMonth)
            ShowDate(Date.Now)

        Else
            ' Building the Date with the Persian calendar converts Persian y/m/1 to a real
            ' instant, so its weekday name is correct.
            Dim m1 As New Date(pYear, pMonth, 1, Me._persianCalendar)
            Dim m As String = m1.ToString("ddd", _alternateCulture.DateTimeFormat)
            nFirstDayInWeek = ParseNameToIndex(m)
            Dim nDaysInMonth As Integer = GARTALIN.[Date].SunCalendar.SunCalendar.DaysInMonth(pYear, pMonth)
            RenderCalendarDays(nFirstDayInWeek, nDaysInMonth, pYear, pMonth)


            Dim dt1 As String = Date.Now.ToString("yyyy/MM/dd", _gregorianCulture)
            Dim perCul As GregorianCalendar = New GregorianCalendar()
            Dim m2 As New DateTime(CInt(Mid(dt1, 1, 4)), CInt(Mid(dt1, 6, 2)), CInt(Mid(dt1, 9, 2)), perCul)

            ' ShowDate gets today's Persian year, month and day stored in the fields of an
            ' ordinary Date. For example, Persian 1403/05/10 arrives as a Date whose Year is 1403.
            ShowDate(Date.ParseExact(Me._persianCalendar.GetYear(m2) & "/" & Format(Me._persianCalendar.GetMonth(m2), "00") & "/" & Format(Me._persianCalendar.GetDayOfMonth(m2), "00"), "yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture))


        End If

        If Me.CalenderType = CalendarStyle.Gregorian Then


            ' The month number is cast straight to the enum; ToString gives the member name, or
            ' the bare number if none matches.
            egm = CType(pMonth, GregorianMonth)
        ElseIf Me.CalenderType = CalendarStyle.Hijri Then
            ehm = CType(pMonth, HijriMonth)

        Else

            ejm = CType(pMonth, JalaliMonth)
        End If

        If Me.CalenderType = CalendarStyle.Gregorian Then
            Me.DMonth.Text = egm.ToString() & "  " & pYear & "/" & Format(pMonth, "00")
            ' Only the Gregorian view resets to left-to-right; Hijri and Persian titles are shown
            ' right-to-left.
            Me.DMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.btnToday.RightToLeft = System.Windows.Forms.RightToLeft.No

        ElseIf Me.CalenderType = CalendarStyle.Hijri Then

            Me.DMonth.Text = ehm.ToString() & "  " & pYear & "/" & Format(pMonth, "00")
            Me.DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Else

            Me.DMonth.Text = ejm.ToString() & "  " & pYear & "/" & Format(pMonth, "00")
            Me.DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        End If


    End Sub



End Class
