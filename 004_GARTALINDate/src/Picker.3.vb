Partial Public Class Picker
    Inherits System.Windows.Forms.UserControl

    Private Sub ZoomOut(ByVal sender As Object, ByVal e As EventArgs) Handles btnT.Click
        ' One step per click: Year goes to Decade and Decade to Century. Century stays as it is,
        ' and the Century block below just rebuilds the same page, because its title already
        ' starts on a century.
        If _viewMode = ViewMode.Year Then
            Cell1.ForeColor = Color.Gray
            Cell12.ForeColor = Color.Gray
            _viewMode = ViewMode.Decade
        ElseIf _viewMode = ViewMode.Decade Then
            Cell1.ForeColor = Color.Gray
            Cell12.ForeColor = Color.Gray
            _viewMode = ViewMode.Century
        End If

        ' These checks read the mode set just above, so they must come after it; otherwise a click
        ' would show the old view's page.
        If _viewMode = ViewMode.Decade Then
            ' Rounds the shown year down to its decade, so 2024 gives 2020, titled "2020-2029".
            ' btnT.Text must hold a plain number here.
            Dim x As Integer = CDbl(btnT.Text) - (CDbl(btnT.Text) Mod 10)
            btnT.Text = x & "-" & x + 9
            btnT.Tag = x
            ' Cell1 and Cell12 show the years just outside the decade (2019 and 2030 for 2020),
            ' which is why they were grayed above.
            Cell1.Text = x - 1
            Cell2.Text = x
            Cell3.Text = x + 1
            Cell4.Text = x + 2
            Cell5.Text = x + 3
            Cell6.Text = x + 4
            Cell7.Text = x + 5
            Cell8.Text = x + 6
            Cell9.Text = x + 7
            Cell10.Text = x + 8
            Cell11.Text = x + 9
            Cell12.Text = x + 10
        End If
        If _viewMode = ViewMode.Century Then
            Dim x() As String = btnT.Text.Split("-"c)
            ' Only the part before "-" is read and rounded down to its century: "2020-2029" gives
            ' 2000, and the cells run from "1990-1999" to "2100-2109".
            Dim y As Integer = CDbl(x(0)) - (CDbl(x(0)) Mod 100)
            btnT.Tag = y
            btnT.Text = y & "-" & y + 99
            Cell1.Text = y - 10 & "-" & y - 1
            Cell2.Text = y & "-" & y + 9
            Cell3.Text = y + 10 & "-" & y + 19
            Cell4.Text = y + 20 & "-" & y + 29
            Cell5.Text = y + 30 & "-" & y + 39
            Cell6.Text = y + 40 & "-" & y + 49
            Cell7.Text = y + 50 & "-" & y + 59
            Cell8.Text = y + 60 & "-" & y + 69
            Cell9.Text = y + 70 & "-" & y + 79
            Cell10.Text = y + 80 & "-" & y + 89
            Cell11.Text = y + 90 & "-" & y + 99
            Cell12.Text = y + 100 & "-" & y + 109
        End If
    End Sub

    ''' <summary>
    ''' All twelve cells share this handler, so a click's meaning depends on the current view mode
    ''' and the clicked cell's Tag.
    ''' </summary>
    Private Sub ZoomIn(ByVal sender As Object, ByVal e As EventArgs) Handles Cell12.Click, Cell11.Click, Cell10.Click, Cell9.Click, Cell8.Click, Cell7.Click, Cell6.Click, Cell5.Click, Cell4.Click, Cell3.Click, Cell2.Click, Cell1.Click
        If _viewMode = ViewMode.Year Then
            Me._viewMode = ViewMode.Month
            ' These are the same column widths ResetToMonthView sets for month view.
            tblViewer.ColumnStyles(1).Width = 100
            tblViewer.ColumnStyles(2).Width = 0
            If CalenderType = CalendarStyle.Gregorian Then
                _gregorianYear = CInt(btnT.Text)
                _gregorianMonth = CInt(sender.Tag)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                _hijriYear = CInt(btnT.Text)
                _hijriMonth = CInt(sender.Tag)
            Else
                _jalaliYear = CInt(btnT.Text)
                _jalaliMonth = CInt(sender.Tag)
            End If
            tblMonth.Visible = False
            ' btnT.Text must still hold the single year, and sender.Tag the month number 1 to 12
            ' set in the Decade branch.
            GenDayPage(CInt(btnT.Text), CInt(sender.Tag))
        ElseIf _viewMode = ViewMode.Decade Then

            btnT.Text = sender.Tag

            btnT.Tag = sender.Tag

            ' In year view all twelve cells are real months, so the edge cells lose their gray.
            Cell1.ForeColor = Color.Black
            Cell12.ForeColor = Color.Black
            _viewMode = ViewMode.Year
            If _calendarStyle = CalendarStyle.Gregorian Then
                Cell1.Text = GregorianMonth.January.ToString
                Cell2.Text = GregorianMonth.February.ToString
                Cell3.Text = GregorianMonth.March.ToString
                Cell4.Text = GregorianMonth.April.ToString
                Cell5.Text = GregorianMonth.May.ToString
                Cell6.Text = GregorianMonth.June.ToString
                Cell7.Text = GregorianMonth.July.ToString
                Cell8.Text = GregorianMonth.August.ToString
                Cell9.Text = GregorianMonth.September.ToString
                Cell10.Text = GregorianMonth.October.ToString
                Cell11.Text = GregorianMonth.November.ToString
                Cell12.Text = GregorianMonth.December.ToString
            ElseIf _calendarStyle = CalendarStyle.Hijri Then
                Cell1.Text = HijriMonth.المحرّم.ToString
                Cell2.Text = HijriMonth.صفر.ToString
                Cell3.Text = HijriMonth.ربيع_الأول.ToString
                Cell4.Text = HijriMonth.ربيع_الثاني.ToString
                Cell5.Text = HijriMonth.جمادى_الاول.ToString
                Cell6.Text = HijriMonth.جمادى_الثاني.ToString
                Cell7.Text = HijriMonth.رجب.ToString
                Cell8.Text = HijriMonth.شعبان.ToString
                Cell9.Text = HijriMonth.رمضان.ToString
                Cell10.Text = HijriMonth.شوّال.ToString
                Cell11.Text = HijriMonth.ذو_القعدة.ToString
                Cell12.Text = HijriMonth.ذو_الحجة.ToString
            Else
                Cell1.Text = JalaliMonth.فروردین.ToString
                Cell2.Text = JalaliMonth.اردیبهشت.ToString
                Cell3.Text = JalaliMonth.خرداد.ToString
                Cell4.Text = JalaliMonth.تیر.ToString
                Cell5.Text = JalaliMonth.مرداد.ToString
                Cell6.Text = JalaliMonth.شهریور.ToString
                Cell7.Text = JalaliMonth.مهر.ToString
                Cell8.Text = JalaliMonth.آبان.ToString
                Cell9.Text = JalaliMonth.آذر.ToString
                Cell10.Text = JalaliMonth.دی.ToString
                Cell11.Text = JalaliMonth.بهمن.ToString
                Cell12.Text = JalaliMonth.اسفند.ToString
            End If
            ' These Tags carry the month numbers that a later click in year view passes on as the
            ' month.
            Cell1.Tag = 1
            Cell2.Tag = 2
            Cell3.Tag = 3
            Cell4.Tag = 4
            Cell5.Tag = 5
            Cell6.Tag = 6
            Cell7.Tag = 7
            Cell8.Tag = 8
            Cell9.Tag = 9
            Cell10.Tag = 10
            Cell11.Tag = 11
            Cell12.Tag = 12


        ElseIf _viewMode = ViewMode.Century Then
            _viewMode = ViewMode.Decade
            ' Here sender.Tag is expected as a "start-end" range string. Its start is rounded down
            ' to a decade, so "1990-1999" gives 1990. Cell1 and Cell12 keep the gray set when
            ' zooming out, since they again show years outside the decade.
            btnT.Text = sender.Tag
            Dim x() As String = btnT.Text.Split("-"c)
            Dim y As Integer = CDbl(x(0)) - (CDbl(x(0)) Mod 10)
            btnT.Text = y & "-" & y + 9
            btnT.Tag = y
            Cell1.Text = y - 1
            Cell2.Text = y
            Cell3.Text = y + 1
            Cell4.Text = y + 2
            Cell5.Text = y + 3
            Cell6.Text = y + 4
            Cell7.Text = y + 5

            Cell8.Text = y + 6
            Cell9.Text = y + 7
            Cell10.Text = y + 8
            Cell11.Text = y + 9
            Cell12.Text = y + 10
        End If
    End Sub

    Private Sub ResetToMonthView(ByVal sender As Object, ByVal e As EventArgs) Handles btnToday.Click
        ' Goes straight back to month view from any zoom level, with _monthIndex cleared before
        ' today's page is rebuilt.
        _monthIndex = 0
        _viewMode = ViewMode.Month
        InitializeToday()
        tblViewer.ColumnStyles(1).Width = 100
        tblViewer.ColumnStyles(2).Width = 0
    End Sub

    Private Sub OnDayClick(ByVal sender As Object, ByVal e As EventArgs) Handles DToday.Click
        _monthIndex = 0
        InitializeToday()
        ' CalendarType is read late-bound, so sender must expose that member. The format is stored
        ' before DayClick is raised so handlers already see it.
        _dateFormat = CStr(sender.CalendarType)
        RaiseEvent DayClick(sender, e)
    End Sub
End Class
