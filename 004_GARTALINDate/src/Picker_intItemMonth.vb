Partial Public Class Picker
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handles three buttons, so the next-month button and both other forward buttons share this
    ''' path. What a click does depends on the current view mode.
    ''' </summary>
    Private Sub NavigateForward(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlassButton1.Click, DNextMonth.Click, GlassButton4.Click
        _monthIndex = 1 ' Next Month
        If CalendarViewMode = ViewMode.Month Then

            If CalenderType = CalendarStyle.Gregorian Then
                ' AddMonthsToDate returns a "/"-separated string. Element 0 is the year and
                ' element 1 the month; any later parts are ignored here.
                Dim gy() As String = AddMonthsToDate(_gregorianYear, _gregorianMonth, _monthIndex).Split("/")
                Dim gy_intY = gy(0)
                Dim gy_intM = gy(1)
                ' The year and month are still strings at this point and are converted implicitly
                ' when passed.
                DisplayMonth(gy_intY, gy_intM)
            ElseIf CalenderType = CalendarStyle.Hijri Then

                Dim Hejri() As String = AddMonthsToDate(_hijriYear, _hijriMonth, _monthIndex).Split("/")
                Dim Hejri_intY = Hejri(0)
                Dim Hejri_intM = Hejri(1)
                DisplayMonth(Hejri_intY, Hejri_intM)

            ElseIf CalenderType = CalendarStyle.Jalali Then

                Dim shamsi() As String = AddMonthsToDate(_jalaliYear, _jalaliMonth, _monthIndex).Split("/")
                Dim shamsi_intY = shamsi(0)
                Dim shamsi_intM = shamsi(1)
                DisplayMonth(shamsi_intY, shamsi_intM)

            End If
        ElseIf CalendarViewMode = ViewMode.Year Then

            ' In Year mode the title text is the year itself. VB converts the text to a number,
            ' adds one and stores the result back as text.
            btnT.Text += 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' This line reads the old Tag, so it must run before Tag is advanced. For example, Tag
            ' 2020 gives the text "2030-2039" and then Tag becomes 2030.
            btnT.Text = btnT.Tag + 10 & "-" & btnT.Tag + 19
            btnT.Tag += 10

            ' The twelve cells run from n-1 to n+10, one year either side of the decade. With n =
            ' 2030 they show 2029 through 2040.
            Dim n As Integer = CInt(btnT.Tag)

            Cell1.Text = n - 1
            Cell2.Text = n
            Cell3.Text = n + 1
            Cell4.Text = n + 2
            Cell5.Text = n + 3
            Cell6.Text = n + 4
            Cell7.Text = n + 5
            Cell8.Text = n + 6
            Cell9.Text = n + 7
            Cell10.Text = n + 8
            Cell11.Text = n + 9
            Cell12.Text = n + 10

        Else
            ' In Century mode Tag holds the first year of the century and is advanced before the
            ' title is built. For example, Tag 1900 becomes 2000 and the title reads "2000-2099".
            btnT.Tag += 100
            btnT.Text = btnT.Tag & "-" & btnT.Tag + 99

            Dim n = btnT.Tag
            btnT.Text = n & "-" & n + 99
            ' + binds tighter than &, so each cell reads as "start-end". The cells cover one
            ' decade before the century through one after it. With n = 2000, Cell1 is "1990-1999"
            ' and Cell12 is "2100-2109".
            Cell1.Text = n - 10 & "-" & n - 1
            Cell2.Text = n & "-" & n + 9
            Cell3.Text = n + 10 & "-" & n + 19
            Cell4.Text = n + 20 & "-" & n + 29
            Cell5.Text = n + 30 & "-" & n + 39
            Cell6.Text = n + 40 & "-" & n + 49
            Cell7.Text = n + 50 & "-" & n + 59
            Cell8.Text = n + 60 & "-" & n + 69
            Cell9.Text = n + 70 & "-" & n + 79
            Cell10.Text = n + 80 & "-" & n + 89
            Cell11.Text = n + 90 & "-" & n + 99
            Cell12.Text = n + 100 & "-" & n + 109
        End If

    End Sub


    ''' <summary>
    ''' This mirrors NavigateForward with a step of -1. The month arithmetic is left to
    ''' AddMonthsToDate.
    ''' </summary>
    Private Sub NavigateBack(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlassButton2.Click, DPrevMonth.Click, GlassButton3.Click
        _monthIndex = -1 ' Prev Month
        If CalendarViewMode = ViewMode.Month Then

            If CalenderType = CalendarStyle.Gregorian Then
                Dim gy() As String = AddMonthsToDate(_gregorianYear, _gregorianMonth, _monthIndex).Split("/")
                Dim gy_intY = gy(0)
                Dim gy_intM = gy(1)
                DisplayMonth(gy_intY, gy_intM)
            ElseIf CalenderType = CalendarStyle.Hijri Then

                Dim Hejri() As String = AddMonthsToDate(_hijriYear, _hijriMonth, _monthIndex).Split("/")
                Dim Hejri_intY = Hejri(0)
                Dim Hejri_intM = Hejri(1)

                DisplayMonth(Hejri_intY, Hejri_intM)

            ElseIf CalenderType = CalendarStyle.Jalali Then

                Dim shamsi() As String = AddMonthsToDate(_jalaliYear, _jalaliMonth, _monthIndex).Split("/")
                Dim shamsi_intY = shamsi(0)
                Dim shamsi_intM = shamsi(1)
                DisplayMonth(shamsi_intY, shamsi_intM)

            End If
        ElseIf CalendarViewMode = ViewMode.Year Then
            ' The year text is converted to a number, decreased by one and written back as text.
            btnT.Text -= 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' This also reads the old Tag, so it must come before the subtraction. For example,
            ' Tag 2030 gives the text "2020-2029" and then Tag becomes 2020.
            btnT.Text = btnT.Tag - 10 & "-" & btnT.Tag - 1
            btnT.Tag -= 10
            Dim n As Integer = CInt(btnT.Tag)

            Cell1.Text = n - 1
            Cell2.Text = n
            Cell3.Text = n + 1
            Cell4.Text = n + 2
            Cell5.Text = n + 3
            Cell6.Text = n + 4
            Cell7.Text = n + 5
            Cell8.Text = n + 6
            Cell9.Text = n + 7
            Cell10.Text = n + 8
            Cell11.Text = n + 9
            Cell12.Text = n + 10

        Else
            ' For example, Tag 2000 becomes 1900, the title reads "1900-1999", and the cells run
            ' from "1890-1899" to "2000-2009".
            btnT.Tag -= 100
            btnT.Text = btnT.Tag & "-" & btnT.Tag + 99
            Dim n = btnT.Tag
            btnT.Text = n & "-" & n + 99

            Cell1.Text = n - 10 & "-" & n - 1
            Cell2.Text = n & "-" & n + 9
            Cell3.Text = n + 10 & "-" & n + 19
            Cell4.Text = n + 20 & "-" & n + 29
            Cell5.Text = n + 30 & "-" & n + 39
            Cell6.Text = n + 40 & "-" & n + 49
            Cell7.Text = n + 50 & "-" & n + 59
            Cell8.Text = n + 60 & "-" & n + 69
            Cell9.Text = n + 70 & "-" & n + 79
            Cell10.Text = n + 80 & "-" & n + 89
            Cell11.Text = n + 90 & "-" & n + 99
            Cell12.Text = n + 100 & "-" & n + 109

        End If
    End Sub

    ''' <summary>
    ''' How to show the Calendar Title.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property TitleType() As Picker.TitleMode
        Get
            Return Me._titleMode
        End Get
        Set(ByVal value As Picker.TitleMode)
            _titleMode = value
            ' Only the week header is rebuilt; the day grid is not redrawn.
            UpdateWeekHeader()
        End Set
    End Property


    ''' <summary>
    ''' The font of the top title in the calendar.
    ''' </summary>
    ''' <example>For example:<code>Me.TitleFont = New Font("Arial", 12, FontStyle.Regular)</code></example>
    ''' <value> The controls title font </value>
    <System.ComponentModel.Category("Calendar Appearance")>
    Public Overloads Property TitleFont() As Font
        Get
            Return Me._titleFont
        End Get
        Set(ByVal value As Font)
            _titleFont = value
            ' Title, subtitle, month-name and option-button fonts are applied through ApplyFonts.
            ' The day and colour properties below rebuild the grid through InitializeToday
            ' instead.
            ApplyFonts()
        End Set
    End Property


    ''' <summary>
    '''  The font of the days shown in the calendar
    ''' </summary>
    ''' <example>For example:<code>Me.SubtitleFont = New Font("Arial", 12, FontStyle.Regular)</code></example>
    ''' <value> The day and month font in calendar</value>
    <System.ComponentModel.Category("Calendar Appearance")>
    Public Overloads Property SubtitleFont() As Font
        Get
            Return Me._dayFont
        End Get
        Set(ByVal value As Font)
            _dayFont = value
            ApplyFonts()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property DaysFont() As Font
        Get
            Return Me._weekDayFont
        End Get
        Set(ByVal value As Font)
            _weekDayFont = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property PrevMonthDaysFont() As Font
        Get
            Return Me._headerFont
        End Get
        Set(ByVal value As Font)
            _headerFont = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property NextMonthDaysFont() As Font
        Get
            Return Me._todayFont
        End Get
        Set(ByVal value As Font)
            _todayFont = value
            InitializeToday()
        End Set
    End Property

    ''' <summary>
    '''  This font will be used for Month Name and Events
    ''' </summary>
    ''' <example> For example: 
    ''' <code>Me.MonthNameFont = New Font("Arial", 12, FontStyle.Regular) </code></example>
    ''' <value> Month font and Events fonts</value>
    <System.ComponentModel.Category("Calendar Appearance")>
    Public Overloads Property MonthNameFont() As Font
        Get
            Return Me._selectedFont
        End Get
        Set(ByVal value As Font)
            _selectedFont = value
            ApplyFonts()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Overloads Property OptionButtonFont() As Font
        Get
            Return Me._holidayFont
        End Get
        Set(ByVal value As Font)
            _holidayFont = value
            ApplyFonts()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property ThisMonthDayColor() As Color
        Get
            Return Me._titleColor
        End Get
        Set(ByVal value As Color)
            _titleColor = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property LastMonthDayColor() As Color
        Get
            Return Me._dayColor
        End Get
        Set(ByVal value As Color)
            _dayColor = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property NextMonthDaysColor() As Color
        Get
            Return Me._todayColor
        End Get
        Set(ByVal value As Color)
            _todayColor = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property HolidaysColor() As Color
        Get
            Return Me._holidayColor
        End Get
        Set(ByVal value As Color)
            _holidayColor = value
            InitializeToday()
        End Set
    End Property

#Region " Public Properties "

    ''' <summary>
    ''' Calendar Type :Gregorian, Hijri, Jalali(Shamsi).
    ''' </summary>
    ''' <example>
    ''' For example:
    ''' <code>Me.CalenderType = Picker.CalendarStyle.Gregorian</code>
    ''' <code>Me.CalenderType = Picker.CalendarStyle.Hijri</code>  
    ''' <code>Me.CalenderType = Picker.CalendarStyle.Jalali</code>  
    ''' </example>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property CalenderType() As CalendarStyle
        Get
            Return _calendarStyle
        End Get
        Set(ByVal value As CalendarStyle)
            ' The header and today button are refreshed before the grid is rebuilt. Each reads the
            ' new calendar style.
            _calendarStyle = value
            UpdateWeekHeader()
            UpdateTodayButton()
            InitializeToday()

        End Set
    End Property

    ''' <summary>
    '''   Showing the prev month days before the first day of the month in calendar if this property is True: 
    ''' <code>(Me.ShowPrevMonth = True)</code>
    ''' </summary>
    ''' <value> If True then the prev month days showed in calendar. </value>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property ShowPrevMonth() As Boolean
        Get
            ' This value is backed by _showToday. The setter redraws the grid so the change is
            ' visible at once.
            Return Me._showToday
        End Get
        Set(ByVal value As Boolean)
            _showToday = value
            InitializeToday()
        End Set
    End Property


    ''' <summary>
    '''   Showing the next month days after the last day of the month in calendar if this property Is True: 
    ''' <code>(Me.ShowNextMonth = True)</code>
    ''' </summary>
    ''' <value>If True then the next month days showed in calendar.</value>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property ShowNextMonth() As Boolean
        Get
            ' This value is backed by _showHolidays.
            Return Me._showHolidays
        End Get
        Set(ByVal value As Boolean)
            _showHolidays = value
            InitializeToday()
        End Set
    End Property

    ''' <summary>
    '''  The first day of week in calendar. See enum <c>Picker.WeekDayGregorian</c>
    ''' </summary>
    ''' <value> The starting day of a week in calendar </value>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property WeekStartDay() As WeekDayGregorian
        Get
            Return _firstWeekDay
        End Get
        Set(ByVal value As WeekDayGregorian)

            ' Both the header and the grid depend on the first weekday. Changing it without either
            ' refresh would leave the day names out of line with the day cells.
            _firstWeekDay = value
            UpdateWeekHeader()
            InitializeToday()
        End Set
    End Property

    ''' <summary>
    ''' Changes the day type of the view.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property DayViewType() As DayType
        Get
            Return _dayType
        End Get
        Set(ByVal value As DayType)

            ' Only the header text changes, so the grid is not rebuilt.
            _dayType = value
            UpdateWeekHeader()
        End Set
    End Property


    ''' <summary>
    ''' The first holiday color day.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property FirstHoliday() As WeekDayGregorian
        Get
            Return _startWeekDay
        End Get
        Set(ByVal value As WeekDayGregorian)
            ' Holiday days are coloured when the grid is built, so the grid is rebuilt here.
            _startWeekDay = value
            InitializeToday()
        End Set
    End Property


    ''' <summary>
    ''' The second holiday color day.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property SecondHoliday() As WeekDayGregorian
        Get
            Return _endWeekDay
        End Get
        Set(ByVal value As WeekDayGregorian)
            _endWeekDay = value
            InitializeToday()
        End Set
    End Property


    ''' <summary>
    ''' The current view mode: ViewMode.Decade,ViewMode.Month,ViewMode.Year
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public ReadOnly Property CalendarViewMode() As ViewMode
        Get
            Return _viewMode
        End Get
    End Property


    ''' <summary>
    '''  Used in the settings for Hijri or Islamic Date, you can adjust the correct days.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property HijriCorrection() As Integer
        Get
            Return _dayOffset
        End Get
        Set(ByVal value As Integer)
            ' The correction can be any integer; no range is checked here.
            _dayOffset = value
            ' This clears the step left by the last navigation before the today button and grid
            ' are rebuilt with the new correction.
            _monthIndex = 0
            UpdateTodayButton()
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property SelectedDate() As String
        Get
            Return _dateFormat
        End Get
        Set(ByVal value As String)
            ' Setting this only stores the string. Nothing is validated or redrawn.
            _dateFormat = value
        End Set
    End Property

#End Region

End Class
