#Region "Imports"
Imports System
Imports System.ComponentModel
Imports System.Globalization
#End Region

Partial Public Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

    Private Sub HandleNextClick(ByVal e As Object, ByVal c As System.EventArgs) Handles DNextMonth.Click, DNext.Click, GlassButton4.Click
        ' The third argument to AddMonthsToYearMonth is the paging step, and this handler
        ' always sets it to 1. HandlePrevClick sets it to -1, so both handlers can share the
        ' same calls.
        _displayYear = 1
        Dim DSession() As String
        Dim JSession() As String
        Dim HSession() As String
        Dim X As Integer
        If CalendarViewMode = ViewMode.Month Then
            If CalenderType = CalendarStyle.Gregorian Then
                ' The result is split on "/" and its first two parts go to ShowMonth. The
                ' returned string must contain at least one "/", or reading index 1 throws
                ' IndexOutOfRangeException.
                DSession = AddMonthsToYearMonth(_gregorianMonth, _displayMonth, _displayYear).Split("/")
                ShowMonth(DSession(0), DSession(1))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                HSession = AddMonthsToYearMonth(_hijriMonth, _hijriYear, _displayYear).Split("/")
                ShowMonth(HSession(0), HSession(1))
            ElseIf CalenderType = CalendarStyle.Jalali Then
                ' The Jalali branch passes its fields in the same argument order as the
                ' Gregorian and Hijri branches.
                JSession = AddMonthsToYearMonth(_columnCount, _firstDayIndex, _displayYear).Split("/")
                ShowMonth(JSession(0), JSession(1))
            End If
        ElseIf CalendarViewMode = ViewMode.Year Then
            ' This relies on late-bound String + Integer conversion: a title of "1400" becomes
            ' "1401". A non-numeric title throws InvalidCastException.
            btnT.Text += 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' The title is built from Tag before Tag is advanced, so the order of these two
            ' lines matters. For example, Tag 2010 gives "2020", the csto string, then "2029",
            ' and Tag then becomes 2020.
            btnT.Text = (btnT.Tag + 10) & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & btnT.Tag + 19
            btnT.Tag += 10
            X = btnT.Tag
            ' The twelve buttons show X-1 to X+10: the year before the decade, its ten years,
            ' and the year after. For example, X = 2020 gives 2019 to 2030.
            MonthButton1.Text = X - 1
            MonthButton2.Text = X
            MonthButton3.Text = X + 1
            MonthButton4.Text = X + 2
            MonthButton5.Text = X + 3
            MonthButton6.Text = X + 4
            MonthButton7.Text = X + 5
            MonthButton8.Text = X + 6
            MonthButton9.Text = X + 7
            MonthButton10.Text = X + 8
            MonthButton11.Text = X + 9
            MonthButton12.Text = X + 10
        Else 'Century
            ' Unlike the decade branch, the century branch advances Tag first and then builds
            ' the title from the new value.
            btnT.Tag += 100
            btnT.Text = (btnT.Tag & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & btnT.Tag + 99)
            Dim CH = btnT.Tag
            btnT.Text = CH & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 99
            ' The twelve buttons cover the decade before the century, its ten decades, and the
            ' decade after. For example, CH = 2000 gives "1990" to "1999" on the first button
            ' and "2100" to "2109" on the last.
            MonthButton1.Text = CH - 10 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH - 1
            MonthButton2.Text = CH & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 9
            MonthButton3.Text = CH + 10 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 19
            MonthButton4.Text = CH + 20 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 29
            MonthButton5.Text = CH + 30 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 39
            MonthButton6.Text = CH + 40 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 49
            MonthButton7.Text = CH + 50 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 59
            MonthButton8.Text = CH + 60 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 69
            MonthButton9.Text = CH + 70 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 79
            MonthButton10.Text = CH + 80 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 89
            MonthButton11.Text = CH + 90 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 99
            MonthButton12.Text = CH + 100 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 109
        End If
    End Sub

    Private Sub HandlePrevClick(ByVal e As Object, ByVal c As System.EventArgs) Handles DPrevMonth.Click, DPrev.Click, GlassButton3.Click
        ' A step of -1 makes the shared AddMonthsToYearMonth calls move one month back.
        _displayYear = -1
        Dim DSession() As String
        Dim JSession() As String
        Dim HSession() As String
        Dim x As Integer
        If CalendarViewMode = ViewMode.Month Then
            If CalenderType = CalendarStyle.Gregorian Then
                DSession = AddMonthsToYearMonth(_gregorianMonth, _displayMonth, _displayYear).Split("/")
                ShowMonth(DSession(0), DSession(1))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                HSession = AddMonthsToYearMonth(_hijriMonth, _hijriYear, _displayYear).Split("/")
                ShowMonth(HSession(0), HSession(1))
            ElseIf CalenderType = CalendarStyle.Jalali Then
                JSession = AddMonthsToYearMonth(_columnCount, _firstDayIndex, _displayYear).Split("/")
                ShowMonth(JSession(0), JSession(1))
            End If
        ElseIf CalendarViewMode = ViewMode.Year Then
            ' Late-bound String - Integer conversion turns "1400" into 1399. A non-numeric
            ' title throws InvalidCastException.
            btnT.Text -= 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' The title uses the old Tag, so Tag 2020 gives "2010" to "2019" before Tag drops
            ' to 2010.
            btnT.Text = (btnT.Tag - 10) & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & btnT.Tag - 1
            btnT.Tag -= 10
            x = btnT.Tag
            ' The buttons use the same layout as the forward decade view: x-1 to x+10.
            MonthButton1.Text = x - 1
            MonthButton2.Text = x
            MonthButton3.Text = x + 1
            MonthButton4.Text = x + 2
            MonthButton5.Text = x + 3
            MonthButton6.Text = x + 4
            MonthButton7.Text = x + 5
            MonthButton8.Text = x + 6
            MonthButton9.Text = x + 7
            MonthButton10.Text = x + 8
            MonthButton11.Text = x + 9
            MonthButton12.Text = x + 10
        Else 'Century
            ' Tag is decremented before the title and buttons are built, mirroring the forward
            ' century branch.
            btnT.Tag -= 100
            btnT.Text = btnT.Tag & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & (btnT.Tag + 99)
            Dim CH = btnT.Tag
            btnT.Text = CH & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 99
            ' The buttons span CH-10 to CH+109 in ten-year ranges, the same layout as the
            ' forward century view.
            MonthButton1.Text = (CH - 10) & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH - 1
            MonthButton2.Text = CH & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 9
            MonthButton3.Text = CH + 10 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 19
            MonthButton4.Text = CH + 20 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 29
            MonthButton5.Text = CH + 30 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 39
            MonthButton6.Text = CH + 40 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 49
            MonthButton7.Text = CH + 50 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 59
            MonthButton8.Text = CH + 60 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 69
            MonthButton9.Text = CH + 70 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 79
            MonthButton10.Text = CH + 80 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 89
            MonthButton11.Text = CH + 90 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 99
            MonthButton12.Text = CH + 100 & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 109
        End If
    End Sub

#Region "Properties"

    ''' <summary>
    ''' The setter only stores the colour and triggers no redraw.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property CalendarBorderColor As Color
        Get
            Return _headerColor
        End Get
        Set(ByVal value As Color)
            _headerColor = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the date calls Refresh, so the control repaints immediately.
    ''' </summary>
    Public Property qDate As Date
        Get
            Return _selectedDate2
        End Get
        Set(ByVal value As Date)
            _selectedDate2 = value
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Only the week headers are rebuilt; the day cells are left as they are.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property TitleType As TitleMode
        Get
            Return _titleMode
        End Get
        Set(ByVal value As TitleMode)
            _titleMode = value
            RenderWeekHeaders()
        End Set
    End Property

    ''' <summary>
    ''' ApplyFonts reapplies the fonts without reloading the day fields.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property TitleFont As Font
        Get
            Return _titleFont
        End Get
        Set(ByVal value As Font)
            _titleFont = value
            ApplyFonts()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property SubtitleFont As Font
        Get
            Return _dayFont
        End Get
        Set(ByVal value As Font)
            _dayFont = value
            ApplyFonts()
        End Set
    End Property

    ''' <summary>
    ''' Changing the day font reloads all calendar fields, not just the fonts.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property DaysFont As Font
        Get
            Return _baseDayFont
        End Get
        Set(ByVal value As Font)
            _baseDayFont = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property PrevMonthDaysFont As Font
        Get
            Return _eventFont
        End Get
        Set(ByVal value As Font)
            _eventFont = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property Corner As GARTALIN.Windows.Forms.CornersProperty
        Get
            Return _cornersSetting
        End Get
        Set(ByVal value As GARTALIN.Windows.Forms.CornersProperty)
            _cornersSetting = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property NextMonthDaysFont As Font
        Get
            Return _holidayFont
        End Get
        Set(ByVal value As Font)
            _holidayFont = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property MonthNameFont As Font
        Get
            Return _todayFont
        End Get
        Set(ByVal value As Font)
            _todayFont = value
            ApplyFonts()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property OptionButtonFont As Font
        Get
            Return _selectedFont
        End Get
        Set(ByVal value As Font)
            _selectedFont = value
            ApplyFonts()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property ThisMonthDayColor As Color
        Get
            Return _todayColor
        End Get
        Set(ByVal value As Color)
            _todayColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property LastMonthDayColor As Color
        Get
            Return _PrevMonthDaysColor
        End Get
        Set(ByVal value As Color)
            _PrevMonthDaysColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property NextMonthDaysColor As Color
        Get
            Return _holidayColor
        End Get
        Set(ByVal value As Color)
            _holidayColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property HolidaysColor As Color
        Get
            Return _eventColor
        End Get
        Set(ByVal value As Color)
            _eventColor = value
            LoadCalendarFields()
        End Set
    End Property
    ''' <summary>
    ''' The headers and today button are updated before the fields are reloaded, so all three
    ''' follow the new calendar style.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property CalenderType As CalendarStyle
        Get
            Return _calendarStyle
        End Get
        Set(ByVal value As CalendarStyle)
            _calendarStyle = value
            RenderWeekHeaders()
            UpdateTodayButton()
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Options")> _
    Public Property ShowPrevMonth As Boolean
        Get
            Return _showPrevMonth
        End Get
        Set(ByVal value As Boolean)
            _showPrevMonth = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Options")> _
    Public Property ShowNextMonth As Boolean
        Get
            Return _showHijri
        End Get
        Set(ByVal value As Boolean)
            _showHijri = value
            LoadCalendarFields()
        End Set
    End Property


    ''' <summary>
    ''' The headers are rebuilt before the fields are reloaded, so column titles and day cells
    ''' start on the same weekday.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property WeekStartDay As WeekDayGregorian
        Get
            Return _firstWeekDay
        End Get
        Set(ByVal value As WeekDayGregorian)
            _firstWeekDay = value
            RenderWeekHeaders()
            LoadCalendarFields()
        End Set
    End Property

    ''' <summary>
    ''' Only the headers change; the day cells keep their layout.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property DayViewType As DayType
        Get
            Return _dayType
        End Get
        Set(ByVal value As DayType)
            _dayType = value
            RenderWeekHeaders()
        End Set
    End Property


    ''' <summary>
    ''' Holiday days are recoloured when the fields are reloaded.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property FirstHoliday As WeekDayGregorian
        Get
            Return _weekendStart
        End Get
        Set(ByVal value As WeekDayGregorian)
            _weekendStart = value
            LoadCalendarFields()
        End Set
    End Property

    ''' <summary>
    ''' Setting this reloads the fields the same way FirstHoliday does.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property SecondHoliday As WeekDayGregorian
        Get
            Return _weekendEnd
        End Get
        Set(ByVal value As WeekDayGregorian)
            _weekendEnd = value
            LoadCalendarFields()
        End Set
    End Property
#End Region

End Class
