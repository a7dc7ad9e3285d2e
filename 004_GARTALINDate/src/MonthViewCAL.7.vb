Imports GARTALIN.[Date].SunCalendar
Imports GARTALIN.[Date].MonthViewCAL.CalendarStyle

Imports System.ServiceModel
Imports GARTALIN.Windows.Forms

Imports GARTALIN.Warning
Partial Public Class MonthViewCAL
    Inherits UserControl


#Region "اشغال الرزنامة بقيم الأيام"

    Private Sub RenderCalendarDays(ByVal dayCode As Integer, _
                          ByVal intMonthDays As Integer, _
                            ByVal year As Integer, _
                          ByVal month_ As Integer)
        If NO_Abonnement Then Exit Sub
        ' One bold font, built from the family and size of _baseDayFont, is shared by all seven
        ' weekday header buttons. A new Font is made on every render.
        Dim f As Font = New Font(_baseDayFont.FontFamily, _baseDayFont.Size, FontStyle.Bold)
        Day1Button.Font = f
        Day2Button.Font = f
        Day3Button.Font = f
        Day4Button.Font = f
        Day5Button.Font = f
        Day6Button.Font = f
        Day7Button.Font = f

        Day1Button.ColorFillSolid = _daysTitleBackColor
        Day2Button.ColorFillSolid = _daysTitleBackColor
        Day3Button.ColorFillSolid = _daysTitleBackColor
        Day4Button.ColorFillSolid = _daysTitleBackColor
        Day5Button.ColorFillSolid = _daysTitleBackColor
        Day6Button.ColorFillSolid = _daysTitleBackColor
        Day7Button.ColorFillSolid = _daysTitleBackColor


        ' Navigation, month-picker and today buttons take the same background and border as the
        ' day cells, so they follow DaysBackColor and CalendarBorderColor on every render.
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


        Dim flg As Boolean

        ' The grid is 42 cells, six rows of seven. Only fill and border are reset here, so the
        ' empty-text checks below rely on cells this call does not fill still being blank.
        For k = 1 To 42
            CType(tblDays.Controls("D" & k), CButton).ColorFillSolid = DaysBackColor
            CType(tblDays.Controls("D" & k), CButton).BorderColor = CalendarBorderColor
        Next
        ' Each branch puts day k in cell k + dayCode - c, where c runs from 1 for Saturday to 7
        ' for Friday, so dayCode is read on that same scale. When dayCode comes before
        ' WeekStartDay the offset is negative, and adding 7 wraps it back into the first row: with
        ' c = 2 and dayCode 1, day 1 lands in D7 and day 31 in D37. Every index must stay within
        ' D1..D42, the only cells addressed here.
        Select Case WeekStartDay
            Case WeekDayGregorian.Saturday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 1)).Text = Format(k, "00")
                        ' Tag holds the date as year/MM/dd with the year unpadded. Neighbour-month
                        ' cells below use the same layout, taking the year and month from
                        ' AddMonthsToYearMonth.
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 1)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 1)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 1)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 1)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 1)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 1)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 1)).ForeColor = _todayColor
                    Next
                End If
            Case WeekDayGregorian.Sunday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 2)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 2)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 2)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 2)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 2)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 2)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 2)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 2)).ForeColor = _todayColor
                    Next
                End If
            Case WeekDayGregorian.Monday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 3)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 3)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 3)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 3)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 3)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 3)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 3)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 3)).ForeColor = _todayColor
                    Next
                End If
            Case WeekDayGregorian.Tuesday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 4)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 4)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 4)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 4)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 4)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 4)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 4)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 4)).ForeColor = _todayColor
                    Next
                End If
            Case WeekDayGregorian.Wednesday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 5)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 5)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 5)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 5)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 5)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 5)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 5)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 5)).ForeColor = _todayColor
                    Next
                End If
            Case WeekDayGregorian.Thursday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 6)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 6)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 6)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 6)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 6)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 6)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 6)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 6)).ForeColor = _todayColor
                    Next
                End If
            Case WeekDayGregorian.Friday
                If (WeekStartDay > dayCode) Then
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + 7 + dayCode - 7)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + 7 + dayCode - 7)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + 7 + dayCode - 7)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + 7 + dayCode - 7)).ForeColor = _todayColor
                    Next
                Else
                    For k = 1 To intMonthDays
                        tblDays.Controls("D" & (k + dayCode - 7)).Text = Format(k, "00")
                        CType(tblDays.Controls("D" & (k + dayCode - 7)), Control).Tag = year & "/" & Format(month_, "00") & "/" & Format(k, "00")
                        tblDays.Controls("D" & (k + dayCode - 7)).Font = _baseDayFont
                        tblDays.Controls("D" & (k + dayCode - 7)).ForeColor = _todayColor
                    Next
                End If
        End Select


        ' A blank grid here means no branch above wrote any text, for instance when WeekStartDay
        ' matches none of the seven cases. The method then leaves without neighbour days, holiday
        ' colours or UpdateDayButtons.
        flg = False
        For index As Integer = 1 To 42
            If tblDays.Controls("D" & index).Text <> "" Then
                flg = True
                Exit For
            End If
        Next

        If flg = False Then Exit Sub

        If ShowPrevMonth Then
            Dim countFirstRow As Integer = 0


            ' There are at most six leading blanks, so scanning D1..D10 counts exactly the cells
            ' before day 1 as long as the month's days run on without gaps.
            For index As Integer = 1 To 10
                If tblDays.Controls("D" & index).Text = "" Then countFirstRow = countFirstRow + 1
            Next

            ' u(0) is the year and u(1) the month of the month before, taken from the
            ' "/"-separated result.
            Dim u = AddMonthsToYearMonth(year, month_, -1).Split("/"c)


            Dim daymaxPrv As Integer = 0

            If CalenderType = CalendarStyle.Gregorian Then
                daymaxPrv = DateTime.DaysInMonth(u(0), u(1))

            ElseIf CalenderType = CalendarStyle.Hijri Then
                daymaxPrv = _hijriCulture.Calendar.GetDaysInMonth(u(0), u(1))

            Else
                daymaxPrv = SunCalendar.SunCalendar.DaysInMonth(u(0), u(1))
            End If

            For index As Integer = 1 To countFirstRow
                ' The previous month's last days are right-aligned up to D(countFirstRow). With 3
                ' blanks and a 30-day month, D1..D3 show 28, 29, 30.
                tblDays.Controls("D" & index).Text = daymaxPrv - countFirstRow + index
                CType(tblDays.Controls("D" & index), Control).Tag = u(0) & "/" & Format(CInt(u(1)), "00") & "/" & Format(daymaxPrv - countFirstRow + index, "00")
                tblDays.Controls("D" & index).ForeColor = fontColorAnother
                tblDays.Controls("D" & index).Font = _eventFont
            Next
        End If

        If ShowNextMonth Then
            Dim countLastRows As Integer = 0

            Dim u = AddMonthsToYearMonth(year, month_, +2).Split("/"c)

            Dim daymaxNext As Integer = 0
            If CalenderType = CalendarStyle.Gregorian Then
                daymaxNext = DateTime.DaysInMonth(u(0), u(1))

            ElseIf CalenderType = CalendarStyle.Hijri Then
                daymaxNext = _hijriCulture.Calendar.GetDaysInMonth(u(0), u(1))

            Else
                daymaxNext = SunCalendar.SunCalendar.DaysInMonth(u(0), u(1))
            End If

            ' D29..D42 are the last two rows, which is enough to hold every trailing blank after a
            ' month of at least 28 days.
            For index As Integer = 42 To 29 Step -1
                If tblDays.Controls("D" & index).Text = "" Then countLastRows = countLastRows + 1
            Next

            For index As Integer = 1 To countLastRows
                ' Next-month days count up from 01 after the current month's last day. If that day
                ' sits in D35, the 7 blanks D36..D42 get 01..07.
                tblDays.Controls("D" & (42 - countLastRows + index)).Text = Format(CInt(index), "00")
                CType(tblDays.Controls("D" & (42 - countLastRows + index)), Control).Tag = u(0) & "/" & Format(CInt(u(1)), "00") & "/" & Format(CInt(index), "00")
                tblDays.Controls("D" & (42 - countLastRows + index)).ForeColor = _holidayColor
                tblDays.Controls("D" & (42 - countLastRows + index)).Font = _holidayFont
            Next

        End If


        ' Holiday colours go on after the neighbour days, so in the day-off columns they override
        ' the colours of current and neighbour days alike, across all six rows.
        If FirstHoliday <> WeekDayGregorian.None Then
            If FirstHoliday >= WeekStartDay Then
                ' The day-off column is counted from WeekStartDay on the same 1..7 scale, and a
                ' day before the week start wraps to the end. Start 2 and holiday 1 give column 7,
                ' so D7, D14 ... D42.
                Dim Firstindex As Integer = FirstHoliday - WeekStartDay + 1

                For j = 0 To 5
                    tblDays.Controls("D" & (Firstindex + j * 7)).ForeColor = _eventColor
                Next
            Else
                Dim Firstindex As Integer = 7 - WeekStartDay + FirstHoliday + 1
                For j = 0 To 5
                    tblDays.Controls("D" & (Firstindex + j * 7)).ForeColor = _eventColor
                Next
            End If
        End If


        If SecondHoliday <> WeekDayGregorian.None Then
            If SecondHoliday >= WeekStartDay Then
                Dim Secondindex As Integer = SecondHoliday - WeekStartDay + 1
                For j = 0 To 5
                    tblDays.Controls("D" & (Secondindex + j * 7)).ForeColor = _eventColor
                Next
            Else
                Dim Secondindex As Integer = 7 - WeekStartDay + SecondHoliday + 1
                For j = 0 To 5
                    tblDays.Controls("D" & (Secondindex + j * 7)).ForeColor = _eventColor
                Next
            End If
        End If


        ' Called last, after text, tags, fonts and colours are final, so it sees the finished
        ' grid.
        UpdateDayButtons()
    End Sub

#End Region


End Class
