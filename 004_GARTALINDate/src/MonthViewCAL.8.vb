Imports System.Globalization
Imports GARTALIN.Windows.Forms
Partial Public Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

#Region "Private"
#Region "Variables"


    Private Sub UpdateDayButtons()
        Dim i As Integer = 1
        For i = 1 To 42
            ' Day buttons are looked up by name, btnDay1 to btnDay42 (six rows of seven). The
            ' first missing name returns at once, so later buttons and the four header buttons
            ' below stay unstyled.
            Dim btmp As CButton = DirectCast(tblDays.Controls("btnDay" & i), CButton)
            If btmp Is Nothing Then
                Return
            End If
            ' The image is inset 20 px in width and 6 px in height. For example, a 40x30 button
            ' gets a 20x24 image.
            btmp.ImageSize = New Size(btmp.Width - 20, btmp.Height - 6)
            If TodayMark = TodaySign.Image Then
                ' Tags are compared as Object with late binding. A day button counts as today when
                ' its Tag equals DToday.Tag.
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    btmp.Image = My.Resources.ImageResources.TodaySe
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = TodayBackColor
                Else
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = DaysBackColor
                End If

            ElseIf TodayMark = TodaySign.Italic Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    ' Only today's button gets a new styled Font built from _baseDayFont's name
                    ' and size. Other buttons keep their current font.
                    btmp.Font = New System.Drawing.Font(_baseDayFont.Name, _baseDayFont.Size, FontStyle.Italic)
                    btmp.ColorFillSolid = TodayBackColor
                Else
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = DaysBackColor
                End If
            ElseIf TodayMark = TodaySign.Bold Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.Font = New System.Drawing.Font(_baseDayFont.Name, _baseDayFont.Size, FontStyle.Bold)
                    btmp.ColorFillSolid = TodayBackColor
                Else
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = DaysBackColor
                End If
            ElseIf TodayMark = TodaySign.Bold_Italic Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.Font = New System.Drawing.Font(_baseDayFont.Name, _baseDayFont.Size, FontStyle.Bold Or FontStyle.Italic)
                    btmp.ColorFillSolid = TodayBackColor
                Else
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = DaysBackColor
                End If
            ElseIf TodayMark = TodaySign.Underline Then
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.Font = New System.Drawing.Font(_baseDayFont.Name, _baseDayFont.Size, FontStyle.Underline)
                    btmp.ColorFillSolid = TodayBackColor
                Else
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = DaysBackColor
                End If
            Else
                If tblDays.Controls("btnDay" & i).Tag = DToday.Tag Then
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = TodayBackColor
                Else
                    btmp.Image = Nothing
                    btmp.Corners = Corner
                    btmp.ColorFillSolid = DaysBackColor
                End If
            End If
        Next
        ' These header buttons share the day buttons' corner style. They are only reached when all
        ' 42 day buttons exist.
        DToday.Corners = Corner
        DMonth.Corners = Corner
        DPrev.Corners = Corner
        DNext.Corners = Corner


    End Sub

    Private Sub LoadCalendarFields()
        _displayYear = 0
        ' This field receives today's Gregorian day of month ("dd"), not a month. _hijriYear
        ' likewise receives the Hijri day of month.
        _displayMonth = CInt(DateTime.Now.ToString("dd", _gregorianCulture.DateTimeFormat))
        ' Hijri values are taken after shifting today by _hijriDayOffset days. An offset of 1 on
        ' the last day of a Hijri month yields day 1 of the next month, so the month below can
        ' change too.
        _hijriYear = CInt(DateTime.Now.AddDays(_hijriDayOffset).ToString("dd", _hijriCulture.DateTimeFormat))
        _firstDayIndex = _persianCalendar.GetMonth(DateTime.Now)
        _gregorianMonth = CInt(DateTime.Now.ToString("MM", _gregorianCulture.DateTimeFormat))
        _hijriMonth = CInt(DateTime.Now.AddDays(_hijriDayOffset).ToString("MM", _hijriCulture.DateTimeFormat))
        ' _firstDayIndex holds the Persian month and _columnCount the Persian year. ShowMonth gets
        ' (month, day) for Gregorian and Hijri but (year, month) for Jalali.
        _columnCount = _persianCalendar.GetYear(DateTime.Now)
        If (CalenderType = CalendarStyle.Gregorian) Then

            ShowMonth(_gregorianMonth, _displayMonth)

        ElseIf (CalenderType = CalendarStyle.Hijri) Then

            ShowMonth(_hijriMonth, _hijriYear)

        ElseIf (CalenderType = CalendarStyle.Jalali) Then

            ShowMonth(_columnCount, _firstDayIndex)

        End If

    End Sub

    Private Sub ShowDate(ByVal td As Date)
        If (CalenderType = CalendarStyle.Gregorian) Then
            qDate = td
            Me.btnGreg.Visible = False
            Me.HijriButton.Visible = True
            Me.btnJalali.Visible = True
            ' The active calendar's own conversion button is hidden and its column collapsed to 0.
            ' The other two columns split the row 50/50. Column 0 is left unchanged.
            Me.tblConversions.ColumnStyles(1).Width = 0
            Me.tblConversions.ColumnStyles(2).Width = 50
            Me.tblConversions.ColumnStyles(3).Width = 50
            Dim jalali As String = td.ToString("d", _gregorianCulture)
            ' Persian date string as year/MM/dd with zero-padded month and day. For example, month
            ' 7 and day 5 give .../07/05. The SunCalendar helpers parse this form.
            Dim jalali2 As String = _persianCalendar.GetYear(td) & "/" & Format(_persianCalendar.GetMonth(td), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(td), "00")

            Me.btnGreg.Text = td.ToString("yyyy", _gregorianCulture.DateTimeFormat) & " (" & td.ToString("d", _gregorianCulture.DateTimeFormat) & ")"
            Me.HijriButton.Text = td.ToString("dd", _hijriCulture.DateTimeFormat) & td.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & " (" & td.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & ")"
            Me.btnJalali.Text = SunCalendar.SunCalendar.ShamsiWeekDay(jalali2) & " " & SunCalendar.SunCalendar.ShamsiDay(jalali2) & " " & SunCalendar.SunCalendar.ShamsiMonthName(jalali2) & " " & SunCalendar.SunCalendar.ShamsiYear(jalali2) & " (" & jalali2 & ")"

        ElseIf (CalenderType = CalendarStyle.Hijri) Then
            Me.HijriButton.Visible = False
            Me.btnGreg.Visible = True
            Me.btnJalali.Visible = True
            Me.tblConversions.ColumnStyles(1).Width = 50
            Me.tblConversions.ColumnStyles(2).Width = 0
            Me.tblConversions.ColumnStyles(3).Width = 50
            Dim jalali2 As String = _persianCalendar.GetYear(td) & "/" & Format(_persianCalendar.GetMonth(td), "00") & "/" & Format(_persianCalendar.GetDayOfMonth(td), "00")

            Me.btnGreg.Text = td.ToString("yyyy", _gregorianCulture.DateTimeFormat) & " (" & td.ToString("d", _gregorianCulture.DateTimeFormat) & ")"
            Me.HijriButton.Text = td.ToString("yyyy", _hijriCulture.DateTimeFormat) & " (" & td.ToString("d", _hijriCulture.DateTimeFormat) & ")"
            Me.btnJalali.Text = SunCalendar.SunCalendar.ShamsiWeekDay(jalali2) & " " & SunCalendar.SunCalendar.ShamsiDay(jalali2) & " " & SunCalendar.SunCalendar.ShamsiMonthName(jalali2) & " " & SunCalendar.SunCalendar.ShamsiYear(jalali2) & " (" & jalali2 & ")"
        Else
            Me.btnJalali.Visible = False
            Me.btnGreg.Visible = True
            Me.HijriButton.Visible = True
            Me.tblConversions.ColumnStyles(1).Width = 50
            Me.tblConversions.ColumnStyles(2).Width = 50
            Me.tblConversions.ColumnStyles(3).Width = 0

            ' In Jalali mode td is not a real date. Its Year, Month and Day are read as Persian
            ' parts and converted back to Gregorian, so callers must pass the Persian year, month
            ' and day in those fields.
            Dim dates As String = td.Year & "/" & Format(td.Month, "00") & "/" & Format(td.Day, "00")
            Dim cul As New GregorianCalendar

            Dim dates2 As String = td.Year & "/" & Format(td.Month, "00") & "/" & Format(td.Day, "00")


            Dim en As Date
            ' CDate parses the converter's string with the current culture and throws
            ' InvalidCastException if it cannot. qDate ends up holding the Gregorian date, not td.
            en = CDate(SunCalendar.SunCalendar.Shamsi2Miladi(dates2))
            Me.HijriButton.Text = en.ToString("dd", _hijriCulture.DateTimeFormat) & en.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & " (" & en.AddDays(_hijriDayOffset).ToString("d", _hijriCulture.DateTimeFormat) & ")"
            Me.btnGreg.Text = en.ToString("yyyy", _gregorianCulture.DateTimeFormat) & " (" & en.ToString("d", _gregorianCulture.DateTimeFormat) & ")"
            qDate = en
        End If

    End Sub

    ''' <summary>
    ''' Call this only when _conversionsVisible has just flipped. Each call adds or removes 50 px of
    ''' Height, so repeated calls keep growing or shrinking the control.
    ''' </summary>
    Private Sub ToggleConversionsRow()
        If _conversionsVisible = True Then
            ' When docked Fill, the parent sets the height, so only the row is resized. Hiding
            ' subtracts 50 px whatever the dock style is.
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
    ''' Call this only when _eventsVisible has just flipped, for the same reason as the conversions
    ''' row: every call changes Height by 50 px.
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
    ''' Title font goes to DToday and btnT, subtitle font to DMonth and btnToday. All twelve month
    ''' buttons share MonthNameFont.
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
    ''' Matches exact, case-sensitive English short or full month names. Any other input returns 0,
    ''' the Integer default.
    ''' </summary>
    Private Function ParseNameToIndex(ByVal mn As String) As Integer
        If mn = "Jan" Or mn = "January" Then
            Return 1
        ElseIf mn = "Feb" Or mn = "February" Then
            Return 2
        ElseIf mn = "Mar" Or mn = "March" Then
            Return 3
        ElseIf mn = "Apr" Or mn = "April" Then
            Return 4
        ElseIf mn = "May" Or mn = "May" Then
            Return 5
        ElseIf mn = "Jun" Or mn = "June" Then
            Return 6
        ElseIf mn = "Jul" Or mn = "July" Then
            Return 7
        ElseIf mn = "Aug" Or mn = "August" Then
            Return 8
        ElseIf mn = "Sep" Or mn = "September" Then
            Return 9
        ElseIf mn = "Oct" Or mn = "October" Then
            Return 10
        ElseIf mn = "Nov" Or mn = "November" Then
            Return 11
        ElseIf mn = "Dec" Or mn = "December" Then
            Return 12
        End If
    End Function

#End Region

#End Region

End Class
