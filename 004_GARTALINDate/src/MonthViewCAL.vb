' Shows one month of the Gregorian, Hijri or Jalali calendar as a 42-cell grid, with year, decade
' and century pickers and a strip giving the chosen day in the other calendars. LoadCalendarFields
' sets each calendar's year and month to today and calls ShowMonth. ShowMonth finds day 1's
' weekday and hands it to RenderCalendarDays to number and tag the cells. UpdateDayButtons then
' marks the cell whose Tag equals DToday.Tag. A cell click parses its Tag, refreshes the strip and
' raises ClickDay. Most property setters rerun LoadCalendarFields, which returns the view to
' today's month.
Imports System.ComponentModel
Imports System.Globalization
Imports GARTALIN.Windows.Forms
Imports System
Imports GARTALIN.[Date].SunCalendar
Imports System.ServiceModel
Imports GARTALIN.Warning

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<LicenseProvider(GetType(LicenseHost.CalendarLicense))> _
Partial Public Class MonthViewCAL
    Inherits UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

#Region " LifeTime Management "

    ''' <summary>
    ''' Row 1 of this table holds the conversions strip and row 2 the events button.
    ''' ToggleConversionsRow and ToggleEventsRow switch those rows between height 50 and 0.
    ''' </summary>
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Column 1 holds the day grid and column 2 the twelve-button picker. Switching views sets one
    ''' column to width 100 and the other to 0, so the visible one fills the row.
    ''' </summary>
    Friend WithEvents tblViewer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblCalendar As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Column 0 holds btnSelected, and columns 1, 2 and 3 hold the Gregorian, Hijri and Jalali
    ''' conversion buttons. ShowDate sets the active calendar's column to 0 and gives the other two
    ''' 50 each.
    ''' </summary>
    Friend WithEvents tblConversions As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' DToday's Tag is the key for today in the active calendar. In the Gregorian and Jalali styles
    ''' it is zero-padded yyyy/MM/dd, the same shape RenderCalendarDays writes into cell Tags. That
    ''' lets UpdateDayButtons and HandleDaySelected find today by plain string comparison.
    ''' </summary>
    Friend WithEvents DToday As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' Its caption is the month name followed by year/MM. Clicking it opens the month picker
    ''' through ShowYearMonths.
    ''' </summary>
    Friend WithEvents DMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents tblDays As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' DPrevMonth, DPrev and GlassButton3 all run HandlePrevClick, and the matching Next buttons
    ''' all run HandleNextClick. Each group therefore behaves the same in every view mode.
    ''' </summary>
    Friend WithEvents DPrevMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DNextMonth As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' Weekday header row. ApplyWeekDayOrder writes the names left to right starting from
    ''' WeekStartDay. RenderCalendarDays gives these buttons a bold copy of DaysFont and the
    ''' DaysTitleBackColor fill.
    ''' </summary>
    Friend WithEvents Day7Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day6Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day5Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day4Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day3Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day2Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day1Button As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' btnDay1 to btnDay7 here plus btnDay8 to btnDay42 in the designer give 42 cells, six rows of
    ''' seven. A 31-day month whose first day falls in the last column fills 6 + 31 = 37 of them, so
    ''' there is room for it.
    ''' </summary>
    Friend WithEvents btnDay1 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay2 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay3 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay5 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay6 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay7 As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' The twelve picker buttons serve every view other than Month. In Year mode they show month
    ''' names with Tags 1 to 12, in Decade mode single years, and in Century mode ten-year ranges.
    ''' In the Decade and Century layouts the first and last buttons show the neighbouring year or
    ''' range just outside the current span.
    ''' </summary>
    Friend WithEvents MonthButton12 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton11 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton10 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton9 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton8 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton7 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton6 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton5 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton3 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton2 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton1 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tblToday As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' UpdateNavigationIcons swaps the arrow images of DNext, DPrev, GlassButton3 and GlassButton4
    ''' according to RightToLeft, so the pictures follow the reading direction.
    ''' </summary>
    Friend WithEvents DNext As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DPrev As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GlassButton4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton3 As GARTALIN.Windows.Forms.CButton
#End Region

    ''' <summary>
    ''' en-US culture used to format and parse Gregorian dates. Its abbreviated weekday names are
    ''' the English forms that ParseNameToIndex recognises.
    ''' </summary>
    Private _gregorianCulture As CultureInfo
    Private _localCulture As CultureInfo
    ''' <summary>
    ''' fa-IR culture. ShowMonth uses its DateTimeFormat to name the weekday of day 1 in a Jalali
    ''' month.
    ''' </summary>
    Private _jalaliCulture As CultureInfo
    ''' <summary>
    ''' Converts Gregorian DateTime values to Jalali year, month and day parts. ShowMonth also uses
    ''' it to build the first day of a Jalali month.
    ''' </summary>
    Private _persianCalendar As PersianCalendar
    ''' <summary>
    ''' Signed month step for navigation. HandleNextClick sets +1 and HandlePrevClick sets -1;
    ''' LoadCalendarFields and the return-to-today handlers reset it to 0.
    ''' </summary>
    Private _monthStep As Integer
    ''' <summary>
    ''' Year and month of the displayed month, one pair per calendar. LoadCalendarFields sets all
    ''' three pairs to today. Navigation passes the active pair ByRef into AddMonthsToYearMonth,
    ''' which writes the stepped value straight back into these fields. A Year-mode pick in
    ''' HandleTitleClick also sets them.
    ''' </summary>
    Private _gregorianMonth As Integer
    Private _hijriMonth As Integer
    Private _jalaliMonth As Integer
    Private _gregorianYear As Integer
    Private _monthShift As Integer
    Private _jalaliYear As Integer
    Private _borderColor As Color
    ''' <summary>
    ''' Backing store for qDate, assigned by HandleDaySelected and by ShowDate.
    ''' </summary>
    Private _qDate As DateTime
    Private _titleMode As TitleMode
    Private _titleFont As Font
    Private _subtitleFont As Font
    Private _daysFont As Font
    Private _prevMonthDaysFont As Font
    Private _cornersSetting As GARTALIN.Windows.Forms.CornersProperty
    Private _nextMonthDaysFont As Font
    Private _monthNameFont As Font
    Private _optionButtonFont As Font
    Private _thisMonthDayColor As Color
    Private _lastMonthDayColor As Color
    Private _nextMonthDaysColor As Color
    Private _holidaysColor As Color
    ''' <summary>
    ''' Active calendar. The branches throughout the class pick their culture, calendar object and
    ''' formats from this value.
    ''' </summary>
    Private _calendarStyle As CalendarStyle
    Private _showPrevMonth As Boolean
    Private _showNextMonth As Boolean
    ''' <summary>
    ''' Weekday of the first grid column, numbered Saturday = 1 to Friday = 7. Both the header order
    ''' and the cell offsets in RenderCalendarDays are computed from it.
    ''' </summary>
    Private _firstWeekDay As WeekDayGregorian
    ''' <summary>
    ''' Calendar whose weekday names head the grid. Local follows CalenderType.
    ''' </summary>
    Private _dayType As DayType
    ''' <summary>
    ''' Weekdays whose grid column is painted HolidaysColor. WeekDayGregorian.None turns a holiday
    ''' slot off.
    ''' </summary>
    Private _firstHoliday As WeekDayGregorian
    Private _secondHoliday As WeekDayGregorian
    Private _conversionsVisible As Boolean
    Private _eventsVisible As Boolean
    ''' <summary>
    ''' Current view level. It decides what the navigation buttons change and how HandleTitleClick
    ''' reads a picker button.
    ''' </summary>
    Private _viewMode As ViewMode
    ''' <summary>
    ''' Number of days added to today when working out the Hijri fields and the Hijri conversion
    ''' text. It is subtracted when naming the weekday of a Hijri month's first day and when turning
    ''' a clicked Hijri cell into a Date.
    ''' </summary>
    Private _hijriDayOffset As Integer
    ''' <summary>
    ''' Raw text of the last selection: a cell Tag after a cell click, or DToday's caption after a
    ''' DToday click.
    ''' </summary>
    Private _selectedDate As String
    Private _todayMark As TodaySign
    Private _todayBackColor As Color
    Private _daysBackColor As Color
    Private _daysTitleBackColor As Color
    Private _baseFont As Font
    Private _dayClickHandler As DayClickEventHandler

    ''' <summary>
    ''' Sets the cultures, the Persian calendar, the fonts and the week (Saturday first, Friday the
    ''' holiday), then writes the weekday headers and today's button. The month is shown on Load.
    ''' </summary>
    Public Sub New()
        ' The cultures and the Persian calendar are created first because UpdateTodayButton,
        ' called at the end of the constructor, formats today's date with them.
        _gregorianCulture = New CultureInfo("en-US")
        ' ar-SA culture. Its Calendar supplies Hijri month lengths, and its DateTimeFormat
        ' supplies the Hijri text in the fields and the conversion strip.
        _hijriCulture = New CultureInfo("ar-SA")
        _jalaliCulture = New CultureInfo("fa-IR")
        _persianCalendar = New PersianCalendar()
        InitializeComponent()
        ' These are read after InitializeComponent, so every font field starts as the control's
        ' Font once the designer code has run.
        _titleFont = Font
        _subtitleFont = Font
        _daysFont = Font
        _prevMonthDaysFont = Font
        _nextMonthDaysFont = Font
        _monthNameFont = Font
        _optionButtonFont = Font
        _baseFont = Font
        _firstWeekDay = WeekDayGregorian.Saturday
        _firstHoliday = WeekDayGregorian.Friday
        _secondHoliday = WeekDayGregorian.None
        RenderWeekHeaders()
        UpdateTodayButton()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base class disposes even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Private Members"

    Private TodayMonth As Integer

#End Region

#Region "Event Delegation"

    ''' <summary>
    ''' Raised by HandleDaySelected after the clicked day is shown. The sender is the clicked cell
    ''' button, whose Tag holds the date key.
    ''' </summary>
    Public Event ClickDay As DayClickEventHandler

#End Region

#Region "Controls"

#End Region

#Region "Events"

    ''' <summary>
    ''' The grid is first filled on Load rather than in the constructor. The two toggles then size
    ''' the optional rows. A row being shown adds 50 to Height unless the control is docked Fill,
    ''' and a row being hidden takes 50 off Height.
    ''' </summary>
    Private Sub HandleLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCalendarFields()
        ToggleConversionsRow()
        ToggleEventsRow()
    End Sub

    ''' <summary>
    ''' In right-to-left layout DNext and GlassButton4 take GoNIcon while DPrev and GlassButton3
    ''' take GoIcon. Left-to-right layout swaps the two pairs.
    ''' </summary>
    Private Sub UpdateNavigationIcons(ByVal sender As Object, _
                                      ByVal e As System.EventArgs)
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
    ''' One handler serves all 42 cells. The sender is read late-bound, and its Tag is the
    ''' year/MM/dd key that RenderCalendarDays wrote. Neighbour-month cells carry keys too, so
    ''' picking a greyed day selects that day in its own month.
    ''' </summary>
    Private Sub HandleDaySelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDay1.Click, btnDay2.Click, btnDay3.Click, btnDay4.Click, btnDay5.Click, btnDay6.Click, btnDay7.Click, btnDay8.Click, btnDay9.Click, btnDay10.Click, btnDay11.Click, _
               btnDay12.Click, btnDay13.Click, btnDay14.Click, btnDay15.Click, btnDay16.Click, btnDay17.Click, btnDay18.Click, btnDay19.Click, btnDay20.Click, _
               btnDay21.Click, btnDay22.Click, btnDay23.Click, btnDay24.Click, btnDay25.Click, btnDay26.Click, btnDay27.Click, btnDay28.Click, btnDay29.Click, _
               btnDay30.Click, btnDay31.Click, btnDay32.Click, btnDay33.Click, btnDay34.Click, btnDay35.Click, btnDay36.Click, btnDay37.Click, btnDay38.Click, _
               btnDay39.Click, _
               btnDay40.Click, btnDay41.Click, btnDay42.Click

        Dim dayDate As Date
        Dim dayTag As String = sender.Tag
        _selectedDate = dayTag

        Select Case CalenderType
            Case CalendarStyle.Gregorian
                dayDate = Date.ParseExact(sender.Tag, "yyyyMMdd", _gregorianCulture)
                btnSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
                btnSelected.Text = "انتخاب شده: " & dayTag
                qDate = dayDate
            Case CalendarStyle.Hijri
                dayDate = Date.ParseExact(sender.Tag, "yyyyMMdd", _hijriCulture)
                dayDate = dayDate.AddDays(-1 * _hijriDayOffset)
                btnSelected.RightToLeft = System.Windows.Forms.RightToLeft.Yes
                btnSelected.Text = "انتخاب شده: " & dayTag
            Case Else

                ' Jalali tags are split into their numbers and loaded into an ordinary Date as if
                ' they were Gregorian parts. ShowDate's Jalali branch reads Year, Month and Day
                ' back as Jalali numbers. For example, year Y, month 2 and day 15 become New
                ' Date(Y, 2, 15), which ShowDate reassembles as Y/02/15.
                Dim d() As String = dayTag.Split("/")
                dayDate = New Date(d(0), d(1), d(2))
                btnSelected.RightToLeft = System.Windows.Forms.RightToLeft.Yes
                btnSelected.Text = "انتخاب شده: " & dayTag
                qDate = GARTALIN.Date.SunCalendar.SunCalendar.Shamsi2MiladiD(dayTag)

        End Select

        ' The cell for today hides btnSelected and collapses its column, while any other cell
        ' shows it at width 100. The test compares the cell Tag with DToday.Tag as text.
        If dayTag = DToday.Tag Then
            btnSelected.Visible = False
            tblConversions.ColumnStyles(0).Width = 0
        Else
            btnSelected.Visible = True
            tblConversions.ColumnStyles(0).Width = 100
        End If
        ' ShowDate runs before ClickDay is raised, so handlers already see the new SelectedDate,
        ' qDate and conversion strip.
        ShowDate(dayDate)

        RaiseEvent ClickDay(sender, e)
    End Sub

    ''' <summary>
    ''' Switches to Year mode by hiding the day grid and showing the picker. The twelve buttons are
    ''' labelled with the month enum member names of the active calendar.
    ''' </summary>
    Private Sub ShowYearMonths(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMonth.Click
        _viewMode = ViewMode.Year
        tblViewer.ColumnStyles(1).Width = 0
        tblViewer.ColumnStyles(2).Width = 100

        If _calendarStyle = CalendarStyle.Gregorian Then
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
            MonthButton3.Text = HijriMonth.RabiAlAwwal.ToString
            MonthButton4.Text = HijriMonth.RabiAlThani.ToString
            MonthButton5.Text = HijriMonth.JumadaAlAwwal.ToString
            MonthButton6.Text = HijriMonth.JumadaAlThani.ToString
            MonthButton7.Text = HijriMonth.رجب.ToString
            MonthButton8.Text = HijriMonth.شعبان.ToString
            MonthButton9.Text = HijriMonth.رمضان.ToString
            MonthButton10.Text = HijriMonth.شوّال.ToString
            MonthButton11.Text = HijriMonth.DhulQadah.ToString
            MonthButton12.Text = HijriMonth.DhulHijjah.ToString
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
        ' Tags carry the month numbers 1 to 12, so HandleTitleClick can pick the month without
        ' parsing the label text.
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

        ' btnT holds the year as plain digits. ShowDecadeRange and HandleTitleClick later convert
        ' this text to a number.
        If CalenderType = CalendarStyle.Gregorian Then
            btnT.Text = CStr(_gregorianYear)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            btnT.Text = CStr(TodayMonth)
        Else
            btnT.Text = CStr(_jalaliYear)
        End If

        ' btnToday copies DToday's caption and Tag, so its today key matches the one the grid
        ' uses.
        btnToday.Text = DToday.Text
        btnToday.Tag = DToday.Tag

    End Sub

#End Region

    Private _hijriYear As Integer

    ''' <summary>
    ''' A btnT click climbs one level: Year to Decade, then Decade to Century. The mode is switched
    ''' first, so of the two blocks below only the one for the new level runs. In Month mode nothing
    ''' changes, and in Century mode the century labels are rebuilt from the same range.
    ''' </summary>
    Private Sub ShowDecadeRange(ByVal e As Object, ByVal am As EventArgs) Handles btnT.Click
        If _viewMode = ViewMode.Year Then
            _viewMode = ViewMode.Decade
        ElseIf _viewMode = ViewMode.Decade Then
            _viewMode = ViewMode.Century
        End If
        If _viewMode = ViewMode.Decade Then
            ' Rounds the year down to its decade. For example, 2024 - 2024 Mod 10 = 2020 gives the
            ' title 2020-2029 and buttons 2019 to 2030, one year of padding at each end. Tag keeps
            ' the decade start for the navigation handlers.
            Dim i As Integer = (CDbl(Me.btnT.Text) - CDbl(Me.btnT.Text) Mod 10)
            btnT.Text = i & "-" & (i + 9)
            btnT.Tag = i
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
            Dim parts() As String = Me.btnT.Text.Split("-")
            ' Takes the first year of the decade title and rounds it down to its century. For
            ' example, 2020 gives 2000, the title 2000-2099 and buttons 1990-1999 through
            ' 2100-2109, so the first and last buttons are the neighbouring decades.
            Dim i As Integer = (CDbl(parts(0)) - CDbl(parts(0)) Mod 100)
            btnT.Tag = i
            btnT.Text = i & "-" & (i + 99)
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
    ''' A picker click descends one level. Here e is the clicked button and am the event args.
    ''' </summary>
    Private Sub HandleTitleClick(ByVal e As Object, ByVal am As EventArgs) Handles MonthButton12.Click, MonthButton11.Click, MonthButton10.Click, MonthButton9.Click, MonthButton8.Click, MonthButton7.Click, MonthButton6.Click, MonthButton5.Click, MonthButton4.Click, MonthButton3.Click, MonthButton2.Click, MonthButton1.Click
        ' In Year mode the button's Tag is the month number. The chosen year and month are stored
        ' in the active calendar's pair before ShowMonth runs, so later Next and Previous clicks
        ' step from the picked month.
        If _viewMode = ViewMode.Year Then
            _viewMode = ViewMode.Month
            tblViewer.ColumnStyles(1).Width = 100
            tblViewer.ColumnStyles(2).Width = 0
            If CalenderType = CalendarStyle.Gregorian Then
                _gregorianYear = CInt(btnT.Text)
                _gregorianMonth = CInt(e.Tag)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                _hijriYear = CInt(btnT.Text)
                _hijriMonth = CInt(e.Tag)
            Else
                _jalaliYear = CInt(btnT.Text)
                _jalaliMonth = CInt(e.Tag)
            End If
            ShowMonth(CInt(btnT.Text), CInt(e.Tag))
        ElseIf _viewMode = ViewMode.Decade Then
            ' Decade mode returns to Year mode and restores the month labels with their Tags 1 to
            ' 12.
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
                MonthButton3.Text = HijriMonth.RabiAlAwwal.ToString
                MonthButton4.Text = HijriMonth.RabiAlThani.ToString
                MonthButton5.Text = HijriMonth.JumadaAlAwwal.ToString
                MonthButton6.Text = HijriMonth.JumadaAlThani.ToString
                MonthButton7.Text = HijriMonth.رجب.ToString
                MonthButton8.Text = HijriMonth.شعبان.ToString
                MonthButton9.Text = HijriMonth.رمضان.ToString
                MonthButton10.Text = HijriMonth.شوّال.ToString
                MonthButton11.Text = HijriMonth.DhulQadah.ToString
                MonthButton12.Text = HijriMonth.DhulHijjah.ToString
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
            ' Century mode goes down to Decade mode. The year before the first dash is rounded
            ' down to its decade, as in ShowDecadeRange, and the twelve year labels are rebuilt
            ' from it.
            _viewMode = ViewMode.Decade
            btnT.Text = CStr(e.Tag)
            Dim parts() As String = btnT.Text.Split(CChar("-"))
            Dim i As Integer = CDbl(parts(0)) - (CDbl(parts(0)) Mod 10)
            btnT.Text = i & "-" & (i + 9)
            btnT.Tag = i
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
        ' _monthStep is reset and the mode is set to Month before LoadCalendarFields runs, so
        ' the reload starts from these values.
        _monthStep = 0
        _viewMode = ViewMode.Month
        LoadCalendarFields()
        ' The user may be at any picker level, so the layout is reset too: btnSelected is hidden,
        ' the day grid column is set to 100 and the picker column to 0.
        btnSelected.Visible = False
        Me.tblConversions.ColumnStyles(0).Width = 0
        Me.tblViewer.ColumnStyles(1).Width = 100
        Me.tblViewer.ColumnStyles(2).Width = 0
    End Sub

    ''' <summary>
    ''' A DToday click reloads today's month and records DToday's caption as the selection. The
    ''' delegate is copied to a local before the Nothing test, so the check and the call use the
    ''' same value.
    ''' </summary>
    Private Sub HandleDayClick(ByVal e As Object, ByVal am As System.EventArgs) Handles DToday.Click
        _monthStep = 0
        LoadCalendarFields()
        _selectedDate = e.Text
        ' the selected day event
        Dim handler As DayClickEventHandler = _dayClickHandler
        If handler IsNot Nothing Then handler.Invoke(e, am)
        btnSelected.Visible = False
        Me.tblConversions.ColumnStyles(0).Width = 0
    End Sub

    ''' <summary>
    ''' Next in every view. In Month mode, AddMonthsToYearMonth receives the active pair ByRef, so
    ''' the fields themselves advance by _monthStep. The returned year and month text is split and
    ''' passed to ShowMonth, whose Integer parameters take the converted parts.
    ''' </summary>
    Private Sub HandleNextClick(ByVal e As Object, ByVal c As System.EventArgs) Handles DNextMonth.Click, DNext.Click, GlassButton4.Click
        _monthStep = 1
        Dim gregorianParts() As String
        Dim jalaliParts() As String
        Dim hijriParts() As String
        Dim X As Integer
        If CalendarViewMode = ViewMode.Month Then
            If CalenderType = CalendarStyle.Gregorian Then
                gregorianParts = AddMonthsToYearMonth(_gregorianYear, _gregorianMonth, _monthStep).Split("/")
                ShowMonth(gregorianParts(0), gregorianParts(1))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                hijriParts = AddMonthsToYearMonth(_hijriYear, _hijriMonth, _monthStep).Split("/")
                ShowMonth(hijriParts(0), hijriParts(1))
            ElseIf CalenderType = CalendarStyle.Jalali Then
                jalaliParts = AddMonthsToYearMonth(_jalaliYear, _jalaliMonth, _monthStep).Split("/")
                ShowMonth(jalaliParts(0), jalaliParts(1))
            End If
        ElseIf CalendarViewMode = ViewMode.Year Then
            ' In Year mode the digits in btnT.Text are converted, increased and stored back as
            ' text, so 2024 becomes 2025. The month labels stay as they are.
            btnT.Text += 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' In Decade mode Tag holds the decade start. The title is built from Tag + 10 before
            ' Tag itself is raised. For example, Tag 2020 gives the 2030 to 2039 title and Tag
            ' 2030, and the buttons are relabelled 2029 to 2040.
            btnT.Text = (btnT.Tag + 10) & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & btnT.Tag + 19
            btnT.Tag += 10
            X = btnT.Tag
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
            ' In Century mode Tag moves by 100 first, then the title and the twelve ranges are
            ' built from it. For example, Tag 2000 becomes 2100, with buttons from 2090-2099 to
            ' 2200-2209.
            btnT.Tag += 100
            btnT.Text = (btnT.Tag & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & btnT.Tag + 99)
            Dim CH = btnT.Tag
            btnT.Text = CH & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 99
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

    ''' <summary>
    ''' Mirror of HandleNextClick with _monthStep -1. January with step -1 hits the case where the
    ''' step equals the month, so the pair becomes December of the previous year.
    ''' </summary>
    Private Sub HandlePrevClick(ByVal e As Object, ByVal c As System.EventArgs) Handles DPrevMonth.Click, DPrev.Click, GlassButton3.Click
        _monthStep = -1
        Dim gregorianParts() As String
        Dim jalaliParts() As String
        Dim hijriParts() As String
        Dim x As Integer
        If CalendarViewMode = ViewMode.Month Then
            If CalenderType = CalendarStyle.Gregorian Then
                gregorianParts = AddMonthsToYearMonth(_gregorianYear, _gregorianMonth, _monthStep).Split("/")
                ShowMonth(gregorianParts(0), gregorianParts(1))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                hijriParts = AddMonthsToYearMonth(_hijriYear, _hijriMonth, _monthStep).Split("/")
                ShowMonth(hijriParts(0), hijriParts(1))
            ElseIf CalenderType = CalendarStyle.Jalali Then
                jalaliParts = AddMonthsToYearMonth(_jalaliYear, _jalaliMonth, _monthStep).Split("/")
                ShowMonth(jalaliParts(0), jalaliParts(1))
            End If
        ElseIf CalendarViewMode = ViewMode.Year Then
            ' In Year mode the year text goes down by one, for example from 1403 to 1402.
            btnT.Text -= 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' In Decade mode the title is built from Tag - 10 before Tag is lowered. For example,
            ' Tag 2020 gives the title 2010 to 2019, Tag 2010, and buttons 2009 to 2020.
            btnT.Text = (btnT.Tag - 10) & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & btnT.Tag - 1
            btnT.Tag -= 10
            x = btnT.Tag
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
            ' In Century mode Tag drops by 100 and the title and ranges follow. For example, 2000
            ' becomes 1900, with buttons from 1890-1899 to 2000-2009.
            btnT.Tag -= 100
            btnT.Text = btnT.Tag & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & (btnT.Tag + 99)
            Dim CH = btnT.Tag
            btnT.Text = CH & Global.GARTALIN.Windows.Forms.Resources.Strings.csto & CH + 99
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
    ''' Applied to the borders of the top bar, picker and day buttons the next time
    ''' RenderCalendarDays runs. The setter itself redraws nothing.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property CalendarBorderColor As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal value As Color)
            _borderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Date of the current selection. The setter only calls Refresh to repaint and does not move
    ''' the grid.
    ''' </summary>
    Public Property qDate As Date
        Get
            Return _qDate
        End Get
        Set(ByVal value As Date)
            _qDate = value
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Switches the header labels between enum member names and short forms. Only the header row is
    ''' rewritten.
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
    ''' ApplyFonts reassigns every title, picker and option font. Setting TitleFont, SubtitleFont,
    ''' MonthNameFont or OptionButtonFont therefore reapplies all four at once.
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
            Return _subtitleFont
        End Get
        Set(ByVal value As Font)
            _subtitleFont = value
            ApplyFonts()
        End Set
    End Property

    ''' <summary>
    ''' Day-cell font. Like every setter that calls LoadCalendarFields, this rebuilds the grid from
    ''' today's month, discarding any month the user had navigated to.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property DaysFont As Font
        Get
            Return _daysFont
        End Get
        Set(ByVal value As Font)
            _daysFont = value
            LoadCalendarFields()
        End Set
    End Property

    ''' <summary>
    ''' Font for the leading cells filled from the previous month when ShowPrevMonth is on.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property PrevMonthDaysFont As Font
        Get
            Return _prevMonthDaysFont
        End Get
        Set(ByVal value As Font)
            _prevMonthDaysFont = value
            LoadCalendarFields()
        End Set
    End Property

    ''' <summary>
    ''' Corner setting that UpdateDayButtons applies during the reload to the day cells and to
    ''' DToday, DMonth, DPrev and DNext.
    ''' </summary>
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
            Return _nextMonthDaysFont
        End Get
        Set(ByVal value As Font)
            _nextMonthDaysFont = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property MonthNameFont As Font
        Get
            Return _monthNameFont
        End Get
        Set(ByVal value As Font)
            _monthNameFont = value
            ApplyFonts()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property OptionButtonFont As Font
        Get
            Return _optionButtonFont
        End Get
        Set(ByVal value As Font)
            _optionButtonFont = value
            ApplyFonts()
        End Set
    End Property

    ''' <summary>
    ''' Colour of this month's day numbers. The holiday columns, painted later in
    ''' RenderCalendarDays, take HolidaysColor instead.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property ThisMonthDayColor As Color
        Get
            Return _thisMonthDayColor
        End Get
        Set(ByVal value As Color)
            _thisMonthDayColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property LastMonthDayColor As Color
        Get
            Return _lastMonthDayColor
        End Get
        Set(ByVal value As Color)
            _lastMonthDayColor = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")> _
    Public Property NextMonthDaysColor As Color
        Get
            Return _nextMonthDaysColor
        End Get
        Set(ByVal value As Color)
            _nextMonthDaysColor = value
            LoadCalendarFields()
        End Set
    End Property

    ''' <summary>
    ''' Applied after all day numbers are placed, so in the holiday columns it overrides the
    ''' this-month, previous-month and next-month colours.
    ''' </summary>
    <Category("Calendar Appearance")> _
    Public Property HolidaysColor As Color
        Get
            Return _holidaysColor
        End Get
        Set(ByVal value As Color)
            _holidaysColor = value
            LoadCalendarFields()
        End Set
    End Property
    ''' <summary>
    ''' The order matters. Headers come first, then UpdateTodayButton so that DToday.Tag becomes a
    ''' key in the new calendar. Then comes the reload, whose UpdateDayButtons compares cell Tags
    ''' with that key.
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

    ''' <summary>
    ''' When on, the leading blanks of the first row show the last days of the previous month.
    ''' </summary>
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

    ''' <summary>
    ''' When on, the trailing blanks from cell 29 onward show the first days of the next month.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property ShowNextMonth As Boolean
        Get
            Return _showNextMonth
        End Get
        Set(ByVal value As Boolean)
            _showNextMonth = value
            LoadCalendarFields()
        End Set
    End Property


    ''' <summary>
    ''' Reruns both the header order and the grid, because the cell offsets depend on the first
    ''' weekday.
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
    ''' Chooses the calendar whose weekday names head the grid. It rewrites only the header row.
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
    ''' The column of this weekday is painted HolidaysColor in all six rows. None leaves no column
    ''' painted for this slot.
    ''' </summary>
    <Category("Calendar Options")> _
    Public Property FirstHoliday As WeekDayGregorian
        Get
            Return _firstHoliday
        End Get
        Set(ByVal value As WeekDayGregorian)
            _firstHoliday = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Options")> _
    Public Property SecondHoliday As WeekDayGregorian
        Get
            Return _secondHoliday
        End Get
        Set(ByVal value As WeekDayGregorian)
            _secondHoliday = value
            LoadCalendarFields()
        End Set
    End Property
#End Region

#Region "Variables & Enums"

    Dim m_ShowEvents As Boolean

    Public Event DayClick As DayClickEventHandler

#End Region

    ''' <summary>
    ''' DefaultValue(False) lets the designer skip serialising False. The setter resizes the
    ''' conversions row through ToggleConversionsRow.
    ''' </summary>
    <Category("Calendar Options"), DefaultValue(False)>
    Public Property ShowConversions() As Boolean
        Get
            Return _conversionsVisible
        End Get
        Set(ByVal value As Boolean)
            _conversionsVisible = value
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
            ToggleEventsRow()
        End Set
    End Property

    ''' <summary>
    ''' Read-only. Only the click handlers in this class change the mode.
    ''' </summary>
    <Category("Calendar Options")>
    Public ReadOnly Property CalendarViewMode() As ViewMode
        Get
            Return _viewMode
        End Get
    End Property

    <Category("Calendar Options")>
    Public Property HijriCorrection() As Integer
        Get
            Return _hijriDayOffset
        End Get
        Set(ByVal value As Integer)
            ' Resetting _monthStep to 0 comes before the reload, so the fields are rebuilt from
            ' the corrected today.
            _hijriDayOffset = value
            _monthStep = 0
            ' UpdateTodayButton comes before LoadCalendarFields, so DToday.Tag already uses the
            ' corrected Hijri today when the grid marks today.
            UpdateTodayButton()
            LoadCalendarFields()
            btnSelected.Visible = False
            tblConversions.ColumnStyles(0).Width = 0
        End Set
    End Property

    ''' <summary>
    ''' Text form of the last selection, as described at _selectedDate. It is Nothing until a day or
    ''' DToday is clicked.
    ''' </summary>
    <Category("Calendar Appearance")>
    Public ReadOnly Property SelectedDate() As String
        Get
            Return _selectedDate
        End Get
    End Property

    ''' <summary>
    ''' How today's cell is marked. UpdateDayButtons applies it during each reload.
    ''' </summary>
    <Category("Calendar Appearance")>
    Public Property TodayMark() As TodaySign
        Get
            Return _todayMark
        End Get
        Set(ByVal value As TodaySign)
            _todayMark = value
            LoadCalendarFields()
        End Set
    End Property

    <Category("Calendar Appearance")>
    Public Property TodayBackColor() As Color
        Get
            Return _todayBackColor
        End Get
        Set(ByVal value As Color)
            _todayBackColor = value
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

    ''' <summary>
    ''' Fill colour of the weekday header row.
    ''' </summary>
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
            _baseFont = value
        End Set
    End Property

    ''' <summary>
    ''' Local is resolved to the DayType named like the active CalenderType, so the headers follow
    ''' the calendar. Any other DayType is used as set.
    ''' </summary>
    Private Sub RenderWeekHeaders()
        Dim c1 As WeekDayGregorian = WeekStartDay

        If DayViewType = DayType.Local Then
            If CalenderType = CalendarStyle.Gregorian Then
                ApplyWeekDayOrder(DayType.Gregorian, c1)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                ApplyWeekDayOrder(DayType.Hijri, c1)
            Else
                ApplyWeekDayOrder(DayType.Jalali, c1)
            End If
        Else
            ApplyWeekDayOrder(DayViewType, c1)
        End If
    End Sub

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

        ' Builds the seven weekday numbers in display order by rotating the Saturday-first
        ' sequence to start at FirstDaw. Monday (3) gives 3, 4, 5, 6, 7, 1, 2, so Day1Button shows
        ' Monday and Day7Button Sunday. A value with no Case, such as None, leaves r as seven
        ' zeros, for which GetWeekDayName returns Nothing.
        Select Case FirstDaw

            Case WeekDayGregorian.Saturday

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

        ' k(i) is the label for header column i + 1.
        k = GetWeekDayNames(r, WhichCalendar)

        Me.Day1Button.Text = k(0)

        Me.Day2Button.Text = k(1)

        Me.Day3Button.Text = k(2)

        Me.Day4Button.Text = k(3)

        Me.Day5Button.Text = k(4)

        Me.Day6Button.Text = k(5)

        Me.Day7Button.Text = k(6)

        ' Header, navigation and picker buttons take the corner setting here, so they pick up a
        ' new Corner whenever the headers are rendered.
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
    ''' Maps each number in day to its label through GetWeekDayName, keeping the order. k has seven
    ''' slots, matching the seven numbers that ApplyWeekDayOrder passes.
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
    ''' Numbers follow WeekDayGregorian, 1 = Saturday to 7 = Friday. Full mode returns the weekday
    ''' enum member name of the chosen calendar, and any other TitleType returns a fixed short form.
    ''' DayType.Local, or a number outside 1 to 7, reaches the final Return Nothing.
    ''' </summary>
    Private Function GetWeekDayName(ByVal day As Integer, ByVal WhichCalendar As DayType) As String
        Select Case TitleType

            Case TitleMode.Full

                If WhichCalendar = DayType.Gregorian Then

                    Select Case day

                        Case 1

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

                            Return WeekdayJalali.Seshanbeh.ToString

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

            ' Brief mode returns short fixed labels, in the same Saturday-first numbering.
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
    ''' Writes today's caption and key into DToday for the active calendar. The Tag is what the grid
    ''' compares against, so its format must stay identical to the cell Tags: for Gregorian it is
    ''' yyyy/MM/dd in en-US.
    ''' </summary>
    Private Sub UpdateTodayButton()
        DToday.Corners = _cornersSetting

        If CalenderType = CalendarStyle.Gregorian Then

            DToday.Text = DateTime.Now.ToString("ddd - dd - MMMM - yyyy", _gregorianCulture)
            DToday.Tag = DateTime.Now.ToString("yyyy/MM/dd", _gregorianCulture)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            DToday.Text = Hijri.Dates.HDateNowLong(_hijriDayOffset)
            DToday.Tag = Hijri.Dates.HDateNow(_hijriDayOffset)

        Else

            ' Jalali: today is taken as yyyy/MM/dd text, rebuilt as a Gregorian DateTime, and
            ' converted part by part with PersianCalendar. Month and day are padded with the "00"
            ' format so the key matches the cell Tags.
            Dim today As String = DateTime.Now.ToString("yyyy/MM/dd", _gregorianCulture)

            Dim gregorianCal As New Globalization.GregorianCalendar

            Dim currentDate As New DateTime(CInt(Mid(today, 1, 4)), CInt(Mid(today, 6, 2)), CInt(Mid(today, 9, 2)), gregorianCal)

            Dim jalali As String = _persianCalendar.GetYear(currentDate) & "/" & Format(_persianCalendar.GetMonth(currentDate), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(currentDate), "00")

            Me.DToday.Text = SunCalendar.SunCalendar.ShamsiWeekDay(jalali) & " - " & SunCalendar.SunCalendar.ShamsiDay(jalali) & " - " & SunCalendar.SunCalendar.ShamsiMonthName(jalali) & " - " & SunCalendar.SunCalendar.ShamsiYear(jalali)
            Me.DToday.Tag = _persianCalendar.GetYear(currentDate) & "/" & Format(_persianCalendar.GetMonth(currentDate), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(currentDate), "00")

        End If

        ' A new today clears any shown selection, so btnSelected is hidden and its column
        ' collapsed.
        btnSelected.Visible = False
        tblConversions.ColumnStyles(0).Width = 0

    End Sub

    ''' <summary>
    ''' ar-SA culture, created in the constructor and used for Hijri formatting and month lengths.
    ''' </summary>
    Dim _hijriCulture As CultureInfo

    ''' <summary>
    ''' Renders month pMonth of year pYear in the active calendar. It finds the weekday of day 1 and
    ''' the month length, lets RenderCalendarDays fill the grid, resets the conversion strip to
    ''' today through ShowDate, and writes the month caption into DMonth.
    ''' </summary>
    Private Sub ShowMonth(ByVal pYear As Integer, ByVal pMonth As Integer)

        Dim nFirstDayInWeek As Integer = -1

        Dim gregorianName As GregorianMonth
        Dim hijriName As HijriMonth
        Dim jalaliName As JalaliMonth

        ' All 42 cells are blanked first, so a shorter month leaves no stale numbers and
        ' RenderCalendarDays can treat empty text as an unused cell.
        For i As Integer = 1 To 42
            Me.tblDays.Controls("btnDay" & i).Text = ""
        Next
        If Me.CalenderType = CalendarStyle.Gregorian Then
            ' Gregorian: day 1 is parsed from text in en-US, and ParseNameToIndex turns its short
            ' English weekday name into 1 to 7. For example, a 31-day month starting on a
            ' Wednesday gives "Wed", so the call becomes RenderCalendarDays(5, 31, year, month).
            Dim m1 As Date = Date.ParseExact(pYear & "/" & Format(pMonth, "00") & "/01", "yyyy/MM/dd", _gregorianCulture)
            Dim firstDayName As String = m1.ToString("ddd", _gregorianCulture.DateTimeFormat)

            nFirstDayInWeek = ParseNameToIndex(firstDayName)

            Dim nDaysInMonth As Integer = System.DateTime.DaysInMonth(m1.Year, m1.Month)
            RenderCalendarDays(nFirstDayInWeek, nDaysInMonth, m1.Year, m1.Month)
            ShowDate(Date.Now)
        ElseIf Me.CalenderType = CalendarStyle.Hijri Then
            ' Hijri: day 1 is built with HijriCalendar and moved back by HijriCorrection days
            ' before its weekday is named. The month length comes from the ar-SA calendar.
            Dim H As New HijriCalendar
            Dim firstDay As New Date(pYear, pMonth, 1, H)
            Dim firstDayName As String = firstDay.AddDays(-1 * _hijriDayOffset).ToString("ddd")

            nFirstDayInWeek = ParseNameToIndex(firstDayName)
            Dim nDaysInMonth As Integer = _hijriCulture.Calendar.GetDaysInMonth(pYear, pMonth)

            RenderCalendarDays(nFirstDayInWeek, nDaysInMonth, pYear, pMonth)
            ShowDate(Date.Now)

        Else
            ' Jalali: day 1 is built through PersianCalendar, so m1 holds the matching Gregorian
            ' date. The month length comes from SunCalendar.SunCalendar.DaysInMonth.
            Dim m1 As New Date(pYear, pMonth, 1, Me._persianCalendar)
            Dim firstDayName As String = m1.ToString("ddd", _jalaliCulture.DateTimeFormat)
            nFirstDayInWeek = ParseNameToIndex(firstDayName)
            Dim nDaysInMonth As Integer = GARTALIN.[Date].SunCalendar.SunCalendar.DaysInMonth(pYear, pMonth)
            RenderCalendarDays(nFirstDayInWeek, nDaysInMonth, pYear, pMonth)


            ' The conversion strip is reset to today. ShowDate's Jalali branch reads its
            ' argument's Year, Month and Day as Jalali numbers, so today's Jalali parts are parsed
            ' into a Date as if they were Gregorian. For example, Y/02/15 becomes a Date with Year
            ' Y, Month 2 and Day 15.
            Dim today As String = Date.Now.ToString("yyyy/MM/dd", _gregorianCulture)
            Dim gregorianCal As GregorianCalendar = New GregorianCalendar()
            Dim currentDate As New DateTime(CInt(Mid(today, 1, 4)), CInt(Mid(today, 6, 2)), CInt(Mid(today, 9, 2)), gregorianCal)

            ShowDate(Date.ParseExact(Me._persianCalendar.GetYear(currentDate) & "/" & Format(Me._persianCalendar.GetMonth(currentDate), "00") & "/" & Format(Me._persianCalendar.GetDayOfMonth(currentDate), "00"), "yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture))


        End If

        If Me.CalenderType = CalendarStyle.Gregorian Then


            ' Member values run 1 to 12, so casting the month number picks the member whose name
            ' is the month's display text.
            gregorianName = CType(pMonth, GregorianMonth)
        ElseIf Me.CalenderType = CalendarStyle.Hijri Then
            hijriName = CType(pMonth, HijriMonth)

        Else

            jalaliName = CType(pMonth, JalaliMonth)
        End If

        If Me.CalenderType = CalendarStyle.Gregorian Then
            ' Caption example: month 5 of 2024 gives "May  2024/05".
            Me.DMonth.Text = gregorianName.ToString() & "  " & pYear & "/" & Format(pMonth, "00")
            ' Gregorian captions read left to right. The Hijri and Jalali branches set right to
            ' left.
            Me.DMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.btnToday.RightToLeft = System.Windows.Forms.RightToLeft.No

        ElseIf Me.CalenderType = CalendarStyle.Hijri Then

            Me.DMonth.Text = hijriName.ToString() & "  " & pYear & "/" & Format(pMonth, "00")
            Me.DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Else

            Me.DMonth.Text = jalaliName.ToString() & "  " & pYear & "/" & Format(pMonth, "00")
            Me.DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        End If


    End Sub

#Region "اشغال الرزنامة بقيم الأيام"

    ''' <summary>
    ''' Fills the 42-cell grid. dayCode is the weekday of day 1 (1 = Saturday to 7 = Friday),
    ''' intMonthDays is the month length, and year and month_ go into each cell's Tag. It also
    ''' recolours the header, navigation, picker and day buttons, then adds neighbour-month days,
    ''' holiday colours and the today mark.
    ''' </summary>
    Private Sub RenderCalendarDays(ByVal dayCode As Integer, _
                          ByVal intMonthDays As Integer, _
                            ByVal year As Integer, _
                          ByVal month_ As Integer)
        If NO_Abonnement Then Exit Sub
        ' One bold font, built from the family and size of _daysFont, is shared by all seven
        ' weekday header buttons. A new Font is made on every render.
        Dim f As Font = New Font(_daysFont.FontFamily, _daysFont.Size, FontStyle.Bold)
        Day1Button.Font = f
        Day2Button.Font = f
        Day3Button.Font = f
        Day4Button.Font = f
        Day5Button.Font = f
        Day6Button.Font = f
        Day7Button.Font = f

        ' The header row gets its fill here. The navigation, picker and today buttons then take
        ' DaysBackColor and CalendarBorderColor.
        Day1Button.ColorFillSolid = _daysTitleBackColor
        Day2Button.ColorFillSolid = _daysTitleBackColor
        Day3Button.ColorFillSolid = _daysTitleBackColor
        Day4Button.ColorFillSolid = _daysTitleBackColor
        Day5Button.ColorFillSolid = _daysTitleBackColor
        Day6Button.ColorFillSolid = _daysTitleBackColor
        Day7Button.ColorFillSolid = _daysTitleBackColor


        DMonth.ColorFillSolid = DaysBackColor
        DNext.ColorFillSolid = DaysBackColor
        DPrev.ColorFillSolid = DaysBackColor
        GlassButton3.ColorFillSolid = DaysBackColor
        GlassButton4.ColorFillSolid = DaysBackColor

        MonthButton1.ColorFillSolid = DaysBackColor
        MonthButton2.ColorFillSolid = DaysBackColor
        MonthButton3.ColorFillSolid = DaysBackColor
        MonthButton4.ColorFillSolid = DaysBackColor
        MonthButton5.ColorFillSolid = DaysBackColor
        MonthButton6.ColorFillSolid = DaysBackColor
        MonthButton7.ColorFillSolid = DaysBackColor
        MonthButton8.ColorFillSolid = DaysBackColor
        MonthButton9.ColorFillSolid = DaysBackColor
        MonthButton10.ColorFillSolid = DaysBackColor
        MonthButton11.ColorFillSolid = DaysBackColor
        MonthButton12.ColorFillSolid = DaysBackColor

        btnT.ColorFillSolid = DaysBackColor

        DToday.ColorFillSolid = DaysBackColor

        btnToday.ColorFillSolid = DaysBackColor


        DMonth.BorderColor = CalendarBorderColor
        DNext.BorderColor = CalendarBorderColor
        DPrev.BorderColor = CalendarBorderColor
        GlassButton3.BorderColor = CalendarBorderColor
        GlassButton4.BorderColor = CalendarBorderColor

        MonthButton1.BorderColor = CalendarBorderColor
        MonthButton2.BorderColor = CalendarBorderColor
        MonthButton3.BorderColor = CalendarBorderColor
        MonthButton4.BorderColor = CalendarBorderColor
        MonthButton5.BorderColor = CalendarBorderColor
        MonthButton6.BorderColor = CalendarBorderColor
        MonthButton7.BorderColor = CalendarBorderColor
        MonthButton8.BorderColor = CalendarBorderColor
        MonthButton9.BorderColor = CalendarBorderColor
        MonthButton10.BorderColor = CalendarBorderColor
        MonthButton11.BorderColor = CalendarBorderColor
        MonthButton12.BorderColor = CalendarBorderColor

        btnT.BorderColor = CalendarBorderColor

        DToday.BorderColor = CalendarBorderColor

        btnToday.BorderColor = CalendarBorderColor


        Dim foundFilledBox As Boolean

        ' Every cell gets the plain fill and border before days are placed, so colours from the
        ' previous render do not carry over.
        For k = 1 To 42
            CType(tblDays.Controls("btnDay" & k), CButton).ColorFillSolid = DaysBackColor
            CType(tblDays.Controls("btnDay" & k), CButton).BorderColor = CalendarBorderColor
        Next
        ' Each Case places day k in cell k + dayCode - WeekStartDay, subtracting the start day's
        ' own number (Saturday 1 to Friday 7). When dayCode is smaller, 7 is added so day 1 still
        ' lands in the first row. With a Saturday start and dayCode 5, day 1 goes in cell 5 and
        ' day 31 in cell 35. With a Monday start and dayCode 1, 1 + 7 + 1 - 3 = 6 puts day 1 under
        ' Saturday.
        Select Case WeekStartDay
            Case WeekDayGregorian.Saturday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        ' Each placed cell gets a two-digit number, a year/MM/dd Tag, DaysFont and
                        ' ThisMonthDayColor.
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 1)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 1)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 1)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 1)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 1)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 1)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 1)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 1)).ForeColor = _thisMonthDayColor
                    Next
                End If
            Case WeekDayGregorian.Sunday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 2)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 2)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 2)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 2)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 2)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 2)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 2)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 2)).ForeColor = _thisMonthDayColor
                    Next
                End If
            Case WeekDayGregorian.Monday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 3)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 3)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 3)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 3)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 3)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 3)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 3)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 3)).ForeColor = _thisMonthDayColor
                    Next
                End If
            Case WeekDayGregorian.Tuesday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 4)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 4)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 4)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 4)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 4)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 4)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 4)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 4)).ForeColor = _thisMonthDayColor
                    Next
                End If
            Case WeekDayGregorian.Wednesday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 5)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 5)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 5)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 5)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 5)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 5)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 5)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 5)).ForeColor = _thisMonthDayColor
                    Next
                End If
            Case WeekDayGregorian.Thursday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 6)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 6)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 6)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 6)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 6)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 6)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 6)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 6)).ForeColor = _thisMonthDayColor
                    Next
                End If
            Case WeekDayGregorian.Friday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 7)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 7)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 7)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + 7 + dayCode - 7)).ForeColor = _thisMonthDayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("btnDay" & (k + dayCode - 7)).Text = Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 7)).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("btnDay" & (k + dayCode - 7)).Font = _daysFont
                        tblDays.Controls("btnDay" & (k + dayCode - 7)).ForeColor = _thisMonthDayColor
                    Next
                End If
        End Select


        ' If no cell received text, the neighbour-month, holiday and today passes are all skipped.
        foundFilledBox = False
        For index As Integer = 1 To 42
            If tblDays.Controls("btnDay" & index).Text <> "" Then
                foundFilledBox = True
                Exit For
            End If
        Next

        If foundFilledBox = False Then Exit Sub

        ' The blanks counted in cells 1 to 10 are exactly the leading blanks. Day 1 sits in cell 7
        ' at the latest, so cells 8 to 10 always hold days. These blanks are filled with the
        ' previous month's last days: with 4 blanks and a 30-day previous month, cells 1 to 4 show
        ' 27 to 30.
        If ShowPrevMonth Then
            Dim countFirstRow As Integer = 0


            For index As Integer = 1 To 10
                If tblDays.Controls("btnDay" & index).Text = "" Then countFirstRow = countFirstRow + 1
            Next

            ' A step of -1 reaches the previous month. AddMonthsToYearMonth takes year and month_
            ' ByRef, so this call also rewrites these two parameters to the previous month for the
            ' rest of this method.
            Dim u = AddMonthsToYearMonth(year, month_, -1).Split("/"c)


            Dim daymaxPrv As Integer = 0

            If CalenderType = CalendarStyle.Gregorian Then
                daymaxPrv = DateTime.DaysInMonth(u(0), u(1))

            ElseIf CalenderType = CalendarStyle.Hijri Then
                daymaxPrv = _hijriCulture.Calendar.GetDaysInMonth(u(0), u(1))

            Else
                daymaxPrv = SunCalendar.SunCalendar.DaysInMonth(u(0), u(1))
            End If

            ' The cells count up so that the cell just before day 1 holds daymaxPrv, the previous
            ' month's last day.
            For index As Integer = 1 To countFirstRow
                tblDays.Controls("btnDay" & index).Text = daymaxPrv - countFirstRow + index
                tblDays.Controls("btnDay" & index).Tag = u(0) & "/" & Format(CInt(u(1)), "00") & "/" & Format(daymaxPrv - countFirstRow + index, "00")
                tblDays.Controls("btnDay" & index).ForeColor = _lastMonthDayColor
                tblDays.Controls("btnDay" & index).Font = _prevMonthDaysFont
            Next
        End If

        ' Blanks in cells 29 to 42 all lie after the last day, because a month of 28 or more days
        ' ends in cell 28 or later. They are numbered from 01 upward: with day 1 in cell 5 and 31
        ' days, cells 36 to 42 show 01 to 07.
        If ShowNextMonth Then
            Dim countLastRows As Integer = 0

            ' When the ShowPrevMonth block above has run, year and month_ already hold the
            ' previous month, so +2 from there is the month after the one shown.
            Dim u = AddMonthsToYearMonth(year, month_, +2).Split("/"c)

            Dim daymaxNext As Integer = 0
            If CalenderType = CalendarStyle.Gregorian Then
                daymaxNext = DateTime.DaysInMonth(u(0), u(1))

            ElseIf CalenderType = CalendarStyle.Hijri Then
                daymaxNext = _hijriCulture.Calendar.GetDaysInMonth(u(0), u(1))

            Else
                daymaxNext = SunCalendar.SunCalendar.DaysInMonth(u(0), u(1))
            End If

            For index As Integer = 42 To 29 Step -1
                If tblDays.Controls("btnDay" & index).Text = "" Then countLastRows = countLastRows + 1
            Next

            ' Trailing cells take NextMonthDaysColor, NextMonthDaysFont and a Tag in the month
            ' held in u.
            For index As Integer = 1 To countLastRows
                tblDays.Controls("btnDay" & (42 - countLastRows + index)).Text = Format(index, "00")
                tblDays.Controls("btnDay" & (42 - countLastRows + index)).Tag = u(0) & "/" & Format(CInt(u(1)), "00") & "/" & Format(index, "00")
                tblDays.Controls("btnDay" & (42 - countLastRows + index)).ForeColor = _nextMonthDaysColor
                tblDays.Controls("btnDay" & (42 - countLastRows + index)).Font = _nextMonthDaysFont
            Next

        End If


        ' The holiday's column is its distance from WeekStartDay, wrapped into 1 to 7, and all six
        ' rows of that column are painted, neighbour-month days included. Friday with a Saturday
        ' start gives 7 - 1 + 1 = 7, so cells 7, 14 and so on up to 42. Sunday with a Monday start
        ' gives 7 - 3 + 2 + 1 = 7.
        If FirstHoliday <> WeekDayGregorian.None Then
            If FirstHoliday >= WeekStartDay Then
                Dim Firstindex As Integer = FirstHoliday - WeekStartDay + 1

                For j = 0 To 5
                    tblDays.Controls("btnDay" & (Firstindex + j * 7)).ForeColor = _holidaysColor
                Next
            Else
                Dim Firstindex As Integer = 7 - WeekStartDay + FirstHoliday + 1
                For j = 0 To 5
                    tblDays.Controls("btnDay" & (Firstindex + j * 7)).ForeColor = _holidaysColor
                Next
            End If
        End If


        ' The second holiday follows the same column rule, and None skips it.
        If SecondHoliday <> WeekDayGregorian.None Then
            If SecondHoliday >= WeekStartDay Then
                Dim Secondindex As Integer = SecondHoliday - WeekStartDay + 1
                For j = 0 To 5
                    tblDays.Controls("btnDay" & (Secondindex + j * 7)).ForeColor = _holidaysColor
                Next
            Else
                Dim Secondindex As Integer = 7 - WeekStartDay + SecondHoliday + 1
                For j = 0 To 5
                    tblDays.Controls("btnDay" & (Secondindex + j * 7)).ForeColor = _holidaysColor
                Next
            End If
        End If


        ' Runs last, so the today mark and the cell fills are applied over the colours set above.
        UpdateDayButtons()
    End Sub

#End Region

#Region "Private"
#Region "Variables"


    ''' <summary>
    ''' Sizes each cell's image area and applies the today mark. A cell is today's when its Tag
    ''' equals DToday.Tag, which can also be a neighbour-month cell. DirectCast of Nothing gives
    ''' Nothing, so the loop returns at the first cell name not found.
    ''' </summary>
    Private Sub UpdateDayButtons()
        Dim i As Integer = 1
        For i = 1 To 42
            Dim dayButton As CButton = DirectCast(tblDays.Controls("btnDay" & i), CButton)
            If dayButton Is Nothing Then
                Return
            End If
            ' The image area is 20 pixels narrower and 6 pixels shorter than the cell.
            ' tblDays.SizeChanged reruns this method, so the area tracks the cell size.
            dayButton.ImageSize = New Size(dayButton.Width - 20, dayButton.Height - 6)
            ' Image mode: today's cell gets the TodaySe picture and TodayBackColor. Every other
            ' cell loses any image and takes DaysBackColor.
            If TodayMark = TodaySign.Image Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    dayButton.Image = My.Resources.ImageResources.TodaySe
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = TodayBackColor
                Else
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = DaysBackColor
                End If

            ElseIf TodayMark = TodaySign.Italic Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    ' Only today's button gets a new styled Font built from _daysFont's name
                    ' and size. Other buttons keep their current font.
                    dayButton.Font = New System.Drawing.Font(_daysFont.Name, _daysFont.Size, FontStyle.Italic)
                    dayButton.ColorFillSolid = TodayBackColor
                Else
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = DaysBackColor
                End If
            ElseIf TodayMark = TodaySign.Bold Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    ' Bold, Bold_Italic and Underline each give today's cell a new Font built from
                    ' DaysFont's name and size with that style, as Italic does.
                    dayButton.Font = New System.Drawing.Font(_daysFont.Name, _daysFont.Size, FontStyle.Bold)
                    dayButton.ColorFillSolid = TodayBackColor
                Else
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = DaysBackColor
                End If
            ElseIf TodayMark = TodaySign.Bold_Italic Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.Font = New System.Drawing.Font(_daysFont.Name, _daysFont.Size, FontStyle.Bold Or FontStyle.Italic)
                    dayButton.ColorFillSolid = TodayBackColor
                Else
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = DaysBackColor
                End If
            ElseIf TodayMark = TodaySign.Underline Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.Font = New System.Drawing.Font(_daysFont.Name, _daysFont.Size, FontStyle.Underline)
                    dayButton.ColorFillSolid = TodayBackColor
                Else
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = DaysBackColor
                End If
            Else
                ' None, or any value not listed above: only the fill sets today apart.
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = TodayBackColor
                Else
                    dayButton.Image = Nothing
                    dayButton.Corners = Corner
                    dayButton.ColorFillSolid = DaysBackColor
                End If
            End If
        Next
        ' The top bar buttons take the corner setting here as well.
        DToday.Corners = Corner
        DMonth.Corners = Corner
        DPrev.Corners = Corner
        DNext.Corners = Corner


    End Sub

    ''' <summary>
    ''' Resets navigation to today. The step is cleared and all three year/month pairs are
    ''' recomputed from the clock, then only the active calendar's month is shown. Every setter that
    ''' calls this method therefore also moves the view back to today's month.
    ''' </summary>
    Private Sub LoadCalendarFields()
        _monthStep = 0
        _gregorianMonth = CInt(DateTime.Now.ToString("MM", _gregorianCulture.DateTimeFormat))
        ' The Hijri pair comes from today shifted by HijriCorrection days and formatted through
        ' the ar-SA calendar.
        _hijriMonth = CInt(DateTime.Now.AddDays(_hijriDayOffset).ToString("MM", _hijriCulture.DateTimeFormat))
        ' The Jalali pair comes straight from PersianCalendar on today's date.
        _jalaliMonth = _persianCalendar.GetMonth(DateTime.Now)
        _gregorianYear = CInt(DateTime.Now.ToString("yyyy", _gregorianCulture.DateTimeFormat))
        _hijriYear = CInt(DateTime.Now.AddDays(_hijriDayOffset).ToString("yyyy", _hijriCulture.DateTimeFormat))
        ' ShowMonth gets (year, month) in every style.
        _jalaliYear = _persianCalendar.GetYear(DateTime.Now)
        If (CalenderType = CalendarStyle.Gregorian) Then

            ShowMonth(_gregorianYear, _gregorianMonth)

        ElseIf (CalenderType = CalendarStyle.Hijri) Then

            ShowMonth(_hijriYear, _hijriMonth)

        ElseIf (CalenderType = CalendarStyle.Jalali) Then

            ShowMonth(_jalaliYear, _jalaliMonth)

        End If

    End Sub

    ''' <summary>
    ''' Fills the conversion strip for the date td. The active calendar's own button is hidden and
    ''' its column set to 0, and the other two get 50 each. In the Gregorian and Hijri styles td is
    ''' a real Date. In the Jalali style its Year, Month and Day carry Jalali numbers, as built by
    ''' the callers.
    ''' </summary>
    Private Sub ShowDate(ByVal td As Date)
        If (CalenderType = CalendarStyle.Gregorian) Then
            qDate = td
            Me.btnGreg.Visible = False
            Me.HijriButton.Visible = True
            Me.btnJalali.Visible = True
            Me.tblConversions.ColumnStyles(1).Width = 0
            Me.tblConversions.ColumnStyles(2).Width = 50
            Me.tblConversions.ColumnStyles(3).Width = 50
            ' The Jalali text is built from the PersianCalendar parts of td as zero-padded
            ' yyyy/MM/dd. It is then passed to the SunCalendar weekday, day, month-name and year
            ' helpers.
            Dim jalali As String = _persianCalendar.GetYear(td) & "/" & Format(_persianCalendar.GetMonth(td), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(td), "00")

            Me.btnGreg.Text = td.ToString("yyyy", _gregorianCulture.DateTimeFormat) & " (" & td.ToString("d", _gregorianCulture.DateTimeFormat) & ")"
            ' The Hijri text uses td shifted by HijriCorrection days.
            Me.HijriButton.Text = td.ToString("dd", _hijriCulture.DateTimeFormat) & td.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & " (" & td.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & ")"
            Me.btnJalali.Text = SunCalendar.SunCalendar.ShamsiWeekDay(jalali) & " " & SunCalendar.SunCalendar.ShamsiDay(jalali) & " " & SunCalendar.SunCalendar.ShamsiMonthName(jalali) & " " & SunCalendar.SunCalendar.ShamsiYear(jalali) & " (" & jalali & ")"

        ElseIf (CalenderType = CalendarStyle.Hijri) Then
            ' Hijri style: td is formatted directly with the ar-SA culture for the Hijri text, and
            ' its PersianCalendar parts give the Jalali text.
            Me.HijriButton.Visible = False
            Me.btnGreg.Visible = True
            Me.btnJalali.Visible = True
            Me.tblConversions.ColumnStyles(1).Width = 50
            Me.tblConversions.ColumnStyles(2).Width = 0
            Me.tblConversions.ColumnStyles(3).Width = 50
            Dim jalali As String = _persianCalendar.GetYear(td) & "/" & Format(_persianCalendar.GetMonth(td), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(td), "00")

            Me.btnGreg.Text = td.ToString("yyyy", _gregorianCulture.DateTimeFormat) & " (" & td.ToString("d", _gregorianCulture.DateTimeFormat) & ")"
            Me.HijriButton.Text = td.ToString("yyyy", _hijriCulture.DateTimeFormat) & " (" & td.ToString("d", _hijriCulture.DateTimeFormat) & ")"
            Me.btnJalali.Text = SunCalendar.SunCalendar.ShamsiWeekDay(jalali) & " " & SunCalendar.SunCalendar.ShamsiDay(jalali) & " " & SunCalendar.SunCalendar.ShamsiMonthName(jalali) & " " & SunCalendar.SunCalendar.ShamsiYear(jalali) & " (" & jalali & ")"
        Else
            Me.btnJalali.Visible = False
            Me.btnGreg.Visible = True
            Me.HijriButton.Visible = True
            Me.tblConversions.ColumnStyles(1).Width = 50
            Me.tblConversions.ColumnStyles(2).Width = 50
            Me.tblConversions.ColumnStyles(3).Width = 0

            ' Jalali style: the Jalali numbers are reassembled as yyyy/MM/dd and passed to
            ' SunCalendar.SunCalendar.Shamsi2Miladi. The Hijri text, the Gregorian text and qDate
            ' all come from that result.
            Dim jalali As String = td.Year & "/" & Format(td.Month, "00") & "/" & Format(td.Day, "00")


            Dim en As Date
            en = CDate(SunCalendar.SunCalendar.Shamsi2Miladi(jalali))
            Me.HijriButton.Text = en.ToString("dd", _hijriCulture.DateTimeFormat) & en.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & " (" & en.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & ")"
            Me.btnGreg.Text = en.ToString("yyyy", _gregorianCulture.DateTimeFormat) & " (" & en.ToString("d", _gregorianCulture.DateTimeFormat) & ")"
            qDate = en
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides row 1. Showing while docked Fill only sets the row height, and showing
    ''' otherwise also grows Height by 50. Hiding shrinks Height by 50 in every case, so each call
    ''' changes the size relative to its current value.
    ''' </summary>
    Private Sub ToggleConversionsRow()
        If _conversionsVisible = True Then
            If Me.Dock = DockStyle.Fill Then
                tblMain.RowStyles(1).Height = 50
                tblConversions.Visible = True
            Else
                Me.Height = Me.Height + 50
                tblConversions.Visible = True
                tblMain.RowStyles(1).Height = 50
            End If
        ElseIf _conversionsVisible = False Then
            Me.Height = Me.Height - 50
            tblConversions.Visible = False
            tblMain.RowStyles(1).Height = 0
        End If
    End Sub

    ''' <summary>
    ''' Applies the same sizing rules as ToggleConversionsRow to row 2 and btnEvents, driven by
    ''' _eventsVisible.
    ''' </summary>
    Private Sub ToggleEventsRow()
        If _eventsVisible = True Then
            If Me.Dock = DockStyle.Fill Then
                tblMain.RowStyles(2).Height = 50
                btnEvents.Visible = True
            Else
                Me.Height = Me.Height + 50

                btnEvents.Visible = True
                tblMain.RowStyles(2).Height = 50
            End If
        ElseIf _eventsVisible = False Then
            Me.Height = Me.Height - 50

            btnEvents.Visible = False
            tblMain.RowStyles(2).Height = 0
        End If
    End Sub

    ''' <summary>
    ''' Title and subtitle fonts go to the top bar and the picker title, MonthNameFont to the twelve
    ''' picker buttons, and OptionButtonFont to the conversion and events buttons. Day-cell fonts
    ''' are set by RenderCalendarDays and UpdateDayButtons instead.
    ''' </summary>
    Private Sub ApplyFonts()
        DToday.Font = TitleFont
        DMonth.Font = SubtitleFont
        btnT.Font = TitleFont
        btnToday.Font = SubtitleFont
        MonthButton1.Font = MonthNameFont
        MonthButton2.Font = MonthNameFont
        MonthButton3.Font = MonthNameFont
        MonthButton4.Font = MonthNameFont
        MonthButton5.Font = MonthNameFont
        MonthButton6.Font = MonthNameFont
        MonthButton7.Font = MonthNameFont
        MonthButton8.Font = MonthNameFont
        MonthButton9.Font = MonthNameFont
        MonthButton10.Font = MonthNameFont
        MonthButton11.Font = MonthNameFont
        MonthButton12.Font = MonthNameFont
        btnEvents.Font = OptionButtonFont
        btnGreg.Font = OptionButtonFont
        HijriButton.Font = OptionButtonFont
        btnJalali.Font = OptionButtonFont

    End Sub

    ''' <summary>
    ''' Matches exact, case-sensitive English short or full weekday names, Saturday = 1 to Friday =
    ''' 7 as in WeekDayGregorian. Any other input returns 0, the Integer default.
    ''' </summary>
    Private Function ParseNameToIndex(ByVal mn As String) As Integer
        If mn = "Sat" Or mn = "Saturday" Then
            Return 1
        ElseIf mn = "Sun" Or mn = "Sunday" Then
            Return 2
        ElseIf mn = "Mon" Or mn = "Monday" Then
            Return 3
        ElseIf mn = "Tue" Or mn = "Tuesday" Then
            Return 4
        ElseIf mn = "Wed" Or mn = "Wednesday" Then
            Return 5
        ElseIf mn = "Thu" Or mn = "Thursday" Then
            Return 6
        ElseIf mn = "Fri" Or mn = "Friday" Then
            Return 7
        End If
    End Function

#End Region

#End Region

#Region "Declaring & Defining Variable & Objects"
#End Region
#Region "Number-Date Converter"
    ''' <summary>
    ''' Adds Q months to Year and Month and writes the result back through ByRef into the caller's
    ''' variables. It also returns the result as text with an unpadded month. Callers that pass
    ''' fields, such as the navigation handlers, move those fields as a side effect.
    ''' </summary>
    Private Function AddMonthsToYearMonth _
    (ByRef Year As Integer, ByRef Month As Integer, ByVal Q As Integer) As String
        Dim newMonth As Integer = 0
        Dim newYear As Integer = 0
        If Q > 0 Then
            ' Within the same year, November plus 1 gives December. Past December, December plus 1
            ' gives pastDecember 1 and the result January of Year + 1.
            If Q + Month <= 12 Then
                newMonth = Q + Month
                newYear = Year
            Else
                ' pastDecember counts the months past December of Year. For example, Month 5 with
                ' Q 31 gives pastDecember 24.
                Dim pastDecember As Integer = Q - (12 - Month)
                newYear = Year + 1
                newMonth = pastDecember Mod 12
                ' A pastDecember that is a multiple of 12 lands on December rather than month 0.
                If newMonth = 0 Then newMonth = 12
                ' This is floating division, so only a pastDecember above 12 adds extra years.
                ' pastDecember 24 has Mod 0 and adds 24 \ 12 - 1 = 1, so May 2020 plus 31 months
                ' becomes December 2022. pastDecember 12 stays at December of Year + 1.
                If pastDecember / 12 > 1 Then
                    If pastDecember Mod 12 = 0 Then
                        Dim extraYears As Integer = pastDecember \ 12
                        newYear = newYear + extraYears - 1
                    Else
                        ' When pastDecember is not a multiple of 12, the extra whole years are
                        ' added directly. May plus 20 gives pastDecember 13, month 1 and Year + 1
                        ' + 1, which is January two years on.
                        Dim extraYears As Integer = pastDecember \ 12
                        newYear += extraYears
                    End If
                End If
            End If
        Else
            ' Q is zero or negative here. A step equal to the month lands on December of the
            ' previous year, for example March minus 3.
            If Math.Abs(Q) = Month Then
                newMonth = 12
                newYear = Year - 1
            ElseIf Math.Abs(Q) > Month Then
                ' This case steps back past the start of the year. VB Mod keeps the sign of t1 and
                ' \ truncates toward zero. February minus 5 gives t1 -3 and month 12 + -3 = 9 of
                ' Year - 1. February minus 15 gives t1 -13, month 11 and Year - 1 + -1 = Year - 2.
                ' February minus 14 gives t1 -12, month 12 and Year - 2.
                Dim t1 As Integer = (Month + Q)
                newYear = Year - 1
                newMonth = 12 + t1 Mod 12
                If Math.Abs(t1 / 12) >= 1 Then
                    Dim extraYears As Integer = (t1 \ 12)
                    newYear += extraYears
                Else
                End If
            Else
                ' Small backward steps, and Q = 0, stay in the same year: May minus 2 gives March.
                newMonth = (Month + Q)
                newYear = Year
            End If
        End If
        Year = newYear
        Month = newMonth
        ' Year was already overwritten with newYear, so the returned text and the caller's
        ' variables agree.
        Return Year & ResourceLookup.StringTable.GetString(438) & newMonth
    End Function
    ''' <summary>
    ''' Returns Month + Q as year and month text without changing the arguments. Sums below 1 are
    ''' wrapped backwards: March minus 15 sums to -12, a multiple of 12, giving December of Year -
    ''' 2. February minus 5 sums to -3, giving month 12 - 3 = 9 and Year + Floor(-0.25) = Year - 1.
    ''' Sums of 1 or more are returned as they are.
    ''' </summary>
    Private Function NormalizeYearMonth(ByVal Year As Integer, ByVal Month As Integer, ByVal Q As Integer) As String
        ' هر مقدار q با استفاده از این تابع به یک ماه اشاره شده اضافه می شود
        Dim monthResult As Integer = 0
        Dim yearResult As Integer = 0
        If (Month + Q) < 1 Then
            If (Month + Q) Mod 12 = 0 Then
                monthResult = 12
                yearResult = Year + (Month + Q) \ 12 - 1
            Else
                monthResult = 12 - Math.Abs(Month + Q) Mod 12
                yearResult = Year + Math.Floor((Month + Q) / 12)
            End If
        Else
            monthResult = Month + Q
            yearResult = Year
        End If
        Return yearResult & ResourceLookup.StringTable.GetString(438) & monthResult
    End Function
    ''' <summary>
    ''' Sets the same conversion-strip layout as ShowDate for the given style. It writes caption
    ''' text built from format strings looked up by number in ResourceLookup.StringTable.
    ''' </summary>
    Private Function BindCaptionToControl(ByVal dtm As Date, ByVal CalendarStyle As CalendarStyle)
        Dim greg As String
        Dim shamsi As String
        Dim jalali As String
        Dim gregorianDate As Date
        If CalendarStyle = MonthViewCAL.CalendarStyle.Gregorian Then
            btnGreg.Visible = False
            HijriButton.Visible = True
            btnJalali.Visible = True
            tblConversions.ColumnStyles(1).Width = 0
            tblConversions.ColumnStyles(2).Width = 50
            tblConversions.ColumnStyles(3).Width = 50
            greg = dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture)
            jalali = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
                ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
                ResourceLookup.StringTable.GetString(444))
            btnGreg.Text = dtm.ToString(ResourceLookup.StringTable.GetString(15002), _gregorianCulture.DateTimeFormat) & _
                ResourceLookup.StringTable.GetString(15076) & dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture.DateTimeFormat) & ResourceLookup.StringTable.GetString(15070)
        ElseIf CalendarStyle = MonthViewCAL.CalendarStyle.Hijri Then
            HijriButton.Visible = False
            btnGreg.Visible = True
            btnJalali.Visible = True
            tblConversions.ColumnStyles(1).Width = 50
            tblConversions.ColumnStyles(2).Width = 0
            tblConversions.ColumnStyles(3).Width = 50
            jalali = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
                ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
                ResourceLookup.StringTable.GetString(444))
            btnGreg.Text = dtm.ToString(ResourceLookup.StringTable.GetString(15002), _gregorianCulture.DateTimeFormat) & _
                ResourceLookup.StringTable.GetString(15076) & dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture.DateTimeFormat) & ResourceLookup.StringTable.GetString(15070)
            HijriButton.Text = dtm.ToString(ResourceLookup.StringTable.GetString(15002), _hijriCulture.DateTimeFormat) & _
                ResourceLookup.StringTable.GetString(15076) & dtm.ToString(ResourceLookup.StringTable.GetString(0), _hijriCulture.DateTimeFormat) & ResourceLookup.StringTable.GetString(15070)
        Else
            btnJalali.Visible = False
            btnGreg.Visible = True
            HijriButton.Visible = True
            tblConversions.ColumnStyles(1).Width = 50
            tblConversions.ColumnStyles(2).Width = 50
            tblConversions.ColumnStyles(3).Width = 0
            ' Jalali style: dtm's Year, Month and Day are read as Jalali numbers, as in ShowDate.
            Dim dateText As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            Dim jalaliDate As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            gregorianDate = SunCalendar.SunCalendar.Shamsi2Miladi(jalaliDate)
            shamsi = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
               ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
               ResourceLookup.StringTable.GetString(444))
            btnJalali.Text = SunCalendar.SunCalendar.ShamsiWeekDay(shamsi) & ResourceLookup.StringTable.GetString(15044) & _
                SunCalendar.SunCalendar.ShamsiDay(shamsi) & ResourceLookup.StringTable.GetString(15044) & SunCalendar.SunCalendar.ShamsiMonthName(shamsi) & _
                ResourceLookup.StringTable.GetString(15044) & SunCalendar.SunCalendar.ShamsiYear(shamsi) & ResourceLookup.StringTable.GetString(15076) & _
                shamsi & ResourceLookup.StringTable.GetString(15070)
        End If
    End Function
    ''' <summary>
    ''' Applies the same strip layout as BindCaptionToControl and returns dtm as text for the given
    ''' style. Gregorian and Hijri are formatted through the en-US and ar-SA cultures with a
    ''' looked-up format string, and Jalali is returned as the PersianCalendar parts of dtm.
    ''' </summary>
    Private Function FormatDateForStyle(ByVal dtm As Date, ByVal CalendarStyle As CalendarStyle)
        Dim jalali As String
        If CalendarStyle = MonthViewCAL.CalendarStyle.Gregorian Then
            btnGreg.Visible = False
            HijriButton.Visible = True
            btnJalali.Visible = True
            tblConversions.ColumnStyles(1).Width = 0
            tblConversions.ColumnStyles(2).Width = 50
            tblConversions.ColumnStyles(3).Width = 50
            Dim dateText As String = dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture)
            jalali = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
                ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
                ResourceLookup.StringTable.GetString(444))
            Return dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture.DateTimeFormat)
        ElseIf CalendarStyle = MonthViewCAL.CalendarStyle.Hijri Then
            HijriButton.Visible = False
            btnGreg.Visible = True
            btnJalali.Visible = True
            tblConversions.ColumnStyles(1).Width = 50
            tblConversions.ColumnStyles(2).Width = 0
            tblConversions.ColumnStyles(3).Width = 50
            Dim shamsi As String = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
                ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
                ResourceLookup.StringTable.GetString(444))
            Return dtm.ToString(ResourceLookup.StringTable.GetString(0), _hijriCulture.DateTimeFormat)
        Else
            btnJalali.Visible = False
            btnGreg.Visible = True
            HijriButton.Visible = True
            tblConversions.ColumnStyles(1).Width = 50
            tblConversions.ColumnStyles(2).Width = 50
            tblConversions.ColumnStyles(3).Width = 0
            Dim dateText As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            Dim jalaliDate As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            Dim gregorianDate As Date = SunCalendar.SunCalendar.Shamsi2Miladi(jalaliDate)
            Dim shamsi As String = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
                ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
                ResourceLookup.StringTable.GetString(444))
            Return shamsi
        End If
    End Function
#End Region
    ''' <summary>
    ''' Refreshes the events row first and then the conversions row, with the sizing rules of the
    ''' two toggle methods.
    ''' </summary>
    Private Sub HandleToggleRows(ByVal sender As Object, ByVal e As EventArgs)
        ToggleEventsRow()
        ToggleConversionsRow()
    End Sub
    ''' <summary>
    ''' Cell sizes change with the table, so the image areas and today mark are recomputed.
    ''' </summary>
    Private Sub HandleDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tblDays.SizeChanged
        UpdateDayButtons()
    End Sub
    Private Sub HandleStyleChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateDayButtons()
    End Sub
    ''' <summary>
    ''' Active calendar, selected through CalenderType.
    ''' </summary>
    Public Enum CalendarStyle As Integer
        Gregorian = 0
        Hijri = 1
        Jalali = 2
    End Enum
    ''' <summary>
    ''' Calendar for the header names. Local (4) has no names of its own: RenderWeekHeaders replaces
    ''' it with the member named after the active CalendarStyle before any names are looked up.
    ''' </summary>
    Public Enum DayType As Integer
        Gregorian = 0
        Hijri = 1
        Jalali = 2
        Local = 4
    End Enum
    ''' <summary>
    ''' Member values equal the month numbers, so CType(month, GregorianMonth) in ShowMonth picks
    ''' the right name. ToString of a member is the text shown, so renaming a member changes the
    ''' displayed caption.
    ''' </summary>
    Public Enum GregorianMonth As Integer
        January = 1
        February = 2
        March = 3
        April = 4
        May = 5
        June = 6
        July = 7
        August = 8
        September = 9
        October = 10
        November = 11
        December = 12
    End Enum
    ''' <summary>
    ''' Values 1 to 12 follow month order so ShowMonth can cast a month number. The member names are
    ''' the displayed month names, so they must stay as written.
    ''' </summary>
    Public Enum HijriMonth As Integer
        المحرّم = 1
        صفر = 2
        RabiAlAwwal = 3
        RabiAlThani = 4
        JumadaAlAwwal = 5
        JumadaAlThani = 6
        رجب = 7
        شعبان = 8
        رمضان = 9
        شوّال = 10
        DhulQadah = 11
        DhulHijjah = 12
    End Enum
    ''' <summary>
    ''' Same scheme as the other month enums: values 1 to 12 for casting, and member names shown
    ''' through ToString in the picker and caption.
    ''' </summary>
    Public Enum JalaliMonth As Integer
        فروردین = 1
        اردیبهشت = 2
        خرداد = 3
        تیر = 4
        مرداد = 5
        شهریور = 6
        مهر = 7
        آبان = 8
        آذر = 9
        دی = 10
        بهمن = 11
        اسفند = 12
    End Enum
    ''' <summary>
    ''' Full shows the weekday enum member names, while Brief, or any other value, shows the fixed
    ''' short labels in GetWeekDayName.
    ''' </summary>
    Public Enum TitleMode As Integer
        Full = 0
        Brief = 1
    End Enum
    ''' <summary>
    ''' Today-cell styles read by UpdateDayButtons. None, like any unlisted value, changes only the
    ''' fill.
    ''' </summary>
    Public Enum TodaySign As Integer
        Image = 0
        Italic = 1
        Bold = 2
        Bold_Italic = 3
        Underline = 4
        None = 5
    End Enum
    ''' <summary>
    ''' View levels in drill order. btnT climbs from Month to Year to Decade to Century, and picker
    ''' clicks go back down one level.
    ''' </summary>
    Public Enum ViewMode As Integer
        Month = 0
        Year = 1
        Decade = 2
        Century = 3
    End Enum
    ''' <summary>
    ''' Saturday-first numbering, 1 to 7, shared with ParseNameToIndex and GetWeekDayName.
    ''' RenderCalendarDays and the holiday columns rely on the values being consecutive. None (8)
    ''' marks an empty holiday slot.
    ''' </summary>
    Public Enum WeekDayGregorian As Integer
        Saturday = 1
        Sunday = 2
        Monday = 3
        Tuesday = 4
        Wednesday = 5
        Thursday = 6
        Friday = 7
        None = 8
    End Enum
    ''' <summary>
    ''' Full-mode Hijri header names, numbered like WeekDayGregorian and shown through ToString.
    ''' </summary>
    Public Enum WeekdayHijri As Integer
        السَّبْتْ = 1
        الأَحَد = 2
        الإِثْنَيْنْ = 3
        الثُّلاَثَاءْ = 4
        الأَرْبِعَاء = 5
        الْخَمِيْسْ = 6
        الْجُمْعَة = 7
    End Enum
    ''' <summary>
    ''' Full-mode Jalali header names, numbered like WeekDayGregorian and shown through ToString.
    ''' </summary>
    Public Enum WeekdayJalali As Integer
        شنبه = 1
        یکشنبه = 2
        دوشنبه = 3
        Seshanbeh = 4
        چهارشنبه = 5
        پنجشنبه = 6
        جمعه = 7
    End Enum

End Class
