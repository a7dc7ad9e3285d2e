#Region "Imports"
Imports System.Globalization
#End Region
Partial Public Class MonthViewCAL
    Inherits UserControl
#Region "Declaring & Defining Variable & Objects"
#End Region
#Region "Number-Date Converter"
    ''' <summary>
    ''' Shifts a year/month pair by Q months and writes the result back through the ByRef Year and
    ''' Month, so the caller's variables change. The returned text is year, separator string 438,
    ''' then the month with no padding.
    ''' </summary>
    Private Function AddMonthsToYearMonth _
    (ByRef Year As Integer, ByRef Month As Integer, ByVal Q As Integer) As String
        Dim liA As Integer = 0
        Dim [liB] As Integer = 0
        If Q > 0 Then
            If Q + Month <= 12 Then
                liA = Q + Month
                [liB] = Year
            Else
                ' Rem counts the months past December of Year. For example, Month 5 with Q 31
                ' gives Rem 24.
                Dim [Rem] As Integer = Q - (12 - Month)
                [liB] = Year + 1
                liA = [Rem] Mod 12
                ' A Rem that is a multiple of 12 lands on December rather than month 0.
                If liA = 0 Then liA = 12
                ' This is floating division, so only a Rem above 12 adds extra years. Rem 24 has
                ' Mod 0 and adds 24 \ 12 - 1 = 1, so May 2020 plus 31 months becomes December
                ' 2022. Rem 12 stays at December of Year + 1.
                If [Rem] / 12 > 1 Then
                    If [Rem] Mod 12 = 0 Then
                        Dim liC As Integer = [Rem] \ 12
                        [liB] = [liB] + liC - 1
                    Else
                        Dim liC_ As Integer = [Rem] \ 12
                        [liB] += liC_
                    End If
                End If
            End If
        Else
            ' A Q of 0 falls through to the last branch and leaves the pair unchanged when Month
            ' is 1 to 12.
            If Math.Abs(Q) = Month Then
                liA = 12
                [liB] = Year - 1
            ElseIf Math.Abs(Q) > Month Then
                Dim t1 As Integer = (Month + Q)
                [liB] = Year - 1
                ' VB Mod keeps the sign of the dividend, so t1 = -1 gives 11 and t1 = -12 gives
                ' 12. For example, March with Q -4 gives t1 = -1, which is November of Year - 1.
                liA = 12 + t1 Mod 12
                If Math.Abs(t1 / 12) >= 1 Then
                    ' Integer division truncates toward zero, so t1 = -13 gives -1. March with Q
                    ' -16 therefore ends in November of Year - 2.
                    Dim liD As Integer = (t1 \ 12)
                    [liB] += liD
                Else
                End If
            Else
                liA = (Month + Q)
                [liB] = Year
            End If
        End If
        Year = [liB]
        Month = liA
        Return Year & ResourceLookup.StringTable.GetString(438) & liA
    End Function
    ''' <summary>
    ''' Returns the year/month text without changing its arguments. Only a Month + Q below 1 is
    ''' wrapped; a sum of 1 or more is returned as the month unchanged.
    ''' </summary>
    Private Function NormalizeYearMonth(ByVal Year As Integer, ByVal Month As Integer, ByVal Q As Integer) As String
        ' هر مقدار q با استفاده از این تابع به یک ماه اشاره شده اضافه می شود
        Dim monthResult As Integer = 0
        Dim yearResult As Integer = 0
        If (Month + Q) < 1 Then
            If (Month + Q) Mod 12 = 0 Then
                monthResult = 12
                ' Month + Q = 0 gives December of Year - 1, and -12 gives December of Year - 2.
                yearResult = Year + (Month + Q) \ 12 - 1
            Else
                monthResult = 12 - Math.Abs(Month + Q) Mod 12
                ' Math.Floor rounds toward negative infinity, so Month + Q = -1 gives month 11 of
                ' Year - 1.
                yearResult = Year + Math.Floor((Month + Q) / 12)
            End If
        Else
            monthResult = Month + Q
            yearResult = Year
        End If
        Return yearResult & ResourceLookup.StringTable.GetString(438) & monthResult
    End Function
    ''' <summary>
    ''' Lays out the conversion buttons for the style. The button of the current style is hidden and
    ''' its column set to width 0, while the other two columns get 50 each. Only the captions
    ''' assigned in a branch are updated; the rest keep their earlier text.
    ''' </summary>
    Private Function BindCaptionToControl(ByVal dtm As Date, ByVal CalendarStyle As CalendarStyle)
        Dim greg As String
        Dim shamsi As String
        Dim hijri As String
        Dim sienmi As Date
        Dim sienmi_ As GregorianCalendar
        ' Any CalendarStyle other than Gregorian or Hijri, including an undefined integer, takes
        ' the Jalali layout.
        If CalendarStyle = MonthViewCAL.CalendarStyle.Gregorian Then
            btnGreg.Visible = False
            HijriButton.Visible = True
            btnJalali.Visible = True
            ' Columns 1 to 3 pair with btnGreg, HijriButton and btnJalali in that order, matching
            ' which button each branch hides. Column 0 is never touched.
            tblConversions.ColumnStyles(1).Width = 0
            tblConversions.ColumnStyles(2).Width = 50
            tblConversions.ColumnStyles(3).Width = 50
            greg = dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture)
            hijri = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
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
            hijri = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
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
            Dim hijri_ As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            sienmi_ = New GregorianCalendar
            Dim Sienmi___ As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            sienmi = SunCalendar.SunCalendar.Shamsi2Miladi(Sienmi___)
            shamsi = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
               ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
               ResourceLookup.StringTable.GetString(444))
            ' The SunCalendar helpers all receive the same Persian year/month/day string, built
            ' from _persianCalendar with separator 438 and parts formatted by 444.
            btnJalali.Text = SunCalendar.SunCalendar.ShamsiWeekDay(shamsi) & ResourceLookup.StringTable.GetString(15044) & _
                SunCalendar.SunCalendar.ShamsiDay(shamsi) & ResourceLookup.StringTable.GetString(15044) & SunCalendar.SunCalendar.ShamsiMonthName(shamsi) & _
                ResourceLookup.StringTable.GetString(15044) & SunCalendar.SunCalendar.ShamsiYear(shamsi) & ResourceLookup.StringTable.GetString(15076) & _
                shamsi & ResourceLookup.StringTable.GetString(15070)
        End If
    End Function
    ''' <summary>
    ''' Returns the date as text for the style. Gregorian and Hijri use date format 0 of their
    ''' culture; any other style returns the Persian year/month/day string. It also changes button
    ''' visibility and column widths the same way BindCaptionToControl does, so calling it just for
    ''' the text still alters the layout.
    ''' </summary>
    Private Function FormatDateForStyle(ByVal dtm As Date, ByVal CalendarStyle As CalendarStyle)
        Dim hijri As String
        If CalendarStyle = MonthViewCAL.CalendarStyle.Gregorian Then
            btnGreg.Visible = False
            HijriButton.Visible = True
            btnJalali.Visible = True
            tblConversions.ColumnStyles(1).Width = 0
            tblConversions.ColumnStyles(2).Width = 50
            tblConversions.ColumnStyles(3).Width = 50
            Dim hijri_ As String = dtm.ToString(ResourceLookup.StringTable.GetString(0), _gregorianCulture)
            hijri = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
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
            Dim hijri_ As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            Dim greg__ As New GregorianCalendar
            Dim Greg___ As String = dtm.Year & ResourceLookup.StringTable.GetString(438) & Format(dtm.Month, ResourceLookup.StringTable.GetString(444)) & _
                ResourceLookup.StringTable.GetString(438) & Format(dtm.Day, ResourceLookup.StringTable.GetString(444))
            Dim sienmi As Date = SunCalendar.SunCalendar.Shamsi2Miladi(Greg___)
            Dim shamsi__ As String = _persianCalendar.GetYear(dtm) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetMonth(dtm), _
                ResourceLookup.StringTable.GetString(444)) & ResourceLookup.StringTable.GetString(438) & Format(_persianCalendar.GetDayOfMonth(dtm), _
                ResourceLookup.StringTable.GetString(444))
            Return shamsi__
        End If
    End Function
#End Region
    Private Sub HandleToggleRows(ByVal sender As Object, ByVal e As EventArgs)
        ToggleEventsRow()
        ToggleConversionsRow()
    End Sub
    ''' <summary>
    ''' Wired to tblDays.SizeChanged, so the day buttons are rebuilt on every resize of the grid.
    ''' </summary>
    Private Sub HandleDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tblDays.SizeChanged
        UpdateDayButtons()
    End Sub
    Private Sub HandleStyleChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateDayButtons()
    End Sub
    Public Enum CalendarStyle As Integer
        Gregorian = 0
        Hijri = 1
        Jalali = 2
    End Enum
    ''' <summary>
    ''' Local is 4, and no member has the value 3.
    ''' </summary>
    Public Enum DayType As Integer
        Gregorian = 0
        Hijri = 1
        Jalali = 2
        Local = 4
    End Enum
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
    ''' Values are 1-based, so they line up with the month numbers PersianCalendar.GetMonth returns.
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
    Public Enum TitleMode As Integer
        Full = 0
        Brief = 1
    End Enum
    Public Enum TodaySign As Integer
        Image = 0
        Italic = 1
        Bold = 2
        Bold_Italic = 3
        Underline = 4
        None = 5
    End Enum
    Public Enum ViewMode As Integer
        Month = 0
        Year = 1
        Decade = 2
        Century = 3
    End Enum
    ''' <summary>
    ''' The week starts at Saturday = 1. None = 8 lies outside the seven days.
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
    Public Enum WeekdayHijri As Integer
        السَّبْتْ = 1
        الأَحَد = 2
        الإِثْنَيْنْ = 3
        الثُّلاَثَاءْ = 4
        الأَرْبِعَاء = 5
        الْخَمِيْسْ = 6
        الْجُمْعَة = 7
    End Enum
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
