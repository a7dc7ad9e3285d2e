' Shows a month grid of up to 42 day cells for the Gregorian, Hijri (the ar-SA culture's calendar)
' or Jalali calendar and reports the day the user clicks. Painting runs from InitializeToday or a
' navigation handler into PaintMonthDays, which finds the weekday of the month's first day. It
' then calls FillDayCells, which writes each cell's number and a yyyy/MM/dd Tag in the active
' calendar, adds neighbouring-month days and holiday colors, and marks today by comparing Tags
' with DToday.Tag. The per-calendar year and month fields hold the shown month: AddMonthsToDate
' moves them through ByRef arguments, and ZoomIn sets them from the year, decade and century views
' reached by clicking the month title. Many property setters redraw by going back to today's
' month. A day click converts the Tag to a Gregorian date, raises DayClick and closes the Popup
' that hosts the control.
#Region "Imports"

Imports System.Globalization
Imports PopupControl
Imports GARTALIN.[Date].SunCalendar
Imports System
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
#End Region

''' <summary>تقویم</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Picker
    Inherits System.Windows.Forms.UserControl

#Region "Variables"
    ''' <summary>
    ''' Culture for every Gregorian parse and format, including the yyyy/MM/dd Tags, the "ddd" name
    ''' of a month's first day and the long date pattern that LS returns for the today button.
    ''' </summary>
    Dim _gregorianCulture As CultureInfo

    ''' <summary>
    ''' ar-SA culture whose Calendar turns Hijri year, month and day into dates and gives Hijri
    ''' month lengths; ApplySelectedDate replaces it with a new ar-sa instance before parsing.
    ''' </summary>
    Dim _hijriCulture As CultureInfo

    ''' <summary>
    ''' fa-IR culture; its abbreviated day names feed the Jalali header in Brief mode, and its
    ''' DateTimeFormat names the weekday of a Jalali month's first day.
    ''' </summary>
    Dim _jalaliCulture As CultureInfo

    ''' <summary>تقویم فارسی</summary>
    Dim _persianCalendar As PersianCalendar

    ''' <summary>
    ''' Step in months handed to AddMonthsToDate: 1 from the forward buttons, -1 from the back
    ''' buttons, and reset to 0 whenever the view returns to today.
    ''' </summary>
    Dim _monthStep As Integer

    ''' <summary>
    ''' Gregorian month (1–12) of the grid. AddMonthsToDate writes the new month back into this
    ''' field through its ByRef argument, so each press of a navigation button moves on from the
    ''' month last shown.
    ''' </summary>
    Dim _gregorianMonth As Integer

    ''' <summary>
    ''' Hijri month of the grid, kept in the same way as the Gregorian one; InitializeToday reads it
    ''' from the current date shifted by _hijriDayOffset.
    ''' </summary>
    Dim _hijriMonth As Integer

    ''' <summary>
    ''' Jalali month of the grid, taken from PersianCalendar for today and moved by navigation and
    ''' by ZoomIn.
    ''' </summary>
    Dim _jalaliMonth As Integer

    ''' <summary>
    ''' Gregorian year of the grid, paired with _gregorianMonth and updated together with it.
    ''' </summary>
    Dim _gregorianYear As Integer

    Dim TodayGD As Integer

    ''' <summary>
    ''' Jalali year of the grid, paired with _jalaliMonth.
    ''' </summary>
    Dim _jalaliYear As Integer

    ''' <summary>
    ''' Gregorian equivalent of the last clicked day cell, whatever calendar is shown, and read
    ''' through GregDate. Until a cell is clicked, it keeps the DateTime default value.
    ''' </summary>
    Dim _gregorianDate As DateTime

    ''' <summary>محل عنوان</summary>
    Private _titleMode As TitleMode

    ''' <summary>قلم</summary>
    Private _titleFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _subtitleFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _daysFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _prevMonthDaysFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _nextMonthDaysFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _monthNameFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _optionButtonFont As System.Drawing.Font

    ''' <summary>
    ''' Fore color of the shown month's own days, set in FillDayCells; holiday columns are colored
    ''' afterwards and take precedence.
    ''' </summary>
    Private _thisMonthDayColor As System.Drawing.Color

    ''' <summary>
    ''' Fore color of the previous month's days that fill the leading blanks when ShowPrevMonth is
    ''' True.
    ''' </summary>
    Private _lastMonthDayColor As System.Drawing.Color

    ''' <summary>
    ''' Fore color of the next month's days that fill the trailing blanks when ShowNextMonth is
    ''' True.
    ''' </summary>
    Private _nextMonthDaysColor As System.Drawing.Color

    ''' <summary>
    ''' Applied to whole grid columns of FirstHoliday and SecondHoliday after all other day colors,
    ''' so it also recolors neighbouring-month days in those columns.
    ''' </summary>
    Private _holidayColor As System.Drawing.Color

    ''' <summary>نوع تقویم</summary>
    Private _calendarStyle As CalendarStyle

    ''' <summary>
    ''' When True, FillDayCells fills the blank cells before day 1 with the last days of the
    ''' previous month.
    ''' </summary>
    Private _showPrevMonth As Boolean

    ''' <summary>
    ''' When True, FillDayCells fills the blank cells after the last day with the first days of the
    ''' next month.
    ''' </summary>
    Private _showNextMonth As Boolean

    ''' <summary>نخستین روز هفته</summary>
    Private _firstWeekDay As WeekDayGregorian

    ''' <summary>نوع روز</summary>
    Private _dayType As DayType

    ''' <summary>
    ''' Weekday whose grid column gets _holidayColor; None skips the coloring. The constructor sets
    ''' Friday.
    ''' </summary>
    Private _firstHoliday As WeekDayGregorian

    ''' <summary>
    ''' Second holiday column; the constructor sets None, so by default one column is colored.
    ''' </summary>
    Private _secondHoliday As WeekDayGregorian

    ''' <summary>نما</summary>
    Private _viewMode As ViewMode

    ''' <summary>
    ''' Day shift for Hijri dates. It is added to the current date when today's Hijri year and month
    ''' are found, and passed to the Hijri today helpers. It is subtracted when a clicked Hijri day
    ''' is converted and when a Hijri month's first weekday is found.
    ''' </summary>
    Private _hijriDayOffset As Integer

    ''' <summary>
    ''' Date text of the chosen day in the active calendar, in the yyyy/MM/dd form of the day cell
    ''' Tags; it is set by a day click, by the today label or through SelectedDate.
    ''' </summary>
    Private _selectedDate As String

    ''' <summary>کلیک دکمه</summary>
    Public Event DayClick As DayClickEventHandler

#End Region

#Region "Designer Generated Code"
    ''' <summary>
    ''' Sets the cultures, the Persian calendar, the fonts and the week (Saturday first, Friday the
    ''' holiday), then writes the weekday headers and today's button. A month is shown once
    ''' CalenderType is set.
    ''' </summary>
    Public Sub New()
        _gregorianCulture = New CultureInfo("en-US")
        _hijriCulture = New CultureInfo("ar-SA")
        _jalaliCulture = New CultureInfo("fa-IR")
        _persianCalendar = New PersianCalendar()
        InitializeComponent()
        ' All seven fonts start as the control's Font as it stands after InitializeComponent, so a
        ' designer-set font becomes the default until each font property is set.
        _titleFont = Font
        _subtitleFont = Font
        _daysFont = Font
        _prevMonthDaysFont = Font
        _nextMonthDaysFont = Font
        _monthNameFont = Font
        _optionButtonFont = Font
        ' Saturday first and Friday as holiday. With the default enum values, the calendar is
        ' Gregorian (CalendarStyle 0), the day type is Gregorian (DayType 0) and the title mode is
        ' Full.
        _firstWeekDay = WeekDayGregorian.Saturday
        _firstHoliday = WeekDayGregorian.Friday
        _secondHoliday = WeekDayGregorian.None
        ' With those defaults, UpdateWeekHeader calls ApplyWeekDayLabels(Gregorian, Saturday), so
        ' the headers read Saturday through Friday from the WeekDayGregorian member names.
        UpdateWeekHeader()
        ' Fills DToday with the Gregorian long date and the yyyy/MM/dd Tag that day cells are
        ' later compared with.
        UpdateTodayButton()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base class dispose even if disposing the container throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Container that Dispose releases when disposing is True and it is not Nothing.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' The month grid and the month, year and decade cells share this panel. Handlers switch
    ''' between them by setting the widths of ColumnStyles(1) and ColumnStyles(2) to 100 and 0 in
    ''' turn.
    ''' </summary>
    Friend WithEvents tblViewer As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents tblCalendar As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' Holds the 42 day cells. Code finds them with Controls("lnkDay" &amp; n), so the cell names
    ''' must keep that pattern.
    ''' </summary>
    Friend WithEvents tblDays As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents DayButton7 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton6 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton5 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton4 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton3 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton2 As GARTALIN.Windows.Forms.CButton

    ''' <summary>
    ''' The seven weekday header labels; ApplyWeekDayLabels writes DayButton1 to DayButton7 in week
    ''' order, starting at WeekStartDay.
    ''' </summary>
    Friend WithEvents DayButton1 As GARTALIN.Windows.Forms.CButton

    ''' <summary>
    ''' Numbering continues from lnkDay13 into lnkDay14 through lnkDay42 in the designer, so
    ''' together they cover positions 1 to 42. That is six rows of seven, enough for any month
    ''' that starts on any weekday and runs up to 31 days.
    ''' </summary>
    Friend WithEvents lnkDay1 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay2 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay3 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay4 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay5 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay6 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay7 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay8 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay9 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay10 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay11 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay12 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents lnkDay13 As GARTALIN.Windows.Forms.CButton

    ''' <summary>
    ''' In the year view it copies DToday's text and Tag; clicking it returns to today's month.
    ''' </summary>
    Friend WithEvents btnToday As GARTALIN.Windows.Forms.CButton

    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents Cell12 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell11 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell10 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell9 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell8 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell7 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell6 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell5 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell4 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell3 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell2 As GARTALIN.Windows.Forms.CButton

    ''' <summary>
    ''' Cell1 to Cell12 are the zoom cells: month names with Tags 1–12 in the year view, years in
    ''' the decade view and ten-year ranges in the century view. In the two wider views, Cell1 and
    ''' Cell12 hold the items just outside the range and are grayed.
    ''' </summary>
    Friend WithEvents Cell1 As GARTALIN.Windows.Forms.CButton

#End Region

#Region " Controls "
#End Region

#Region " Private Variables "
    ''' <summary>
    ''' Hijri year of the grid, paired with _hijriMonth.
    ''' </summary>
    Private _hijriYear As System.Int32
#End Region

#Region " Day buttons refresh "
    ''' <summary>
    ''' Repaints the month of SelectedDate and marks both the selected day and today; with no
    ''' selection it falls back to today's month. It also sets the navigation arrow images for the
    ''' current RightToLeft setting.
    ''' </summary>
    Private Sub RefreshDayButtons(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim index As Integer
        Dim dayButton As GARTALIN.Windows.Forms.CButton

        ' GlassButton1 and GlassButton4 move forward, and GlassButton2 and GlassButton3 move back;
        ' the two images swap between them when the layout is right to left.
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

        ' In Visual Basic a Nothing string compares equal to "", so a Nothing SelectedDate also
        ' goes to InitializeToday.
        If SelectedDate <> "" Then
            If CalenderType = CalendarStyle.Gregorian Then
                ' SelectedDate must be in yyyy/MM/dd form: characters 1–4 are the year and 6–7 the
                ' month, so "1402/07/15" paints year 1402, month 7. A non-numeric part makes CInt
                ' throw.
                _gregorianYear = CInt(Mid(SelectedDate, 1, 4))
                _gregorianMonth = CInt(Mid(SelectedDate, 6, 2))
                PaintMonthDays(_gregorianYear, _gregorianMonth)
            ElseIf CalenderType = CalendarStyle.Hijri Then
                _hijriYear = CInt(Mid(SelectedDate, 1, 4))
                _hijriMonth = CInt(Mid(SelectedDate, 6, 2))
                PaintMonthDays(_hijriYear, _hijriMonth)
            ElseIf CalenderType = CalendarStyle.Jalali Then
                _jalaliYear = CInt(Mid(SelectedDate, 1, 4))
                _jalaliMonth = CInt(Mid(SelectedDate, 6, 2))
                PaintMonthDays(_jalaliYear, _jalaliMonth)
            End If

            ' This loop runs after PaintMonthDays, which normally has already marked today through
            ' the parameterless RefreshDayButtons; it overwrites each of the 42 cell images. Cell
            ' names come from a string table entry followed by the index.
            For index = 1 To 42
                dayButton = tblDays.Controls(StringLookup.StringTable.GetString(15050) & CStr(index))
                ' The image is sized 4 pixels smaller than the cell in each direction; for
                ' example, a 40 × 30 cell gets a 36 × 26 image.
                dayButton.ImageSize = New System.Drawing.Size(dayButton.Width - 4, dayButton.Height - 4)
                ' The selected-day test comes first, so a cell that is both selected and today
                ' shows the selected image.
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
    ''' <summary>
    ''' One handler for all 42 day cells. The sender's Tag, written by FillDayCells, is the day in
    ''' the active calendar, read late bound because sender is Object. It is turned into
    ''' _gregorianDate before anyone is told of the click.
    ''' </summary>
    Private Sub ApplySelectedDate(ByVal sender As System.Object, ByVal es As System.EventArgs) Handles lnkDay1.Click, lnkDay2.Click, lnkDay3.Click, lnkDay4.Click, lnkDay5.Click, lnkDay6.Click, lnkDay7.Click, lnkDay8.Click, lnkDay9.Click, lnkDay10.Click, lnkDay11.Click, lnkDay12.Click, lnkDay13.Click, lnkDay14.Click, lnkDay15.Click, lnkDay16.Click, lnkDay17.Click, lnkDay18.Click, lnkDay19.Click, lnkDay20.Click, lnkDay21.Click, lnkDay22.Click, lnkDay23.Click, lnkDay24.Click, lnkDay25.Click, lnkDay26.Click, lnkDay27.Click, lnkDay28.Click, lnkDay29.Click, lnkDay30.Click, lnkDay31.Click, lnkDay32.Click, lnkDay33.Click, lnkDay34.Click, lnkDay35.Click, lnkDay36.Click, lnkDay37.Click, lnkDay38.Click, lnkDay39.Click, lnkDay40.Click, lnkDay41.Click, lnkDay42.Click
        Dim dayTag As String = sender.Tag
        ' The calendar text is kept unchanged as the selected date; only _gregorianDate is
        ' converted.
        _selectedDate = dayTag
        If CalenderType = CalendarStyle.Gregorian Then
            ' Gregorian Tags parse directly with the en-US culture; for example, "2024/03/12"
            ' becomes 12 March 2024.
            _gregorianDate = System.DateTime.ParseExact(sender.Tag, "yyyy/MM/dd", _gregorianCulture)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            _hijriCulture = New System.Globalization.CultureInfo("ar-sa")
            ' ParseExact reads year, month and day in the ar-SA culture's calendar, so a Hijri Tag
            ' comes out as the Gregorian DateTime of that Hijri day.
            _gregorianDate = System.DateTime.ParseExact(sender.Tag, "yyyy/MM/dd", _hijriCulture)
            ' The result is shifted back by _hijriDayOffset days. For example, an offset of 2
            ' turns 2024/03/12 into 2024/03/10, and an offset of 0 leaves it unchanged.
            _gregorianDate = _gregorianDate.AddDays(-1 * _hijriDayOffset)
        Else
            Dim pDate As String()
            ' Jalali Tags go through the SunCalendar helpers, and the DateTime returned by
            ' Shamsi2MiladiD is the value kept.
            Dim sntDate = SunCalendar.SunCalendar.Shamsi2Miladi(dayTag)
            pDate = sntDate.Split("/"c)
            _gregorianDate = SunCalendar.SunCalendar.Shamsi2MiladiD(dayTag)
        End If

        ' Raised after both _selectedDate and _gregorianDate are set, so handlers can read
        ' SelectedDate and GregDate.
        RaiseEvent DayClick(sender, es)

        ' The control must sit directly in a PopupControl Popup: the cast throws if Parent is
        ' another control type, and Close needs a Parent that is not Nothing. The popup closes
        ' after every DayClick handler has returned.
        Dim parentPopup As Popup = Me.Parent
        parentPopup.Close()
    End Sub

    ''' <summary>
    ''' Stores a given date in _gregorianDate. For Gregorian and Hijri the value is kept as given;
    ''' for Jalali, GD's year, month and day are formatted as yyyy/MM/dd, passed to Shamsi2Miladi,
    ''' and the result is converted with CDate.
    ''' </summary>
    Private Sub SetGregorianDate(ByVal GD As System.DateTime)
        Dim jalali As String

        If CalenderType = CalendarStyle.Gregorian Then
            _gregorianDate = GD
        ElseIf CalenderType = CalendarStyle.Hijri Then
            _gregorianDate = GD
        Else
            jalali = GD.Year.ToString & "/" & Format(GD.Month, "00") & "/" & Format(GD.Day, "00")
            _gregorianDate = CDate(SunCalendar.SunCalendar.Shamsi2Miladi(jalali))
        End If
    End Sub

    ''' <summary>
    ''' Last date converted by a day cell click; the today label does not change it.
    ''' </summary>
    Public ReadOnly Property GregDate As Date
        Get
            Return _gregorianDate
        End Get
    End Property
#End Region

#Region " Switch the view to year and month "
    ''' <summary>
    ''' Clicking the month title opens the year view: the grid column collapses, the twelve cells
    ''' get the active calendar's month names with Tags 1–12, and btnT shows the year that ZoomIn
    ''' and ZoomOut read back.
    ''' </summary>
    Private Sub ShowYearView(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DMonth.Click
        _viewMode = ViewMode.Year
        Me.tblViewer.ColumnStyles(1).Width = 0
        Me.tblViewer.ColumnStyles(2).Width = 100

        If _calendarStyle = CalendarStyle.Gregorian Then

            ' Text is the enum member name, so names with underscores appear with the underscore.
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
            Cell3.Text = HijriMonth.ربيع_الأول.ToString()
            Cell4.Text = HijriMonth.ربيع_الثاني.ToString()
            Cell5.Text = HijriMonth.جمادى_الأولى.ToString()
            Cell6.Text = HijriMonth.جمادى_الآخرة.ToString()
            Cell7.Text = HijriMonth.رجب.ToString()
            Cell8.Text = HijriMonth.شعبان.ToString()
            Cell9.Text = HijriMonth.رمضان.ToString()
            Cell10.Text = HijriMonth.شوّال.ToString()
            Cell11.Text = HijriMonth.ذو_القعدة.ToString()
            Cell12.Text = HijriMonth.ذو_الحجة.ToString()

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

        ' Tags hold the month number that ZoomIn passes to PaintMonthDays.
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

        ' btnT must hold a plain year here, because ZoomOut turns it into a decade range with CDbl
        ' and Mod.
        If CalenderType = CalendarStyle.Gregorian Then
            btnT.Text = CStr(_gregorianYear)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            btnT.Text = CStr(_hijriYear)
        Else
            btnT.Text = CStr(_jalaliYear)
        End If

        ' btnToday mirrors the today label so today stays reachable from this view.
        btnToday.Text = DToday.Text
        btnToday.Tag = DToday.Tag

        tblMonth.Visible = True
    End Sub
#End Region

    ''' <summary>
    ''' Each click goes one level out, from Year to Decade and from Decade to Century; in Century it
    ''' stays there and rebuilds the same range. Cell1 and Cell12 are grayed as the items outside
    ''' the range.
    ''' </summary>
    Private Sub ZoomOut(ByVal sender As Object, ByVal e As EventArgs) Handles btnT.Click
        If _viewMode = ViewMode.Year Then
            Cell1.ForeColor = Color.Gray
            Cell12.ForeColor = Color.Gray
            _viewMode = ViewMode.Decade
        ElseIf _viewMode = ViewMode.Decade Then
            Cell1.ForeColor = Color.Gray
            Cell12.ForeColor = Color.Gray
            _viewMode = ViewMode.Century
        End If

        If _viewMode = ViewMode.Decade Then
            ' Rounds the year down to its decade; for example, btnT "1403" gives x = 1403 - 3 =
            ' 1400, text "1400-1409", Tag 1400 and cells 1399 to 1410.
            Dim x As Integer = CDbl(btnT.Text) - (CDbl(btnT.Text) Mod 10)
            btnT.Text = x & "-" & x + 9
            btnT.Tag = x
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
            ' Takes the start of the current range and rounds it down to the century; for example,
            ' "1430-1439" gives y = 1430 - 30 = 1400, text "1400-1499" and cells "1390-1399" to
            ' "1500-1509".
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
    ''' Each click on a zoom cell goes one level in: from the year view to the month grid, from
    ''' decade to year, and from century to decade.
    ''' </summary>
    Private Sub ZoomIn(ByVal sender As Object, ByVal e As EventArgs) Handles Cell12.Click, Cell11.Click, Cell10.Click, Cell9.Click, Cell8.Click, Cell7.Click, Cell6.Click, Cell5.Click, Cell4.Click, Cell3.Click, Cell2.Click, Cell1.Click
        If _viewMode = ViewMode.Year Then
            Me._viewMode = ViewMode.Month
            ' Restores the grid column before painting, with the same widths that ResetToMonthView
            ' uses.
            tblViewer.ColumnStyles(1).Width = 100
            tblViewer.ColumnStyles(2).Width = 0
            If CalenderType = CalendarStyle.Gregorian Then
                ' The year comes from btnT and the month from the cell's Tag (1–12). They are
                ' stored in the active calendar's fields so that later navigation starts from this
                ' month.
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
            ' Painted with the same btnT and Tag values just stored.
            PaintMonthDays(CInt(btnT.Text), CInt(sender.Tag))
        ElseIf _viewMode = ViewMode.Decade Then

            ' The clicked cell's Tag is written into btnT as both its text and its Tag.
            btnT.Text = sender.Tag

            btnT.Tag = sender.Tag

            ' The gray marking from the decade view is undone before the cells show months again.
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
                Cell5.Text = HijriMonth.جمادى_الأولى.ToString
                Cell6.Text = HijriMonth.جمادى_الآخرة.ToString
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
            btnT.Text = sender.Tag
            Dim x() As String = btnT.Text.Split("-"c)
            ' Rounds the start of the clicked value down to its decade; for example, "1437" gives
            ' y = 1430, text "1430-1439" and cells 1429 to 1440.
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
        ' Goes straight back to month view from any zoom level, with _monthStep cleared before
        ' today's page is rebuilt.
        _monthStep = 0
        _viewMode = ViewMode.Month
        InitializeToday()
        ' Column widths are set after the grid has been repainted for today's month.
        tblViewer.ColumnStyles(1).Width = 100
        tblViewer.ColumnStyles(2).Width = 0
    End Sub

    ''' <summary>
    ''' Today label: jumps back to today's month and selects today. Unlike a day cell, it leaves
    ''' _gregorianDate unchanged and does not close the Popup.
    ''' </summary>
    Private Sub OnDayClick(ByVal sender As Object, ByVal e As EventArgs) Handles DToday.Click
        _monthStep = 0
        InitializeToday()
        ' The today button's Tag holds today's date. It is stored before DayClick is raised so
        ' handlers already see it.
        _selectedDate = CStr(sender.Tag)
        RaiseEvent DayClick(sender, e)
    End Sub

#Region " Events "

#End Region

#Region " Calendar Show Mode "

    ''' <summary>
    ''' Paint Controls
    ''' </summary>
    Private Sub UpdateWeekHeader()

        ' Local makes the header follow the active calendar; any other DayViewType is used as it
        ' is, so, for example, a Jalali grid can carry Gregorian day names.
        Dim DType As WeekDayGregorian = WeekStartDay

        If DayViewType = DayType.Local Then

            If CalenderType = CalendarStyle.Gregorian Then

                ApplyWeekDayLabels(DayType.Gregorian, DType)

            ElseIf CalenderType = CalendarStyle.Hijri Then

                ApplyWeekDayLabels(DayType.Hijri, DType)

            Else

                ApplyWeekDayLabels(DayType.Jalali, DType)

            End If

        Else

            ApplyWeekDayLabels(DayViewType, DType)

        End If

    End Sub


#Region " Orders "


    ''' <summary>
    ''' Paint Calendar to the basis days name in current month
    ''' </summary>
    Private Sub ApplyWeekDayLabels(ByVal Mode As DayType, ByVal DayStartName As WeekDayGregorian)

        ' Rotates the Saturday = 1 numbering so the header starts at the chosen day; for example,
        ' Monday gives {3, 4, 5, 6, 7, 1, 2}, that is Monday through Sunday.
        Dim daysnumber(6) As Integer
        Dim dayssymbol() As String

        ' WeekDayGregorian.None matches no case, so daysnumber stays all zeros and every header
        ' gets Nothing from GetWeekDayName.
        Select Case DayStartName

            Case WeekDayGregorian.Saturday

                daysnumber = New Integer(6) {1, 2, 3, 4, 5, 6, 7}

            Case WeekDayGregorian.Sunday

                daysnumber = New Integer(6) {2, 3, 4, 5, 6, 7, 1}

            Case WeekDayGregorian.Monday

                daysnumber = New Integer(6) {3, 4, 5, 6, 7, 1, 2}

            Case WeekDayGregorian.Tuesday

                daysnumber = New Integer(6) {4, 5, 6, 7, 1, 2, 3}

            Case WeekDayGregorian.Wednesday

                daysnumber = New Integer(6) {5, 6, 7, 1, 2, 3, 4}

            Case WeekDayGregorian.Thursday

                daysnumber = New Integer(6) {6, 7, 1, 2, 3, 4, 5}

            Case WeekDayGregorian.Friday

                daysnumber = New Integer(6) {7, 1, 2, 3, 4, 5, 6}

        End Select

        ' dayssymbol(0) goes to DayButton1, so the first header is the WeekStartDay.
        dayssymbol = GetDayNames(daysnumber, Mode)

        DayButton1.Text = dayssymbol(0)
        DayButton2.Text = dayssymbol(1)
        DayButton3.Text = dayssymbol(2)
        DayButton4.Text = dayssymbol(3)
        DayButton5.Text = dayssymbol(4)
        DayButton6.Text = dayssymbol(5)
        DayButton7.Text = dayssymbol(6)

    End Sub

    ''' <summary>
    ''' Return all names of week days based on numeric identification of days
    ''' </summary>
    ''' <param name="WeekDayNumbers">Numeric identification integers</param>
    ''' <param name="Mode">Calanda mode</param>
    Private Function GetDayNames(ByVal WeekDayNumbers() As Integer, ByVal Mode As DayType) As String()

        ' Each branch runs the same loop and passes Mode on to GetWeekDayName. The result holds
        ' the names in the order of WeekDayNumbers, which may have at most seven entries.
        Dim weeksdays(6) As String

        If Mode = DayType.Gregorian Then

            For dayssymbol As Integer = 0 To WeekDayNumbers.Length - 1

                weeksdays(dayssymbol) = GetWeekDayName(WeekDayNumbers(dayssymbol), Mode)

            Next

        ElseIf Mode = DayType.Hijri Then

            For dayssymbol As Integer = 0 To WeekDayNumbers.Length - 1

                weeksdays(dayssymbol) = GetWeekDayName(WeekDayNumbers(dayssymbol), Mode)

            Next

        Else

            For dayssymbol As Integer = 0 To WeekDayNumbers.Length - 1

                weeksdays(dayssymbol) = GetWeekDayName(WeekDayNumbers(dayssymbol), Mode)

            Next

        End If

        Return weeksdays

    End Function

    ''' <summary>
    ''' Return name of day based on numeric identification of day
    ''' </summary>
    ''' <param name="WeekDayNumber">Numeric identification integer</param>
    ''' <param name="Mode">Calanda mode</param>
    Private Function GetWeekDayName(ByVal WeekDayNumber As Integer, ByVal Mode As DayType) As String

        ' Full title mode returns the enum member names of the chosen calendar; any other mode
        ' returns the LS texts. DayType.Local and day numbers outside 1–7 give Nothing.
        If TitleType = TitleMode.Full Then

            If Mode = DayType.Gregorian Then

                Select Case WeekDayNumber

                    Case 1 : Return WeekDayGregorian.Saturday.ToString()
                    Case 2 : Return WeekDayGregorian.Sunday.ToString()
                    Case 3 : Return WeekDayGregorian.Monday.ToString()
                    Case 4 : Return WeekDayGregorian.Tuesday.ToString()
                    Case 5 : Return WeekDayGregorian.Wednesday.ToString()
                    Case 6 : Return WeekDayGregorian.Thursday.ToString()
                    Case 7 : Return WeekDayGregorian.Friday.ToString()

                End Select

            ElseIf Mode = DayType.Hijri Then

                Select Case WeekDayNumber

                    Case 1 : Return WeekdayHijri.السَّبْتْ.ToString()
                    Case 2 : Return WeekdayHijri.الأَحَد.ToString()
                    Case 3 : Return WeekdayHijri.الإِثْنَيْنْ.ToString()
                    Case 4 : Return WeekdayHijri.الثُّلاَثَاءْ.ToString()
                    Case 5 : Return WeekdayHijri.الأَرْبِعَاء.ToString()
                    Case 6 : Return WeekdayHijri.الْخَمِيْسْ.ToString()
                    Case 7 : Return WeekdayHijri.الْجُمْعَة.ToString()

                End Select

            ElseIf Mode = DayType.Jalali Then

                Select Case WeekDayNumber

                    Case 1 : Return WeekdayJalali.شنبه.ToString()
                    Case 2 : Return WeekdayJalali.یکشنبه.ToString()
                    Case 3 : Return WeekdayJalali.دوشنبه.ToString()
                    Case 4 : Return WeekdayJalali.سه_شنبه.ToString()
                    Case 5 : Return WeekdayJalali.چهارشنبه.ToString()
                    Case 6 : Return WeekdayJalali.پنجشنبه.ToString()
                    Case 7 : Return WeekdayJalali.جمعه.ToString()

                End Select

            End If

            Return Nothing

        End If

        ' Brief mode: LS supplies the abbreviated day name from the calendar's culture.
        If Mode = DayType.Gregorian Then

            Select Case WeekDayNumber

                Case 1 : Return LS(LNG.WeekDayGregorian.First)
                Case 2 : Return LS(LNG.WeekDayGregorian.Second)
                Case 3 : Return LS(LNG.WeekDayGregorian.Third)
                Case 4 : Return LS(LNG.WeekDayGregorian.Four)
                Case 5 : Return LS(LNG.WeekDayGregorian.Fifth)
                Case 6 : Return LS(LNG.WeekDayGregorian.Sixth)
                Case 7 : Return LS(LNG.WeekDayGregorian.Seventh)

            End Select

        ElseIf Mode = DayType.Hijri Then

            Select Case WeekDayNumber

                Case 1 : Return LS(LNG.WeekDayHijri.First)
                Case 2 : Return LS(LNG.WeekDayHijri.Second)
                Case 3 : Return LS(LNG.WeekDayHijri.Third)
                Case 4 : Return LS(LNG.WeekDayHijri.Four)
                Case 5 : Return LS(LNG.WeekDayHijri.Fifth)
                Case 6 : Return LS(LNG.WeekDayHijri.Sixth)
                Case 7 : Return LS(LNG.WeekDayHijri.Seventh)

            End Select

        ElseIf Mode = DayType.Jalali Then

            Select Case WeekDayNumber

                Case 1 : Return LS(LNG.WeekDayJalali.First)
                Case 2 : Return LS(LNG.WeekDayJalali.Second)
                Case 3 : Return LS(LNG.WeekDayJalali.Third)
                Case 4 : Return LS(LNG.WeekDayHijri.First)
                Case 5 : Return LS(LNG.WeekDayJalali.Fifth)
                Case 6 : Return LS(LNG.WeekDayJalali.Sixth)
                Case 7 : Return LS(LNG.WeekDayHijri.Seventh)

            End Select

        Else

            Return Nothing

        End If

        Return Nothing

    End Function

#End Region

#End Region

#Region " Texts "

    ''' <summary>
    ''' The keys of the texts that LS gives: the weekday names of each calendar (First is Saturday,
    ''' as in WeekDayGregorian), the date and weekday formats, and the suffix of the month title.
    ''' </summary>
    Public NotInheritable Class LNG
        Public Enum WeekDayGregorian
            First = 1
            Second
            Third
            Four
            Fifth
            Sixth
            Seventh
        End Enum

        Public Enum WeekDayHijri
            First = 1
            Second
            Third
            Four
            Fifth
            Sixth
            Seventh
        End Enum

        Public Enum WeekDayJalali
            First = 1
            Second
            Third
            Four
            Fifth
            Sixth
            Seventh
        End Enum

        Public Enum Text
            DateFormat
            WeekDayFormat
            Month
        End Enum

        ''' <summary>
        ''' Constants that let callers write LNG.DateFormat instead of LNG.Text.DateFormat.
        ''' </summary>
        Public Const DateFormat As Text = Text.DateFormat
        Public Const WeekDayFormat As Text = Text.WeekDayFormat
        Public Const Month As Text = Text.Month
    End Class

    ''' <summary>
    ''' The text of a key of LNG. Weekday names come from the abbreviated day names of the
    ''' calendar's culture, or from the calendar's weekday enum where the culture has none; the
    ''' date format is the Gregorian culture's long date pattern; the month title has no suffix.
    ''' </summary>
    Private Function LS(ByVal key As [Enum]) As String
        ' Keys of the different LNG enums share the values 1–7, so the enum type, not the number,
        ' decides which culture is used.
        If TypeOf key Is LNG.Text Then
            Select Case DirectCast(key, LNG.Text)
                Case LNG.Text.DateFormat : Return _gregorianCulture.DateTimeFormat.LongDatePattern
                Case LNG.Text.WeekDayFormat : Return "ddd"
                Case Else : Return ""
            End Select
        End If

        ' The numeric value gives the weekday; for example, LNG.WeekDayHijri.Fifth is 5, so (5 +
        ' 5) Mod 7 = 3, which is DayOfWeek Wednesday, read from the ar-SA names.
        Dim day As Integer = Convert.ToInt32(key)
        Dim culture As CultureInfo = _gregorianCulture
        Dim enumName As String = CType(day, WeekDayGregorian).ToString()
        If TypeOf key Is LNG.WeekDayHijri Then
            culture = _hijriCulture
            enumName = CType(day, WeekdayHijri).ToString()
        ElseIf TypeOf key Is LNG.WeekDayJalali Then
            culture = _jalaliCulture
            enumName = CType(day, WeekdayJalali).ToString()
        End If
        ' Saturday (1) is DayOfWeek 6, Sunday (2) is DayOfWeek 0.
        Dim name As String = culture.DateTimeFormat.AbbreviatedDayNames((day + 5) Mod 7)
        Return If(name <> "", name, enumName)
    End Function

#End Region

#Region " Days "

    ''' <summary>
    ''' Paint Days to the basis days name in current month
    ''' </summary>
    Private Sub UpdateTodayButton()

        ' Sets DToday's display text and its Tag. The Tag uses the same yyyy/MM/dd form and
        ' calendar as the day cell Tags, which is how the grid finds today.
        If CalenderType = CalendarStyle.Gregorian Then

            ' The display text uses the en-US long date pattern from LS; the Tag below uses the
            ' fixed cell format.
            DToday.Text = DateTime.Now.ToString(LS(LNG.DateFormat), _gregorianCulture)
            DToday.Tag = DateTime.Now.ToString("yyyy/MM/dd", _gregorianCulture)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            ' Both the Hijri text and the tag are shifted by _hijriDayOffset days.
            DToday.Text = Hijri.Dates.HDateNowLong(_hijriDayOffset)
            DToday.Tag = Hijri.Dates.HDateNow(_hijriDayOffset)

        Else

            ' Today's Gregorian year, month and day are read back from formatted text and rebuilt
            ' as a Gregorian date, then converted through PersianCalendar.
            Dim today As String = Date.Now.ToString("yyyy/MM/dd", _gregorianCulture)

            Dim gregorianCal As New System.Globalization.GregorianCalendar
            Dim currentDate As New Date(CInt(Mid(today, 1, 4)), CInt(Mid(today, 6, 2)), CInt(Mid(today, 9, 2)), gregorianCal)

            ' Month and day are zero-padded; for example, Jalali year 1402, month 7, day 5 becomes
            ' "1402/07/05".
            Dim jalali As String = CStr(_persianCalendar.GetYear(currentDate)) & "/" & Format(_persianCalendar.GetMonth(currentDate), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(currentDate), "00")

            ' The display text is the weekday, day, month name and year from the SunCalendar
            ' helpers, separated by spaces.
            DToday.Text = SunCalendar.SunCalendar.ShamsiWeekDay(jalali) & " " & SunCalendar.SunCalendar.ShamsiDay(jalali) & " " & SunCalendar.SunCalendar.ShamsiMonthName(jalali) & " " & SunCalendar.SunCalendar.ShamsiYear(jalali)

            ' Built the same way as the jalali string above, so it matches the Tags that
            ' FillDayCells writes.
            DToday.Tag = CStr(_persianCalendar.GetYear(currentDate)) & "/" & Format(_persianCalendar.GetMonth(currentDate), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(currentDate), "00")

        End If

    End Sub

    ''' <summary>
    ''' Paint days number to the basis days
    ''' </summary>
    ''' <param name="Year1">Year of requested month</param>
    ''' <param name="Month1">month to fill the days</param>
    Private Sub PaintMonthDays(ByVal Year1 As Integer, ByVal Month1 As Integer)

        ' firstDay becomes the Saturday = 1 weekday number of the month's first day;
        ' ParseWeekdayName gives 0 for a name it does not know.
        Dim firstDay As Integer = -1 '-1

        Dim gregorianName As GregorianMonth
        Dim hijriName As HijriMonth
        Dim jalaliName As JalaliMonth

        ' Clears all 42 cells (6 rows x 7 columns) so a shorter month leaves no numbers from
        ' the previous one. Cells are found by the names lnkDay1 to lnkDay42, which must exist in
        ' tblDays.
        For i1 As Integer = 1 To (6 * 7)

            tblDays.Controls("lnkDay" & i1).Text = ""

        Next

        'چون آغاز ماه از جاهای مختلفی می تواند باشد، بایستی جایی را که ماه جدید آغاز می شود، محاسبه کنیم
        'تا بتوان از آنجا ماه را آغاز به نوشتن کرد

        If CalenderType = CalendarStyle.Gregorian Then

            ' Day 1 of the month is parsed from a yyyy/MM/01 string; for example, Year1 2024 and
            ' Month1 3 give "2024/03/01". A first day on a Friday formats as "Fri", so firstDay is
            ' 7.
            Dim dtDateM As DateTime = DateTime.ParseExact(Year1 & "/" & Format(Month1, "00") & "/01", "yyyy/MM/dd", _gregorianCulture)
            Dim firstDayName As String = dtDateM.ToString(LS(LNG.WeekDayFormat), _gregorianCulture.DateTimeFormat)

            firstDay = ParseWeekdayName(firstDayName)

            Dim MDaysNumber As Integer = DateTime.DaysInMonth(dtDateM.Year, dtDateM.Month)

            FillDayCells(firstDay, MDaysNumber, dtDateM.Year, dtDateM.Month)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            ' The Date constructor reads Year1, Month1 and day 1 in the ar-SA culture's calendar,
            ' and it throws for a year or month outside that calendar's range.
            Dim hc As System.Globalization.Calendar = _hijriCulture.Calendar
            Dim HDate As New Date(Year1, Month1, 1, hc)

            ' The weekday is read from the first day shifted back by _hijriDayOffset, the same
            ' offset the Hijri today button uses, so the grid start lines up with it. With an
            ' offset of 1, the weekday of the day before the computed first is used. The day
            ' count below is not shifted.
            Dim HDate2 As Date = HDate.AddDays(-1 * _hijriDayOffset)
            Dim firstDayName As String = HDate2.ToString(LS(LNG.WeekDayFormat))
            firstDay = ParseWeekdayName(firstDayName)

            Dim HijriMonthDayes As Integer = _hijriCulture.Calendar.GetDaysInMonth(Year1, Month1)
            FillDayCells(firstDay, HijriMonthDayes, Year1, Month1)


        Else

            '((((((((((((( Set Start EQU index and Paint tblDays.Controls )))))))))))))
            Dim firstDate As New DateTime(CInt(Year1), CInt(Month1), 1, _persianCalendar)
            Dim firstDayName As String = firstDate.ToString(LS(LNG.WeekDayFormat), _jalaliCulture.DateTimeFormat)

            firstDay = ParseWeekdayName(firstDayName)

            ' The Jalali month length comes from SunCalendar, not from PersianCalendar.
            Dim JalaliMonthDayes As Integer = SunCalendar.SunCalendar.DaysInMonth(CInt(Year1), CInt(Month1))

            FillDayCells(firstDay, JalaliMonthDayes, Year1, Month1)

        End If

        '############################################################
        '@@ MonthName
        '############################################################

        If CalenderType = CalendarStyle.Gregorian Then

            ' The month number is cast to the calendar's month enum, so month 3 gives March, or
            ' the third member of the Hijri or Jalali enum.
            gregorianName = CType(Month1, GregorianMonth)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            hijriName = CType(Month1, HijriMonth)

        Else

            jalaliName = CType(Month1, JalaliMonth)

        End If

        ''############################################################

        If CalenderType = CalendarStyle.Gregorian Then

            ' The title is the month name, the year and the two-digit month, and LS(LNG.Month)
            ' adds nothing; for example, Gregorian 2024 month 3 gives "March 2024/03".
            DMonth.Text = gregorianName.ToString() & " " & Year1 & "/" & Format(Month1, "00") & LS(LNG.Month)

            ' Gregorian titles read left to right, and Hijri and Jalali titles right to left.
            DMonth.RightToLeft = System.Windows.Forms.RightToLeft.No

        ElseIf CalenderType = CalendarStyle.Hijri Then

            DMonth.Text = hijriName.ToString() & " " & Year1 & "/" & Format(Month1, "00") & LS(LNG.Month)

            DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        Else

            DMonth.Text = jalaliName.ToString() & " " & Year1 & "/" & Format(Month1, "00") & LS(LNG.Month)

            DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Places day 1 in the cell that matches its weekday, then fills neighbouring-month days if
    ''' asked, colors holiday columns and marks today. Each WeekStartDay branch uses the same rule:
    ''' offset = firstDay - WeekStartDay, plus 7 when negative, and day i goes to cell i + offset.
    ''' </summary>
    Private Sub FillDayCells(ByVal firstDay As Integer, ByVal dayCount As Integer, ByVal yearValue As Integer, ByVal monthValue As Integer)
        Dim foundFilledBox As Boolean

        ' For a Saturday start, a month that begins on Tuesday (firstDay 4) puts day 1 at lnkDay4,
        ' and a 31-day month ends at lnkDay34. The largest offset, 6, with 31 days ends at
        ' lnkDay37, within the 42 cells.
        If WeekStartDay = WeekDayGregorian.Saturday Then
            ' WeekStartDay > firstDay is the negative-offset case; a firstDay of 0 from an unknown
            ' name also lands here for every start day from Saturday to Friday.
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 1).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 1).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 1).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 1).ForeColor = _thisMonthDayColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Sunday Then
            ' For example, with a Sunday start and a month that begins on Saturday (1), 2 > 1, so
            ' day 1 goes to 1 + 7 + 1 - 2 = cell 7, the last column.
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 2).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 2).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 2).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 2).ForeColor = _thisMonthDayColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Monday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 3).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 3).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 3).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 3).ForeColor = _thisMonthDayColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Tuesday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 4).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 4).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 4).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 4).ForeColor = _thisMonthDayColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Wednesday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 5).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 5).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 5).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 5).ForeColor = _thisMonthDayColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Thursday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 6).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 6).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 6).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 6).ForeColor = _thisMonthDayColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Friday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).ForeColor = _thisMonthDayColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 7).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 7).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 7).Font = _daysFont
                    tblDays.Controls("lnkDay" & i + firstDay - 7).ForeColor = _thisMonthDayColor
                Next
            End If
        End If

        ' A WeekStartDay of None matches no branch, so no cell gets text. The check below then
        ' ends the method before neighbouring days, holiday colors or today marking.
        foundFilledBox = False

        For p As Integer = 1 To 42
            If tblDays.Controls("lnkDay" & p).Text <> "" Then
                foundFilledBox = True
                Exit For
            End If
        Next

        If foundFilledBox = False Then Exit Sub

        If ShowPrevMonth Then
            Dim lastRow As Integer = 0

            ' Blank cells among the first ten form the leading gap, because the month's own days
            ' fill every cell from the offset through at least cell 28; their count equals the
            ' offset, 0 to 6.
            For PrevDay As Integer = 1 To 10
                If tblDays.Controls("lnkDay" & PrevDay).Text = "" Then
                    lastRow += 1
                End If
            Next

            ' yearValue and monthValue go ByRef into AddMonthsToDate, so this call moves these
            ' local copies back one month, for example 2024/01 to 2023/12. The caller's variables
            ' stay untouched because the parameters are ByVal.
            Dim prevParts() As String = AddMonthsToDate(yearValue, monthValue, -1).Split("/"c)
            Dim prevMonthCounter As Integer = 0

            If CalenderType = CalendarStyle.Gregorian Then
                prevMonthCounter = Date.DaysInMonth(CInt(prevParts(0)), CInt(prevParts(1)))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                prevMonthCounter = _hijriCulture.Calendar.GetDaysInMonth(CInt(prevParts(0)), CInt(prevParts(1)))
            Else
                prevMonthCounter = GARTALIN.[Date].SunCalendar.SunCalendar.DaysInMonth(CInt(prevParts(0)), CInt(prevParts(1)))
            End If

            ' The last lastRow days of the previous month fill cells 1 to lastRow; for example,
            ' lastRow 3 and a 30-day previous month give 28, 29 and 30.
            For i As Integer = 1 To lastRow
                tblDays.Controls("lnkDay" & i).Text = CStr(prevMonthCounter - lastRow + i)
                tblDays.Controls("lnkDay" & i).Tag = prevParts(0) & "/" & Format(CInt(prevParts(1)), "00") & "/" & Format(prevMonthCounter - lastRow + i, "00")
                tblDays.Controls("lnkDay" & i).ForeColor = _lastMonthDayColor
                tblDays.Controls("lnkDay" & i).Font = _prevMonthDaysFont
            Next

        End If

        If ShowNextMonth Then
            Dim frstBox As Integer = 0

            ' After the previous-month step has moved yearValue and monthValue back one month, +2
            ' lands on the month after the shown one; for example, shown 2024/01, moved to
            ' 2023/12, then "2024/2".
            Dim nextParts() As String = AddMonthsToDate(yearValue, monthValue, 2).Split("/"c)
            Dim nextMonthCounter As Integer = 0

            If CalenderType = CalendarStyle.Gregorian Then
                nextMonthCounter = Date.DaysInMonth(CInt(nextParts(0)), CInt(nextParts(1)))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                nextMonthCounter = _hijriCulture.Calendar.GetDaysInMonth(CInt(nextParts(0)), CInt(nextParts(1)))
            Else
                nextMonthCounter = GARTALIN.[Date].SunCalendar.SunCalendar.DaysInMonth(CInt(nextParts(0)), CInt(nextParts(1)))
            End If

            ' Blank cells from 42 down to 29 form the trailing gap, since the shown month reaches
            ' at least cell 28.
            For i As Integer = 42 To 29 Step -1
                If tblDays.Controls("lnkDay" & i).Text = "" Then
                    frstBox += 1
                End If
            Next
            ' The trailing blanks get 01, 02 and so on; for example, a 31-day month ending at
            ' lnkDay34 leaves 8 blanks, so cells 35 to 42 get 01 to 08.
            For i As Integer = 1 To frstBox
                tblDays.Controls("lnkDay" & 42 - frstBox + i).Text = Format(i, "00")
                tblDays.Controls("lnkDay" & 42 - frstBox + i).Tag = nextParts(0) & "/" & Format(CInt(nextParts(1)), "00") & "/" & Format(i, "00")
                tblDays.Controls("lnkDay" & 42 - frstBox + i).ForeColor = _nextMonthDaysColor
                tblDays.Controls("lnkDay" & 42 - frstBox + i).Font = _nextMonthDaysFont
            Next
        End If

        ' The holiday column is the holiday's day number minus WeekStartDay plus 1, wrapped by 7.
        ' For example, a Saturday start and a Friday holiday give column 7, so cells 7, 14 and so
        ' on up to 42 are recolored in all six rows.
        If Not FirstHoliday = WeekDayGregorian.None Then
            If FirstHoliday >= WeekStartDay Then
                Dim column As Integer = FirstHoliday - WeekStartDay + 1
                For row As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & column + (row * 7)).ForeColor = _holidayColor
                Next
            Else
                ' This branch handles a holiday that comes before the start day in Saturday = 1
                ' numbering; for example, a Sunday start (2) and a Saturday holiday (1) give 7 - 2
                ' + 1 + 1 = column 7.
                Dim column As Integer = 7 - WeekStartDay + FirstHoliday + 1
                For row As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & column + (row * 7)).ForeColor = _holidayColor
                Next
            End If
        End If

        If Not SecondHoliday = WeekDayGregorian.None Then
            If SecondHoliday >= WeekStartDay Then
                Dim column As Integer = SecondHoliday - WeekStartDay + 1
                For row As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & column + (row * 7)).ForeColor = _holidayColor
                Next
            Else
                Dim column As Integer = 7 - WeekStartDay + SecondHoliday + 1
                For row As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & column + (row * 7)).ForeColor = _holidayColor
                Next
            End If
        End If

        ' Last step: marks today by comparing each cell's Tag with DToday.Tag, so DToday must
        ' already hold today in the active calendar.
        RefreshDayButtons()

    End Sub

#Region " Enums "

    ''' <summary>
    ''' Values 1–12 are the Hijri month numbers; PaintMonthDays casts month numbers to this enum,
    ''' and the year view prints the member names.
    ''' </summary>
    Enum HijriMonth
        المحرّم = 1
        صفر = 2
        ربيع_الأول = 3
        ربيع_الثاني = 4
        جمادى_الأولى = 5
        جمادى_الآخرة = 6
        رجب = 7
        شعبان = 8
        رمضان = 9
        شوّال = 10
        ذو_القعدة = 11
        ذو_الحجة = 12

    End Enum

    ''' <summary>
    ''' Values 1–12 match the Gregorian month numbers used by PaintMonthDays and the year view.
    ''' </summary>
    Enum GregorianMonth
        January = 1
        February
        March
        April
        May
        June
        July
        August
        September
        October
        November
        December

    End Enum

    ''' <summary>
    ''' Values 1–12 match the Jalali month numbers used by PaintMonthDays and the year view.
    ''' </summary>
    Enum JalaliMonth
        فروردین = 1
        اردیبهشت
        خرداد
        تیر
        مرداد
        شهریور
        مهر
        آبان
        آذر
        دی
        بهمن
        اسفند

    End Enum

    ''' <summary>
    ''' Saturday = 1 to Friday = 7 is the week numbering shared by ParseWeekdayName,
    ''' ApplyWeekDayLabels, LS and the cell arithmetic in FillDayCells. None (8) turns a holiday
    ''' off; as WeekStartDay, it leaves the grid empty and the headers blank.
    ''' </summary>
    Enum WeekDayGregorian
        Saturday = 1
        Sunday
        Monday
        Tuesday
        Wednesday
        Thursday
        Friday
        None
    End Enum

    ''' <summary>
    ''' The member names are the header texts in Full title mode and the LS fallback for Hijri.
    ''' </summary>
    Enum WeekdayHijri
        السَّبْتْ = 1
        الأَحَد
        الإِثْنَيْنْ
        الثُّلاَثَاءْ
        الأَرْبِعَاء
        الْخَمِيْسْ
        الْجُمْعَة
    End Enum

    ''' <summary>
    ''' The member names are the header texts in Full title mode and the LS fallback for Jalali.
    ''' </summary>
    Enum WeekdayJalali
        شنبه = 1
        یکشنبه
        دوشنبه
        سه_شنبه
        چهارشنبه
        پنجشنبه
        جمعه
    End Enum

    ''' <summary>
    ''' Full (0, the default) shows enum member names in the header; Brief shows the culture
    ''' abbreviations from LS.
    ''' </summary>
    Enum TitleMode
        Full
        Brief
    End Enum

    ''' <summary>
    ''' Gregorian is 0, so a new control starts as Gregorian.
    ''' </summary>
    Enum CalendarStyle
        Gregorian = 0
        Jalali = 2
        Hijri = 1
    End Enum

    ''' <summary>
    ''' Month (0) is the starting view; ZoomOut moves toward Century, and ZoomIn moves back.
    ''' </summary>
    Enum ViewMode
        Month
        Year
        Decade
        Century
    End Enum

    ''' <summary>
    ''' Local (4) makes the header follow CalenderType; the other values pick a calendar's names
    ''' directly.
    ''' </summary>
    Public Enum DayType
        Gregorian = 0
        Jalali = 2
        Hijri = 1
        Local = 4
    End Enum

#End Region

#Region " Variables "

#End Region

#Region " What again "

    ''' <summary>
    ''' Marks today and refits each cell image to the cell size; it runs at the end of FillDayCells
    ''' and whenever tblDays resizes.
    ''' </summary>
    Private Sub RefreshDayButtons()

        Dim Day As GARTALIN.Windows.Forms.CButton

        ' The grid holds up to 42 cells named "lnkDay1" to "lnkDay42", six weeks of seven days. The loop
        ' stops at the first missing name.
        For i As Integer = 1 To 42 Step 1
            Day = tblDays.Controls("lnkDay" & i)
            If Day Is Nothing Then Exit For

            Day.ImageSize = New Size(Day.Width - 4, Day.Height - 4)

            ' Neighbouring-month cells carry Tags too, so today can be marked even when it appears
            ' as a previous-month or next-month day.
            If tblDays.Controls("lnkDay" & i).Tag = DToday.Tag Then
                Day.Image = My.Resources.ImageResources.TodaysS
            Else
                Day.Image = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recomputes today's year and month in all three calendars and paints the active one. Many
    ''' property setters call it, so changing them returns the grid to today's month.
    ''' </summary>
    Private Sub InitializeToday()

        _monthStep = 0

        ' The month and year are read from formatted text and converted implicitly to Integer.
        ' Only the Hijri values are shifted by _hijriDayOffset days.
        _gregorianMonth = System.DateTime.Now.ToString("MM", _gregorianCulture.DateTimeFormat)
        _hijriMonth = System.DateTime.Now.AddDays(_hijriDayOffset).ToString("MM", _hijriCulture.DateTimeFormat)

        ' Jalali values come straight from PersianCalendar, with no offset.
        _jalaliMonth = _persianCalendar.GetMonth(System.DateTime.Now)

        _gregorianYear = System.DateTime.Now.ToString("yyyy", _gregorianCulture.DateTimeFormat)
        _hijriYear = System.DateTime.Now.AddDays(_hijriDayOffset).ToString("yyyy", _hijriCulture.DateTimeFormat)

        _jalaliYear = _persianCalendar.GetYear(System.DateTime.Now)

        ' A CalenderType outside the three values paints nothing.
        If CalenderType = CalendarStyle.Gregorian Then
            PaintMonthDays(_gregorianYear, _gregorianMonth)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            PaintMonthDays(_hijriYear, _hijriMonth)
        ElseIf CalenderType = CalendarStyle.Jalali Then
            PaintMonthDays(_jalaliYear, _jalaliMonth)
        End If
    End Sub

    ''' <summary>
    ''' Sets fonts for the titles and the zoom cells. Day cell fonts are set in FillDayCells, which
    ''' is why the day font setters repaint the grid instead.
    ''' </summary>
    Private Sub ApplyFonts()

        DToday.Font = TitleFont
        DMonth.Font = SubtitleFont
        btnT.Font = TitleFont
        btnToday.Font = SubtitleFont

        Cell1.Font = MonthNameFont
        Cell2.Font = MonthNameFont
        Cell3.Font = MonthNameFont
        Cell4.Font = MonthNameFont
        Cell5.Font = MonthNameFont
        Cell6.Font = MonthNameFont
        Cell7.Font = MonthNameFont
        Cell8.Font = MonthNameFont
        Cell9.Font = MonthNameFont
        Cell10.Font = MonthNameFont
        Cell11.Font = MonthNameFont
        Cell12.Font = MonthNameFont

    End Sub

    ''' <summary>
    ''' Reads a Persian or English short weekday name as Saturday = 1 to Friday = 7, the numbering of
    ''' WeekDayGregorian. Any name not listed returns 0.
    ''' </summary>
    Private Function ParseWeekdayName(ByVal M As String) As Integer

        ' Receives the "ddd" output from PaintMonthDays; the result decides the starting cell in
        ' FillDayCells.
        Select Case M
            Case "شنبه", "Sat"

                Return 1
            Case "یکشنبه", "Sun"

                Return 2
            Case "دوشنبه", "Mon"

                Return 3
            Case "سه‌شنبه", "Tue"

                Return 4

            Case "چهارشنبه", "Wed"

                Return 5

            Case "پنجشنبه", "Thu"

                Return 6

            Case "جمعه", "Fri"

                Return 7

            Case Else

                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Shifts year oy and month cm by nm months; writes the result back through both ByRef
    ''' arguments and also returns it as "Year/Month". For example, 2020 month 11 plus 14 gives
    ''' 2022 month 1.
    ''' </summary>
    Private Function AddMonthsToDate(ByRef oy As Integer, ByRef cm As Integer, ByVal nm As Integer) As String

        Dim Month As Integer = 0
        Dim Year As Integer = 0

        ' Forward branch: a sum up to 12 stays in the same year; otherwise tm counts the months
        ' past December.
        If nm > 0 Then

            If nm + cm <= 12 Then
                Month = nm + cm
                Year = oy
            Else

                Dim tm As Integer = nm - (12 - cm)
                Year = oy + 1
                Month = tm Mod 12
                If Month = 0 Then
                    Month = 12
                End If
                If tm / 12 > 1 Then
                    ' When tm is a multiple of 12, the month is December and the year gets one
                    ' less; for example, 2020 month 12 plus 24 gives tm 24, Year 2021 + 2 - 1 =
                    ' 2022, Month 12.
                    If tm Mod 12 = 0 Then
                        Dim f As Integer = tm \ 12
                        Year = Year + f - 1
                    Else
                        Dim f As Integer = tm \ 12
                        Year = Year + f
                    End If
                End If

            End If

        Else

            ' Backward branch, which nm = 0 also reaches; 0 returns the input unchanged, so 2024
            ' month 5 plus 0 stays 2024/5. Going back exactly cm months lands on December of the
            ' year before.
            If Math.Abs(nm) = cm Then
                Month = 12
                Year = oy - 1
            Else
                If Math.Abs(nm) > cm Then
                    Dim r As Integer = cm + nm
                    Year = oy - 1
                    ' Visual Basic Mod keeps the sign, so a negative r gives 12 + (r Mod 12); for
                    ' example, 2024 month 3 minus 5 gives r = -2, Month 10, Year 2023.
                    Month = 12 + (r Mod 12)
                    If Math.Abs(r / 12) >= 1 Then
                        Dim q As Integer = r \ 12
                        Year = Year + q
                    End If
                Else
                    Month = cm + nm
                    Year = oy
                End If
            End If

        End If

        ' Writing back through ByRef is what keeps the navigation handlers' year and month fields
        ' in step with the shown month.
        oy = Year
        cm = Month

        Return Year & "/" & Month
    End Function

    ''' <summary>
    ''' Returns "Year, Month" with a comma and a space. A sum of 0 gives December of the previous
    ''' year, and a negative sum counts back from December; for example, 2024, 1, -4 gives a sum of
    ''' -3, Month 12 - 3 = 9, Year 2024 + Floor(-0.25) = 2023.
    ''' </summary>
    Private Function NormalizeYearMonth(ByVal oy As Integer, ByVal cm As Integer, ByVal nm As Integer) As String

        Dim Month As Integer = 0
        Dim Year As Integer = 0

        If cm + nm >= 1 Then

            Month = cm + nm
            Year = oy

        Else

            If cm + nm = 0 Then
                Month = 12
                Year = oy - 1
            Else
                Month = 12 - (Math.Abs(cm + nm) Mod 12)
                Year = oy + Math.Floor((cm + nm) / 12)
            End If

        End If

        Return Year & ", " & Month
    End Function

    ''' <summary>
    ''' ImageSize depends on the cell size, so images are refitted whenever the grid resizes.
    ''' </summary>
    Private Sub HandleResize(ByVal sender As Object, ByVal e As EventArgs) Handles tblDays.Resize
        RefreshDayButtons()
    End Sub

    Private Sub HandleVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        RefreshDayButtons()
    End Sub

#End Region

    ''' <summary>
    ''' Steps forward in the current view: to the next month, year, decade or century.
    ''' </summary>
    Private Sub NavigateForward(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlassButton1.Click, DNextMonth.Click, GlassButton4.Click
        _monthStep = 1 ' Next Month
        If CalendarViewMode = ViewMode.Month Then

            If CalenderType = CalendarStyle.Gregorian Then
                ' AddMonthsToDate updates _gregorianYear and _gregorianMonth through ByRef before
                ' the month is painted; the string parts convert implicitly to Integer.
                Dim gregorianParts() As String = AddMonthsToDate(_gregorianYear, _gregorianMonth, _monthStep).Split("/")
                PaintMonthDays(gregorianParts(0), gregorianParts(1))
            ElseIf CalenderType = CalendarStyle.Hijri Then

                Dim hijriParts() As String = AddMonthsToDate(_hijriYear, _hijriMonth, _monthStep).Split("/")
                PaintMonthDays(hijriParts(0), hijriParts(1))

            ElseIf CalenderType = CalendarStyle.Jalali Then

                Dim jalaliParts() As String = AddMonthsToDate(_jalaliYear, _jalaliMonth, _monthStep).Split("/")
                PaintMonthDays(jalaliParts(0), jalaliParts(1))

            End If
        ElseIf CalendarViewMode = ViewMode.Year Then

            ' btnT's text is added to as a number, so "1402" becomes "1403".
            btnT.Text += 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' btnT.Tag holds the decade start, and the text is built from the old Tag before it
            ' moves; for example, Tag 1400 gives "1410-1419", then Tag 1410 and cells 1409 to
            ' 1420.
            btnT.Text = btnT.Tag + 10 & "-" & btnT.Tag + 19
            btnT.Tag += 10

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
            ' Century view: the Tag moves by 100 first, then the text and cells are built from the
            ' new value; for example, 1400 becomes 1500 and "1500-1599".
            btnT.Tag += 100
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
    ''' Mirror of NavigateForward with a step of -1.
    ''' </summary>
    Private Sub NavigateBack(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlassButton2.Click, DPrevMonth.Click, GlassButton3.Click
        _monthStep = -1 ' Prev Month
        If CalendarViewMode = ViewMode.Month Then

            If CalenderType = CalendarStyle.Gregorian Then
                Dim gregorianParts() As String = AddMonthsToDate(_gregorianYear, _gregorianMonth, _monthStep).Split("/")
                PaintMonthDays(gregorianParts(0), gregorianParts(1))
            ElseIf CalenderType = CalendarStyle.Hijri Then

                Dim hijriParts() As String = AddMonthsToDate(_hijriYear, _hijriMonth, _monthStep).Split("/")

                PaintMonthDays(hijriParts(0), hijriParts(1))

            ElseIf CalenderType = CalendarStyle.Jalali Then

                Dim jalaliParts() As String = AddMonthsToDate(_jalaliYear, _jalaliMonth, _monthStep).Split("/")
                PaintMonthDays(jalaliParts(0), jalaliParts(1))

            End If
        ElseIf CalendarViewMode = ViewMode.Year Then
            ' For example, "1403" becomes "1402".
            btnT.Text -= 1
        ElseIf CalendarViewMode = ViewMode.Decade Then
            ' For example, Tag 1400 gives "1390-1399", then Tag 1390 and cells 1389 to 1400.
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
            ' For example, Tag 1400 becomes 1300 with the text "1300-1399".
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
            ' Only the header is redrawn, because the grid does not depend on the title mode.
            _titleMode = value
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
            ' ApplyFonts pushes the new font onto the title controls at once.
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
            Return Me._subtitleFont
        End Get
        Set(ByVal value As Font)
            _subtitleFont = value
            ApplyFonts()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property DaysFont() As Font
        Get
            Return Me._daysFont
        End Get
        Set(ByVal value As Font)
            ' Day fonts are applied while cells are filled, so the setter repaints through
            ' InitializeToday, which also moves the grid back to today's month.
            _daysFont = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property PrevMonthDaysFont() As Font
        Get
            Return Me._prevMonthDaysFont
        End Get
        Set(ByVal value As Font)
            _prevMonthDaysFont = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property NextMonthDaysFont() As Font
        Get
            Return Me._nextMonthDaysFont
        End Get
        Set(ByVal value As Font)
            _nextMonthDaysFont = value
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
            Return Me._monthNameFont
        End Get
        Set(ByVal value As Font)
            _monthNameFont = value
            ApplyFonts()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Overloads Property OptionButtonFont() As Font
        Get
            Return Me._optionButtonFont
        End Get
        Set(ByVal value As Font)
            _optionButtonFont = value
            ApplyFonts()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property ThisMonthDayColor() As Color
        Get
            Return Me._thisMonthDayColor
        End Get
        Set(ByVal value As Color)
            _thisMonthDayColor = value
            ' Colors are likewise applied during FillDayCells, so the grid is repainted for
            ' today's month.
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property LastMonthDayColor() As Color
        Get
            Return Me._lastMonthDayColor
        End Get
        Set(ByVal value As Color)
            _lastMonthDayColor = value
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property NextMonthDaysColor() As Color
        Get
            Return Me._nextMonthDaysColor
        End Get
        Set(ByVal value As Color)
            _nextMonthDaysColor = value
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
            ' The order matters: headers first, then DToday's text and Tag in the new calendar,
            ' then the grid, whose today marking compares cell Tags with DToday.Tag.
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
            ' The setter redraws the grid so the change is visible at once.
            Return Me._showPrevMonth
        End Get
        Set(ByVal value As Boolean)
            _showPrevMonth = value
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
            Return Me._showNextMonth
        End Get
        Set(ByVal value As Boolean)
            _showNextMonth = value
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

            ' Both the headers and the cell positions depend on the start day, so both are
            ' redrawn.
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

            ' Only the header names change; cell positions depend on WeekStartDay, not on this
            ' value.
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
            Return _firstHoliday
        End Get
        Set(ByVal value As WeekDayGregorian)
            ' Repaints so that FillDayCells colors the new column; None skips the coloring on the
            ' next paint.
            _firstHoliday = value
            InitializeToday()
        End Set
    End Property


    ''' <summary>
    ''' The second holiday color day.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property SecondHoliday() As WeekDayGregorian
        Get
            Return _secondHoliday
        End Get
        Set(ByVal value As WeekDayGregorian)
            _secondHoliday = value
            InitializeToday()
        End Set
    End Property


    ''' <summary>
    ''' The current view mode: ViewMode.Decade,ViewMode.Month,ViewMode.Year
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public ReadOnly Property CalendarViewMode() As ViewMode
        Get
            ' Changed by ShowYearView, ZoomIn, ZoomOut and ResetToMonthView; the navigation
            ' handlers read it to decide what to step.
            Return _viewMode
        End Get
    End Property


    ''' <summary>
    '''  Used in the settings for Hijri or Islamic Date, you can adjust the correct days.
    ''' </summary>
    <System.ComponentModel.Category("Calendar Options")>
    Public Property HijriCorrection() As Integer
        Get
            Return _hijriDayOffset
        End Get
        Set(ByVal value As Integer)
            ' _monthStep is cleared and DToday is recomputed before the grid, so the Hijri today
            ' Tag and the grid both use the new offset; for example, a value of 1 makes
            ' InitializeToday take the Hijri year and month of the next day.
            _hijriDayOffset = value
            _monthStep = 0
            UpdateTodayButton()
            InitializeToday()
        End Set
    End Property


    <System.ComponentModel.Category("Calendar Appearance")>
    Public Property SelectedDate() As String
        Get
            Return _selectedDate
        End Get
        Set(ByVal value As String)
            ' Stores the text without repainting; RefreshDayButtons(sender, e) reads it as
            ' yyyy/MM/dd in the active calendar.
            _selectedDate = value
        End Set
    End Property

#End Region

End Class
