' Checks, reformats and converts date strings between the Gregorian, Hijri and Jalali (Persian)
' calendars. Each public method parses text with Date.ParseExact against the shared format list
' and one calendar's culture format info. It then checks the year range, re-renders the value with
' the same format info, or renders it with another calendar's format info or PersianCalendar
' parts. A HijriDiff offset of up to two days shifts dates going into Hijri and is taken back
' coming out. JalaliToHijri instead takes its date from Shamsi2Day's day count, which relies on
' IsKabiseh for leap years.
Imports System.Globalization
<System.ComponentModel.LicenseProvider(GetType(LicenseHost.CalendarLicense))> Public Class Calendar

    Public Enum CalendarType
        Gregorian
        Hijri
        Jalali
    End Enum
    ''' <summary>
    ''' The bounds are tested against the parsed DateTime's Year, which is always the Gregorian
    ''' year, whatever calendar the text was read in.
    ''' </summary>
    Private Const BoundryYear1 As Integer = 1700
    Private Const BoundryYear2 As Integer = 2300
    ''' <summary>
    ''' Every parse in the class uses this one list, so each calendar accepts text only in these
    ''' layouts; the calendar only changes how the numbers are read.
    ''' </summary>
    Private ValidFormats As String()

    Private HijriCalInfo As System.Globalization.CultureInfo
    Private GregorianCalInfo As System.Globalization.CultureInfo
    Private JalaliCalInfo As System.Globalization.CultureInfo
    Private HijriCal As HijriCalendar
    Private GregorianCal As GregorianCalendar
    Private JalaliCal As PersianCalendar


    ''' <summary>
    ''' Added when going into Hijri and subtracted when coming out, so Gregorian to Hijri and back
    ''' returns the same day.
    ''' </summary>
    Private Diff As Integer

    ''' <summary>
    ''' Runs once before the type is first used; if the license check throws here, the class cannot
    ''' be used at all.
    ''' </summary>
    Shared Sub New()
        System.ComponentModel.LicenseManager.Validate(GetType(Calendar))
    End Sub

    Public Property HijriDiff() As Integer
        Get
            Return Diff
        End Get
        Set(ByVal value As Integer)
            ' Only -2 through 2 are kept; any other value, such as 3 or -5, is reset to 0 rather
            ' than clamped.
            If value > -3 And value < 3 Then
                Diff = value
            Else
                Diff = 0
            End If
        End Set
    End Property
    Public Function IsHijri(ByVal mDate As String) As Boolean
        If mDate.Length <= 0 Then Return False
        Dim result As Date
        Try
            ' Any parse failure lands in the Catch and gives False; empty text has already
            ' returned False above.
            result = Date.ParseExact(mDate, ValidFormats, HijriCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            If result.Year >= BoundryYear1 AndAlso result.Year <= BoundryYear2 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function IsJalali(ByVal mDate As String) As Boolean
        If mDate.Length <= 0 Then Return False
        Dim result As Date
        Try
            ' Unlike the Hijri and Gregorian checks, this parse omits AllowInnerWhite, so spaces
            ' inside the text that those two accept fail here.
            result = Date.ParseExact(mDate, ValidFormats, JalaliCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces)
            If result.Year >= BoundryYear1 AndAlso result.Year <= BoundryYear2 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function IsGregorian(ByVal mDate As String) As Boolean
        If mDate.Length <= 0 Then Return False
        Dim result As Date
        Try
            result = Date.ParseExact(mDate, ValidFormats, GregorianCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            If result.Year >= BoundryYear1 AndAlso result.Year <= BoundryYear2 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function FormatHijri(ByVal [date] As String, ByVal format As String) As String
        If Not [date].Length > 0 Then Return ""
        Try
            ' Parsing and output both use the Hijri format info, so only the layout changes and
            ' the date stays in the same calendar; a bad date or bad format string gives "".
            Return Date.ParseExact([date], ValidFormats, HijriCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite).ToString(format, HijriCalInfo.DateTimeFormat)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function FormatGregorian(ByVal [date] As String, ByVal format As String) As String
        If Not [date].Length > 0 Then Return ""
        Try
            Return Date.ParseExact([date], ValidFormats, GregorianCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite).ToString(format, GregorianCalInfo.DateTimeFormat)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function FormatJalali(ByVal [date] As String, ByVal format As String) As String
        If Not [date].Length > 0 Then Return ""
        Try
            Return Date.ParseExact([date], ValidFormats, JalaliCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces).ToString(format, JalaliCalInfo.DateTimeFormat)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function GregorianToHijri(ByVal [Date] As String) As String
        If Not [Date].Length > 0 Then Return ""
        Dim tmpDate As DateTime
        Try
            tmpDate = Date.ParseExact([Date], ValidFormats, GregorianCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            ' With HijriDiff set to 1, for example, a Gregorian day is shown as the Hijri date of
            ' the following day.
            tmpDate = tmpDate.AddDays(Diff)
            Return tmpDate.ToString("yyyy/MM/dd", HijriCalInfo.DateTimeFormat)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function GregorianToJalali(ByVal [Date] As String) As String
        If Not [Date].Length > 0 Then Return ""
        Dim tmpDate As Date
        Try
            tmpDate = Date.ParseExact([Date], ValidFormats, GregorianCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)

            ' The year is written unpadded and the month and day with two digits, so month 3
            ' becomes "03".
            Return JalaliCal.GetYear(tmpDate) & "/" & Format(JalaliCal.GetMonth(tmpDate), "00") & "/" & Format(JalaliCal.GetDayOfMonth(tmpDate), "00")

        Catch ex As Exception
            Return ""
        End Try

    End Function
    Public Function HijriToGregorian(ByVal [Date] As String) As String
        If Not [Date].Length > 0 Then Return ""
        Dim tmpDate As DateTime
        Try
            tmpDate = Date.ParseExact([Date], ValidFormats, HijriCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            ' Subtracting Diff reverses the shift that GregorianToHijri adds.
            tmpDate = tmpDate.AddDays(Diff * -1)
            Return tmpDate.ToString("yyyy/MM/dd", GregorianCalInfo.DateTimeFormat)

        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function HijriToJalali(ByVal [Date] As String) As String
        If Not [Date].Length > 0 Then Return ""
        Dim tmpDate As DateTime
        Try
            tmpDate = Date.ParseExact([Date], ValidFormats, HijriCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            tmpDate = tmpDate.AddDays(Diff * -1)
            ' The offset is removed first so that PersianCalendar reads the real day, as
            ' GregorianToJalali does.
            Return JalaliCal.GetYear(tmpDate) & "/" & Format(JalaliCal.GetMonth(tmpDate), "00") & "/" & Format(JalaliCal.GetDayOfMonth(tmpDate), "00")
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function JalaliToGregorian(ByVal [Date] As String) As String
        If Not [Date].Length > 0 Then Return ""
        Try
            ' A malformed Jalali string throws here and yields ""; the returned text is this
            ' parsed value rendered with the Gregorian format info.
            Dim ResultDate As Date, BaseDate As DateTime = DateTime.ParseExact([Date], ValidFormats, JalaliCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            Dim Dif As Double
            ResultDate = #3/20/1952#
            Dif = Me.Shamsi2Day([Date])
            ResultDate = DateAdd(DateInterval.Day, Dif, ResultDate)

            Return BaseDate.ToString("yyyy/MM/dd", GregorianCalInfo.DateTimeFormat)

        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function JalaliToHijri(ByVal [Date] As String) As String
        If [Date].Length <= 0 Then Return ""
        Try
            ' This parse only serves to reject bad input through the Catch; the date itself comes
            ' from Shamsi2Day's count of days added to 20 March 1952.
            Dim ResultDate As Date, BaseDate As DateTime = DateTime.ParseExact([Date], ValidFormats, JalaliCalInfo.DateTimeFormat, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.AllowInnerWhite)
            Dim Dif As Double
            ResultDate = #3/20/1952#
            Dif = Me.Shamsi2Day([Date])
            ResultDate = DateAdd(DateInterval.Day, Dif, ResultDate)
            ' A positive Diff moves the day forward, as in GregorianToHijri.
            If Me.Diff <> 0 Then
                ResultDate = ResultDate.AddDays(Diff)
            End If
            Return ResultDate.ToString("yyyy/MM/dd", HijriCalInfo.DateTimeFormat)
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Expects fixed positions, "yyyy/MM/dd", and counts days from year 1331. For example,
    ''' "1335/03/10" gives 1460 + 62 + 10 = 1532. Day 0 of the count is 20 March 1952.
    ''' </summary>
    Public Function Shamsi2Day(ByVal shdate As String) As Long
        Dim d As Double
        Dim x1 As Double, x2 As Double, x3 As Double, x4 As Double, myear As Double, m As Double
        Dim tempbool As Boolean

        ' Characters 1-4 are read as the year, 6-7 as the month and 9-10 as the day, and the
        ' separators are never checked; m is the number of whole months already past.
        myear = CDbl(Mid(shdate, 1, 4))
        m = CDbl(Mid(shdate, 6, 2)) - 1
        d = CDbl(Mid(shdate, 9, 2))
        myear = myear - 1331
        myear = myear * 365
        ' One day is added for each four whole years since 1331, and the next step takes one back
        ' when the year is itself in the 1331 + 4k sequence; for 1339 that is 2920 + 2 - 1 = 2921.
        myear = myear + Fix(CLng(myear) / 365 / 4)
        tempbool = Me.IsKabiseh(Mid(shdate, 1, 4) & "/01/01")
        If tempbool = True Then myear = myear - 1
        ' Months 1 to 7 (m 0 to 6) count 31 days for each earlier month, so month 7 gives 186.
        If m <= 6 Then
            x1 = m * 31
        End If
        ' From month 8 on, the first six months total 186 and each later month adds 30, so month 8
        ' gives 186 + 30 = 216.
        If Val(m) >= 7 And Val(m) <= 11 Then
            x2 = 186 'in x2 yani 6 mahe avalo ba x1 jamam kardim....
            x3 = (m - 6) * 30
        End If
        If m = 12 Then
            x2 = 186
            x3 = (m - 6) * 30
            x4 = 29
        End If
        d = d + myear + x2 + x3 + x1 + x4

        Shamsi2Day = d

    End Function
    ''' <summary>
    ''' Steps from 1331 by four up to the given year and keeps the result of the last step, so 1339
    ''' gives True and 1340 gives False; a year before 1331 runs no step and gives False.
    ''' </summary>
    Public Function IsKabiseh(ByVal shdate As String) As Boolean
        Dim i As Long, isa As Boolean, frstchar As String, y As Long
        frstchar = Mid(shdate, 1, 4)
        y = 1331
        For i = y To Val(frstchar) Step 4
            If i = frstchar Then
                isa = True
            Else
                isa = False
            End If
            If i > frstchar Then
                Exit For
            End If
        Next
        IsKabiseh = isa
    End Function
End Class
