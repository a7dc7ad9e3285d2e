' Works out today's date in a calendar counted from year 1331 and derives day of year, weekday,
' month length and names from it; private helpers validate, shift and convert yyyy/mm/dd text.
' Today's date comes from whole days since 20 March 1952, split into 365-day years with an extra
' day every fourth pass, then into six 31-day months, five 30-day months and a last month. Each
' public property starts from ChangeCurrentDate, which parses its text into the shared cuYear,
' cuMonth and cuDay fields that DayOfYear, DayOfWeek and LongDate then read. Several helpers
' report bad input in a message box instead of throwing.
#Region " Imports "

Imports GARTALIN.[Date]
Imports GARTALIN.[Date].SunCalendar
Imports System.ComponentModel

#End Region

Namespace SunCalendar.Now
    '''<completionlist cref="Current"/>
    <LicenseProvider(GetType(LicenseHost.CalendarLicense))> _
    Public Module Current

#Region " Variables "
        ''' <summary>
        ''' The cu fields are shared by every caller of the module. Each ShortDate or LongDate read
        ''' overwrites them, and so do DayOfYear and DayOfWeek before they use them.
        ''' </summary>
        Private monthDay(,) As Integer
        ''' <summary>
        ''' Running day totals before each month: each row climbs by 31 six times, then by 30 five
        ''' times, and ends at 365 or 366, so the rows differ only in the last column.
        ''' ChangeDayOfYear indexes it with cuMonth - 1, so month 1 reads 0 and month 7 reads 186.
        ''' </summary>
        Private monthDayV(,) As Integer
        Private cuYear As Integer
        Private cuMonth As Integer
        Private cuDay As Integer

        ''' <summary>
        ''' These culture and calendar objects are created once in Sub New, and nothing in this
        ''' module changes them afterwards.
        ''' </summary>
        Private englishCulture As Globalization.CultureInfo
        Private persianCultureInfo As Globalization.CultureInfo
        Private hijriCalendar As Globalization.HijriCalendar
        Private gregorianCalendar As Globalization.GregorianCalendar
#End Region

        ''' <summary>
        ''' A Sub New in a Module is its shared constructor: it runs once, before the first member
        ''' of Current is used, so every property goes through the license check first.
        ''' </summary>
        Sub New()
            ' LicenseManager.Validate throws a LicenseException when no valid license is granted
            ' for Current; because this runs in the shared constructor, later uses of the module
            ' then fail with a TypeInitializationException.
            LicenseManager.Validate(GetType(Current))
            ' Row 0 rises by 31, 28, 31, 30 and so on to 365, and row 1 carries one extra day from
            ' the third column on, ending at 366.
            monthDay = New Integer(,) {{0, 31, 59, 90, 120, 151, 181, 212, 243, 273, 304, 334, 365}, _
                                       {0, 31, 60, 91, 121, 152, 182, 213, 244, 274, 305, 335, 366}}
            monthDayV = New Integer(,) {{0, 31, 62, 93, 124, 155, 186, 216, 246, 276, 306, 336, 365}, _
                                        {0, 31, 62, 93, 124, 155, 186, 216, 246, 276, 306, 336, 366}}
            englishCulture = New Globalization.CultureInfo("EN-US")
            persianCultureInfo = New Globalization.CultureInfo("fa")
            hijriCalendar = New Globalization.HijriCalendar
            gregorianCalendar = New Globalization.GregorianCalendar(Globalization.GregorianCalendarTypes.USEnglish)
        End Sub

        ''' <summary>
        ''' برگرداندن تاريخ جاری را به شکل سال/ماه/روز بصورت دو رقمی را برگشت مي‌دهد
        ''' اين مقدار همیشه یک تاريخ معتبر می‌باشد
        ''' </summary>
        Public ReadOnly Property ShortDate() As String
            Get
                ' The Object from ChangeCurrentDate is converted to String here. It has the form
                ' yyyy/mm/dd with month and day padded to two digits, such as 1399/07/10, and each
                ' read also rewrites cuYear, cuMonth and cuDay.
                Return ChangeCurrentDate(DateFormatStyle.ShortDateString)
            End Get
        End Property

        ''' <summary>
        ''' تاريخ جاری را به صورت کامل (نام روز، روز، نام ماه و سال) برگشت مي‌دهد
        ''' </summary>
        Public ReadOnly Property LongDate() As String
            Get
                ' Gives weekday name, day, month name and year separated by spaces; the names are
                ' PersianWeekDay and PersianMonth member names and the day is not padded, so month
                ' 7, day 5 of 1399 ends in "5 Mehr 1399".
                Return ChangeCurrentDate(DateFormatStyle.LongDateString)
            End Get
        End Property

        ''' <summary>
        ''' روز اول ماه جاري را برحسب روزهاي هفته برگشت مي‌دهد
        ''' </summary>
        Public ReadOnly Property MonthFirstDayName() As String
            Get
                ' MonthFirstDay keeps the first eight characters of ShortDate (yyyy/mm/) and adds
                ' 01, so the result is the weekday name of day 1 of the current month, or an empty
                ' string when that weekday cannot be worked out.
                Return MonthFirstDay(ShortDate)
            End Get
        End Property

        ''' <summary>
        ''' روز اول ماه جاري را برحسب اعداد برگشت مي‌دهد
        ''' </summary>
        Public ReadOnly Property MonthFirstDayNum() As String
            Get
                ' Takes the same path as MonthFirstDayName, but the weekday comes back as text
                ' from "1" to "7", with "1" meaning Sat as in PersianWeekDay.
                Return MonthFirstDayNumerical(ShortDate)
            End Get
        End Property

        ''' <summary>
        ''' اسم روزي كه امروز هست را ، به صورت كامل، برگشت مي‌دهد
        ''' </summary>
        Public ReadOnly Property TodayName() As String
            Get
                ' TodayNameOfDate derives the weekday from its own day count since 1331/01/01, not
                ' from DateTime.Now.DayOfWeek or from the DayOfWeek property.
                Return TodayNameOfDate(ShortDate)
            End Get
        End Property
        ''' <summary>
        ''' طول ماه جاری را بر اساس کل روزهای آن مشخص می‌‌کند
        ''' </summary>

        Public ReadOnly Property MonthLength() As Integer
            Get
                ' Characters 6 and 7 of ShortDate hold the month; subtracting one maps months 1 to
                ' 6 onto 0 to 5 (31 days) and months 7 to 11 onto 6 to 10 (30 days), which leaves
                ' only month 12 for the last case.
                Select Case CInt(Mid(ShortDate, 6, 2)) - 1
                    Case 0 To 5
                        Return 31
                    Case 6 To 10
                        Return 30
                    Case Else
                        ' Month 12 gets 30 days only when IsLeapPersian accepts the year, that is
                        ' when the year minus 1331 is a multiple of four: 1399 gives 30 and 1400
                        ' gives 29.
                        If IsLeapPersian(ShortDate) Then
                            Return 30
                        Else
                            Return 29
                        End If
                End Select
            End Get
        End Property

        ''' <summary>
        ''' نام ماه تاریخ جاری را برگشت می‌دهد
        ''' </summary>
        Public ReadOnly Property MonthNameS() As String
            Get
                ' GetMonthNameShamsi reads the month from today's short date, so month 7 yields
                ' the PersianMonth member name Mehr.
                Return GetMonthNameShamsi()
            End Get
        End Property

        ''' <summary>
        ''' شماره روز در سال جاری را با اعداد برگشت مي دهد
        ''' </summary>
        Public ReadOnly Property DayOfYear() As Integer
            Get
                ' ChangeDayOfYear refreshes today's date before reading the cu fields, so earlier
                ' calls that left other values there do not affect it; month 1, day 5 gives 0 + 5
                ' = 5.
                Return ChangeDayOfYear()
            End Get
        End Property
        ''' <summary>
        ''' Returns 1 to 7 in PersianWeekDay order, where 1 is Sat and 7 is Fri; LongDate casts this
        ''' number to that enum to get the day name.
        ''' </summary>
        Public ReadOnly Property DayOfWeek() As Integer
            Get
                Return ChangeDayOfWeek()
            End Get
        End Property

        ''' <summary>
        ''' Current Year Property
        ''' </summary>
        Public ReadOnly Property CurrentYear() As Integer
            Get
                ' GetCurrentYear returns the first four characters of the short date as a String,
                ' and VB converts that text to Integer for this property, so "1399" becomes 1399.
                Return GetCurrentYear()
            End Get
        End Property

        ''' <summary>
        ''' Current Month Property
        ''' </summary>
        Public ReadOnly Property CurrentMonth() As String
            Get
                ' Returned as two-digit text from characters 6 and 7 of the short date, so month 7
                ' comes back as "07" rather than 7.
                Return GetCurrentMonth()
            End Get
        End Property
        ''' <summary>
        ''' Current Day Property
        ''' </summary>
        Public ReadOnly Property CurrentDay() As String
            Get
                ' Characters 9 and 10 of the short date, with a leading zero below 10, such as
                ' "05".
                Return GetCurrentDay()
            End Get
        End Property

        ''' <summary>
        ''' Selects the output layout of both ChangeCurrentDate overloads: 1 for padded yyyy/mm/dd,
        ''' 2 for the long form with names.
        ''' </summary>
        Friend Enum DateFormatStyle
            ShortDateString = 1
            LongDateString = 2
        End Enum

        ''' <summary>
        ''' The values 1 to 7 match the numbers produced by ChangeDayOfWeek, ChangeDateShamsiToSplit
        ''' and the weekday step of TodayNameOfDate, so a cast or a Select on those numbers yields
        ''' the member name printed through ToString.
        ''' </summary>
        Friend Enum PersianWeekDay
            Sat = 1
            Sun = 2
            Mon = 3
            Tue = 4
            Wed = 5
            Thu = 6
            Fri = 7
        End Enum

        ''' <summary>
        ''' The values 1 to 12 equal the month numbers in the date text; LongDate casts cuMonth to
        ''' this enum and prints the member name, so renaming a member changes the output text.
        ''' </summary>
        Friend Enum PersianMonth
            Far = 1
            Ordibeheshit = 2
            Khordad = 3
            Tir = 4
            Mordad = 5
            Shahrivar = 6
            Mehr = 7
            Aban = 8
            Azar = 9
            Day = 10
            Bahman = 11
            Esfand = 12
        End Enum

        ''' <summary>
        ''' Chooses which side of an hour:minute string ChangeCurrentHourMinute returns: Hour is the
        ''' part before the colon, Minute the part after it.
        ''' </summary>
        Friend Enum TimePart
            Hour = 1
            Minute = 2
        End Enum

        ''' <summary>
        ''' Chooses which slash-separated part ChangeCurrentDateTYM returns: Year is the first part,
        ''' Month the second, Day the third.
        ''' </summary>
        Friend Enum DateComponent
            Year = 1
            Month = 2
            Day = 3
        End Enum

#Region " Private Functions "

        ''' <summary>
        ''' It Validate input date....
        ''' </summary>
        ''' <param name="date_Cal">input date should be shamsi and be string type</param>
        Private Function ValidatinDate(ByVal date_Cal As String) As Boolean
            ' A looser check than IsValidDate: after trimming it accepts 8 to 10 characters with
            ' unpadded parts such as 1399/7/5, and it tests the day against each month's length,
            ' where IsValidDate allows 1 to 31 in every month. Parts are read with Val, so
            ' non-numeric text counts as 0 and fails.
            Dim index As Integer
            Dim indexChar As String
            Dim indexMark As Integer
            Dim yearChar, monthChar, dayChar As String
            Dim firstMark As String
            Dim istLeap As Boolean
            Dim valid As Boolean
            Dim yss As Integer

            firstMark = ""
            yearChar = ""
            monthChar = ""
            dayChar = ""

            date_Cal = Trim(date_Cal)
            If date_Cal.Length >= 8 And date_Cal.Length <= 10 Then
                ' The scan cuts the year at the first slash and the month at the second, then
                ' takes everything after the second slash as the day and stops; firstMark records
                ' how many slashes have been passed.
                For index = 1 To Len(date_Cal)
                    indexChar = Mid(date_Cal, index, 1)
                    If indexChar = "/" And firstMark = "" Then
                        yearChar = Mid(date_Cal, 1, index - 1)
                        indexChar = ""
                        indexMark = index
                    End If
                    If Len(yearChar) > 0 Then
                        firstMark = "/"
                    End If
                    If indexChar = "/" And firstMark = "/" Then
                        monthChar = Mid(date_Cal, indexMark + 1, index - (indexMark + 1))
                        indexChar = ""
                        indexMark = index
                    End If
                    If Len(monthChar) > 0 Then
                        firstMark = "MonthChar"
                    End If
                    If firstMark = "MonthChar" Then
                        dayChar = Mid(date_Cal, indexMark + 1, Len(date_Cal) - indexMark)
                        indexChar = ""
                        indexMark = index
                        Exit For
                    End If
                Next
                ' The year must be at least 1331 and the month 1 to 12; anything else, including
                ' text with a missing slash that leaves a part empty, ends as False.
                If Val(yearChar) >= 1331 And Val(monthChar) >= 1 And Val(monthChar) <= 12 Then
                    If Val(monthChar) <= 6 And Val(monthChar) >= 1 Then
                        If Val(dayChar) >= 1 And Val(dayChar) <= 31 Then
                            valid = True
                        Else
                            valid = False
                        End If
                    ElseIf Val(monthChar) <= 11 And Val(monthChar) >= 6 Then
                        If Val(dayChar) >= 1 And Val(dayChar) <= 30 Then
                            valid = True
                        Else
                            valid = False
                        End If
                    ElseIf Val(monthChar) = 12 Then
                        ' Month 12 allows day 30 only when the year is 1331 plus a multiple of
                        ' four, as in IsLeapPersian, for example 1399 = 1331 + 68.
                        For yss = 1331 To Val(yearChar) Step 4
                            ' istLeap is overwritten on every pass, so only the last value of yss
                            ' decides: the largest 1331 + 4k not above the year, which must equal
                            ' the year for day 30 to pass.
                            If yss = yearChar Then istLeap = True Else istLeap = False
                        Next yss
                        If Not istLeap Then
                            If Val(dayChar) >= 1 And Val(dayChar) <= 29 Then
                                valid = True
                            Else
                                valid = False
                            End If
                        Else
                            If Val(dayChar) >= 1 And Val(dayChar) <= 30 Then
                                valid = True
                            Else
                                valid = False
                            End If
                        End If
                    End If
                Else
                    valid = False
                End If
            Else
                valid = False
            End If
            Return valid
        End Function

        ''' <summary>
        ''' It shows the input year is leap year or no..
        ''' </summary>
        ''' <param name="date_Cal">a valid input date</param>
        Private Function IsLeapPersian(ByVal date_Cal As String) As Boolean
            ' Returns True when the year in the first four characters is 1331 plus a multiple of
            ' four, such as 1335 or 1399, and False for 1400. The whole text must pass
            ' IsValidDate, which is why callers build a year/12/30 string just to ask about a
            ' year.
            Dim x As Long
            Dim isLeap As Boolean
            Dim monthPers As String
            monthPers = Mid(date_Cal, 1, 4)
            If IsValidDate(date_Cal) = True Then
                ' The loop visits 1331, 1335, 1339 and so on up to the year and keeps whether the
                ' last step hit it exactly. IsLeapYear uses a 33-year remainder rule instead, and
                ' the two can disagree: 1408 is leap for IsLeapYear (1408 mod 33 = 22) but not
                ' here (1408 - 1331 = 77).
                For x = 1331 To Val(monthPers) Step 4
                    If x = monthPers Then
                        isLeap = True
                    Else
                        isLeap = False
                    End If
                    If x > monthPers Then
                        Exit For
                    End If
                Next
            Else
                ' For text that fails IsValidDate, including any year below 1331, a message box
                ' showing the input appears and the result is False.
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")
            End If
            Return isLeap
        End Function

        ''' <summary>
        ''' It shows first day of month's name in shamsi calendar...
        ''' </summary>
        ''' <param name="date_Cal">a valid input date</param>
        Private Function MonthFirstDay(ByVal date_Cal As String) As String
            ' Works on any yyyy/mm/dd text: the first eight characters are kept and day 01 is
            ' appended, so 1399/07/10 becomes 1399/07/01 before ChangeDateShamsiToSplit finds its
            ' weekday number.
            Dim firstDayM As String
            Dim dateS As String
            dateS = Mid(date_Cal, 1, 8) & "01"
            Select Case ChangeDateShamsiToSplit(dateS)
                Case 1
                    firstDayM = PersianWeekDay.Sat.ToString()
                Case 2
                    firstDayM = PersianWeekDay.Sun.ToString()
                Case 3
                    firstDayM = PersianWeekDay.Mon.ToString()
                Case 4
                    firstDayM = PersianWeekDay.Tue.ToString()
                Case 5
                    firstDayM = PersianWeekDay.Wed.ToString()
                Case 6
                    firstDayM = PersianWeekDay.Thu.ToString()
                Case 7
                    firstDayM = PersianWeekDay.Fri.ToString()
                ' ChangeDateShamsiToSplit returns 0 for an invalid date after its own message box,
                ' which lands here and gives an empty string.
                Case Else
                    firstDayM = String.Empty
            End Select
            Return firstDayM
        End Function

        ''' <summary>
        ''' It shows first day of month's number by numerical in shamsi calendar...
        ''' </summary>
        ''' <param name="date_Cal">a valid input date</param>
        ''' <returns>an integer</returns>
        Private Function MonthFirstDayNumerical(ByVal date_Cal As String) As String
            ' Same rebuild to day 01 as MonthFirstDay, but the weekday number is stored in a
            ' String, so callers receive "1" to "7", or an empty string for an invalid date.
            Dim firstDayMN As String
            Dim dateS As String
            dateS = Mid(date_Cal, 1, 8) & "01"
            Select Case ChangeDateShamsiToSplit(dateS)
                Case 1
                    firstDayMN = 1
                Case 2
                    firstDayMN = 2
                Case 3
                    firstDayMN = 3
                Case 4
                    firstDayMN = 4
                Case 5
                    firstDayMN = 5
                Case 6
                    firstDayMN = 6
                Case 7
                    firstDayMN = 7
                Case Else
                    firstDayMN = String.Empty
            End Select
            Return firstDayMN
        End Function

        ''' <summary>
        ''' It shows first day of month's name in miladi calendar which has been input from shamsi calendar...
        ''' </summary>
        ''' <param name="date_Cal">a valid input date</param>
        Private Function CorresBCalendar(ByVal date_Cal As String) As String
            Dim firstDayM As String
            Dim dateS As String
            ' Only yyyy/ is kept and 01/01 appended, so this yields the weekday name of the first
            ' day of the input's year: 1399/07/10 is looked up as 1399/01/01.
            dateS = Mid(date_Cal, 1, 5) & "01/01"
            Select Case ChangeDateShamsiToSplit(dateS)
                Case 1
                    firstDayM = PersianWeekDay.Sat.ToString()
                Case 2
                    firstDayM = PersianWeekDay.Sun.ToString()
                Case 3
                    firstDayM = PersianWeekDay.Mon.ToString()
                Case 4
                    firstDayM = PersianWeekDay.Tue.ToString()
                Case 5
                    firstDayM = PersianWeekDay.Wed.ToString()
                Case 6
                    firstDayM = PersianWeekDay.Thu.ToString()
                Case 7
                    firstDayM = PersianWeekDay.Fri.ToString()
                Case Else
                    firstDayM = String.Empty
            End Select
            Return firstDayM
        End Function
        ''' <summary>
        '''رقم سال را از تاریخ ورودی استخراج کرده و آن را برگشت می‌دهد
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <returns>سال</returns>

        Private Function GetYearOfDate(ByVal date_Cal As String) As String
            ' The fixed positions 1 to 4, 6 to 7 and 9 to 10 used here and in the next two helpers
            ' hold because IsValidDate demands a four-character year and two-character month and
            ' day; failing input returns an empty string with no message.
            Dim yrCalc As String = ""
            If IsValidDate(date_Cal) = True Then
                yrCalc = Mid(date_Cal, 1, 4)

            Else
                yrCalc = ""

            End If
            Return yrCalc
        End Function

        ''' <summary>
        '''  رقم ماه را از تاریخ ورودی استخراج کرده و آن را برگشت می دهد
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <returns>ماه</returns>
        Private Function GetMonthNumOfDate(ByVal date_Cal As String) As String
            Dim monthCalc As String = ""
            If IsValidDate(date_Cal) = True Then
                monthCalc = Mid(date_Cal, 6, 2)
            Else
                monthCalc = ""
            End If
            Return monthCalc
        End Function

        ''' <summary>
        ''' رقم روز را از تاریخ ورودی استخراج کرده و آن را برگشت میدهد 
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <returns>روز ماه</returns>
        Private Function GetDayNumOfDate(ByVal date_Cal As String) As String

            Dim dayCalc As String = ""
            If IsValidDate(date_Cal) = True Then
                dayCalc = Mid(date_Cal, 9, 2)
            Else
                dayCalc = ""
            End If
            Return dayCalc
        End Function

        ''' <summary>
        ''' شماره روز جاری سال را با اعداد برگشت میدهد
        ''' </summary>
        ''' <returns>روز سال</returns>
        Private Function ChangeDayOfYear() As Integer

            ' Today's date is read first, which sets the cu fields. Both rows of monthDayV agree up
            ' to column 11, so for months 1 to 12 the leap test does not change the result. Month 7
            ' day 10 gives 186 + 10 = 196.
            ChangeCurrentDate(DateFormatStyle.ShortDateString)
            If IsLeapYear(cuYear) = True Then
                Return monthDayV(1, cuMonth - 1) + cuDay
            Else
                Return monthDayV(0, cuMonth - 1) + cuDay
            End If

        End Function

        ''' <summary>
        ''' برگرداندن شماره روز جاری هفته
        ''' </summary>
        ''' <returns>روز هفته</returns>
        Private Function ChangeDayOfWeek() As Integer
            ' The base term is the year minus 1376 plus the day of year; one day is added or
            ' removed for each year the IsLeapYear rule marks between 1380 and the current year,
            ' and the total is reduced modulo 7 into 1 to 7.
            Dim dayOfW As Integer

            ' Refreshes the cu fields from today's date; the DayOfYear read on the next line runs
            ' ChangeCurrentDate again and sets the same values.
            ChangeCurrentDate(DateFormatStyle.ShortDateString)
            ' For 1399, month 7, day 10: 1399 - 1376 = 23 plus day 196 is 219; the years 1383,
            ' 1387, 1391 and 1395 have IsLeapYear remainders 30, 1, 5 and 9, giving 223, and 223
            ' mod 7 = 6, which is Thu in PersianWeekDay.
            dayOfW = (cuYear - 1376 + DayOfYear)
            ' After 1380 the loop adds a day for each leap year from 1380 up to the year before;
            ' otherwise it subtracts one for each leap year from the current year through 1380
            ' inclusive.
            If cuYear > 1380 Then
                For x As Integer = 1380 To cuYear - 1
                    If Not IsLeapYear(x) = False Then
                        dayOfW = dayOfW + 1
                    End If
                Next
            Else
                For x As Integer = cuYear To 1380
                    If Not IsLeapYear(x) = False Then
                        dayOfW = dayOfW - 1
                    End If
                Next
            End If
            ' VB's Mod keeps the sign of the dividend, so a negative total gives a negative
            ' remainder; adding 7 moves it into 0 to 6.
            dayOfW = dayOfW Mod 7
            If dayOfW < 0 Then
                dayOfW = dayOfW + 7
            End If

            ' A remainder of 0 becomes 7 so the result stays within 1 to 7 like PersianWeekDay,
            ' where 7 is Fri.
            If dayOfW = 0 Then
                Return 7
            Else
                Return dayOfW
            End If
        End Function

        ''' <summary>
        ''' سال جاری را به صورت رشته برگشت می‌دهد
        ''' </summary>
        ''' <returns>سال</returns>
        Private Function GetCurrentYear() As String

            Dim dateCurrent As String
            ' Reads today's date through ChangeCurrentDate, which also rewrites the cu fields, and
            ' returns characters 1 to 4.
            dateCurrent = ChangeCurrentDate(DateFormatStyle.ShortDateString)
            Return Mid(dateCurrent, 1, 4)

        End Function

        ''' <summary>
        ''' ماه جاری را به صورت رشته برگشت می‌دهد
        ''' </summary>
        ''' <returns>ماه</returns>
        Private Function GetCurrentMonth() As String
            Dim dateCurrent As String
            dateCurrent = ChangeCurrentDate(DateFormatStyle.ShortDateString)
            Return Mid(dateCurrent, 6, 2)
        End Function

        ''' <summary>
        ''' روز جاری را به صورت رشته برگشت می‌دهد
        ''' </summary>
        ''' <returns>روز</returns>
        Private Function GetCurrentDay() As String
            Dim dateCurrent As String
            dateCurrent = ChangeCurrentDate(DateFormatStyle.ShortDateString)
            Return Mid(dateCurrent, 9, 2)
        End Function

        ''' <summary>
        ''' Get name of Month of the input shamsi date
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <returns>Name of month</returns>
        Private Function GetMonthNameOfDate(ByVal date_Cal As String) As String
            Dim monthName As String
            Dim monthNameNum As Double

            monthName = ""
            If IsValidDate(date_Cal) = True Then
                ' GetMonthNumOfDate gives text such as "07"; Val turns it into 7, which is stored
                ' as the string "7" and read back as a number for the Select.
                monthName = Val(GetMonthNumOfDate(date_Cal))
                monthNameNum = Val(monthName)
                Select Case monthNameNum
                    Case 1
                        monthName = PersianMonth.Far.ToString()
                    Case 2
                        monthName = PersianMonth.Ordibeheshit.ToString()
                    Case 3
                        monthName = PersianMonth.Khordad.ToString()
                    Case 4
                        monthName = PersianMonth.Tir.ToString()
                    Case 5
                        monthName = PersianMonth.Mordad.ToString()
                    Case 6
                        monthName = PersianMonth.Shahrivar.ToString()
                    Case 7
                        monthName = PersianMonth.Mehr.ToString()
                    Case 8
                        monthName = PersianMonth.Aban.ToString()
                    Case 9
                        monthName = PersianMonth.Azar.ToString()
                    Case 10
                        monthName = PersianMonth.Day.ToString()
                    Case 11
                        monthName = PersianMonth.Bahman.ToString()
                    Case 12
                        monthName = PersianMonth.Esfand.ToString()
                End Select
            Else
                ' An invalid date shows a message box with the input and returns an empty string.
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")
            End If
            Return monthName
        End Function

        ''' <summary>
        ''' Get name of Month in shamsi type
        ''' </summary>
        ''' <returns>Name of month</returns>
        Private Function GetMonthNameShamsi() As String
            Dim monthName As String
            Dim monthNameNum As Double

            ' The short form pads month and day, so characters 6 and 7 hold the month and no
            ' separate validation is done here.
            monthName = Mid(CStr(ChangeCurrentDate(DateFormatStyle.ShortDateString)), 6, 2)
            monthNameNum = Val(monthName)
            Select Case monthNameNum
                Case 1
                    monthName = PersianMonth.Far.ToString()
                Case 2
                    monthName = PersianMonth.Ordibeheshit.ToString()
                Case 3
                    monthName = PersianMonth.Khordad.ToString()
                Case 4
                    monthName = PersianMonth.Tir.ToString()
                Case 5
                    monthName = PersianMonth.Mordad.ToString()
                Case 6
                    monthName = PersianMonth.Shahrivar.ToString()
                Case 7
                    monthName = PersianMonth.Mehr.ToString()
                Case 8
                    monthName = PersianMonth.Aban.ToString()
                Case 9
                    monthName = PersianMonth.Azar.ToString()
                Case 10
                    monthName = PersianMonth.Day.ToString()
                Case 11
                    monthName = PersianMonth.Bahman.ToString()
                Case 12
                    monthName = PersianMonth.Esfand.ToString()
            End Select
            Return monthName
        End Function

        ''' <summary>
        ''' Get the day's name of the input date in string
        ''' </summary>
        ''' <returns>Name of day</returns>
        Private Function TodayNameOfDate(ByVal date_Cal As String) As String
            Dim i As Double
            Dim i2 As Double
            Dim i3 As Double
            Dim y, I4 As Double
            Dim str3 As String
            Dim sum As Double
            Dim d2 As Double
            str3 = ""

            ' Builds the same day count as CatchdayIntStarting, with 0 for 1331/01/01, then turns
            ' it into a weekday number with the same mapping as ChangeDateShamsiToSplit and
            ' finally into a PersianWeekDay name.
            If IsValidDate(date_Cal) = True Then
                y = Mid(date_Cal, 1, 4)
                i = Mid(date_Cal, 6, 2) - 1
                i2 = Mid(date_Cal, 9, 2)
                y -= 1331
                y *= 365
                ' The year term is (year - 1331) * 365 plus one day per full four years: y \ 365
                ' recovers year - 1331 and Fix drops the fraction of the quarter, so 1399 gives 68
                ' * 365 + 17 = 24837.
                y += Fix(y \ 365 / 4)
                ' The year/12/30 text only carries the year to IsLeapPersian; a year it accepts
                ' loses one day here, which is what brings 1331/01/01 down to 0.
                If IsLeapPersian(Mid(date_Cal, 1, 4) & "/" & "12" & "/" & "30") Then y -= 1

                ' i is the month minus one, from 0 to 11. Up to month 7 (i = 6) every earlier
                ' month counts 31 days, so i * 31 reaches 186; months 8 to 12 add 30 days for each
                ' month after the seventh.
                If i <= 6 Then
                    I4 = i * 31
                End If

                If Val(i) >= 7 And Val(i) <= 11 Then
                    I4 = 186
                    i3 = (i - 6) * 30
                End If
                If i = 12 Then
                    I4 = 186
                    i3 = (i - 6) * 30
                    d2 = 29
                End If

                ' For 1399/07/10 the total is 10 + 24836 + 186 = 25032; for 1332/01/01 it is 1 +
                ' 365 = 366.
                sum = i2 + y + I4 + i3 + d2
                ' The remainder 0 to 6 is shifted down by one, with -1 becoming 6 and 0 becoming
                ' 7: 366 has remainder 2 and gives 1 (Sat), while 0 and 25032 both have remainder
                ' 0 and give 6 (Thu).
                str3 = sum Mod 7 - 1
                If sum Mod 7 - 1 = -1 Then
                    str3 = 6
                End If
                If sum Mod 7 - 1 = 0 Then
                    str3 = 7
                End If
                str3 = Val(str3)
                ' str3 holds digits as text at this point, so the cases compare strings.
                Select Case str3
                    Case "1"
                        str3 = PersianWeekDay.Sat.ToString()
                    Case "2"
                        str3 = PersianWeekDay.Sun.ToString()
                    Case "3"
                        str3 = PersianWeekDay.Mon.ToString()
                    Case "4"
                        str3 = PersianWeekDay.Tue.ToString()
                    Case "5"
                        str3 = PersianWeekDay.Wed.ToString()
                    Case "6"
                        str3 = PersianWeekDay.Thu.ToString()
                    Case "7"
                        str3 = PersianWeekDay.Fri.ToString()
                End Select
            Else
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")
            End If
            Return str3
        End Function

        ''' <summary>
        '''امروز چه روزی است؟
        ''' </summary>
        ''' <returns>روز</returns>
        ''' <remarks>مشخص کردن ایام هفته از عدد یک تا هفت</remarks>
        Private Function GetTodayDayNameByEnum() As Integer
            ' DateTime.Now.DayOfWeek runs from Sunday = 0 to Saturday = 6, so the result is 1 for
            ' Sunday through 7 for Saturday, a numbering that differs from PersianWeekDay, where 1
            ' is Sat.
            If CInt(DateTime.Now.DayOfWeek) + 1 < 8 Then

                Return CInt(DateTime.Now.DayOfWeek) + 1
            Else
                Return 1
            End If

        End Function

        ''' <summary>
        ''' It catches the input shamsi a day from start of shamsi 
        ''' start means 1331/01/01
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <returns>Integer</returns>
        Private Function CatchdayIntStarting(ByVal date_Cal As String) As Long
            Dim i As Double
            Dim i2 As Double
            Dim i3 As Double
            Dim y, I4 As Double
            Dim sum As Double
            Dim d2 As Double

            ' Returns the number of days since 1331/01/01, which counts as 0, from the same year,
            ' month and day terms as TodayNameOfDate: 1399/07/10 gives 25032 and 1399/08/01 gives
            ' 25053. DayAdder, DaySuber, ChangeDifferentDate and GetDateFromDiffDate all start
            ' from this count.
            If IsValidDate(date_Cal) = True Then
                y = Mid(date_Cal, 1, 4)
                i = Mid(date_Cal, 6, 2) - 1
                i2 = Mid(date_Cal, 9, 2)
                y -= 1331
                y *= 365
                y += Fix(y \ 365 / 4)
                If IsLeapPersian(Mid(date_Cal, 1, 4) & "/" & "12" & "/" & "30") Then y -= 1

                If i <= 6 Then
                    I4 = i * 31
                End If

                If Val(i) >= 7 And Val(i) <= 11 Then
                    I4 = 186
                    i3 = (i - 6) * 30
                End If
                If i = 12 Then
                    I4 = 186
                    i3 = (i - 6) * 30
                    d2 = 29
                End If

                sum = i2 + y + I4 + i3 + d2
                Return sum
            Else
                ' After the message box the function ends without a Return, so it yields the Long
                ' default 0, the same count as 1331/01/01.
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")

            End If
        End Function

        ''' <summary>
        ''' Get today's name in string
        ''' </summary>
        ''' <returns>Name of day</returns>
        Private Function GetTodayName() As String
            Dim todayName As String
            Dim todayNum As String

            ' DayOfWeek + 1 numbers Sunday as 1; adding one more and wrapping 8 to 1 makes
            ' Saturday 1, Sunday 2 and Friday 7, in line with PersianWeekDay. The numbers are held
            ' as text, so the cases compare strings.
            todayNum = CInt(DateTime.Now.DayOfWeek) + 1
            If todayNum + 1 >= 8 Then
                todayName = 1
            Else
                todayName = todayNum + 1
            End If
            Select Case todayName
                Case "1"
                    todayName = PersianWeekDay.Sat.ToString()
                Case "2"
                    todayName = PersianWeekDay.Sun.ToString()
                Case "3"
                    todayName = PersianWeekDay.Mon.ToString()
                Case "4"
                    todayName = PersianWeekDay.Tue.ToString()
                Case "5"
                    todayName = PersianWeekDay.Wed.ToString()
                Case "6"
                    todayName = PersianWeekDay.Thu.ToString()
                Case "7"
                    todayName = PersianWeekDay.Fri.ToString()
            End Select
            Return todayName
        End Function

        ''' <summary>
        ''' It Uses for Comparing Dates and Shows Date Times
        ''' </summary>
        ''' <param name="monthEngAddition">Date1</param>
        ''' <param name="monthEnge">Date2</param>
        ''' <returns>Long(Date Times)</returns>
        Private Function ChangeDifferentDate(ByVal monthEngAddition As String, ByVal monthEnge As String) As Long
            Dim monthEngAdditionDi As Long
            Dim monthEngeDi As Long
            ' Subtracts the two day counts, so 1399/07/10 against 1399/07/01 gives 9 and swapping
            ' the arguments gives -9; an invalid argument counts as 0 after its message box.
            monthEngAdditionDi = CatchdayIntStarting(monthEngAddition)
            monthEngeDi = CatchdayIntStarting(monthEnge)
            Return monthEngAdditionDi - monthEngeDi
        End Function

        ''' <summary>
        ''' Converts a miladi date to a shamsi date
        ''' </summary>
        ''' <param name="date_Cal">Input miladi date</param>
        ''' <returns>string(shamsi date)</returns>
        Private Function ConvertMiladiToShamsi(ByVal date_Cal As String) As String
            Dim i As Double
            Dim shm, shd As String
            Dim shy As Double
            Dim ty As String
            Dim cycle As Integer
            Dim result As String

            shm = ""
            shd = ""
            result = ""
            ' IsDate is tested first so that DateDiff only receives text that parses as a date.
            If IsDate(date_Cal) Then
                ' IsDate and DateDiff parse the input text with the current culture. The count
                ' starts at 20 March 1952, day 0 (1331/01/01).
                i = DateDiff("d", #3/20/1952#, date_Cal)
                ' Each loop pass removes a 365-day year and every fourth pass one day more, so
                ' four years take 1461 days; shy counts the passes and later becomes the year.
                cycle = 4
                ' This uses the same year, month and day split as DayAdder, starting from days
                ' since 20 March 1952.
                Do While i >= 365
                    i -= 365
                    cycle -= 1
                    If cycle = 0 Then
                        cycle = 4
                        i -= 1
                    End If
                    shy += 1
                Loop

                shy += 1331
                ty = shy & "/" & "12" & "/" & "30"
                ' After the loop i is the day within year shy; when IsLeapPersian accepts that
                ' year i moves up by one, so 21 March 1952 (i = 1) comes out as 1331/01/02.
                If IsLeapPersian(ty) Then i += 1

                If Val(i) <= 186 Then
                    shm = (i \ 31) + 1
                    shd = (i Mod 31)
                    If Val(shd) = 0 Then
                        shm = Val(shm) - 1
                        shd = 31
                    End If
                End If

                If Val(i) >= 187 And i <= 336 Then
                    i -= 186
                    shm = i \ 30
                    shd = (i Mod 30)
                    If shd = 0 Then
                        shm = Val(shm) - 1
                        shd = 30
                    End If

                    shm = Val(shm) + 7
                End If

                If Val(i) >= 337 Then
                    shm = 12
                    shd = (i - 336)
                End If

                ty = shy - 1 & "/" & "12" & "/" & "30"
                ' A remainder of 0 in a year IsLeapPersian rejects produces month 0 day 31 above,
                ' which is rewritten here as the last day of the previous year.
                If Val(shm) = 0 And Val(shd) = 31 Then
                    shm = 12
                    If IsLeapPersian(ty) Then
                        shm = 12
                        shy = Val(shy) - 1
                        shd = 30
                    Else
                        shd = 29

                        shm = 12
                        shy = Val(shy) - 1
                    End If
                End If
                If Val(shm) = 12 And Val(shd) = 31 Then
                    shm = 12
                    shd = 30
                End If

                ' Months and days below 10 get a leading zero so the result has the yyyy/mm/dd
                ' layout that IsValidDate requires.
                If Val(shm) <= 9 Then shm = Convert.ToChar(48) & shm
                If Val(shd) <= 9 Then shd = Convert.ToChar(48) & shd
                result = shy & "/" & shm & "/" & shd
            Else
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")
            End If
            Return result
        End Function

        ''' <summary>
        ''' It Uses For Returning Date from Difference of Dates
        ''' </summary>
        ''' <param name="date_Cal">Input Date</param>
        ''' <returns>string</returns>
        Private Function GetDateFromDiffDate(ByVal date_Cal As String) As String
            Dim timeDate As String = ""
            Dim timeDateDateTIme As Date
            timeDateDateTIme = #3/20/1952#
            If IsValidDate(date_Cal) = True Then
                Dim catDiffRet As Double
                catDiffRet = CatchdayIntStarting(date_Cal)
                ' Day number 0 (1331/01/01) gives 20 March 1952. The Date result is turned into a
                ' String using the current culture.
                timeDate = DateAdd(DateInterval.Day, catDiffRet, timeDateDateTIme)
            Else
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")
            End If
            ' An invalid date gives an empty string after the message box.
            Return timeDate
        End Function

        ''' <summary>
        ''' It adds a number of days to an input date of shamsi
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <param name="addSub"></param>
        ''' <returns>shamsi date</returns>
        Private Function DayAdder(ByVal date_Cal As String, ByVal addSub As Long) As String
            Dim tempSh As String
            Dim sum As Double
            Dim i As Double
            Dim shm, shd As String
            Dim shy As Double
            Dim ty As String
            Dim cycle As Integer

            shm = ""
            shd = ""
            shy = 0
            tempSh = ""
            ' Converts the date to its day count, adds addSub and splits the total back into a
            ' date as ChangeCurrentDate does. Example: 1399/07/10 is 25032; adding 5 gives 25037,
            ' which loses 68 years (17 blocks of 1461 days) leaving 200, becomes 201 because 1399
            ' is leap for IsLeapPersian, and falls in the 30-day range as 1399/07/15.
            If IsValidDate(date_Cal) = True Then
                sum = CatchdayIntStarting(date_Cal)
                sum += addSub
                i = sum
                cycle = 4
                Do While i >= 365
                    i -= 365
                    cycle -= 1
                    If cycle = 0 Then
                        cycle = 4
                        i -= 1
                    End If
                    shy += 1
                Loop

                shy += 1331
                ty = shy & "/" & "12" & "/" & "30"
                If IsLeapPersian(ty) Then i += 1

                ' Remainders up to 186 fall in the six 31-day months: 40 gives month 2 day 9, and
                ' 31 gives month 1 day 31 through the zero-day step.
                If Val(i) <= 186 Then
                    shm = (i \ 31) + 1
                    shd = (i Mod 31)
                    If Val(shd) = 0 Then
                        shm = Val(shm) - 1
                        shd = 31
                    End If
                End If

                ' Remainders 187 to 336 lose 186 and are split into 30-day months starting at
                ' month 7: 216 gives month 7 day 30 and 217 gives month 8 day 1.
                If Val(i) >= 187 And i <= 336 Then
                    i -= 186
                    shm = i \ 30
                    shd = (i Mod 30)
                    If shd = 0 Then
                        shm = Val(shm) - 1
                        shd = 30
                    End If

                    shm = Val(shm) + 7
                End If

                ' If the previous branch ran, i was already reduced by 186, so only remainders of
                ' 337 and above reach month 12, with 337 as day 1.
                If Val(i) >= 337 Then
                    shm = 12
                    shd = (i - 336)
                End If

                ty = shy - 1 & "/" & "12" & "/" & "30"
                ' Month 0 day 31 comes from a remainder of 0 and becomes the last day of the
                ' previous year, 30 or 29 by IsLeapPersian: a count of 365 turns into 1331/12/30
                ' because 1331 passes that test.
                If Val(shm) = 0 And Val(shd) = 31 Then
                    shm = 12
                    If IsLeapPersian(ty) Then
                        shm = 12
                        shy -= 1
                        shd = 30
                    Else
                        shd = 29

                        shm = 12
                        shy -= 1
                    End If
                End If
                If Val(shm) = 12 And Val(shd) = 31 Then
                    shm = 12
                    shd = 30
                End If

                If Val(shm) <= 9 Then shm = Convert.ToChar(48) & shm
                If Val(shd) <= 9 Then shd = Convert.ToChar(48) & shd
                tempSh = shy & "/" & shm & "/" & shd
            Else
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")

            End If
            Return tempSh
        End Function
        ''' <summary>
        ''' It sub the input date of shamsi with a input parameter
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <param name="subt"></param>
        ''' <returns>shamsi date</returns>
        Private Function DaySuber(ByVal date_Cal As String, ByVal subt As Long) As String
            Dim tempSh As String
            Dim sum As Double
            Dim i As Double
            Dim shm, shd, shy As String
            Dim ty As String
            Dim cycle As Integer

            shd = ""
            shy = ""
            shm = ""
            tempSh = ""
            If IsValidDate(date_Cal) = True Then
                ' Same split as DayAdder, applied to the count minus subt: 1399/07/10 minus 10 is
                ' 25022, which leaves 185 after 68 years, 186 after the leap step, and so becomes
                ' 1399/06/31.
                sum = CatchdayIntStarting(date_Cal)
                sum -= subt
                i = sum
                cycle = 4
                Do While i >= 365
                    i -= 365
                    cycle -= 1
                    If cycle = 0 Then
                        cycle = 4
                        i -= 1
                    End If
                    ' shy is a String here, so each step goes through Val; after 68 passes it
                    ' holds "68", and adding 1331 gives "1399".
                    shy = Val(shy) + 1
                Loop

                shy = shy + 1331
                ty = shy & "/" & "12" & "/" & "30"
                If IsLeapPersian(ty) Then i += 1

                If Val(i) <= 186 Then
                    shm = (i \ 31) + 1
                    shd = (i Mod 31)
                    If Val(shd) = 0 Then
                        shm = Val(shm) - 1
                        shd = 31
                    End If
                End If

                If Val(i) >= 187 And i <= 336 Then
                    i -= 186
                    shm = i \ 30
                    shd = (i Mod 30)
                    If shd = 0 Then
                        shm = Val(shm) - 1
                        shd = 30
                    End If

                    shm = Val(shm) + 7
                End If

                If Val(i) >= 337 Then
                    shm = 12
                    shd = (i - 336)
                End If

                ty = shy - 1 & "/" & "12" & "/" & "30"
                If Val(shm) = 0 And Val(shd) = 31 Then
                    shm = 12
                    If IsLeapPersian(ty) Then
                        shm = 12
                        shy = shy - 1
                        shd = 30
                    Else
                        shd = 29

                        shm = 12
                        shy = shy - 1
                    End If
                End If
                If Val(shm) = 12 And Val(shd) = 31 Then
                    shm = 12
                    shd = 30
                End If

                If Val(shm) <= 9 Then shm = Convert.ToChar(48) & shm
                If Val(shd) <= 9 Then shd = Convert.ToChar(48) & shd
                tempSh = shy & "/" & shm & "/" & shd
            Else
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")

            End If
            Return tempSh

        End Function

        ''' <summary>
        ''' Get name of Month
        ''' </summary>
        ''' <param name="nameMonth2"></param>
        ''' <returns>name of month</returns>
        Private Function GetMonthName(ByVal nameMonth2 As Long) As String
            Dim NameMonth As String
            Dim dd2 As Long
            NameMonth = ""
            nameMonth2 = Val(nameMonth2)
            ' Only 1 to 12 is accepted; any other number, such as 0 or 13, shows a message box and
            ' returns an empty string. Month 10 gives Day, the name of that PersianMonth member.
            If nameMonth2 >= 1 And nameMonth2 <= 12 Then
                dd2 = nameMonth2
                Select Case dd2
                    Case 1
                        NameMonth = PersianMonth.Far.ToString()
                    Case 2
                        NameMonth = PersianMonth.Ordibeheshit.ToString()
                    Case 3
                        NameMonth = PersianMonth.Khordad.ToString()
                    Case 4
                        NameMonth = PersianMonth.Tir.ToString()
                    Case 5
                        NameMonth = PersianMonth.Mordad.ToString()
                    Case 6
                        NameMonth = PersianMonth.Shahrivar.ToString()
                    Case 7
                        NameMonth = PersianMonth.Mehr.ToString()
                    Case 8
                        NameMonth = PersianMonth.Aban.ToString()
                    Case 9
                        NameMonth = PersianMonth.Azar.ToString()
                    Case 10
                        NameMonth = PersianMonth.Day.ToString()
                    Case 11
                        NameMonth = PersianMonth.Bahman.ToString()
                    Case 12
                        NameMonth = PersianMonth.Esfand.ToString()
                End Select
            Else
                MsgBox(nameMonth2 & "این عدد نمی تواند یک ماه محسوب شود", MsgBoxStyle.Critical, "خطا")
            End If
            Return NameMonth
        End Function

        ''' <summary>
        ''' It takes the first day of the input date's month and returns its day number of week
        ''' </summary>
        ''' <param name="date_Cal"></param>
        ''' <returns>an integer value</returns>
        Private Function ChangeDateShamsiToSplit(ByVal date_Cal As String) As Integer
            Dim i As Double
            Dim i2 As Double
            Dim i3 As Double
            Dim y, I4 As Double
            Dim sum As Double
            Dim Sum2 As Integer
            Dim d2 As Double
            ' The day is replaced by 01. GetYearOfDate and GetMonthNumOfDate return empty text for
            ' input that fails IsValidDate.
            date_Cal = GetYearOfDate(date_Cal) & "/" & GetMonthNumOfDate(date_Cal) & "/01"

            ' From here the day count and the 1 to 7 mapping match TodayNameOfDate, with the day
            ' fixed at 1, so 1332/05/20 is handled as 1332/05/01.
            If IsValidDate(date_Cal) Then
                y = Mid(date_Cal, 1, 4)
                i = Mid(date_Cal, 6, 2) - 1
                i2 = Mid(date_Cal, 9, 2)
                y -= 1331
                y *= 365
                y += Fix(y \ 365 / 4)
                If IsLeapPersian(Mid(date_Cal, 1, 4) & "/" & "12" & "/" & "30") Then y -= 1


                If i <= 6 Then
                    I4 = i * 31
                End If

                If Val(i) >= 7 And Val(i) <= 11 Then
                    I4 = 186
                    i3 = (i - 6) * 30
                End If
                If i = 12 Then
                    I4 = 186
                    i3 = (i - 6) * 30
                    d2 = 29
                End If

                sum = i2 + y + I4 + i3 + d2
                ' For 1399/07/01 the count is 1 + 24836 + 186 = 25023, and 25023 mod 7 is 5 (25018
                ' is 7 * 3574), so the result is 4, Tue in PersianWeekDay.
                Sum2 = sum Mod 7 - 1
                If sum Mod 7 - 1 = -1 Then Sum2 = 6
                If sum Mod 7 - 1 = 0 Then Sum2 = 7

                Sum2 = Val(Sum2)

            Else
                MsgBox(date_Cal & "این تاریخ اشتباه می باشد", MsgBoxStyle.Critical, "خطا")

            End If
            ' Sum2 stays 0 when the date fails, which MonthFirstDay, MonthFirstDayNumerical and
            ' CorresBCalendar turn into an empty string.
            Return Sum2
        End Function

        ''' <summary>
        ''' سال کبیسه بودن سال شمسی ورودی را بر اساس دوره سی و سه ساله بررسی می کند
        ''' </summary>
        ''' <param name="x"></param>
        ''' <returns>
        ''' Boolean value
        ''' </returns>
        Private Function IsLeapYear(ByVal x As Integer) As Boolean
            ' A year is leap when its remainder modulo 33 is one of these eight values: 1399
            ' (remainder 13) and 1403 (17) are leap, 1400 (14) is not. ChangeDayOfWeek and
            ' ChangeDayOfYear use this rule, while IsLeapPersian uses the four-year step from
            ' 1331.
            Select Case x Mod 33
                Case 1, 5, 9, 13, 17, 22, 26, 30
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Take the date string
        ''' </summary>
        ''' <param name="changeKind">An item of DateFormatStyle</param>
        ''' <returns>string</returns>
        Private Function ChangeCurrentDate(ByVal changeKind As DateFormatStyle) As Object
            Dim i As Double
            Dim i2 As Double
            Dim shm, shd As String
            Dim ty As String
            Dim cycle As Integer
            shm = ""
            shd = ""
            ' Whole days from 20 March 1952 to today: day 0 of the count is 1331/01/01.
            i = DateDiff("d", #3/20/1952#, DateTime.Now)
            ' Each pass strips one 365-day year and every fourth pass one day more, while i2
            ' counts the years stripped; after the loop i is the day within the year and i2 + 1331
            ' is the year.
            cycle = 4
            Do While (i >= 365)
                i -= 365
                cycle -= 1
                If cycle = 0 Then
                    cycle = 4
                    i -= 1

                End If
                i2 += 1
            Loop

            i2 = i2 + 1331

            ty = i2 & "/" & "12" & "/" & "30"
            ' The same leap shift as in DayAdder: when IsLeapPersian accepts the year the day
            ' within it moves up by one, so a count of 25032 ends as 1399/07/10.
            If IsLeapPersian(ty) Then
                i += 1
            End If


            ' The ranges below give months 1 to 6 with 31 days, months 7 to 11 with 30 and month
            ' 12 for the rest; a remainder of 196 gives month 7 day 10.
            If Val(i) <= 186 Then
                shm = (i \ 31) + 1
                shd = (i Mod 31)
                If Val(shd) = 0 Then
                    shm = Val(shm) - 1
                    shd = 31
                End If

            End If

            If Val(i) >= 187 And i <= 336 Then
                i -= 186
                shm = i \ 30
                shd = (i Mod 30)
                If shd = 0 Then
                    shm = Val(shm) - 1
                    shd = 30
                End If


                shm = Val(shm) + 7
            End If

            If Val(i) >= 337 Then
                shm = 12
                shd = (i - 336)

            End If

            ty = i2 - 1 & "/" & "12" & "/" & "30"


            ' Month 0 day 31 comes from a remainder of 0 and is rewritten as the last day of year
            ' i2 - 1: day 30 if IsLeapPersian accepts that year, day 29 otherwise.
            If Val(shm) = 0 And Val(shd) = 31 Then
                shm = 12
                If IsLeapPersian(ty) Then
                    shm = 12
                    i2 -= 1
                    shd = 30
                Else
                    shd = 29

                    shm = 12
                    i2 -= 1
                End If
            End If
            If Val(shm) = 12 And Val(shd) = 31 Then
                shm = 12
                shd = 30
            End If
            ' Zero padding makes the text exactly yyyy/mm/dd, which the overload below splits on
            ' slashes.
            If Val(shm) <= 9 Then shm = Convert.ToChar(48) & shm
            If Val(shd) <= 9 Then shd = Convert.ToChar(48) & shd
            Dim dateDay As Object
            dateDay = i2 & "/" & shm & "/" & shd
            ' The overload parses this text into cuYear, cuMonth and cuDay and formats it; any
            ' other changeKind value returns the built text as it is.
            Select Case changeKind
                Case DateFormatStyle.ShortDateString
                    dateDay = ChangeCurrentDate(dateDay, DateFormatStyle.ShortDateString)
                Case DateFormatStyle.LongDateString
                    dateDay = ChangeCurrentDate(dateDay, DateFormatStyle.LongDateString)
            End Select
            Return dateDay
        End Function

        ''' <summary>
        ''' It picks hour or minute of input date
        ''' </summary>
        ''' <param name="date_Cal">ورودی</param>
        ''' <param name="hourOrMinute">Kind of picking</param>
        ''' <returns>String</returns>
        Private Function ChangeCurrentHourMinute(ByVal date_Cal As String, ByVal hourOrMinute As TimePart) As String
            Dim timeDate As String
            ' Only text with exactly one colon is split; anything else leaves timeDate unassigned,
            ' so the result is Nothing. For "7:05", Hour gives "7" and Minute gives "05".
            If Not date_Cal.Split(":"c).Length = 2 Then
                date_Cal = Convert.ToChar(48)
            Else
                Select Case hourOrMinute
                    Case TimePart.Hour
                        timeDate = CStr(date_Cal.Split(":"c).GetValue(0))
                    Case TimePart.Minute
                        timeDate = CStr(date_Cal.Split(":"c).GetValue(1))
                End Select
            End If
            Return timeDate
        End Function

        ''' <summary>
        ''' It pads the hour and the minute of an hour:minute time to two digits
        ''' </summary>
        ''' <param name="decDate"></param>
        ''' <returns>hh:mm</returns>
        Private Function ChangeDecimalHour(ByVal decDate As String) As String
            Dim convCurData As String
            convCurData = "00"
            ' Each part goes through Val and is padded below 10, so "7:5" becomes "07:05" and
            ' "12:30" stays as it is; non-numeric parts read as 0, giving "00:00" for "ab:cd", and
            ' text without exactly one colon returns "00".
            If Not decDate.Split(":"c).Length = 2 Then
                convCurData = "00"
            Else
                If Val(ChangeCurrentHourMinute(decDate, TimePart.Hour)) < 10 Then
                    convCurData = Convert.ToChar(48) & Val(ChangeCurrentHourMinute(decDate, TimePart.Hour)).ToString
                Else
                    convCurData = Val(ChangeCurrentHourMinute(decDate, TimePart.Hour)).ToString
                End If
                If Val(ChangeCurrentHourMinute(decDate, TimePart.Minute)) < 10 Then
                    convCurData = convCurData & ":" & Convert.ToChar(48) & Val(ChangeCurrentHourMinute(decDate, TimePart.Minute)).ToString
                Else
                    convCurData = convCurData & ":" & Val(ChangeCurrentHourMinute(decDate, TimePart.Minute)).ToString
                End If
            End If
            Return convCurData
        End Function
        ''' <summary>
        ''' It Validates an hour:minute time
        ''' </summary>
        ''' <param name="dateConDecHexVal"></param>
        ''' <returns>boolean</returns>
        Private Function IsHexDate(ByVal dateConDecHexVal As String) As Boolean
            If Not dateConDecHexVal.Split(":"c).Length = 2 Then
                Return False
            Else
                ' Each comparison converts the returned part to a number; hours 0 to 23 and
                ' minutes 0 to 59 pass, so "23:59" gives True and "24:00" False. A part that is
                ' not numeric raises InvalidCastException instead of returning False.
                If ChangeCurrentHourMinute(dateConDecHexVal, TimePart.Hour) < 0 Or ChangeCurrentHourMinute(dateConDecHexVal, TimePart.Hour) > 23 Or _
                     (ChangeCurrentHourMinute(dateConDecHexVal, TimePart.Minute) < 0 Or ChangeCurrentHourMinute(dateConDecHexVal, TimePart.Minute) > 59) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        '''  It picks year, month, day of input date
        ''' </summary>
        ''' <param name="date_Cal">Input date</param>
        ''' <param name="yearMonthOrDay">Kind of Picking</param>
        ''' <returns>string</returns>
        Private Function ChangeCurrentDateTYM(ByVal date_Cal As String, ByVal yearMonthOrDay As DateComponent) As String
            Dim timeDate As String
            ' Needs exactly two slashes; otherwise every part reads as "0". Parts come back as
            ' written, so "1399/07/10" gives "07" for Month and callers apply Val.
            If Not date_Cal.Split("/"c).Length = 3 Then
                timeDate = Convert.ToChar(48)
            Else
                Select Case yearMonthOrDay
                    Case DateComponent.Year
                        timeDate = CStr(date_Cal.Split("/"c).GetValue(0))
                    Case DateComponent.Month
                        timeDate = CStr(date_Cal.Split("/"c).GetValue(1))
                    Case DateComponent.Day
                        timeDate = CStr(date_Cal.Split("/"c).GetValue(2))
                End Select
            End If
            Return timeDate
        End Function

        ''' <summary>
        ''' Take the date string
        ''' </summary>
        ''' <param name="changeKind">An item of DateFormatStyle</param>
        ''' <returns>string</returns>
        Private Function ChangeCurrentDate(ByVal date_Cal As String, ByVal changeKind As DateFormatStyle) As String
            Dim DateDay As String
            Dim dayName As PersianWeekDay
            Dim monthName As PersianMonth
            Dim shM, shD As String

            ' These assignments overwrite the shared cu fields on every call, whoever passed the
            ' text; a part that is "0" or not numeric becomes 0 through Val.
            cuYear = Val(ChangeCurrentDateTYM(date_Cal, DateComponent.Year))
            cuMonth = Val(ChangeCurrentDateTYM(date_Cal, DateComponent.Month))
            cuDay = Val(ChangeCurrentDateTYM(date_Cal, DateComponent.Day))
            Select Case changeKind
                Case DateFormatStyle.ShortDateString
                    ' Month and day are padded again from the numbers, so 1399/7/5 and 1399/07/05
                    ' both come out as 1399/07/05.
                    If cuMonth < 10 Then shM = Convert.ToChar(48) & cuMonth.ToString() Else shM = cuMonth.ToString()
                    If cuDay < 10 Then shD = Convert.ToChar(48) & cuDay.ToString() Else shD = cuDay.ToString()
                    DateDay = cuYear & "/" & shM & "/" & shD
                Case DateFormatStyle.LongDateString
                    ' Reading DayOfWeek calls ChangeCurrentDate for today's short date, which
                    ' rewrites the cu fields before cuDay, cuMonth and cuYear are read below, so
                    ' the long form describes today. The Short branch does not read DayOfWeek,
                    ' which keeps this chain of calls from looping.
                    dayName = DayOfWeek
                    monthName = cuMonth
                    DateDay = dayName.ToString() & " " & cuDay & " " & monthName.ToString() & " " & cuYear
            End Select
            Return DateDay
        End Function

        ''' <summary>
        ''' disinfect the bad characters in input date
        ''' </summary>
        ''' <param name="date_Cal"></param>
        Private Function DisinfectDat(ByVal date_Cal As String) As String
            Dim yearChar, monthChar, dayChar As String
            Dim firstMark As String
            Dim drechar As Integer
            Dim ds As String
            Dim j As Integer

            firstMark = ""
            yearChar = ""
            monthChar = ""
            dayChar = ""

            ' Normalises rather than judges: month and day pass through Val, which keeps only
            ' leading digits, and are padded below 10, so " 1399/7/5x " becomes "1399/07/05". The
            ' year is kept as written, and text with no slash gives "/0/0".
            date_Cal = Trim(date_Cal)

            For drechar = 1 To Len(date_Cal)
                ds = Mid(date_Cal, drechar, 1)
                If ds = "/" And firstMark = "" Then
                    yearChar = Mid(date_Cal, 1, drechar - 1)
                    ds = ""
                    j = drechar
                End If
                If Len(yearChar) > 0 Then
                    firstMark = "/"
                End If
                If ds = "/" And firstMark = "/" Then
                    ' Val stores the month as plain digits, so "07" becomes "7" here and is padded
                    ' again before returning.
                    monthChar = Val(Mid(date_Cal, j + 1, drechar - (j + 1)))
                    ds = ""
                    j = drechar
                End If
                If Len(monthChar) > 0 Then
                    firstMark = "MonthChar"
                End If
                If firstMark = "MonthChar" Then
                    dayChar = Val(Mid(date_Cal, j + 1, Len(date_Cal) - j))
                    ds = ""
                    j = drechar
                    Exit For
                End If
            Next

            If Val(dayChar) <= 9 Then dayChar = Convert.ToChar(48) & dayChar
            If Val(monthChar) <= 9 Then monthChar = Convert.ToChar(48) & monthChar

            Return yearChar & "/" & monthChar & "/" & dayChar
        End Function

        ''' <summary>
        ''' It validates a shamsi date in the yyyy/mm/dd form
        ''' </summary>
        ''' <param name="date_Cal"></param>
        Private Function IsValidDate(ByVal date_Cal As String) As Boolean
            Dim index As Integer
            Dim indexChar As String
            Dim indexMark As Integer
            Dim yearChar, monthChar, dayChar As String
            Dim firstMark As String
            Dim yearOk, monthOk, dayOk As Boolean
            Dim valid As Boolean

            firstMark = ""
            yearChar = ""
            monthChar = ""
            dayChar = ""

            ' Exactly ten characters are required with no trimming, plus a four-character year and
            ' two-character month and day, so 1399/7/10 fails while 1399/07/10 passes.
            If Len(date_Cal) = 10 Then
                For index = 1 To Len(date_Cal)
                    indexChar = Mid(date_Cal, index, 1)
                    If indexChar = "/" And firstMark = "" Then
                        yearChar = Mid(date_Cal, 1, index - 1)
                        indexChar = ""
                        indexMark = index
                    End If
                    If Len(yearChar) > 0 Then
                        firstMark = "/"
                        ' The part-length flags are set only when each slash is reached; text with
                        ' fewer than two slashes leaves the month or day flag False.
                        If Len(yearChar) = 4 Then yearOk = True Else yearOk = False
                    End If
                    If indexChar = "/" And firstMark = "/" Then
                        monthChar = Mid(date_Cal, indexMark + 1, index - (indexMark + 1))
                        indexChar = ""
                        indexMark = index
                    End If
                    If Len(monthChar) > 0 Then
                        firstMark = "MonthChar"
                        If Len(monthChar) = 2 Then monthOk = True Else monthOk = False
                    End If
                    If firstMark = "MonthChar" Then
                        dayChar = Mid(date_Cal, indexMark + 1, Len(date_Cal) - indexMark)
                        indexChar = ""
                        indexMark = index
                        If Len(dayChar) = 2 Then dayOk = True Else dayOk = False
                        Exit For
                    End If
                Next
                ' The text parts are compared with numbers, so VB converts them to Double; a
                ' non-numeric part gives False.
                If yearOk And monthOk And dayOk AndAlso IsNumeric(yearChar) AndAlso IsNumeric(monthChar) AndAlso IsNumeric(dayChar) Then
                    ' Only ranges are checked: every month may have day 31 here, so 1399/12/31
                    ' passes while ValidatinDate rejects it, and the year must be at least 1331.
                    If yearChar >= 1331 And monthChar >= 1 And monthChar <= 12 And dayChar >= 1 And dayChar <= 31 Then valid = True
                Else
                    valid = False
                End If
            Else
                valid = False
            End If
            Return valid
        End Function
#End Region

    End Module

End Namespace
