Imports System.Globalization
Imports PopupControl
Imports GARTALIN.[Date].SunCalendar

#Region " The Core Picker "
Partial Public Class Picker
    Inherits UserControl

#Region " Controls "
#End Region

#Region " Private Variables "
    Private _hijriYear As System.Int32
#End Region

#Region " Day buttons refresh "
    Private Sub RefreshDayButtons(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim index As Integer
        Dim dayButton As GARTALIN.Windows.Forms.CButton

        ' With RightToLeft set to Yes, each pair of arrow buttons swaps its two icons, so the
        ' arrows follow the reading direction.
        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
            GlassButton1.Image = My.Resources.ImageResources.GoNIcon
            GlassButton2.Image = My.Resources.ImageResources.GoIcon
            GlassButton4.Image = My.Resources.ImageResources.GoNIcon
            GlassButton3.Image = My.Resources.ImageResources.GoIcon
        Else
            GlassButton2.Image = My.Resources.ImageResources.GoNIcon
            GlassButton1.Image = My.Resources.ImageResources.GoIcon
            GlassButton3.Image = My.Resources.ImageResources.GoNIcon
            GlassButton4.Image = My.Resources.ImageResources.GoIcon
        End If

        ' SelectedDate is read by position, so it must be in "yyyy/MM/dd" form. For example,
        ' "1445/09/12" gives year 1445 and month 9 in the active calendar. An empty string
        ' falls through to InitializeToday instead.
        If SelectedDate <> "" Then
            If CalenderType = CalendarStyle.Gregorian Then
                _gregorianYear = CInt(Mid(SelectedDate, 1, 4))
                _gregorianMonth = CInt(Mid(SelectedDate, 6, 2))
                LoadMonth(_gregorianYear, _gregorianMonth)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                _hijriYear = CInt(Mid(SelectedDate, 1, 4))
                _hijriMonth = CInt(Mid(SelectedDate, 6, 2))
                LoadMonth(_hijriYear, _hijriMonth)
            ElseIf CalenderType = CalendarStyle.Jalali Then
                _jalaliYear = CInt(Mid(SelectedDate, 1, 4))
                _jalaliMonth = CInt(Mid(SelectedDate, 6, 2))
                LoadMonth(_jalaliYear, _jalaliMonth)
            End If

            ' The day grid has 42 cells, 6 rows of 7. Each button is found by name: a
            ' looked-up prefix plus the index 1 to 42.
            For index = 1 To 42
                dayButton = tblDays.Controls(StringLookup.StringTable.GetString(15050) & CStr(index))
                ' The image is kept 4 pixels smaller than its button in each direction. For
                ' example, a 30x24 button gets a 26x20 image.
                dayButton.ImageSize = New System.Drawing.Size(dayButton.Width - 4, dayButton.Height - 4)
                ' Tags are compared as strings with SelectedDate and DToday.Tag, so all of
                ' them must use the same "yyyy/MM/dd" text. The selected mark is checked
                ' first, so it wins when the selected day is also today.
                If tblDays.Controls(StringLookup.StringTable.GetString(15050) & CStr(index)).Tag = SelectedDate Then
                    dayButton.Image = My.Resources.ImageResources.TodaysR
                ElseIf tblDays.Controls(StringLookup.StringTable.GetString(15050) & CStr(index)).Tag = DToday.Tag Then
                    dayButton.Image = My.Resources.ImageResources.TodaysS
                Else
                    dayButton.Image = Nothing
                End If
            Next
        Else
            InitializeToday()
        End If
    End Sub
#End Region

#Region " Days press event "
    Private Sub ApplySelectedDate(ByVal sender As System.Object, ByVal es As System.EventArgs) Handles DM1.Click, DM2.Click, DM3.Click, DM4.Click, DM5.Click, DM6.Click, DM7.Click, DM8.Click, DM9.Click, DM10.Click, DM11.Click, DM12.Click, DM13.Click, DM14.Click, DM15.Click, DM16.Click, DM17.Click, DM18.Click, DM19.Click, DM20.Click, DM21.Click, DM22.Click, DM23.Click, DM24.Click, DM25.Click, DM26.Click, DM27.Click, DM28.Click, DM29.Click, DM30.Click, DM31.Click, DM32.Click, DM33.Click, DM34.Click, DM35.Click, DM36.Click, DM37.Click, DM38.Click, DM39.Click, DM40.Click, DM41.Click, DM42.Click
        Dim buttonText As String = sender.Tag
        ' This keeps the raw tag text of the clicked day, not a format pattern.
        _dateFormat = buttonText
        If CalenderType = CalendarStyle.Gregorian Then
            ' ParseExact reads the tag in the calendar of the given culture. The same digits
            ' therefore produce a different DateTime per culture, and the result is always
            ' stored as a Gregorian DateTime.
            _gregorianDate = System.DateTime.ParseExact(sender.Tag, "yyyy/MM/dd", _displayCulture)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            _hijriCulture = New System.Globalization.CultureInfo("ar-sa")
            ' The tag holds Hijri digits, and the "ar-sa" culture turns them into a Gregorian
            ' DateTime.
            _gregorianDate = System.DateTime.ParseExact(sender.Tag, "yyyy/MM/dd", _hijriCulture)
            ' The result is shifted back by _dayOffset days. For example, an offset of 2 turns
            ' 2024/03/12 into 2024/03/10, and an offset of 0 leaves it unchanged.
            _gregorianDate = _gregorianDate.AddDays(-1 * _dayOffset)
        Else
            Dim pDate As String()
            Dim sntDate = SunCalendar.SunCalendar.Shamsi2Miladi(buttonText)
            pDate = sntDate.Split("/"c)
            _gregorianDate = SunCalendar.SunCalendar.Shamsi2MiladiD(buttonText)
        End If

        ' The control must be hosted directly in a Popup, because the parent is converted to
        ' that type here.
        Dim parentPopup As Popup = Me.Parent
        ' Closing comes last so that GregDate already holds the picked date when the popup
        ' closes.
        parentPopup.Close()
    End Sub

    Private Sub SetGregorianDate(ByVal GD As System.DateTime)
        Dim lnReal As System.Globalization.GregorianCalendar
        Dim shml As String
        Dim gerg As String

        If CalenderType = CalendarStyle.Gregorian Then
            _gregorianDate = GD
        ElseIf CalenderType = CalendarStyle.Hijri Then
            _gregorianDate = GD
        Else
            ' GD is written as zero-padded "yyyy/MM/dd". For example, 5 March 2024 becomes
            ' "2024/03/05".
            shml = GD.Year.ToString & "/" & Format(GD.Month, "00") & "/" & Format(GD.Day, "00")
            lnReal = New System.Globalization.GregorianCalendar
            gerg = GD.Year.ToString & "/" & Format(GD.Month, "00") & "/" & Format(GD.Day, "00")
            Dim sntCalc As String
            Dim Mil As DateTime
            sntCalc = SunCalendar.SunCalendar.Shamsi2Miladi(gerg)
            ' CDate parses the converted text with the current culture's date rules.
            Mil = CDate(sntCalc)
            _gregorianDate = Mil
        End If
    End Sub

    ''' <summary>
    ''' This always holds a Gregorian DateTime, whichever calendar style is shown.
    ''' </summary>
    Public ReadOnly Property GregDate As Date
        Get
            Return _gregorianDate
        End Get
    End Property
#End Region

#Region " Switch the view to year and month "
    Private Sub ShowYearView(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMonth.Click
        _viewMode = ViewMode.Year
        ' Column 1 is collapsed and column 2 takes its width, which switches the view to the
        ' month grid.
        Me.tblViewer.ColumnStyles(1).Width = 0
        Me.tblViewer.ColumnStyles(2).Width = 100

        If _calendarStyle = CalendarStyle.Gregorian Then

            ' The label text comes from the enum member names, so renaming a member changes
            ' what is shown.
            Cell1.Text = GregorianMonth.January.ToString()
            Cell2.Text = GregorianMonth.February.ToString()
            Cell3.Text = GregorianMonth.March.ToString()
            Cell4.Text = GregorianMonth.April.ToString()
            Cell5.Text = GregorianMonth.May.ToString()
            Cell6.Text = GregorianMonth.June.ToString()
            Cell7.Text = GregorianMonth.July.ToString()
            Cell8.Text = GregorianMonth.August.ToString()
            Cell9.Text = GregorianMonth.September.ToString()
            Cell10.Text = GregorianMonth.October.ToString()
            Cell11.Text = GregorianMonth.November.ToString()
            Cell12.Text = GregorianMonth.December.ToString()

        ElseIf _calendarStyle = CalendarStyle.Hijri Then

            Cell1.Text = HijriMonth.المحرّم.ToString()
            Cell2.Text = HijriMonth.صفر.ToString()
            Cell3.Text = HijriMonth.ربيع_الاول.ToString()
            Cell4.Text = HijriMonth.ربيع_الثاني.ToString()
            Cell5.Text = HijriMonth.جمادى_الاولى.ToString()
            Cell6.Text = HijriMonth.جمادى_الثانية.ToString()
            Cell7.Text = HijriMonth.رجب.ToString()
            Cell8.Text = HijriMonth.شعبان.ToString()
            Cell9.Text = HijriMonth.رمضان.ToString()
            Cell10.Text = HijriMonth.شوّال.ToString()
            Cell11.Text = HijriMonth.ذوالقعدة.ToString()
            Cell12.Text = HijriMonth.ذوالحجة.ToString()

        Else
            Cell1.Text = JalaliMonth.فروردین.ToString()
            Cell2.Text = JalaliMonth.اردیبهشت.ToString()
            Cell3.Text = JalaliMonth.خرداد.ToString()
            Cell4.Text = JalaliMonth.تیر.ToString()
            Cell5.Text = JalaliMonth.مرداد.ToString()
            Cell6.Text = JalaliMonth.شهریور.ToString()
            Cell7.Text = JalaliMonth.مهر.ToString()
            Cell8.Text = JalaliMonth.آبان.ToString()
            Cell9.Text = JalaliMonth.آذر.ToString()
            Cell10.Text = JalaliMonth.دی.ToString()
            Cell11.Text = JalaliMonth.بهمن.ToString()
            Cell12.Text = JalaliMonth.اسفند.ToString()

        End If

        ' Each tag is the month number 1 to 12 in the active calendar, independent of the
        ' label text.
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

        If CalenderType = CalendarStyle.Gregorian Then
            btnT.Text = CStr(_gregorianYear)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            btnT.Text = CStr(_hijriYear)
        Else
            btnT.Text = CStr(_jalaliYear)
        End If

        ' The today button in this view carries the same text and date tag as DToday.
        btnToday.Text = DToday.Text
        btnToday.Tag = DToday.Tag

        tblMonth.Visible = True
    End Sub
#End Region

End Class
#End Region
