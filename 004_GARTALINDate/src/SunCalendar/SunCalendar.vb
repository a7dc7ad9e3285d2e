' Converts between Gregorian dates and Shamsi dates written as "yyyy/mm/dd", counts and shifts
' days, and names weekdays and months through the DayName and MonthName enums. Everything turns on
' a zero-based day count in which 1331/01/01 is day 0. Shamsi2Day builds that count, and
' Shamsi2Miladi and ShamsiDiff use it directly. Miladi2Shamsi, ShamsiIncrease, ShamsiDecrease and
' ShamsiToday turn a count back into a date by peeling off 365-day years and splitting the rest
' into months. Shamsi input is usually checked with IsShamsiStyle first; on failure the function
' returns an empty string, zero or DateTime.MinValue, in several cases after a message box.
' ShamsiForamt writes the module fields y, md and d, which ShamsiDayOfYear and ShamsiWeekDayIndex
' then read, so those two only see the date of the last ShamsiForamt call.
Option Explicit On
Imports System.ComponentModel
Imports System.Globalization


Namespace SunCalendar
''' <summary>
''' As a Module, every member here is shared, so the fields below hold one set of values for the
''' whole program rather than one per caller.
''' </summary>
<LicenseProvider(GetType(LicenseHost.CalendarLicense))> Public Module SunCalendar
    'Init of GARTALIN Date.SunCalendar Namespace
    Private gregorianDaysToMonth(,) As Integer = {{0, 31, 59, 90, 120, 151, 181, 212, 243, 273, 304, 334, 365}, {0, 31, 60, 91, 121, 152, 182, 213, 244, 274, 305, 335, 366}}
    ''' <summary>
    ''' Cumulative days before each Shamsi month: entry k is the total of months 1 to k. Entry 6 is
    ''' 6 × 31 = 186 and entry 11 is 186 + 5 × 30 = 336. Row 1 differs only in the year total, 366
    ''' instead of 365, and ShamsiDayOfYear picks it for leap years.
    ''' </summary>
    Private shamsiDaysToMonth(,) As Integer = {{0, 31, 62, 93, 124, 155, 186, 216, 246, 276, 306, 336, 365}, {0, 31, 62, 93, 124, 155, 186, 216, 246, 276, 306, 336, 366}}
    ''' <summary>
    ''' y, md and d hold the year, month and day of the date last passed to ShamsiForamt, and each
    ''' call overwrites them. ShamsiDayOfYear and ShamsiWeekDayIndex read these fields instead of
    ''' taking parameters. Several functions declare locals with the same names, which hide these
    ''' fields inside those functions.
    ''' </summary>
    Private y As Int32
    Private md As Int32
    Private d As Int32

    ''' <summary>
    ''' Sub New in a Module is its shared constructor and runs once, before the module is first
    ''' used. LicenseManager.Validate throws a LicenseException when the provider named in the
    ''' attribute grants no valid license. That exception then surfaces as a
    ''' TypeInitializationException on any use of the module's members.
    ''' </summary>
    Sub New()
        LicenseManager.Validate(GetType(SunCalendar))
    End Sub

    'This Function check Shamsi date Style and return True 
    'or false without could validate ShDate
    Public Function IsShamsi(ByVal shdate As String) As Boolean
        Dim i As Integer
        Dim r As String
        Dim tmp As String
        Dim y, m, dy As String
        Dim ret As Boolean
        Dim v, l As Integer
        r = "/"
        y = ""
        m = ""
        dy = ""
        ' Accepts 8 to 10 characters after trimming, so unpadded forms such as "1402/1/5" pass
        ' here, while IsShamsiStyle requires the exact ten-character "yyyy/mm/dd".
        shdate = Trim(shdate)
        If shdate.Length >= 8 And shdate.Length <= 10 Then
            l = Len(shdate)
            ' One-pass split on "/". The marker r is "/" while looking for the end of the year,
            ' "-" while looking for the end of the month, and "_" once the month is found, at
            ' which point the rest of the text becomes the day. Clearing tmp after a slash is
            ' consumed stops that same slash from also closing the next field.
            For i = 1 To l
                tmp = Mid(shdate, i, 1)
                If tmp = "/" And r = "/" Then
                    y = Mid(shdate, 1, i - 1)
                    tmp = ""
                    v = i
                End If
                If Len(y) > 0 Then r = "-"
                If tmp = "/" And r = "-" Then
                    m = Mid(shdate, v + 1, i - (v + 1))
                    tmp = ""
                    v = i
                End If
                If Len(m) > 0 Then r = "_"
                If r = "_" Then
                    dy = Mid(shdate, v + 1, Len(shdate) - v)
                    tmp = ""
                    v = i
                    Exit For
                End If
            Next i
            ' Val reads leading digits and gives 0 for empty text, so a date with fewer than two
            ' slashes leaves m or dy empty and fails the range tests. Months 1–6 allow up to 31
            ' days and months 7–11 up to 30.
            If Val(y) >= 1331 And Val(m) >= 1 And Val(m) <= 12 Then
                If Val(m) <= 6 And Val(m) >= 1 Then
                    If Val(dy) >= 1 And Val(dy) <= 31 Then
                        IsShamsi = True
                    Else
                        IsShamsi = False
                    End If
                ElseIf Val(m) <= 11 And Val(m) >= 6 Then
                    If Val(dy) >= 1 And Val(dy) <= 30 Then
                        IsShamsi = True
                    Else
                        IsShamsi = False
                    End If
                ElseIf Val(m) = 12 Then
                    ' Month 12 accepts day 30 only when year - 1331 is a multiple of 4, because
                    ' ret keeps the result of the last step the loop reaches. This is the rule of
                    ' the string IsKabiseh: 1399 and 1403 accept day 30, 1402 only days 1–29.
                    For i = 1331 To Val(y) Step 4
                        If i = y Then
                            ret = True
                        Else
                            ret = False
                        End If
                    Next i
                    If ret = False Then
                        If Val(dy) >= 1 And Val(dy) <= 29 Then
                            IsShamsi = True
                        Else
                            IsShamsi = False
                        End If
                    Else
                        If Val(dy) >= 1 And Val(dy) <= 30 Then
                            IsShamsi = True
                        Else
                            IsShamsi = False
                        End If
                    End If
                End If
            Else
                IsShamsi = False
            End If
        Else
            IsShamsi = False
        End If
    End Function
    'This Function return Shamsi Date IsKabiseh status
    Public Function IsKabiseh(ByVal shdate As String) As Boolean
        Dim i As Long
        Dim x As Boolean
        Dim r As String
        Dim m As Long
        ' Only the first four characters are read as the year; the full text must still pass
        ' IsShamsiStyle. For "1403/01/01" the loop visits i = 1331, 1335, …, 1403 and ends with x
        ' True. For 1402 the last step is 1399, so x is False.
        r = Mid(shdate, 1, 4)
        If IsShamsiStyle(shdate) Then
            i = 1331
            m = Val(r)
            While i <= m
                If i = r Then
                    x = True
                Else
                    x = False
                End If
                If i > r Then Exit While
                i += 4
            End While
        Else
            ' Text that fails IsShamsiStyle gets a modal message box and the function returns
            ' False.
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return x
    End Function
    'This Function retrun First day name of month
    Public Function FirstDayNameOfMonth(ByVal SunDate As String) As String
        Dim ds As String
        Dim y As String
        ' Replaces the day with 01, so "1402/05/17" asks for the weekday of "1402/05/01".
        ' ShamsiWeekDay_number returns 1–7 in DayName order, hence the - 1 before the Select. Its
        ' 0 for invalid input becomes -1, falls to Case Else and yields an empty string.
        y = Mid(SunDate, 1, 8) & "01"
        Select Case ShamsiWeekDay_number(y) - 1
            Case 3
                ds = DayName.سهشنبه.ToString
            Case 4
                ds = DayName.چهارشنبه.ToString
            Case 5
                ds = DayName.پنجشنبه.ToString
            Case 6
                ds = DayName.جمعه.ToString
            Case 0
                ds = DayName.شنبه.ToString
            Case 1
                ds = DayName.يکشنبه.ToString
            Case 2
                ds = DayName.دوشنبه.ToString
            Case Else
                ds = String.Empty
        End Select
        Return ds
    End Function


    Public Function FirstDayNameOfYear(ByVal SunDate As String) As String
        Dim ds As String
        Dim y As String
        ' Keeps "yyyy/" and appends "01/01", so any date in 1402 gives the weekday name of
        ' 1402/01/01. The mapping and the empty result for bad input work as in
        ' FirstDayNameOfMonth.
        y = Mid(SunDate, 1, 5) & "01/01"
        Select Case ShamsiWeekDay_number(y) - 1
            Case 3
                ds = DayName.سهشنبه.ToString
            Case 4
                ds = DayName.چهارشنبه.ToString
            Case 5
                ds = DayName.پنجشنبه.ToString
            Case 6
                ds = DayName.جمعه.ToString
            Case 0
                ds = DayName.شنبه.ToString
            Case 1
                ds = DayName.يکشنبه.ToString
            Case 2
                ds = DayName.دوشنبه.ToString
            Case Else
                ds = String.Empty
        End Select
        Return ds
    End Function
    'This Function return Shamsi Date Year
    Public Function ShamsiYear(ByVal shdate As String) As String
        Dim ret As String = ""
        ' The year, month and day getters rely on IsShamsiStyle's fixed layout, reading characters
        ' 1–4, 6–7 and 9–10. Any other shape returns an empty string with no message.
        If IsShamsiStyle(shdate) Then
            ret = Mid(shdate, 1, 4)
        Else
            ret = ""
        End If
        Return ret
    End Function
    'This Function return Shamsi Date Month
    Public Function ShamsiMonth(ByVal shdate As String) As String
        Dim ret As String = ""
        If IsShamsiStyle(shdate) Then
            ret = Mid(shdate, 6, 2)
        Else
            ret = ""
        End If
        Return ret
    End Function
    'This Function return Shamsi Date Day
    Public Function ShamsiDay(ByVal shdate As String) As String
        Dim ret As String = ""
        If IsShamsiStyle(shdate) Then
            ret = Mid(shdate, 9, 2)
        Else
            ret = ""
        End If
        Return ret
    End Function
    'This Function return day number in year of y, md, d
    Private Function ShamsiDayOfYear() As Integer
        ' Because y is an Int32, this calls the Integer overload of IsKabiseh, which uses the
        ' 33-year cycle. md must be 1–12, since md - 1 indexes the table and md = 0 would throw
        ' IndexOutOfRangeException. Example: md = 7, d = 10 gives 186 + 10 = 196.
        If IsKabiseh(y) = True Then
            Return shamsiDaysToMonth(1, md - 1) + d
        Else
            Return shamsiDaysToMonth(0, md - 1) + d
        End If
    End Function
    'This Function return Shamsi Week Day Number of y, md, d
    Private Function ShamsiWeekDayIndex() As Integer
        ' z starts as years since 1376 plus the day of the year. Each leap year between the fixed
        ' point 1380 and y shifts the weekday by one more day. Those days are added for years 1380
        ' to y - 1 when y is after 1380, and subtracted for years y to 1380 otherwise.
        Dim z As Integer = y - 1376 + ShamsiDayOfYear()
        Dim i, r As Integer
        Dim er As Integer
        Dim WWC As Integer
        If y > 1380 Then
            i = 1380
            r = y - 1
            While i <= r
                If IsKabiseh(i) Then
                    z += 1
                End If
                i += 1
            End While
        Else
            i = y
            While i <= 1380
                If IsKabiseh(i) Then
                    z -= 1
                End If
                i += 1
            End While
        End If
        ' VB's Mod keeps the sign of z, so a negative remainder is moved into 0–6, and 0 then
        ' becomes 7, giving 1–7 in DayName order. Example: y = 1381, md = 1, d = 1 gives z = 5 + 1
        ' = 6. Since 1380 Mod 33 = 27 is not a leap remainder, the result is 6.
        er = z Mod 7
        If er < 0 Then
            WWC = er + 7
        Else
            WWC = er
        End If
        If WWC = 0 Then
            Return 7
        Else
            Return WWC
        End If
    End Function
    'This Function return Shamsi Current Year
    Public Function ShamsiCurrentYear() As String
        ' ShamsiToday derives today's date from the system clock. The three Current functions cut
        ' year, month and day out of its yyyy/mm/dd text by position.
        Dim shdate As String = ShamsiToday(DateFormat.ShortDate)
        Return Mid(shdate, 1, 4)
    End Function
    'This Function return Shamsi Current Month
    Public Function ShamsiCurrentMonth() As String
        Dim shdate As String = ShamsiToday(DateFormat.ShortDate)
        Return Mid(shdate, 6, 2)
    End Function
    'This Function return Shamsi Current Day
    Public Function ShamsiCurrentDay() As String
        Dim shdate As String = ShamsiToday(DateFormat.ShortDate)
        Return Mid(shdate, 9, 2)
    End Function
    'This Function return Shamsi Month Name with MonthName Enum 
    Public Function ShamsiMonthName(ByVal shdate As String) As String
        Dim mn As String
        Dim number As Double
        mn = ""
        If IsShamsiStyle(shdate) Then
            ' ShamsiMonth returns the two month digits, and Val turns "05" into 5 before the
            ' comparison chain.
            mn = Val(ShamsiMonth(shdate))
            number = Val(mn)
            If number = 1 Then
                mn = MonthName.فروردين.ToString
            ElseIf number = 2 Then
                mn = MonthName.ارديبهشت.ToString
            ElseIf number = 3 Then
                mn = MonthName.خرداد.ToString
            ElseIf number = 4 Then
                mn = MonthName.تير.ToString
            ElseIf number = 5 Then
                mn = MonthName.مرداد.ToString
            ElseIf number = 6 Then
                mn = MonthName.شهريور.ToString
            ElseIf number = 7 Then
                mn = MonthName.مهر.ToString
            ElseIf number = 8 Then
                mn = MonthName.آبان.ToString
            ElseIf number = 9 Then
                mn = MonthName.آذر.ToString
            ElseIf number = 10 Then
                mn = MonthName.دي.ToString
            ElseIf number = 11 Then
                mn = MonthName.بهمن.ToString
            ElseIf number = 12 Then
                mn = MonthName.اسفند.ToString
            End If
        Else
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return mn
    End Function
    Public Function ShamsiCurrentMonthName() As String
        Dim mn As String
        Dim number As Double
        ' Same month-name chain as the String ShamsiMonthName, but fed by today's month from
        ' ShamsiToday, so no style check is made.
        mn = Mid(ShamsiToday(DateFormat.ShortDate), 6, 2)
        number = Val(mn)
        If number = 1 Then
            mn = MonthName.فروردين.ToString
        ElseIf number = 2 Then
            mn = MonthName.ارديبهشت.ToString
        ElseIf number = 3 Then
            mn = MonthName.خرداد.ToString
        ElseIf number = 4 Then
            mn = MonthName.تير.ToString
        ElseIf number = 5 Then
            mn = MonthName.مرداد.ToString
        ElseIf number = 6 Then
            mn = MonthName.شهريور.ToString
        ElseIf number = 7 Then
            mn = MonthName.مهر.ToString
        ElseIf number = 8 Then
            mn = MonthName.آبان.ToString
        ElseIf number = 9 Then
            mn = MonthName.آذر.ToString
        ElseIf number = 10 Then
            mn = MonthName.دي.ToString
        ElseIf number = 11 Then
            mn = MonthName.بهمن.ToString
        ElseIf number = 12 Then
            mn = MonthName.اسفند.ToString
        End If
        Return mn
    End Function
    'This Function Return Shamsi Date Week Day with DayName Enum
    Public Function ShamsiWeekDay(ByVal shdate As String) As String
        Dim ret As String
        Dim y, m, d As Double
        Dim yd, md, dd As Double
        Dim daynumber As Double
        ret = ""
        ' Builds the same zero-based day count as Shamsi2Day, then reduces it to a weekday. The
        ' locals y and d declared above hide the module fields of the same names.
        If IsShamsiStyle(shdate) Then
            y = CDbl(Mid(shdate, 1, 4))
            m = CDbl(Mid(shdate, 6, 2)) - 1
            d = CDbl(Mid(shdate, 9, 2))
            yd = 0 : md = 0 : dd = 0
            y = y - 1331
            y = y * 365
            y = y + Fix(((y \ 365) / 4))
            If IsKabiseh(Mid(shdate, 1, 4) & "/01/01") Then y = y - 1
            If m <= 6 Then md = m * 31
            If Val(m) >= 7 And Val(m) <= 11 Then
                md = 6 * 31
                dd = (m - 6) * 30
            End If
            If m = 12 Then
                md = 6 * 31
                dd = (m - 6) * 30
                yd = 29
            End If
            daynumber = CDbl(d + y + md + dd + yd)
            ' Maps the remainder to DayName numbers: remainder 0 gives 6, remainder 1 gives 7, and
            ' 2–6 give 1–5. Example: day 366 has remainder 2 and yields 1, the first DayName
            ' member.
            ret = (daynumber Mod 7) - 1
            If (daynumber Mod 7) - 1 = -1 Then
                ret = 6
            End If
            If (daynumber Mod 7) - 1 = 0 Then
                ret = 7
            End If
            ret = Val(ret)
            Select Case ret
                Case "1"
                    ret = DayName.شنبه.ToString
                Case "2"
                    ret = DayName.يکشنبه.ToString
                Case "3"
                    ret = DayName.دوشنبه.ToString
                Case "4"
                    ret = DayName.سهشنبه.ToString
                Case "5"
                    ret = DayName.چهارشنبه.ToString
                Case "6"
                    ret = DayName.پنجشنبه.ToString
                Case "7"
                    ret = DayName.جمعه.ToString
            End Select
        Else
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return ret
    End Function
    'This Function return Shamsi Current Week Day Number
    Public Function ShamsiCurrentWeekDay() As Integer
        ' DayOfWeek numbers Sunday 0 through Saturday 6, so this returns 1 for Sunday and 7 for
        ' Saturday. ShamsiWeekDayName shifts by one more step, putting Saturday at DayName value
        ' 1, so the two numberings differ.
        If System.DateTime.Now.DayOfWeek + 1 < 8 Then
            Return System.DateTime.Now.DayOfWeek + 1
        Else
            Return 1
        End If
    End Function

    'This Function return Shamsi date to day count
    Public Function Shamsi2Day(ByVal shdate As String) As Long
        Dim y, m, d As Double
        Dim yd, md, dd As Double
        Dim daynumber As Double
        Dim ret As Long
        ' Invalid text shows a message box and returns 0, which is also the count for 1331/01/01.
        If IsShamsiStyle(shdate) Then
            y = CDbl(Mid(shdate, 1, 4))
            m = CDbl(Mid(shdate, 6, 2)) - 1
            d = CDbl(Mid(shdate, 9, 2))
            yd = 0 : md = 0 : dd = 0
            ' Counts whole years since 1331 at 365 days each, plus one day per four full years. In
            ' years the String IsKabiseh calls leap (every fourth year from 1331), one day is
            ' taken back off. Example: 1332/01/01 gives 365 + 0 + 1 = 366, because 1331 counts as
            ' a 366-day year.
            y = y - 1331
            y = y * 365
            y = y + Fix(((y \ 365) / 4))
            If IsKabiseh(Mid(shdate, 1, 4) & "/01/01") Then y = y - 1
            ' m is the zero-based month. Months 1–7 add m × 31, and months 8–12 add 186 plus 30
            ' for each month after the seventh. Example: month 12 gives 186 + 150 = 336.
            If m <= 6 Then md = m * 31
            If Val(m) >= 7 And Val(m) <= 11 Then
                md = 6 * 31
                dd = (m - 6) * 30
            End If
            If m = 12 Then
                md = 6 * 31
                dd = (m - 6) * 30
                yd = 29
            End If
            ' d is one-based, while y has already absorbed the leap offset, so the sum is a
            ' zero-based count: 1331/01/01 gives 1 - 1 + 0 = 0.
            daynumber = CDbl(d + y + md + dd + yd)
            ret = daynumber
        Else
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return ret
    End Function
    'This Function Return Shamsi Current Week Day Name
    Public Function ShamsiWeekDayName() As String
        Dim r, ret As String
        Dim i As String
        ' i is DayOfWeek + 1; one more step gives DayName numbering, with 8 wrapping to 1.
        ' Saturday goes 6 → 7 → 8 → 1, and Sunday goes 0 → 1 → 2.
        i = System.DateTime.Now.DayOfWeek + 1
        If i + 1 >= 8 Then
            r = 1
        Else
            r = i + 1
        End If
        ret = r
        Select Case ret
            Case "1"
                r = DayName.شنبه.ToString
            Case "2"
                r = DayName.يکشنبه.ToString
            Case "3"
                r = DayName.دوشنبه.ToString
            Case "4"
                r = DayName.سهشنبه.ToString
            Case "5"
                r = DayName.چهارشنبه.ToString
            Case "6"
                r = DayName.پنجشنبه.ToString
            Case "7"
                r = DayName.جمعه.ToString
        End Select
        Return r
    End Function
    ''' <summary>
    ''' Difference of the two day counts, positive when shdate1 is the later date. An invalid date
    ''' counts as 0 after its message box.
    ''' </summary>
    Public Function ShamsiDiff(ByVal shdate1 As String, ByVal shdate2 As String) As Long
        Dim d1 As Long
        Dim d2 As Long
        Dim r As Long
        d1 = Shamsi2Day(shdate1)
        d2 = Shamsi2Day(shdate2)
        r = d1 - d2
        Return r
    End Function
    Public Function Miladi2Shamsi(ByVal mdate As String) As String
        Dim month As String
        Dim days As String
        Dim year As String
        Dim ShDate As String
        Dim dif As Double
        Dim k As Integer
        Dim c As Double
        Dim t As String
        Dim ok As Boolean
        month = ""
        days = ""
        ShDate = ""
        ' IsDate and CDate parse mdate with the current culture's date settings, while the
        ' #3/20/1952# literal is always month-first.
        ok = IsDate(mdate)
        If ok = True Then
            ' dif counts days from 20 March 1952, day 0 of the count (1331/01/01).
            dif = DateDiff(DateInterval.Day, #3/20/1952#, CDate(mdate))
            k = 4
            c = 0
            ' Turns the day count into a year. Each pass removes 365 days and c counts the years,
            ' while k counts down so that every fourth pass removes one extra day. Example: dif =
            ' 366 takes one pass, leaving dif = 1 and c = 1.
            While dif >= 365
                dif -= 365
                k -= 1
                If k = 0 Then
                    k = 4
                    dif -= 1
                End If
                c += 1
            End While
            ' Once the years are removed, dif is read as a one-based day of the year. If the
            ' landing year is leap by the String IsKabiseh, one day is added back. In the example,
            ' 1332 is not leap, so dif stays 1 and the result is 1332/01/01.
            c += 1331
            t = c & "/01/01"
            ok = IsKabiseh(t)
            If ok = True Then dif += 1
            ' Days 1–186 fill months 1–6 at 31 days each, and a remainder of 0 means the last day
            ' of the previous month. So dif = 31 gives month 1 day 31, while dif = 0 gives month 0
            ' day 31, which is handled below.
            If Val(dif) <= 186 Then
                month = dif \ 31 + 1
                days = dif Mod 31
                If Val(days) = 0 Then
                    month = Val(month) - 1
                    days = 31
                End If
            End If
            ' Days 187–336 fill months 7–11 at 30 days each. dif is reduced in place, which also
            ' keeps the >= 337 test below from firing for these days. Example: dif = 217 becomes
            ' 31, giving month 1 + 7 = 8, day 1.
            If Val(dif) >= 187 And dif <= 336 Then
                dif = dif - 186
                month = dif \ 30
                days = dif Mod 30
                If days = 0 Then
                    month = Val(month) - 1
                    days = 30
                End If
                month = Val(month) + 7
            End If
            If Val(dif) >= 337 Then
                month = 12
                days = dif - 336
            End If
            year = c - 1 & "/01/01"
            ' Month 0 with day 31 means the count ended one day short of the landing year, so the
            ' date is the last day of the previous year. That day is 30 if the previous year is
            ' leap by the String IsKabiseh, otherwise 29. Example: a count of 365 peels to c =
            ' 1332 and dif = 0, and ends as 1331/12/30.
            If Val(month) = 0 And Val(days) = 31 Then
                month = 12
                ok = IsKabiseh(year)
                If ok = True Then
                    month = 12
                    c = Val(c) - 1
                    days = 30
                Else
                    days = 29
                    month = 12
                    c = Val(c) - 1
                End If
            Else
            End If
            If Val(month) = 12 And Val(days) = 31 Then
                month = 12
                days = 30
            End If
            ' A single-digit month or day gets a leading zero, giving the yyyy/mm/dd shape that
            ' IsShamsiStyle expects.
            If Val(month) <= 9 Then month = "0" & month
            If Val(days) <= 9 Then days = "0" & days
            ShDate = CStr(c) & "/" & month & "/" & days
        Else
            ' Unparseable input shows a message box and returns an empty string.
            MsgBox(mdate & " تاریخ معکوس تبدیل نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return ShDate
    End Function
    ''' <summary>
    ''' Takes exactly the same steps as Miladi2Shamsi and so returns the same short yyyy/mm/dd text.
    ''' </summary>
    Public Function Miladi2ShamsiLong(ByVal mdate As String) As String
        Dim month As String
        Dim days As String
        Dim year As String
        Dim ShDate As String
        Dim dif As Double
        Dim k As Integer
        Dim c As Double
        Dim t As String
        Dim ok As Boolean
        month = ""
        days = ""
        ShDate = ""
        ok = IsDate(mdate)
        If ok = True Then
            dif = DateDiff(DateInterval.Day, #3/20/1952#, CDate(mdate))
            k = 4
            c = 0
            While dif >= 365
                dif -= 365
                k -= 1
                If k = 0 Then
                    k = 4
                    dif -= 1
                End If
                c += 1
            End While
            c += 1331
            t = c & "/01/01"
            ok = IsKabiseh(t)
            If ok = True Then dif += 1
            If Val(dif) <= 186 Then
                month = dif \ 31 + 1
                days = dif Mod 31
                If Val(days) = 0 Then
                    month = Val(month) - 1
                    days = 31
                End If
            End If
            If Val(dif) >= 187 And dif <= 336 Then
                dif = dif - 186
                month = dif \ 30
                days = dif Mod 30
                If days = 0 Then
                    month = Val(month) - 1
                    days = 30
                End If
                month = Val(month) + 7
            End If
            If Val(dif) >= 337 Then
                month = 12
                days = dif - 336
            End If
            year = c - 1 & "/01/01"
            If Val(month) = 0 And Val(days) = 31 Then
                month = 12
                ok = IsKabiseh(year)
                If ok = True Then
                    month = 12
                    c = Val(c) - 1
                    days = 30
                Else
                    days = 29
                    month = 12
                    c = Val(c) - 1
                End If
            Else
            End If
            If Val(month) = 12 And Val(days) = 31 Then
                month = 12
                days = 30
            End If
            If Val(month) <= 9 Then month = "0" & month
            If Val(days) <= 9 Then days = "0" & days
            ShDate = CStr(c) & "/" & month & "/" & days
        Else
            MsgBox(mdate & " تاریخ معکوس تبدیل نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return ShDate
    End Function

    'This Function Convert Date Shamsi To Miladi
    Public Function Shamsi2Miladi(ByVal shdate As String) As String
        Dim dif As Double
        Dim _date As String
        Dim strt As System.DateTime
        _date = ""
        ' Day 0 of Shamsi2Day's count is 20 March 1952.
        strt = System.DateTime.Parse("3/20/1952", New CultureInfo("en-US"))
        ' The result is the Shamsi day count added to the fixed start date, written with the
        ' current culture's short date pattern "d". Text failing IsShamsiStyle returns an empty
        ' string without a message.
        If IsShamsiStyle(shdate) Then
            dif = Shamsi2Day(shdate)
            _date = DateAdd(DateInterval.Day, dif, strt).ToString("d")
        Else

        End If
        Return _date
    End Function
    'This Function Convert Date Shamsi To Miladi
    Public Function Shamsi2MiladiD(ByVal shdate As String) As System.DateTime
        Dim dif As Double
        Dim _date As System.DateTime
        Dim strt As System.DateTime
        strt = System.DateTime.Parse("3/20/1952", New CultureInfo("en-US"))
        ' Uses the same arithmetic as Shamsi2Miladi but returns the DateTime itself. Invalid text
        ' yields DateTime.MinValue, with no message box.
        If IsShamsiStyle(shdate) Then
            dif = Shamsi2Day(shdate)
            _date = DateAdd(DateInterval.Day, dif, strt)
        Else
            _date = System.DateTime.MinValue
        End If
        Return _date
    End Function
    ''' <summary>
    ''' Adds amount to the day count from Shamsi2Day, then converts back with the same year-peeling
    ''' and month-splitting steps as Miladi2Shamsi. Example: 1331/12/30 has count 30 - 1 + 186 + 150
    ''' = 365; adding 1 gives 366, which peels to 1332/01/01.
    ''' </summary>
    Public Function ShamsiIncrease(ByVal shdate As String, ByVal amount As Long) As String
        Dim month As String
        Dim days As String
        Dim year As String
        Dim ret As String
        Dim c As Double
        Dim t As String
        Dim k As Integer
        Dim dif As Double
        Dim ok As Boolean
        month = ""
        days = ""
        ' c must start at 0, because it counts the years peeled off below before 1331 is added.
        c = 0
        ret = ""
        ok = IsShamsiStyle(shdate)
        If ok = True Then
            dif = Shamsi2Day(shdate)
            dif += amount
            k = 4
            While dif >= 365
                dif -= 365
                k -= 1
                If k = 0 Then
                    k = 4
                    dif -= 1
                End If
                c += 1
            End While
            c += 1331
            t = c & "/01/01"
            ok = IsKabiseh(t)
            If ok = True Then dif += 1
            If Val(dif) <= 186 Then
                month = dif \ 31 + 1
                days = dif Mod 31
                If Val(days) = 0 Then
                    month = Val(month) - 1
                    days = 31
                End If
            End If
            If Val(dif) >= 187 And dif <= 336 Then
                dif = dif - 186
                month = dif \ 30
                days = dif Mod 30
                If days = 0 Then
                    month = Val(month) - 1
                    days = 30
                End If
                month = Val(month) + 7
            End If
            If Val(dif) >= 337 Then
                month = 12
                days = dif - 336
            End If
            year = c - 1 & "/01/01"
            If Val(month) = 0 And Val(days) = 31 Then
                month = 12
                ok = IsKabiseh(year)
                If ok = True Then
                    month = 12
                    c = c - 1
                    days = 30
                Else
                    days = 29
                    month = 12
                    c = c - 1
                End If
            Else
            End If
            If Val(month) = 12 And Val(days) = 31 Then
                month = 12
                days = 30
            End If
            If Val(month) <= 9 Then month = "0" & month
            If Val(days) <= 9 Then days = "0" & days
            ret = CStr(c) & "/" & month & "/" & days
        Else
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Subtracts amount from the day count, then rebuilds the date as ShamsiIncrease does. Here c
    ''' is a String: each pass stores Val(c) + 1 back as text, and c + 1331 adds numerically because
    ''' the other operand is a number.
    ''' </summary>
    Public Function ShamsiDecrease(ByVal shdate As String, ByVal amount As Long) As String
        Dim month As String
        Dim days As String
        Dim year As String
        Dim ret As String
        Dim c As String
        Dim t As String
        Dim k As Integer
        Dim dif As Double
        Dim ok As Boolean
        ret = ""
        month = ""
        c = ""
        days = ""
        ok = IsShamsiStyle(shdate)
        If ok = True Then
            dif = Shamsi2Day(shdate)
            dif -= amount
            k = 4
            While dif >= 365
                dif -= 365
                k -= 1
                If k = 0 Then
                    k = 4
                    dif -= 1
                End If
                c = Val(c) + 1
            End While
            c = c + 1331
            t = c & "/01/01"
            ok = IsKabiseh(t)
            If ok = True Then dif += 1
            If Val(dif) <= 186 Then
                month = dif \ 31 + 1
                days = dif Mod 31
                If Val(days) = 0 Then
                    month = Val(month) - 1
                    days = 31
                End If
            End If
            If Val(dif) >= 187 And dif <= 336 Then
                dif = dif - 186
                month = dif \ 30
                days = dif Mod 30
                If days = 0 Then
                    month = Val(month) - 1
                    days = 30
                End If
                month = Val(month) + 7
            End If
            If Val(dif) >= 337 Then
                month = 12
                days = dif - 336
            End If
            year = c - 1 & "/01/01"
            If Val(month) = 0 And Val(days) = 31 Then
                month = 12
                ok = IsKabiseh(year)
                If ok = True Then
                    month = 12
                    c = c - 1
                    days = 30
                Else
                    days = 29
                    month = 12
                    c = c - 1
                End If
            Else
            End If
            If Val(month) = 12 And Val(days) = 31 Then
                month = 12
                days = 30
            End If
            If Val(month) <= 9 Then month = "0" & month
            If Val(days) <= 9 Then days = "0" & days
            ret = c & "/" & month & "/" & days
        Else
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return ret
    End Function
    'This Function return Shamsi Month Name With MonthName Enum
    Public Function ShamsiMonthName(ByVal MonthNumber As Long) As String
        Dim mn As String
        Dim number As Long
        mn = ""
        MonthNumber = Val(MonthNumber)
        ' Overload taking a month number. Values 1–12 select the MonthName member with that value;
        ' anything else shows a message box and returns an empty string.
        If MonthNumber >= 1 And MonthNumber <= 12 Then
            number = MonthNumber
            Select Case number
                Case MonthName.فروردين
                    mn = MonthName.فروردين.ToString
                Case MonthName.ارديبهشت
                    mn = MonthName.ارديبهشت.ToString
                Case MonthName.خرداد
                    mn = MonthName.خرداد.ToString
                Case MonthName.تير
                    mn = MonthName.تير.ToString
                Case MonthName.مرداد
                    mn = MonthName.مرداد.ToString
                Case MonthName.شهريور
                    mn = MonthName.شهريور.ToString
                Case MonthName.مهر
                    mn = MonthName.مهر.ToString
                Case MonthName.آبان
                    mn = MonthName.آبان.ToString
                Case MonthName.آذر
                    mn = MonthName.آذر.ToString
                Case MonthName.دي
                    mn = MonthName.دي.ToString
                Case MonthName.بهمن
                    mn = MonthName.بهمن.ToString
                Case MonthName.اسفند
                    mn = MonthName.اسفند.ToString
            End Select
        Else
            MsgBox(MonthNumber & " شماره ماه استاندارد نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return mn
    End Function

    Public Function ShamsiWeekDay_number(ByVal shdate As String) As Integer
        Dim y, m, d As Double
        Dim yd, md, dd As Double
        Dim daynumber As Double
        Dim chck As Integer
        ' The day is always replaced by 01, so the result is the weekday number of the first of
        ' the given month. Invalid input collapses to "//01", fails IsShamsiStyle, shows a message
        ' box and returns 0.
        shdate = ShamsiYear(shdate) & "/" & ShamsiMonth(shdate) & "/" & "01"

        If IsShamsiStyle(shdate) Then
            y = CDbl(Mid(shdate, 1, 4))
            m = CDbl(Mid(shdate, 6, 2)) - 1
            d = CDbl(Mid(shdate, 9, 2))
            yd = 0 : md = 0 : dd = 0
            y = y - 1331
            y = y * 365
            y = y + Fix(((y \ 365) / 4))
            If IsKabiseh(Mid(shdate, 1, 4) & "/01/01") Then y = y - 1
            If m <= 6 Then md = m * 31
            If Val(m) >= 7 And Val(m) <= 11 Then
                md = 6 * 31
                dd = (m - 6) * 30
            End If
            If m = 12 Then
                md = 6 * 31
                dd = (m - 6) * 30
                yd = 29
            End If
            daynumber = CDbl(d + y + md + dd + yd)
            ' Uses the same remainder mapping as ShamsiWeekDay: 0 → 6, 1 → 7 and 2–6 → 1–5, giving
            ' DayName numbers 1–7.
            chck = (daynumber Mod 7) - 1
            If (daynumber Mod 7) - 1 = -1 Then chck = 6
            If (daynumber Mod 7) - 1 = 0 Then chck = 7
            chck = Val(chck)
        Else
            MsgBox(shdate & " تاریخ معتبر نیست.", MsgBoxStyle.Critical, "خطای شمسی")
        End If
        Return chck
    End Function
    'This Function return True or False if Shamsi Year IsKabiseh
    Public Function IsKabiseh(ByVal Year As Integer) As Boolean
        Dim lktf As Integer
        ' 33-year cycle: a year is leap when its remainder mod 33 is 1, 5, 9, 13, 17, 22, 26 or
        ' 30. Example: 1403 Mod 33 = 17 gives True, and 1402 Mod 33 = 16 gives False. Integer
        ' arguments select this overload; string arguments select the four-year one.
        lktf = Year Mod 33
        If (lktf = 1 Or lktf = 5 Or lktf = 9 Or lktf = 13 Or lktf = 17 Or lktf = 22 Or lktf = 26 Or lktf = 30) Then
            Return True
        Else
            Return False
        End If
    End Function
    'This Function return days count in month Shamsi month
    Public Function DaysInMonth(ByVal year As Integer, ByVal month As Integer) As Integer
        ' year matters only for month 12 and for months outside 1–11. It is passed as "yyyy/12/01"
        ' text, so the String IsKabiseh and its four-year rule choose between 30 and 29. A month
        ' such as 13 fails IsShamsiStyle, shows a message box and gets 29.
        Select Case month
            Case 1, 2, 3, 4, 5, 6
                Return 31
            Case 7, 8, 9, 10, 11
                Return 30
            Case Else
                If IsKabiseh(year & "/" & month & "/" & "01") Then
                    Return 30
                Else
                    Return 29
                End If
        End Select
    End Function
    Private Function ShamsiToday(ByVal style As DateFormat) As Object
        Dim md As Double
        Dim mmd As String
        Dim dd As String
        Dim year As Double
        Dim k As Integer
        md = 0 : mmd = "" : dd = ""
        ' md here is a local day count that hides the module field md. The current time goes
        ' through ToString and back through CDate, both using the current culture.
        md = DateDiff(DateInterval.Day, #3/20/1952#, CDate(System.DateTime.Now.ToString()))
        k = 4
        year = 0
        ' Uses the same year-peeling and month-splitting as Miladi2Shamsi, with year, mmd and dd
        ' playing the roles of c, month and days.
        While md >= 365

            md -= 365
            k -= 1
            If k = 0 Then
                k = 4
                md -= 1
            End If
            year += 1
        End While
        year += 1331
        Dim ye As String = year & "/" & "01" & "/" & "01"
        If (IsKabiseh(ye)) Then
            md += 1
        End If
        If (md <= 186) Then
            mmd = (md \ 31) + 1
            dd = (md Mod 31)
            If (Val(dd) = 0) Then
                mmd = Val(mmd) - 1
                dd = 31
            End If
        End If
        If (md >= 187 And md <= 336) Then
            md = md - 186
            mmd = (md \ 30)
            dd = md Mod 30
            If (dd = 0) Then
                mmd = Val(mmd) - 1
                dd = 30
            End If
            mmd = Val(mmd) + 7
        End If
        If (md >= 337) Then
            mmd = "12"
            dd = (md - 336)
        End If
        Dim yyy As String = year - 1 & "/" & "01" & "/" & "01"
        If Val(mmd) = 0 And Val(dd) = 31 Then
            mmd = 12
            If (IsKabiseh(yyy)) Then
                mmd = 12
                year = year - 1
                dd = 30
            Else
                dd = 29
                mmd = 12
                year = year - 1
            End If
        Else
        End If
        If Val(mmd) = 12 And Val(dd) = 31 Then
            mmd = 12
            dd = 30
        End If
        If Val(mmd) <= 9 Then mmd = "0" & mmd
        If Val(dd) <= 9 Then dd = "0" & dd
        Dim r As Object
        r = CStr(year) & "/" & mmd & "/" & dd
        ' The built text goes through ShamsiForamt, which also overwrites the module fields y, md
        ' and d. LongDate gives the named form, and any other style value returns the text
        ' unchanged.
        Select Case style
            Case DateFormat.LongDate
                r = ShamsiForamt(r, DateFormat.LongDate)
            Case DateFormat.ShortDate
                r = ShamsiForamt(r, DateFormat.ShortDate)
        End Select
        Return r
    End Function
    'This Function Split Time format as 12:30 to 12 30
    Public Function TimeSplit(ByVal Time As String, ByVal Split As ShSplitTime) As String
        Dim r As String
        ' Only text with exactly one colon is split. Otherwise, and for ShSplitTime.Second, r is
        ' never assigned and the function returns Nothing. Example: "12:30" with Hour gives "12".
        If Time.Split(":").Length = 2 Then
        Else
            Time = "00:00:00"
            Return r
        End If
        Select Case Split
            Case ShSplitTime.Hour
                r = Time.Split(":").GetValue(0)
            Case ShSplitTime.Minute
                r = Time.Split(":").GetValue(1)
        End Select
        Return r
    End Function
    'This Function return Time in format "01:00"
    Public Function TimeFormat(ByVal InTime As String) As String
        Dim r As String
        r = "00:00"
        ' Pads hour and minute to two digits after Val, so "9:5" becomes "09:05" and "7:30 pm"
        ' becomes "07:30". Values are not range-checked here, and text without exactly one colon
        ' gives "00:00".
        If InTime.Split(":").Length <> 2 Then
            r = "00:00"
            Return r
        End If
        If Val(TimeSplit(InTime, ShSplitTime.Hour)) < 10 Then
            r = "0" & Val(TimeSplit(InTime, ShSplitTime.Hour)).ToString
        Else
            r = Val(TimeSplit(InTime, ShSplitTime.Hour)).ToString
        End If
        If Val(TimeSplit(InTime, ShSplitTime.Minute)) < 10 Then
            r = r & ":" & "0" & Val(TimeSplit(InTime, ShSplitTime.Minute)).ToString
        Else
            r = r & ":" & Val(TimeSplit(InTime, ShSplitTime.Minute)).ToString
        End If
        Return r
    End Function
    'This Function retrun True or False if time is true
    Public Function IsTime(ByVal InTime As String) As Boolean
        Dim r As Boolean
        If Not InTime.Split(":").Length = 2 Then
            Return False
        End If
        ' The text parts from TimeSplit are compared with numbers, so VB converts them first. The
        ' hour must be 0–23 and the minute 0–59. The early return above rejects text such as
        ' "10:20:30".
        r = TimeSplit(InTime, ShSplitTime.Hour) < 0 Or TimeSplit(InTime, ShSplitTime.Hour) > 23 Or _
            TimeSplit(InTime, ShSplitTime.Minute) < 0 Or TimeSplit(InTime, ShSplitTime.Minute) > 59
        If r = True Then
            Return False
        End If
        Return True
    End Function
    'This Function Split Date format as 1367/06/04 to 1367 06 04
    Public Function ShamsiSplit(ByVal Shdate As String, ByVal Split As ShSplit) As String
        Dim r As String
        ' Needs exactly two slashes; otherwise it returns the marker "00/00/0000", whose Val is 0.
        ' An ShSplit value other than Year, Month or Day returns Nothing.
        If Shdate.Split("/").Length = 3 Then
        Else
            r = "00/00/0000"
            Return r
        End If
        Select Case Split
            Case ShSplit.Year
                r = Shdate.Split("/").GetValue(0)
            Case ShSplit.Month
                r = Shdate.Split("/").GetValue(1)
            Case ShSplit.Day
                r = Shdate.Split("/").GetValue(2)
        End Select
        Return r
    End Function
    'This Function return Shamsi Date in Formats Style
    Public Function ShamsiForamt(ByVal Shdate As String, ByVal Format As DateFormat) As String
        Dim r As String
        Dim m, ds As String
        Dim mn As MonthName
        Dim wd As DayName
        ' Stores the parts in the module fields read by ShamsiWeekDayIndex and ShamsiDayOfYear, so
        ' they must be set before the LongDate branch calls them. Text that ShamsiSplit rejects
        ' gives 0 for all three, and ShortDate then returns "0/00/00".
        y = Val(ShamsiSplit(Shdate, ShSplit.Year))
        md = Val(ShamsiSplit(Shdate, ShSplit.Month))
        d = Val(ShamsiSplit(Shdate, ShSplit.Day))
        Select Case Format
            Case DateFormat.LongDate
                ' LongDate joins weekday name, unpadded day, month name and year with spaces, so
                ' "1402/05/09" ends in "9", the member name for month 5, then "1402". Assigning md
                ' to mn casts the number to the MonthName member of the same value.
                wd = ShamsiWeekDayIndex()
                mn = md
                r = wd.ToString & " " & d & " " & mn.ToString & " " & y
            Case DateFormat.ShortDate
                ' ShortDate pads month and day to two digits. A Format value other than the two
                ' cases leaves r as Nothing.
                If md < 10 Then
                    m = "0" & md.ToString
                Else
                    m = md.ToString
                End If
                If d < 10 Then
                    ds = "0" & d.ToString
                Else
                    ds = d.ToString
                End If
                r = CStr(y) & "/" & m & "/" & ds
        End Select
        Return r
    End Function
    'This Function Convert Date Style: 1/1/1367 to 1367/01/01
    Public Function ShamsiConvertStayle(ByVal shdate As String) As String
        Dim n As Int32
        Dim tmp As String
        Dim l As Integer
        Dim r As Integer
        Dim y, m, d As String
        Dim v As String
        v = "/"
        y = ""
        m = ""
        d = ""
        ' Uses the same slash scan as IsShamsi, but Val strips leading zeros from month and day
        ' before they are padded back to two digits. The first field is kept as typed and taken as
        ' the year, so "1367/6/4" gives "1367/06/04" and text with no slash gives "/0/0".
        shdate = Trim(shdate)
        l = 1
        r = Len(shdate)
        For n = l To r
            tmp = Mid(shdate, n, 1)
            If tmp = "/" And v = "/" Then
                y = Mid(shdate, 1, n - 1)
                tmp = ""
                l = n
            End If
            If Len(y) > 0 Then v = "-"
            If tmp = "/" And v = "-" Then
                m = Val(Mid(shdate, l + 1, n - (l + 1)))
                tmp = ""
                l = n
            End If
            If Len(m) > 0 Then v = "_"
            If v = "_" Then
                d = Val(Mid(shdate, l + 1, Len(shdate) - l))
                tmp = ""
                l = n
                Exit For
            End If
        Next n
        If Val(d) <= 9 Then d = "0" & d
        If Val(m) <= 9 Then m = "0" & m
        Return y & "/" & m & "/" & d
    End Function
    'This Function return True or False if Shamsi Style is "YYYY/MM/JJ" else function return false
    Public Function IsShamsiStyle(ByVal shdate As String) As Boolean
        Dim i As Integer
        Dim b As Boolean
        Dim d As Boolean
        Dim r As String
        Dim tmp As String
        Dim y, m, dy As String
        Dim ret As Boolean
        Dim v, l As Integer
        Dim ok As Boolean
        r = "/"
        y = ""
        m = ""
        dy = ""
        ' Accepts only the exact yyyy/mm/dd shape: ten characters, a four-character year, and
        ' two-character month and day. The scan is the one in IsShamsi, with b, d and ret
        ' recording whether each field had the right width; the Boolean d here hides the module
        ' field d.
        If Len(shdate) = 10 Then
            l = Len(shdate)
            For i = 1 To l
                tmp = Mid(shdate, i, 1)
                If tmp = "/" And r = "/" Then
                    y = Mid(shdate, 1, i - 1)
                    tmp = ""
                    v = i
                End If
                If Len(y) > 0 Then
                    r = "-"
                    If Len(y) = 4 Then
                        b = True
                    Else
                        b = False
                    End If
                End If
                If tmp = "/" And r = "-" Then
                    m = Mid(shdate, v + 1, i - (v + 1))
                    tmp = ""
                    v = i
                End If
                If Len(m) > 0 Then
                    r = "_"
                    If Len(m) = 2 Then
                        d = True
                    Else
                        d = False
                    End If
                End If
                If r = "_" Then
                    dy = Mid(shdate, v + 1, Len(shdate) - v)
                    tmp = ""
                    v = i
                    If Len(dy) = 2 Then
                        ret = True
                    Else
                        ret = False
                    End If
                    Exit For
                End If
            Next i
            ' A field of the right width that is not numeric, e.g. "abcd/01/01", gives False.
            If b = True And d = True And ret = True AndAlso IsNumeric(y) AndAlso IsNumeric(m) AndAlso IsNumeric(dy) Then
                ' The ranges are year 1331 or later, month 1–12 and day 1–31 for every month, so
                ' "1402/07/31" passes here although IsShamsi limits month 7 to 30 days.
                If CDbl(y) >= 1331 And CDbl(m) >= 1 And CDbl(m) <= 12 And CDbl(dy) >= 1 And CDbl(dy) <= 31 Then
                    ok = True
                End If
            Else
                ok = False
            End If
        Else
            ok = False
        End If
        Return ok
    End Function
    ''' <summary>
    ''' Selects the part TimeSplit returns: Hour = 1, Minute = 2.
    ''' </summary>
    Public Enum ShSplitTime As Integer
        Hour = 1
        Minute
        Second
    End Enum
    ''' <summary>
    ''' Selects the field ShamsiSplit returns: Year = 1, Month = 2, Day = 3.
    ''' </summary>
    Public Enum ShSplit As Integer
        Year = 1
        Month
        Day
    End Enum
    ''' <summary>
    ''' Weekday numbers 1–7, as produced by ShamsiWeekDayIndex and ShamsiWeekDay_number. Casting
    ''' such a number to DayName and calling ToString gives the name, as ShamsiForamt does.
    ''' </summary>
    Public Enum DayName As Integer
        شنبه = 1
        يکشنبه
        دوشنبه
        سهشنبه
        چهارشنبه
        پنجشنبه
        جمعه
    End Enum
    ''' <summary>
    ''' Month numbers 1–12 map directly onto the members. That is why ShamsiForamt can cast md to
    ''' MonthName and ShamsiMonthName(Long) can use the members as Case values.
    ''' </summary>
    Public Enum MonthName As Integer
        فروردين = 1
        ارديبهشت
        خرداد
        تير
        مرداد
        شهريور
        مهر
        آبان
        آذر
        دي
        بهمن
        اسفند
    End Enum
    ''' <summary>
    ''' Chooses the output of ShamsiForamt and ShamsiToday: ShortDate is the padded yyyy/mm/dd form,
    ''' LongDate the form with weekday and month names.
    ''' </summary>
    Public Enum DateFormat As Integer
        ShortDate = 1
        LongDate
    End Enum
    Public Enum DateType As Integer
        yyyymmdd = 0
        yymmdd = 1
        yyyymd = 2
        yymd = 3
    End Enum
End Module
End Namespace
