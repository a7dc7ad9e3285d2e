Imports GARTALIN.Date
Imports PopupControl

''' <summary>
''' A host program of the date library: a MonthViewCAL on the form, one Calendar conversion, then
''' a Picker (Gregorian) in a popup; it prints what each call gave, and the date chosen in the popup. It closes when the
''' popup closes, or when the picker can't be shown.
''' </summary>
Public Class DateHost
    Inherits Form

    Private Shared Function Describe(ByVal ex As Exception) As String
        If TypeOf ex Is TypeInitializationException Then ex = ex.InnerException
        Return ex.GetType().Name & ": " & ex.Message
    End Function

    Public Sub New()
        ' What the controls throw while they are shown (their Load) comes here.
        AddHandler Application.ThreadException, Sub(sender, e) Console.WriteLine("Shown with an error: " & Describe(e.Exception))
        Controls.Add(New MonthViewCAL With {.Dock = DockStyle.Fill})
    End Sub

    Private Sub DateHost_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Text = "GARTALIN.Date example"
        Try
            Console.WriteLine("Calendar 2024/02/14 to Jalali: " & New Calendar().GregorianToJalali("2024/02/14"))
        Catch ex As Exception
            Console.WriteLine("Calendar: " & Describe(ex))
        End Try

        Try
            Dim datePicker As New Picker()
            AddHandler datePicker.DayClick, Sub(day, args) Console.WriteLine("DayClick on " & CStr(day.Tag))
            Dim popup As New Popup(datePicker) With {.Location = New System.Drawing.Point(Right + 10, Top)}
            AddHandler popup.FormClosed, Sub()
                                             Console.WriteLine("Chosen date: " & datePicker.SelectedDate & " (Gregorian " & datePicker.GregDate.ToString("yyyy-MM-dd") & ")")
                                             Close()
                                         End Sub
            popup.Show(Me)
            Try
                datePicker.CalenderType = Picker.CalendarStyle.Gregorian
            Catch ex As InvalidOperationException
                Console.WriteLine("Picker, Gregorian: " & Describe(ex))
            End Try
            Console.WriteLine("The picker is shown; click a day.")
        Catch ex As Exception
            Console.WriteLine("Picker: " & Describe(ex))
            BeginInvoke(New Action(AddressOf Close))
        End Try
    End Sub
End Class
