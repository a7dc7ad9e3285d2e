Imports System.Globalization

Partial Public Class Picker
    Inherits UserControl

#Region " Enums "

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
    ''' Weeks start on Saturday as 1. None is 8.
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

    Enum WeekdayHijri
        السَّبْتْ = 1
        الأَحَد
        الإِثْنَيْنْ
        الثُّلاَثَاءْ
        الأَرْبِعَاء
        الْخَمِيْسْ
        الْجُمْعَة
    End Enum

    Enum WeekdayJalali
        شنبه = 1
        یکشنبه
        دوشنبه
        سه_شنبه
        چهارشنبه
        پنجشنبه
        جمعه
    End Enum

    Enum TitleMode
        Full
        Brief
    End Enum

    ''' <summary>
    ''' These numbers match the same names in DayType.
    ''' </summary>
    Enum CalendarStyle
        Gregorian = 0
        Jalali = 2
        Hijri = 1
    End Enum

    Enum ViewMode
        Month
        Year
        Decade
        Century
    End Enum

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

    Private Sub RefreshDayButtons()

        Dim Day As GARTALIN.Windows.Forms.CButton

        ' The grid holds up to 42 cells named "ctl1" to "ctl42", six weeks of seven days. The loop
        ' stops at the first missing name.
        For i As Integer = 1 To 42 Step 1
            Day = tblDays.Controls("ctl" & i)
            If Day Is Nothing Then Exit For

            ' Keeps the today marker 4 pixels smaller than its cell, so it is recomputed on every
            ' resize.
            Day.ImageSize = New Size(Day.Width - 4, Day.Height - 4)

            If tblDays.Controls("ctl" & i).Tag = DToday.Tag Then
                Day.Image = My.Resources.ImageResources.TodaysS
            Else
                Day.Image = Nothing
            End If
        Next
    End Sub

    Private Sub InitializeToday()

        _monthIndex = 0

        ' The month and year are read from formatted text and converted implicitly to Integer.
        ' Only the Hijri values are shifted by _dayOffset days.
        _gregorianMonth = System.DateTime.Now.ToString("MM", _displayCulture.DateTimeFormat)
        _hijriMonth = System.DateTime.Now.AddDays(_dayOffset).ToString("MM", _hijriCulture.DateTimeFormat)

        _jalaliMonth = _persianCalendar.GetMonth(System.DateTime.Now)

        _gregorianYear = System.DateTime.Now.ToString("yyyy", _displayCulture.DateTimeFormat)
        _hijriYear = System.DateTime.Now.AddDays(_dayOffset).ToString("yyyy", _hijriCulture.DateTimeFormat)

        _jalaliYear = _persianCalendar.GetYear(System.DateTime.Now)

        ' If CalenderType matches none of these styles, no month is selected.
        If CalenderType = CalendarStyle.Gregorian Then
            SetSelectedDate(_gregorianYear, _gregorianMonth)
        ElseIf CalenderType = CalendarStyle.Hijri Then
            SetSelectedDate(_hijriYear, _hijriMonth)
        ElseIf CalenderType = CalendarStyle.Jalali Then
            SetSelectedDate(_jalaliYear, _jalaliMonth)
        End If
    End Sub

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
    ''' Any name not listed returns 0.
    ''' </summary>
    Private Function ParseWeekdayName(ByVal M As String) As Integer

        Select Case M
            Case "تیر", "Tir"

                Return 1
            Case "مرداد", "Mordad"

                Return 2
            Case "اسفند", "Esfand"

                Return 3
            Case "مهر", "Mehr"

                Return 4

            Case "اسفند", "Day"

                Return 5

            Case "Oct", "October"

                Return 6

            Case "Nov", "November"

                Return 7

            Case Else

                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Shifts year oy and month cm by nm months; writes the result back through both ByRef
    ''' arguments and also returns it as "Year, Month". For example, 2020 month 11 plus 14 gives
    ''' 2022 month 1.
    ''' </summary>
    Private Function AddMonthsToDate(ByRef oy As Integer, ByRef cm As Integer, ByVal nm As Integer) As String

        Dim Month As Integer = 0
        Dim Year As Integer = 0

        If nm > 0 Then

            If nm + cm <= 12 Then
                Month = nm + cm
                Year = oy
            Else

                ' tm counts the months past December of the current year. Here 11 + 14 gives tm
                ' 13, so month 1 and one extra year.
                Dim tm As Integer = nm - (12 - cm)
                Year = oy + 1
                Month = tm Mod 12
                If Month = 0 Then
                    Month = 12
                End If
                If tm / 12 > 1 Then
                    ' A whole number of years past December lands on month 12 of the year before.
                    ' With tm 24, the month is 12 and the year is oy + 2, not oy + 3.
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

            If Math.Abs(nm) = cm Then
                Month = 12
                Year = oy - 1
            Else
                If Math.Abs(nm) > cm Then
                    ' With r negative, Mod keeps the sign. So month 3 minus 5 gives r -2 and month
                    ' 10 of the previous year. Month 3 minus 15 gives r -12 and month 12 two years
                    ' back.
                    Dim r As Integer = cm + nm
                    Year = oy - 1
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

        oy = Year
        cm = Month

        Return Year & ", " & Month
    End Function

    ''' <summary>
    ''' Unlike AddMonthsToDate, this leaves the caller's values unchanged and only returns "Year,
    ''' Month".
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
                ' Month 2 minus 5 gives -3, which becomes month 9 of the previous year.
                Month = 12 - (Math.Abs(cm + nm) Mod 12)
                Year = oy + Math.Floor((cm + nm) / 12)
            End If

        End If

        Return Year & ", " & Month
    End Function

    Private Sub HandleResize(ByVal sender As Object, ByVal e As EventArgs) Handles tblDays.Resize
        RefreshDayButtons()
    End Sub

    Private Sub HandleVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        RefreshDayButtons()
    End Sub

#End Region

End Class
