Imports System.Globalization
Imports GARTALIN.Date
Imports PopupControl

''' <summary>
''' 004: a Picker in a Popup on a form, as a host shows it; its calendar style set once it is shown.
''' </summary>
Public Class PickerTests

    Private Shared Function Cell(view As Picker, index As Integer) As GARTALIN.Windows.Forms.CButton
        Return CType(view.tblDays.Controls("lnkDay" & index), GARTALIN.Windows.Forms.CButton)
    End Function

    ''' <summary>Shows the picker's popup and sets the style; today's month is shown first, and its today mark's image is a hidden string.</summary>
    Private Shared Function ShownPicker(host As Form, style As Picker.CalendarStyle) As Picker
        Dim view As New Picker()
        host.Show()
        Dim popup As New Popup(view)
        popup.Show(host)
        Dim hidden = Assert.Throws(Of InvalidOperationException)(Sub() view.CalenderType = style)
        Assert.Contains("hidden", hidden.Message)
        Return view
    End Function

    Private Shared Sub GoBack(view As Picker, months As Integer)
        For i As Integer = 1 To months
            view.DPrevMonth.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub GregorianMonthClickAndNextMonth()
        OnUi(Sub()
                 Using host As New Form()
                     Dim view = ShownPicker(host, Picker.CalendarStyle.Gregorian)
                     GoBack(view, (DateTime.Now.Year - 2024) * 12 + DateTime.Now.Month - 2)
                     Assert.Equal("February 2024/02", view.DMonth.Text)
                     ' 2024/02/01 is a Thursday: column 6 when the week starts on Saturday.
                     Assert.Equal("Saturday", view.DayButton1.Text)
                     Assert.All(Enumerable.Range(1, 5), Sub(i) Assert.Equal("", Cell(view, i).Text))
                     Assert.Equal("01", Cell(view, 6).Text)
                     Assert.Equal("29", Cell(view, 34).Text)
                     Assert.All(Enumerable.Range(35, 8), Sub(i) Assert.Equal("", Cell(view, i).Text))

                     view.DNextMonth.PerformClick()
                     Assert.Equal("March 2024/03", view.DMonth.Text)
                     Assert.Equal("01", Cell(view, 7).Text)
                     view.DPrevMonth.PerformClick()

                     Dim clicked As Object = Nothing
                     AddHandler view.DayClick, Sub(day, e) clicked = day
                     Dim popup = view.Parent
                     Dim fourteenth = Cell(view, 19)
                     fourteenth.PerformClick()
                     Assert.Same(fourteenth, clicked)
                     Assert.Equal("2024/02/14", view.SelectedDate)
                     Assert.Equal(New DateTime(2024, 2, 14), view.GregDate)
                     Assert.False(popup.Visible)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub HijriMonthAndClick()
        OnUi(Sub()
                 Using host As New Form()
                     Dim view = ShownPicker(host, Picker.CalendarStyle.Hijri)
                     Dim today = DateTime.Now.ToString("yyyy/MM", New CultureInfo("ar-SA")).Split("/"c)
                     GoBack(view, (CInt(today(0)) - 1445) * 12 + CInt(today(1)) - 9)
                     ' Ramadan 1445 (Umm al-Qura): 30 days from Monday 11 March 2024, column 3.
                     Assert.Equal("رمضان 1445/09", view.DMonth.Text)
                     Assert.Equal("", Cell(view, 2).Text)
                     Assert.Equal("01", Cell(view, 3).Text)
                     Assert.Equal("30", Cell(view, 32).Text)
                     Assert.Equal("", Cell(view, 33).Text)
                     Cell(view, 16).PerformClick()
                     Assert.Equal("1445/09/14", view.SelectedDate)
                     Assert.Equal(New DateTime(2024, 3, 24), view.GregDate)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub JalaliEndsInTheLicenceRefusal()
        OnUi(Sub()
                 Dim view As New Picker()
                 AssertLicenceRefused(Sub() view.CalenderType = Picker.CalendarStyle.Jalali)
             End Sub)
    End Sub
End Class
