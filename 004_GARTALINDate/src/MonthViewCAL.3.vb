#Region "Imports"
Imports GARTALIN.Windows.Forms
#End Region

#Region "The control"
Partial Public Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

    Private _hijriMonth As Integer

    ''' <summary>
    ''' Each header click climbs one level: Year to Decade, Decade to Century. In Century mode the
    ''' mode stays put and the century grid is rebuilt from the current header. In Month mode
    ''' neither branch below runs.
    ''' </summary>
    Private Sub ShowDecadeRange(ByVal e As Object, ByVal am As EventArgs) Handles btnT.Click
        If _viewMode = ViewMode.Year Then
            _viewMode = ViewMode.Decade
        ElseIf _viewMode = ViewMode.Decade Then
            _viewMode = ViewMode.Century
        End If
        If _viewMode = ViewMode.Decade Then
            ' The header must hold a plain number here, or CDbl throws. The year is rounded down
            ' to its decade, e.g. 2024 - 4 = 2020, shown as "2020-2029".
            Dim i As Integer = (CDbl(Me.btnT.Text) - CDbl(Me.btnT.Text) Mod 10)
            btnT.Text = i & "-" & (i + 9)
            btnT.Tag = i
            ' Twelve cells show the ten years of the decade plus one on each side, e.g. 2019
            ' through 2030.
            MonthButton1.Text = i - 1
            MonthButton2.Text = i
            MonthButton3.Text = i + 1
            MonthButton4.Text = i + 2
            MonthButton5.Text = i + 3
            MonthButton6.Text = i + 4
            MonthButton7.Text = i + 5
            MonthButton8.Text = i + 6
            MonthButton9.Text = i + 7
            MonthButton10.Text = i + 8
            MonthButton11.Text = i + 9
            MonthButton12.Text = i + 10
        End If
        If _viewMode = ViewMode.Century Then
            ' The header now reads like "2020-2029", so only the part before the dash is parsed.
            Dim parts() As String = Me.btnT.Text.Split("-")
            ' The first year is rounded down to its century, e.g. 2020 - 20 = 2000, shown as
            ' "2000-2099".
            Dim i As Integer = (CDbl(parts(0)) - CDbl(parts(0)) Mod 100)
            btnT.Tag = i
            btnT.Text = i & "-" & (i + 99)
            ' The cells list the century's ten decades plus one on each side, e.g. "1990-1999"
            ' through "2100-2109".
            MonthButton1.Text = CStr(i - 10) & "-" & CStr(i - 1)
            MonthButton2.Text = i & "-" & (i + 9)
            MonthButton3.Text = CStr(i + 10) & "-" & CStr(i + 19)
            MonthButton4.Text = CStr(i + 20) & "-" & CStr(i + 29)
            MonthButton5.Text = CStr(i + 30) & "-" & CStr(i + 39)
            MonthButton6.Text = CStr(i + 40) & "-" & CStr(i + 49)
            MonthButton7.Text = CStr(i + 50) & "-" & CStr(i + 59)
            MonthButton8.Text = CStr(i + 60) & "-" & CStr(i + 69)
            MonthButton9.Text = CStr(i + 70) & "-" & CStr(i + 79)
            MonthButton10.Text = CStr(i + 80) & "-" & CStr(i + 89)
            MonthButton11.Text = CStr(i + 90) & "-" & CStr(i + 99)
            MonthButton12.Text = CStr(i + 100) & "-" & CStr(i + 109)
        End If
    End Sub

#Region "Month Years MonthButton1 ... MonthButton12 "
    ''' <summary>
    ''' All twelve cells share this handler, and the clicked cell arrives as e. What a click does
    ''' depends on the current view mode.
    ''' </summary>
    Private Sub HandleTitleClick(ByVal e As Object, ByVal am As EventArgs) Handles MonthButton12.Click, MonthButton11.Click, MonthButton10.Click, MonthButton9.Click, MonthButton8.Click, MonthButton7.Click, MonthButton6.Click, MonthButton5.Click, MonthButton4.Click, MonthButton3.Click, MonthButton2.Click, MonthButton1.Click
        If _viewMode = ViewMode.Year Then
            _viewMode = ViewMode.Month
            ' This shows column 1 and hides column 2 for the month view. ResetToMonthView sets the
            ' same widths.
            tblViewer.ColumnStyles(1).Width = 100
            tblViewer.ColumnStyles(2).Width = 0
            If CalenderType = CalendarStyle.Gregorian Then
                ' In Year mode the header holds the year, and the cell's Tag holds the month
                ' number set below.
                _gregorianMonth = CInt(btnT.Text)
                _displayMonth = CInt(e.Tag)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                _hijriMonth = CInt(btnT.Text)
                _hijriYear = CInt(e.Tag)
            Else
                _columnCount = CInt(btnT.Text)
                _firstDayIndex = CInt(e.Tag)
            End If
            ShowMonth(CInt(btnT.Text), CInt(e.Tag))
        ElseIf _viewMode = ViewMode.Decade Then
            btnT.Text = e.Tag
            btnT.Tag = e.Tag
            _viewMode = ViewMode.Year
            If _calendarStyle = CalendarStyle.Gregorian Then
                MonthButton1.Text() = GregorianMonth.January.ToString
                MonthButton2.Text() = GregorianMonth.February.ToString
                MonthButton3.Text = GregorianMonth.March.ToString
                MonthButton4.Text = GregorianMonth.April.ToString
                MonthButton5.Text = GregorianMonth.May.ToString
                MonthButton6.Text = GregorianMonth.June.ToString
                MonthButton7.Text = GregorianMonth.July.ToString
                MonthButton8.Text = GregorianMonth.August.ToString
                MonthButton9.Text = GregorianMonth.September.ToString
                MonthButton10.Text = GregorianMonth.October.ToString
                MonthButton11.Text = GregorianMonth.November.ToString
                MonthButton12.Text = GregorianMonth.December.ToString
            ElseIf _calendarStyle = CalendarStyle.Hijri Then
                MonthButton1.Text() = HijriMonth.المحرّم.ToString
                MonthButton2.Text() = HijriMonth.صفر.ToString
                MonthButton3.Text = HijriMonth.ربيع_الأول.ToString
                MonthButton4.Text = HijriMonth.ربيع_الثاني.ToString
                MonthButton5.Text = HijriMonth.جمادى_الأولى.ToString
                MonthButton6.Text = HijriMonth.جمادى_الآخرة.ToString
                MonthButton7.Text = HijriMonth.رجب.ToString
                MonthButton8.Text = HijriMonth.شعبان.ToString
                MonthButton9.Text = HijriMonth.رمضان.ToString
                MonthButton10.Text = HijriMonth.شوّال.ToString
                MonthButton11.Text = HijriMonth.ذو_القعد.ToString
                MonthButton12.Text = HijriMonth.ذو_الحجّة.ToString
            Else
                MonthButton1.Text() = JalaliMonth.فروردین.ToString
                MonthButton2.Text() = JalaliMonth.اردیبهشت.ToString
                MonthButton3.Text = JalaliMonth.خرداد.ToString
                MonthButton4.Text = JalaliMonth.تیر.ToString
                MonthButton5.Text = JalaliMonth.مرداد.ToString
                MonthButton6.Text = JalaliMonth.شهریور.ToString
                MonthButton7.Text = JalaliMonth.مهر.ToString
                MonthButton8.Text = JalaliMonth.آبان.ToString
                MonthButton9.Text = JalaliMonth.آذر.ToString
                MonthButton10.Text = JalaliMonth.دی.ToString
                MonthButton11.Text = JalaliMonth.بهمن.ToString
                MonthButton12.Text = JalaliMonth.اسفند.ToString
            End If
            ' These tags give the month numbers 1-12 that a later Year-mode click passes on to
            ' ShowMonth.
            MonthButton1.Tag = 1
            MonthButton2.Tag = 2
            MonthButton3.Tag = 3
            MonthButton4.Tag = 4
            MonthButton5.Tag = 5
            MonthButton6.Tag = 6
            MonthButton7.Tag = 7
            MonthButton8.Tag = 8
            MonthButton9.Tag = 9
            MonthButton10.Tag = 10
            MonthButton11.Tag = 11
            MonthButton12.Tag = 12
        ElseIf _viewMode = ViewMode.Century Then
            _viewMode = ViewMode.Decade
            btnT.Text = CStr(e.Tag)
            Dim parts() As String = btnT.Text.Split(CChar("-"))
            ' The first year is rounded down to its decade, e.g. "2030-2039" gives 2030.
            Dim i As Integer = CDbl(parts(0)) - (CDbl(parts(0)) Mod 10)
            btnT.Text = i & "-" & (i + 9)
            btnT.Tag = i
            ' This fills the same twelve-year layout as the decade branch of ShowDecadeRange, one
            ' year on each side of the decade.
            MonthButton1.Text = i - 1
            MonthButton2.Text = i
            MonthButton3.Text = i + 1
            MonthButton4.Text = i + 2
            MonthButton5.Text = i + 3
            MonthButton6.Text = i + 4
            MonthButton7.Text = i + 5
            MonthButton8.Text = i + 6
            MonthButton9.Text = i + 7
            MonthButton10.Text = i + 8
            MonthButton11.Text = i + 9
            MonthButton12.Text = i + 10
        End If
    End Sub
#End Region

    Private Sub ResetToMonthView(ByVal e As Object, ByVal am As System.EventArgs) Handles btnToday.Click
        ' _displayYear is reset and the mode is set to Month before LoadCalendarFields runs, so
        ' the reload starts from these values.
        _displayYear = 0
        _viewMode = ViewMode.Month
        LoadCalendarFields()
        btnSelected.Visible = False
        ' This collapses column 0 of the conversions table while btnSelected is hidden.
        Me.tblConversions.ColumnStyles(0).Width = 0
        Me.tblViewer.ColumnStyles(1).Width = 100
        Me.tblViewer.ColumnStyles(2).Width = 0
    End Sub

    Private Sub HandleDayClick(ByVal e As Object, ByVal am As System.EventArgs) Handles DToday.Click
        _displayYear = 0
        LoadCalendarFields()
        ' _selectedDate is stored before the handler runs, so the handler can already read the new
        ' value.
        _selectedDate = e.Text
        ' the selected day event
        Dim handler As DayClickEventHandler = _dayClickHandler
        ' The handler is copied to a local first, so it cannot become Nothing between the check
        ' and the call.
        If handler IsNot Nothing Then handler.Invoke(e, am)
        btnSelected.Visible = False
        Me.tblConversions.ColumnStyles(0).Width = 0
    End Sub

End Class
#End Region
