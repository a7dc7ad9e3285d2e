#Region "Imports"
Imports System.Globalization
#End Region

Partial Public Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

#Region "Private Members"

    Private Shamsi_M_Culture As CultureInfo
    Private TodayMonth As Integer

#End Region

#Region "Event Delegation"

    Public Event ClickDay As DayClickEventHandler

#End Region

#Region "Controls"

#End Region

#Region "Events"

    Private Sub HandleLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadCalendarFields()
        ToggleConversionsRow()
        ToggleEventsRow()
    End Sub

    Private Sub UpdateNavigationIcons(ByVal sender As Object, _
                                      ByVal e As System.EventArgs)
        ' Next and previous swap images with the layout so the arrows follow the reading
        ' direction. Both arrow pairs must be swapped together.
        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
            DNext.Image = My.Resources.ImageResources.GoNIcon
            DPrev.Image = My.Resources.ImageResources.GoIcon
            GlassButton4.Image = My.Resources.ImageResources.GoNIcon
            GlassButton3.Image = My.Resources.ImageResources.GoIcon
        Else
            DPrev.Image = My.Resources.ImageResources.GoNIcon
            DNext.Image = My.Resources.ImageResources.GoIcon
            GlassButton3.Image = My.Resources.ImageResources.GoNIcon
            GlassButton4.Image = My.Resources.ImageResources.GoIcon
        End If
    End Sub

    ''' <summary>
    ''' Forty-two day buttons give six rows of seven cells. A new cell must be added to this Handles
    ''' list or its clicks are ignored.
    ''' </summary>
    Private Sub HandleDaySelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DM1.Click, DM2.Click, DM3.Click, DM4.Click, DM5.Click, DM6.Click, DM7.Click, DM8.Click, DM9.Click, DM10.Click, DM11.Click, _
               DM12.Click, DM13.Click, DM14.Click, DM15.Click, DM16.Click, DM17.Click, DM18.Click, DM19.Click, DM20.Click, _
               DM21.Click, DM22.Click, DM23.Click, DM24.Click, DM25.Click, DM26.Click, DM27.Click, DM28.Click, DM29.Click, _
               DM30.Click, DM31.Click, DM32.Click, DM33.Click, DM34.Click, DM35.Click, DM36.Click, DM37.Click, DM38.Click, _
               DM39.Click, _
               DM40.Click, DM41.Click, DM42.Click

        Dim db As Date
        ' Tag is read late-bound from Object. Its format depends on the style: eight digits
        ' "yyyyMMdd" for Gregorian and Hijri, "y/m/d" for Persian.
        Dim i As String = sender.Tag
        ' This is stored before any parsing. If a parse below throws, _selectedDate keeps the new
        ' tag, but the display is not updated and ClickDay is not raised.
        _selectedDate = i

        Select Case CalenderType
            Case CalendarStyle.Gregorian
                ' ParseExact reads the digits with the calendar of the culture passed in, so the
                ' culture decides which calendar the year is in.
                db = Date.ParseExact(sender.Tag, "yyyyMMdd", _gregorianCulture)
                btnSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
                btnSelected.Text = "انتخاب شده: " & i
                qDate = db
            Case CalendarStyle.Hijri
                db = Date.ParseExact(sender.Tag, "yyyyMMdd", Shamsi_M_Culture)
                db = db.AddDays(-1 * _hijriDayOffset)
                btnSelected.RightToLeft = System.Windows.Forms.RightToLeft.Yes
                btnSelected.Text = "انتخاب شده: " & i
            Case Else

                ' Needs exactly three "/"-separated parts. Fewer throw IndexOutOfRangeException,
                ' and non-numeric parts fail the implicit Integer conversion.
                Dim d() As String = i.Split("/")
                db = New Date(d(0), d(1), d(2))
                btnSelected.RightToLeft = System.Windows.Forms.RightToLeft.Yes
                btnSelected.Text = "انتخاب شده: " & i
                qDate = GARTALIN.Date.SunCalendar.SunCalendar.Shamsi2MiladiD(i)

        End Select

        ' When today is picked, the selected button is hidden and its column is set to width 0, so
        ' the today button stands alone.
        If i = DToday.Tag Then
            btnSelected.Visible = False
            tblConversions.ColumnStyles(0).Width = 0
        Else
            btnSelected.Visible = True
            tblConversions.ColumnStyles(0).Width = 100
        End If
        ' The display and stored date are updated before ClickDay is raised, so handlers already
        ' see the new selection. The sender passed on is the clicked day button.
        ShowDate(db)

        RaiseEvent ClickDay(sender, e)
    End Sub

    Private Sub ShowYearMonths(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMonth.Click
        _viewMode = ViewMode.Year
        ' The year view is shown by collapsing column 1 and widening column 2, not by toggling
        ' visibility.
        tblViewer.ColumnStyles(1).Width = 0
        tblViewer.ColumnStyles(2).Width = 100

        If _calendarStyle = CalendarStyle.Gregorian Then
            ' Button text is the enum member name from ToString. Renaming a member changes what is
            ' shown, including any double underscores.
            MonthButton1.Text = GregorianMonth.January.ToString
            MonthButton2.Text = GregorianMonth.February.ToString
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

            MonthButton1.Text = HijriMonth.المحرّم.ToString
            MonthButton2.Text = HijriMonth.صفر.ToString
            MonthButton3.Text = HijriMonth.ربيع__الاوّل.ToString
            MonthButton4.Text = HijriMonth.ربيع__الثاني.ToString
            MonthButton5.Text = HijriMonth.جمادي__الاوّل.ToString
            MonthButton6.Text = HijriMonth.جمادي__الثانيه.ToString
            MonthButton7.Text = HijriMonth.رجب.ToString
            MonthButton8.Text = HijriMonth.شعبان.ToString
            MonthButton9.Text = HijriMonth.رمضان.ToString
            MonthButton10.Text = HijriMonth.شوّال.ToString
            MonthButton11.Text = HijriMonth.ذيقعده.ToString
            MonthButton12.Text = HijriMonth.ذيحج.ToString
        Else
            MonthButton1.Text = JalaliMonth.فروردین.ToString
            MonthButton2.Text = JalaliMonth.اردیبهشت.ToString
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
        ' Month numbers 1 to 12 are the same for every calendar. Each tag holds a month's
        ' position, not a name.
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

        If CalenderType = CalendarStyle.Gregorian Then
            btnT.Text = CStr(_gregorianMonth)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            btnT.Text = CStr(TodayMonth)
        Else
            btnT.Text = CStr(_columnCount)
        End If

        ' The year view's today button carries the same tag as DToday, so both resolve to the same
        ' day.
        btnToday.Text = DToday.Text
        btnToday.Tag = DToday.Tag

    End Sub

#End Region

End Class
