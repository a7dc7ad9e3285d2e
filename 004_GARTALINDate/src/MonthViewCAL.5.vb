Imports System.ComponentModel

Partial Public Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

#Region "Variables & Enums"

    Dim m_ShowEvents As Boolean

    Public Event DayClick As DayClickEventHandler

#End Region

    <Category("Calendar Options"), DefaultValue(False)>
    Public Property ShowConversions() As Boolean
        Get
            Return _conversionsVisible
        End Get
        Set(ByVal value As Boolean)
            _conversionsVisible = value
            ' Shows or hides the conversions row at once, including when set from the designer.
            ToggleConversionsRow()
        End Set
    End Property

    <Category("Calendar Options"), DefaultValue(False)>
    Public Property ShowEvents() As Boolean
        Get
            Return m_ShowEvents
        End Get
        Set(ByVal value As Boolean)
            m_ShowEvents = value
            ' Shows or hides the events row at once.
            ToggleEventsRow()
        End Set
    End Property

    <Category("Calendar Options")>
    Public ReadOnly Property CalendarViewMode() As ViewMode
        Get
            ' Read-only, so the view mode changes only from inside the control.
            Return _viewMode
        End Get
    End Property

    <Category("Calendar Options")>
    Public Property HijriCorrection() As Integer
        Get
            Return _hijriDayOffset
        End Get
        Set(ByVal value As Integer)
            ' Resetting _displayYear to 0 comes before the reload, so the fields are rebuilt from
            ' the corrected today.
            _hijriDayOffset = value
            _displayYear = 0
            UpdateTodayButton()
            LoadCalendarFields()
            ' Hides any selection shown under the previous correction.
            btnSelected.Visible = False
            tblConversions.ColumnStyles(0).Width = 0
        End Set
    End Property

    <Category("Calendar Appearance")>
    Public ReadOnly Property SelectedDate() As String
        Get
            ' Kept as a string, not a DateTime.
            Return _selectedDate
        End Get
    End Property

    <Category("Calendar Appearance")>
    Public Property TodayMark() As TodaySign
        Get
            Return _todayMark
        End Get
        Set(ByVal value As TodaySign)
            _todayMark = value
            ' Changing the mark reloads the day fields so the change is visible immediately. The
            ' colour setters below do the same.
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")>
    Public Property TodayBackColor() As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal value As Color)
            ' The value is kept in _borderColor.
            _borderColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")>
    Public Property DaysBackColor() As Color
        Get
            Return _daysBackColor
        End Get
        Set(ByVal value As Color)
            _daysBackColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")>
    Public Property DaysTitleBackColor() As Color
        Get
            Return _daysTitleBackColor
        End Get
        Set(ByVal value As Color)
            _daysTitleBackColor = value
            LoadCalendarFields()
        End Set
    End Property

    Public Property ComplexFont() As Font
        Get
            Return _baseFont
        End Get
        Set(ByVal value As Font)
            ' Unlike the colour properties, setting the font triggers no reload. It applies on the
            ' next render.
            _baseFont = value
        End Set
    End Property

    Private Sub RenderWeekHeaders()
        Dim c1 As WeekDayGregorian = WeekStartDay

        ' Local means each calendar uses its own weekday names. Any style other than Gregorian or
        ' Hijri falls through to Jalali names.
        If DayViewType = DayType.Local Then
            If CalenderType = CalendarStyle.Gregorian Then
                ApplyWeekDayOrder(DayType.Gregorian, c1)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                ApplyWeekDayOrder(DayType.Hijri, c1)
            Else
                ApplyWeekDayOrder(DayType.Jalali, c1)
            End If
        Else
            ' Here DayViewType is used as it stands, so one calendar's dates can carry another
            ' calendar's weekday names.
            ApplyWeekDayOrder(DayViewType, c1)
        End If
    End Sub

    ''' <summary>
    ''' Writes the seven weekday headers starting at FirstDaw and reapplies the shared corner style
    ''' to the header, month and navigation buttons, so a change to _cornersSetting shows on the
    ''' next header render.
    ''' </summary>
    Private Sub ApplyWeekDayOrder(ByVal WhichCalendar As DayType, ByVal FirstDaw As WeekDayGregorian)
        ' FirstDay Reference

        '(d) Saturday 
        '(d) Sunday
        '(d) Monday 
        '(d) Tuesday 
        '(d) Wednsday 
        '(d) Thursday 
        '(d) Friday

        'End FirstDay Reference

        Dim r As Integer() = New Integer(6) {}

        Dim k As String()

        ' If FirstDaw matches no case, r keeps its seven zeros, GetWeekDayName returns Nothing for
        ' each, and all headers go blank.
        Select Case FirstDaw

            Case WeekDayGregorian.Saturday

                ' Each row is the week rotated to start at the chosen day. With Monday first,
                ' Day1Button shows Monday and Day7Button shows Sunday.
                r = New Integer() {WeekDayGregorian.Saturday, WeekDayGregorian.Sunday, WeekDayGregorian.Monday, WeekDayGregorian.Tuesday, WeekDayGregorian.Wednesday, WeekDayGregorian.Thursday, WeekDayGregorian.Friday}

            Case WeekDayGregorian.Sunday

                r = New Integer() {WeekDayGregorian.Sunday, WeekDayGregorian.Monday, WeekDayGregorian.Tuesday, WeekDayGregorian.Wednesday, WeekDayGregorian.Thursday, WeekDayGregorian.Friday, WeekDayGregorian.Saturday}

            Case WeekDayGregorian.Monday

                r = New Integer() {WeekDayGregorian.Monday, WeekDayGregorian.Tuesday, WeekDayGregorian.Wednesday, WeekDayGregorian.Thursday, WeekDayGregorian.Friday, WeekDayGregorian.Saturday, WeekDayGregorian.Sunday}

            Case WeekDayGregorian.Tuesday

                r = New Integer() {WeekDayGregorian.Tuesday, WeekDayGregorian.Wednesday, WeekDayGregorian.Thursday, WeekDayGregorian.Friday, WeekDayGregorian.Saturday, WeekDayGregorian.Sunday, WeekDayGregorian.Monday}

            Case WeekDayGregorian.Wednesday

                r = New Integer() {WeekDayGregorian.Wednesday, WeekDayGregorian.Thursday, WeekDayGregorian.Friday, WeekDayGregorian.Saturday, WeekDayGregorian.Sunday, WeekDayGregorian.Monday, WeekDayGregorian.Tuesday}

            Case WeekDayGregorian.Thursday

                r = New Integer() {WeekDayGregorian.Thursday, WeekDayGregorian.Friday, WeekDayGregorian.Saturday, WeekDayGregorian.Sunday, WeekDayGregorian.Monday, WeekDayGregorian.Tuesday, WeekDayGregorian.Wednesday}

            Case WeekDayGregorian.Friday

                r = New Integer() {WeekDayGregorian.Friday, WeekDayGregorian.Saturday, WeekDayGregorian.Sunday, WeekDayGregorian.Monday, WeekDayGregorian.Tuesday, WeekDayGregorian.Wednesday, WeekDayGregorian.Thursday}

        End Select

        ' GetWeekDayName maps 1 to Saturday through 7 to Friday, so these headers are right only
        ' if the WeekDayGregorian values follow that numbering.
        k = GetWeekDayNames(r, WhichCalendar)

        Me.Day1Button.Text = k(0)

        Me.Day2Button.Text = k(1)

        Me.Day3Button.Text = k(2)

        Me.Day4Button.Text = k(3)

        Me.Day5Button.Text = k(4)

        Me.Day6Button.Text = k(5)

        Me.Day7Button.Text = k(6)

        Day1Button.Corners = _cornersSetting
        Day2Button.Corners = _cornersSetting
        Day3Button.Corners = _cornersSetting
        Day4Button.Corners = _cornersSetting
        Day5Button.Corners = _cornersSetting
        Day6Button.Corners = _cornersSetting
        Day7Button.Corners = _cornersSetting
        DMonth.Corners = _cornersSetting
        DNext.Corners = _cornersSetting
        DPrev.Corners = _cornersSetting
        GlassButton3.Corners = _cornersSetting
        GlassButton4.Corners = _cornersSetting
        MonthButton1.Corners = _cornersSetting
        MonthButton2.Corners = _cornersSetting
        MonthButton3.Corners = _cornersSetting
        MonthButton4.Corners = _cornersSetting
        MonthButton5.Corners = _cornersSetting
        MonthButton6.Corners = _cornersSetting
        MonthButton7.Corners = _cornersSetting
        MonthButton8.Corners = _cornersSetting
        MonthButton9.Corners = _cornersSetting
        MonthButton10.Corners = _cornersSetting
        MonthButton11.Corners = _cornersSetting
        MonthButton12.Corners = _cornersSetting
        btnT.Corners = _cornersSetting
        btnToday.Corners = _cornersSetting

    End Sub

    ''' <summary>
    ''' Returns a name for each entry of day, in the same order. k has seven slots, so an array
    ''' longer than seven would throw.
    ''' </summary>
    Private Function GetWeekDayNames(ByVal day As Integer(), ByVal WhichCalendar As DayType) As String()
        Dim k As String()
        Dim i As Integer
        Dim j As Integer
        Dim len As Integer

        k = New String(6) {}

        If WhichCalendar = DayType.Gregorian Then

            For i = 0 To day.Length - 1
                k(i) = GetWeekDayName(day(i), WhichCalendar)
            Next

        ElseIf WhichCalendar = DayType.Hijri Then

            For j = 0 To day.Length - 1
                k(j) = GetWeekDayName(day(j), WhichCalendar)
            Next

        Else

            For len = 0 To day.Length - 1
                k(len) = GetWeekDayName(day(len), WhichCalendar)
            Next

        End If

        Return k

    End Function

    ''' <summary>
    ''' Any TitleType other than Full gives the short form. A day outside 1 to 7, or a DayType other
    ''' than Gregorian, Hijri or Jalali, returns Nothing.
    ''' </summary>
    Private Function GetWeekDayName(ByVal day As Integer, ByVal WhichCalendar As DayType) As String
        Select Case TitleType

            Case TitleMode.Full

                If WhichCalendar = DayType.Gregorian Then

                    Select Case day

                        Case 1

                            ' Full names are the enum member names from ToString, so renaming a
                            ' member changes the header text.
                            Return WeekDayGregorian.Saturday.ToString

                        Case 2

                            Return WeekDayGregorian.Sunday.ToString

                        Case 3

                            Return WeekDayGregorian.Monday.ToString

                        Case 4

                            Return WeekDayGregorian.Tuesday.ToString

                        Case 5

                            Return WeekDayGregorian.Wednesday.ToString

                        Case 6

                            Return WeekDayGregorian.Thursday.ToString

                        Case 7

                            Return WeekDayGregorian.Friday.ToString


                    End Select

                ElseIf WhichCalendar = DayType.Hijri Then

                    Select Case day

                        Case 1

                            Return WeekdayHijri.السَّبْتْ.ToString

                        Case 2

                            Return WeekdayHijri.الأَحَد.ToString

                        Case 3

                            Return WeekdayHijri.الإِثْنَيْنْ.ToString

                        Case 4

                            Return WeekdayHijri.الثُّلاَثَاءْ.ToString

                        Case 5

                            Return WeekdayHijri.الأَرْبِعَاء.ToString

                        Case 6

                            Return WeekdayHijri.الْخَمِيْسْ.ToString

                        Case 7

                            Return WeekdayHijri.الْجُمْعَة.ToString


                    End Select

                ElseIf WhichCalendar = DayType.Jalali Then

                    Select Case day

                        Case 1

                            Return WeekdayJalali.شنبه.ToString

                        Case 2

                            Return WeekdayJalali.یکشنبه.ToString

                        Case 3

                            Return WeekdayJalali.دوشنبه.ToString

                        Case 4

                            Return WeekdayJalali.سه_شنبه.ToString

                        Case 5

                            Return WeekdayJalali.چهارشنبه.ToString

                        Case 6

                            Return WeekdayJalali.پنجشنبه.ToString

                        Case 7

                            Return WeekdayJalali.جمعه.ToString


                    End Select

                Else

                    Return Nothing

                End If

            Case Else

                If WhichCalendar = DayType.Gregorian Then

                    Select Case day

                        Case 1

                            Return "Sat"

                        Case 2

                            Return "Sun"

                        Case 3

                            Return "Mon"

                        Case 4

                            Return "Tue"

                        Case 5

                            Return "Wed"

                        Case 6

                            Return "Thu"

                        Case 7

                            Return "Fri"


                    End Select

                ElseIf WhichCalendar = DayType.Hijri Then

                    Select Case day

                        Case 1

                            Return "بت"

                        Case 2

                            Return "أح"

                        Case 3

                            Return "إث"

                        Case 4

                            Return "ثل"

                        Case 5

                            Return "أر"

                        Case 6

                            Return "خم"

                        Case 7

                            Return "جم"


                    End Select

                ElseIf WhichCalendar = DayType.Jalali Then

                    Select Case day

                        Case 1

                            Return "ش"

                        Case 2

                            Return "ی"

                        Case 3

                            Return "د"

                        Case 4

                            Return "بت"

                        Case 5

                            Return "چ"

                        Case 6

                            Return "پ"

                        Case 7

                            Return "جم"


                    End Select

                Else

                    Return Nothing

                End If

        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Text holds the readable form of today's date and Tag holds today as yyyy/MM/dd, both in the
    ''' selected calendar.
    ''' </summary>
    Private Sub UpdateTodayButton()
        DToday.Corners = _cornersSetting

        If CalenderType = CalendarStyle.Gregorian Then

            ' Formatting with _gregorianCulture keeps month names and digits independent of the
            ' thread culture.
            DToday.Text = DateTime.Now.ToString("ddd - dd - MMMM - yyyy", _gregorianCulture)
            DToday.Tag = DateTime.Now.ToString("yyyy/MM/dd", _gregorianCulture)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            ' The same offset goes to both calls, so Text and Tag show the same corrected Hijri
            ' day.
            DToday.Text = Hijri.Dates.HDateNowLong(_hijriDayOffset)
            DToday.Tag = Hijri.Dates.HDateNow(_hijriDayOffset)

        Else

            ' In a custom format "/" becomes the culture's date separator. The Mid offsets below
            ' assume a four-digit year and a one-character separator.
            Dim shamsi As String = DateTime.Now.ToString("yyyy/MM/dd", _gregorianCulture)

            Dim gregorianCal As New Globalization.GregorianCalendar

            ' In yyyy/MM/dd, characters 1 to 4 are the year, 6 and 7 the month and 9 and 10 the
            ' day. These parts are read as a Gregorian date, so _gregorianCulture must format with
            ' a Gregorian calendar.
            Dim currentDate As New DateTime(CInt(Mid(shamsi, 1, 4)), CInt(Mid(shamsi, 6, 2)), CInt(Mid(shamsi, 9, 2)), gregorianCal)

            ' Builds the Persian date as zero-padded yyyy/MM/dd, the form the SunCalendar helpers
            ' take here.
            Dim x As String = _persianCalendar.GetYear(currentDate) & "/" & Format(_persianCalendar.GetMonth(currentDate), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(currentDate), "00")

            Me.DToday.Text = SunCalendar.SunCalendar.ShamsiWeekDay(x) & " - " & SunCalendar.SunCalendar.ShamsiDay(x) & " - " & SunCalendar.SunCalendar.ShamsiMonthName(x) & " - " & SunCalendar.SunCalendar.ShamsiYear(x)
            Me.DToday.Tag = _persianCalendar.GetYear(currentDate) & "/" & Format(_persianCalendar.GetMonth(currentDate), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(currentDate), "00")

        End If

        ' Refreshing today also hides the selected-date button and collapses the first conversions
        ' column, so an earlier selection is no longer shown.
        btnSelected.Visible = False
        tblConversions.ColumnStyles(0).Width = 0

    End Sub

End Class
