Partial Public Class Picker
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills the 42 cells lnkDay1 to lnkDay42, read as six rows of seven. Blank cells are
    ''' recognised only by empty Text, so the cells are expected to be cleared before the call;
    ''' leftover text counts as filled. A computed index outside 1 to 42 finds no control, and
    ''' the property access then throws. firstDay is compared directly with WeekStartDay, so
    ''' both must use the same day numbering.
    ''' </summary>
    Private Sub FillDayCells(ByVal firstDay As Integer, ByVal dayCount As Integer, ByVal yearValue As Integer, ByVal monthValue As Integer)
        Dim FoundEmptyBox As Boolean

        ' The subtracted offset rises by one per branch, from 1 for Saturday to 7 for Friday,
        ' so day 1 lands in cell firstDay minus that offset plus 1. When firstDay is below
        ' WeekStartDay that index would be zero or less, so 7 is added to keep day 1 in the
        ' first row. Example in the Sunday branch: firstDay 1 puts day 1 in cell 7, and
        ' firstDay 3 puts it in cell 2.
        If WeekStartDay = WeekDayGregorian.Saturday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).Text = Format(i, "00")
                    ' The tag holds the date as year/MM/dd, with month and day zero-padded.
                    ' The adjacent-month cells use the same layout.
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 1).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 1).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 1).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 1).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 1).ForeColor = _titleColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Sunday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 2).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 2).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 2).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 2).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 2).ForeColor = _titleColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Monday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 3).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 3).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 3).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 3).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 3).ForeColor = _titleColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Tuesday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 4).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 4).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 4).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 4).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 4).ForeColor = _titleColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Wednesday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 5).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 5).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 5).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 5).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 5).ForeColor = _titleColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Thursday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 6).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 6).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 6).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 6).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 6).ForeColor = _titleColor
                Next
            End If
        ElseIf WeekStartDay = WeekDayGregorian.Friday Then
            If WeekStartDay > firstDay Then
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + 7 + firstDay - 7).ForeColor = _titleColor
                Next
            Else
                For i As Integer = 1 To dayCount
                    tblDays.Controls("lnkDay" & i + firstDay - 7).Text = Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 7).Tag = yearValue & "/" & Format(monthValue, "00") & "/" & Format(i, "00")
                    tblDays.Controls("lnkDay" & i + firstDay - 7).Font = _weekDayFont
                    tblDays.Controls("lnkDay" & i + firstDay - 7).ForeColor = _titleColor
                Next
            End If
        End If

        ' The flag becomes True as soon as any cell holds text. If all 42 cells are blank the
        ' method returns here, so adjacent-month days, holiday colours and RefreshDayButtons
        ' are all skipped.
        FoundEmptyBox = False

        For p As Integer = 1 To 42
            If tblDays.Controls("lnkDay" & p).Text <> "" Then
                FoundEmptyBox = True
                Exit For
            End If
        Next

        If FoundEmptyBox = False Then Exit Sub

        If ShowPrevMonth Then
            Dim lastRow As Integer = 0

            ' With the placement above, day 1 falls in cells 1 to 7 and later days follow
            ' without gaps. The blanks counted here are therefore exactly the cells before day
            ' 1. Example: for a previous month of 30 days and 3 blanks, cells 1 to 3 show 28,
            ' 29 and 30.
            For PrevDay As Integer = 1 To 10
                If tblDays.Controls("lnkDay" & PrevDay).Text = "" Then
                    lastRow += 1
                End If
            Next

            ' The returned string is split on slashes, with the year in part 0 and the month
            ' in part 1. The tags of these cells are built from those parts.
            Dim BreakFst() As String = AddMonthsToDate(yearValue, monthValue, -1).Split("/"c)
            Dim prevMonthCounter As Integer = 0

            If CalenderType = CalendarStyle.Gregorian Then
                prevMonthCounter = Date.DaysInMonth(CInt(BreakFst(0)), CInt(BreakFst(1)))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                prevMonthCounter = _hijriCulture.Calendar.GetDaysInMonth(CInt(BreakFst(0)), CInt(BreakFst(1)))
            Else
                prevMonthCounter = GARTALIN.[Date].SunCalendar.SunCalendar.DaysInMonth(CInt(BreakFst(0)), CInt(BreakFst(1)))
            End If

            For i As Integer = 1 To lastRow
                tblDays.Controls("lnkDay" & i).Text = CStr(prevMonthCounter - lastRow + i)
                tblDays.Controls("lnkDay" & i).Tag = BreakFst(0) & "/" & Format(CInt(BreakFst(1)), "00") & "/" & Format(prevMonthCounter - lastRow + i, "00")
                tblDays.Controls("lnkDay" & i).ForeColor = _dayColor
                tblDays.Controls("lnkDay" & i).Font = _headerFont
            Next

        End If

        If ShowNextMonth Then
            Dim frstBox As Integer = 0

            Dim BreakNext() As String = AddMonthsToDate(yearValue, monthValue, 2).Split("/"c)
            Dim nextMonthCounter As Integer = 0

            If CalenderType = CalendarStyle.Gregorian Then
                nextMonthCounter = Date.DaysInMonth(CInt(BreakNext(0)), CInt(BreakNext(1)))
            ElseIf CalenderType = CalendarStyle.Hijri Then
                nextMonthCounter = _hijriCulture.Calendar.GetDaysInMonth(CInt(BreakNext(0)), CInt(BreakNext(1)))
            Else
                nextMonthCounter = GARTALIN.[Date].SunCalendar.SunCalendar.DaysInMonth(CInt(BreakNext(0)), CInt(BreakNext(1)))
            End If

            ' Cells 29 to 42 are the last two rows. A month of at least 28 days reaches cell
            ' 28 or beyond, so the blanks here are the cells after its last day. Example: 5
            ' blanks put 01 to 05 in cells 38 to 42.
            For i As Integer = 42 To 29 Step -1
                If tblDays.Controls("lnkDay" & i).Text = "" Then
                    frstBox += 1
                End If
            Next
            For i As Integer = 1 To frstBox
                tblDays.Controls("lnkDay" & 42 - frstBox + i).Text = Format(i, "00")
                tblDays.Controls("lnkDay" & 42 - frstBox + i).Tag = BreakNext(0) & "/" & Format(CInt(BreakNext(1)), "00") & "/" & Format(i, "00")
                tblDays.Controls("lnkDay" & 42 - frstBox + i).ForeColor = _todayColor
                tblDays.Controls("lnkDay" & 42 - frstBox + i).Font = _todayFont
            Next
        End If

        ' This runs after the adjacent months are filled, so the holiday colour also replaces
        ' their colours in that column. The column is the holiday's distance from WeekStartDay
        ' plus 1, wrapped by 7 when the holiday comes earlier in the numbering. Example: a
        ' holiday two steps before WeekStartDay gives column 7 - 2 + 1 = 6, and cells 6, 13,
        ' 20, 27, 34 and 41 are coloured.
        If Not FirstHoliday = WeekDayGregorian.None Then
            If FirstHoliday >= WeekStartDay Then
                Dim FCounter As Integer = FirstHoliday - WeekStartDay + 1
                For FHC As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & FCounter + (FHC * 7)).ForeColor = _holidayColor
                Next
            Else
                Dim FirstCounter As Integer = 7 - WeekStartDay + FirstHoliday + 1
                For FirstHC As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & FirstCounter + (FirstHC * 7)).ForeColor = _holidayColor
                Next
            End If
        End If

        ' This uses the same column rule as the first holiday. If both holidays name the same
        ' day, the same column is coloured twice.
        If Not SecondHoliday = WeekDayGregorian.None Then
            If SecondHoliday >= WeekStartDay Then
                Dim F2Counter As Integer = SecondHoliday - WeekStartDay + 1
                For F2HC As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & F2Counter + (F2HC * 7)).ForeColor = _holidayColor
                Next
            Else
                Dim Frst2Counter As Integer = 7 - WeekStartDay + SecondHoliday + 1
                For Frst2HC As Integer = 0 To 5
                    tblDays.Controls("lnkDay" & Frst2Counter + (Frst2HC * 7)).ForeColor = _holidayColor
                Next
            End If
        End If

        RefreshDayButtons()

    End Sub

End Class
