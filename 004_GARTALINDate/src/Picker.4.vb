#Region " Option Statements "

Option Explicit On
Option Strict On
Option Infer Off

#End Region

#Region " Imports "

Imports System
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Globalization

#End Region

#Region " Date.Picker "

Partial Public Class Picker
    Inherits UserControl

#Region " Events "

#End Region

#Region " Calendar Show Mode "

    ''' <summary>
    ''' Paint Controls
    ''' </summary>
    Private Sub UpdateWeekHeader()

        Dim DType As WeekDayGregorian = WeekStartDay

        If DayViewType = DayType.Local Then

            If CalenderType = CalendarStyle.Gregorian Then

                ' Local shows the day names of the active calendar; any other DayViewType is
                ' used as is, so headers can use one calendar's names over another calendar's
                ' grid.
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

        ' Days are numbered 1 = Saturday through 7 = Friday, and each case rotates that list
        ' to begin at the chosen first weekday. For Monday the list is {3,4,5,6,7,1,2}, so
        ' DayButton1 reads Monday and DayButton6 reads Saturday. If no case matches, the list
        ' stays seven zeros and every header gets Nothing.
        Dim daysnumber(6) As Integer
        Dim dayssymbol() As String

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

        ' GetDayNames returns seven names in the same order as daysnumber, so DayButton1
        ' always shows the first weekday.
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

        ' The result always has seven slots, so WeekDayNumbers must not hold more than seven
        ' entries.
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

        ' Full mode returns the enum member names as the labels; otherwise the short labels
        ' come from LS. A number outside 1..7 or an unknown mode gives Nothing.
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

#Region " Days "

    ''' <summary>
    ''' Paint Days to the basis days name in current month
    ''' </summary>
    Private Sub UpdateTodayButton()

        If CalenderType = CalendarStyle.Gregorian Then

            DToday.Text = DateTime.Now.ToString(LS(LNG.DateFormat), _displayCulture)
            ' Tag always carries the date as yyyy/MM/dd in the active calendar, while Text
            ' carries the display form.
            DToday.Tag = DateTime.Now.ToString("yyyy/MM/dd", _displayCulture)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            ' Both the Hijri text and the tag are shifted by _dayOffset days.
            DToday.Text = Hijri.Dates.HDateNowLong(_dayOffset)
            DToday.Tag = Hijri.Dates.HDateNow(_dayOffset)

        Else

            Dim xx As String = Date.Now.ToString("yyyy/MM/dd", _displayCulture)

            Dim newCult1 As New System.Globalization.GregorianCalendar
            ' Mid reads the year at positions 1-4, the month at 6-7 and the day at 9-10, so
            ' the formatted text must have a four-digit year and one-character separators.
            Dim khDate1 As New Date(CInt(Mid(xx, 1, 4)), CInt(Mid(xx, 6, 2)), CInt(Mid(xx, 9, 2)), newCult1)

            ' Month and day are zero-padded, so month 3 becomes "03" and the text keeps the
            ' yyyy/MM/dd shape used by the SunCalendar helpers.
            Dim strEng1 As String = CStr(_persianCalendar.GetYear(khDate1)) & "/" & Format(_persianCalendar.GetMonth(khDate1), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(khDate1), "00")

            DToday.Text = SunCalendar.SunCalendar.ShamsiWeekDay(strEng1) & " " & SunCalendar.SunCalendar.ShamsiDay(strEng1) & " " & SunCalendar.SunCalendar.ShamsiMonthName(strEng1) & " " & SunCalendar.SunCalendar.ShamsiYear(strEng1)

            DToday.Tag = CStr(_persianCalendar.GetYear(khDate1)) & "/" & Format(_persianCalendar.GetMonth(khDate1), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(khDate1), "00")

        End If

    End Sub

    ''' <summary>
    ''' Paint days number to the basis days
    ''' </summary>
    ''' <param name="Year1">Year of requested month</param>
    ''' <param name="Month1">month to fill the days</param>
    Private Sub PaintMonthDays(ByVal Year1 As Integer, ByVal Month1 As Integer)

        Dim intStartEQU As Integer = -1 '-1

        Dim GligorianX As GregorianMonth
        Dim HijriX As HijriMonth
        Dim JalaliX As JalaliMonth

        ' Clears all 42 cells (6 rows x 7 columns) so a shorter month leaves no numbers from
        ' the previous one. Cells are found by the names D1 to D42, which must exist in
        ' tblDays.
        For i1 As Integer = 1 To (6 * 7)

            tblDays.Controls("D" & i1).Text = ""

        Next

        'چون آغاز ماه از جاهای مختلفی می تواند باشد، بایستی جایی را که ماه جدید آغاز می شود، محاسبه کنیم
        'تا بتوان از آنجا ماه را آغاز به نوشتن کرد

        If CalenderType = CalendarStyle.Gregorian Then

            ' A Month1 outside 1..12 makes ParseExact throw a FormatException.
            Dim dtDateM As DateTime = DateTime.ParseExact(Year1 & "/" & Format(Month1, "00") & "/01", "yyyy/MM/dd", _displayCulture)
            ' The first day is formatted with the WeekDayFormat pattern and its name is parsed
            ' back into a column index, so that pattern must yield names ParseWeekdayName
            ' recognizes.
            Dim CStartDayStr_M As String = dtDateM.ToString(LS(LNG.WeekDayFormat), _displayCulture.DateTimeFormat)

            intStartEQU = ParseWeekdayName(CStartDayStr_M)

            Dim MDaysNumber As Integer = DateTime.DaysInMonth(dtDateM.Year, dtDateM.Month)

            FillDayCells(intStartEQU, MDaysNumber, dtDateM.Year, dtDateM.Month)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            Dim hc As New System.Globalization.HijriCalendar
            Dim HDate As New Date(Year1, Month1, 1, hc)

            ' The weekday is read from the first day shifted back by _dayOffset, the same
            ' offset the Hijri today button uses, so the grid start lines up with it. With an
            ' offset of 1, the weekday of the day before the computed first is used. The day
            ' count below is not shifted.
            Dim HDate2 As Date = HDate.AddDays(-1 * _dayOffset)
            Dim strEng_Mo_M As String = HDate2.ToString(LS(LNG.WeekDayFormat))
            intStartEQU = ParseWeekdayName(strEng_Mo_M)

            Dim HijriMonthDayes As Integer = _hijriCulture.Calendar.GetDaysInMonth(Year1, Month1)
            FillDayCells(intStartEQU, HijriMonthDayes, Year1, Month1)


        Else

            '((((((((((((( Set Start EQU index and Paint tblDays.Controls )))))))))))))
            Dim zzz As New DateTime(CInt(Year1), CInt(Month1), 1, _persianCalendar)
            ' The DateTime above is built with the Persian calendar, so Year1 and Month1 are
            ' read as Persian values here.
            Dim strEng_Mo_M As String = zzz.ToString(LS(LNG.WeekDayFormat), _jalaliCulture.DateTimeFormat)

            intStartEQU = ParseWeekdayName(strEng_Mo_M)

            ' The Persian month length comes from SunCalendar, not from _persianCalendar.
            Dim JalaliMonthDayes As Integer = SunCalendar.SunCalendar.DaysInMonth(CInt(Year1), CInt(Month1))

            FillDayCells(intStartEQU, JalaliMonthDayes, Year1, Month1)

            Dim xx As String = Date.Now.ToString("yyyy/MM/dd", _displayCulture)

            Dim newCult1 As New System.Globalization.GregorianCalendar
            Dim khDate1 As New Date(CInt(Mid(xx, 1, 4)), CInt(Mid(xx, 6, 2)), CInt(Mid(xx, 9, 2)), newCult1)

            Dim FirstDay_JalaliInCurrDate As DateTime
            DateTime.TryParseExact(CStr(_persianCalendar.GetYear(khDate1)) & "/" & Format(_persianCalendar.GetMonth(khDate1), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(khDate1), "00"), "yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture, DateTimeStyles.None, FirstDay_JalaliInCurrDate)


        End If

        '############################################################
        '@@ MonthName
        '############################################################

        If CalenderType = CalendarStyle.Gregorian Then

            ' Casting the month number to the enum gives the member name in the title. A
            ' number with no matching member prints as digits.
            GligorianX = CType(Month1, GregorianMonth)

        ElseIf CalenderType = CalendarStyle.Hijri Then

            HijriX = CType(Month1, HijriMonth)

        Else

            JalaliX = CType(Month1, JalaliMonth)

        End If

        ''############################################################

        If CalenderType = CalendarStyle.Gregorian Then

            ' Title layout is month name, a space, year/two-digit month, then the localized
            ' month suffix.
            DMonth.Text = GligorianX.ToString() & " " & Year1 & "/" & Format(Month1, "00") & LS(LNG.Month)

            DMonth.RightToLeft = System.Windows.Forms.RightToLeft.No

        ElseIf CalenderType = CalendarStyle.Hijri Then

            DMonth.Text = HijriX.ToString() & " " & Year1 & "/" & Format(Month1, "00") & LS(LNG.Month)

            ' Hijri and Jalali titles are shown right to left, and the Gregorian title left to
            ' right.
            DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        Else

            DMonth.Text = JalaliX.ToString() & " " & Year1 & "/" & Format(Month1, "00") & LS(LNG.Month)

            DMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes

        End If

    End Sub

#End Region

End Class

#End Region
