Partial Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btnDay8 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay9 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay10 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay11 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay12 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay13 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay14 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay15 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay16 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay17 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay18 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay19 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay20 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay21 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay22 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay23 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay24 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay25 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay26 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay27 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay28 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay29 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay30 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay31 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay32 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay33 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay34 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay35 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay36 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay37 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay38 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay39 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay40 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay41 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay42 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnGreg As GARTALIN.Windows.Forms.CButton
    Friend WithEvents HijriButton As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnJalali As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnEvents As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnSelected As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnToday As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnT As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tblViewer = New System.Windows.Forms.TableLayoutPanel()
        Me.tblCalendar = New System.Windows.Forms.TableLayoutPanel()
        Me.tblConversions = New System.Windows.Forms.TableLayoutPanel()
        Me.tblDays = New System.Windows.Forms.TableLayoutPanel()
        Me.tblToday = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DToday = New GARTALIN.Windows.Forms.CButton()
        Me.DMonth = New GARTALIN.Windows.Forms.CButton()
        Me.DPrevMonth = New GARTALIN.Windows.Forms.CButton()
        Me.DNextMonth = New GARTALIN.Windows.Forms.CButton()
        Me.DPrev = New GARTALIN.Windows.Forms.CButton()
        Me.DNext = New GARTALIN.Windows.Forms.CButton()
        Me.GlassButton3 = New GARTALIN.Windows.Forms.CButton()
        Me.GlassButton4 = New GARTALIN.Windows.Forms.CButton()
        Me.btnT = New GARTALIN.Windows.Forms.CButton()
        Me.btnToday = New GARTALIN.Windows.Forms.CButton()
        Me.btnGreg = New GARTALIN.Windows.Forms.CButton()
        Me.HijriButton = New GARTALIN.Windows.Forms.CButton()
        Me.btnJalali = New GARTALIN.Windows.Forms.CButton()
        Me.btnEvents = New GARTALIN.Windows.Forms.CButton()
        Me.btnSelected = New GARTALIN.Windows.Forms.CButton()
        Me.Day1Button = New GARTALIN.Windows.Forms.CButton()
        Me.Day2Button = New GARTALIN.Windows.Forms.CButton()
        Me.Day3Button = New GARTALIN.Windows.Forms.CButton()
        Me.Day4Button = New GARTALIN.Windows.Forms.CButton()
        Me.Day5Button = New GARTALIN.Windows.Forms.CButton()
        Me.Day6Button = New GARTALIN.Windows.Forms.CButton()
        Me.Day7Button = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay1 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay2 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay3 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay4 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay5 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay6 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay7 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay8 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay9 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay10 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay11 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay12 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay13 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay14 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay15 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay16 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay17 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay18 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay19 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay20 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay21 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay22 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay23 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay24 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay25 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay26 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay27 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay28 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay29 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay30 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay31 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay32 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay33 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay34 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay35 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay36 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay37 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay38 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay39 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay40 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay41 = New GARTALIN.Windows.Forms.CButton()
        Me.btnDay42 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton1 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton2 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton3 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton4 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton5 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton6 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton7 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton8 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton9 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton10 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton11 = New GARTALIN.Windows.Forms.CButton()
        Me.MonthButton12 = New GARTALIN.Windows.Forms.CButton()
        Me.tblMain.SuspendLayout()
        Me.tblViewer.SuspendLayout()
        Me.tblCalendar.SuspendLayout()
        Me.tblConversions.SuspendLayout()
        Me.tblDays.SuspendLayout()
        Me.tblToday.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Every button fills its cell; the day cells are found by their names btnDay1 to btnDay42.
        '
        For Each button As GARTALIN.Windows.Forms.CButton In New GARTALIN.Windows.Forms.CButton() {Me.DToday, Me.DMonth, Me.DPrevMonth, Me.DNextMonth, Me.DPrev, Me.DNext, Me.GlassButton3, Me.GlassButton4, Me.btnT, Me.btnToday, Me.btnGreg, Me.HijriButton, Me.btnJalali, Me.btnEvents, Me.btnSelected, Me.Day1Button, Me.Day2Button, Me.Day3Button, Me.Day4Button, Me.Day5Button, Me.Day6Button, Me.Day7Button, Me.MonthButton1, Me.MonthButton2, Me.MonthButton3, Me.MonthButton4, Me.MonthButton5, Me.MonthButton6, Me.MonthButton7, Me.MonthButton8, Me.MonthButton9, Me.MonthButton10, Me.MonthButton11, Me.MonthButton12}
            button.Dock = System.Windows.Forms.DockStyle.Fill
            button.Margin = New System.Windows.Forms.Padding(0)
        Next
        Me.DPrev.Text = "<"
        Me.DNext.Text = ">"
        Me.DPrevMonth.Text = "<"
        Me.DNextMonth.Text = ">"
        Me.GlassButton3.Text = "<"
        Me.GlassButton4.Text = ">"
        '
        'tblMain: the calendar, the conversions row and the events row
        '
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowCount = 3
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tblMain.Controls.Add(Me.tblViewer, 0, 0)
        Me.tblMain.Controls.Add(Me.tblConversions, 0, 1)
        Me.tblMain.Controls.Add(Me.btnEvents, 0, 2)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Name = "tblMain"
        '
        'tblViewer: column 1 the month view, column 2 the year, decade and century view
        '
        Me.tblViewer.ColumnCount = 3
        Me.tblViewer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tblViewer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblViewer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.tblViewer.RowCount = 1
        Me.tblViewer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblViewer.Controls.Add(Me.tblCalendar, 1, 0)
        Me.tblViewer.Controls.Add(Me.Panel1, 2, 0)
        Me.tblViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblViewer.Margin = New System.Windows.Forms.Padding(0)
        Me.tblViewer.Name = "tblViewer"
        '
        'tblCalendar: the month title between its arrows, the days, and today between its arrows
        '
        Me.tblCalendar.ColumnCount = 1
        Me.tblCalendar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCalendar.RowCount = 3
        Me.tblCalendar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tblCalendar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCalendar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tblCalendar.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.tblCalendar.Controls.Add(Me.tblDays, 0, 1)
        Me.tblCalendar.Controls.Add(Me.tblToday, 0, 2)
        Me.tblCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCalendar.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCalendar.Name = "tblCalendar"
        '
        'TableLayoutPanel2, tblToday, TableLayoutPanel3: a wide button between two arrows
        '
        For Each row As System.Windows.Forms.TableLayoutPanel In New System.Windows.Forms.TableLayoutPanel() {Me.TableLayoutPanel2, Me.tblToday, Me.TableLayoutPanel3}
            row.ColumnCount = 3
            row.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            row.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            row.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            row.RowCount = 1
            row.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            row.Dock = System.Windows.Forms.DockStyle.Fill
            row.Margin = New System.Windows.Forms.Padding(0)
        Next
        Me.TableLayoutPanel2.Controls.Add(Me.DPrev, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DMonth, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DNext, 2, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.tblToday.Controls.Add(Me.DPrevMonth, 0, 0)
        Me.tblToday.Controls.Add(Me.DToday, 1, 0)
        Me.tblToday.Controls.Add(Me.DNextMonth, 2, 0)
        Me.tblToday.Name = "tblToday"
        Me.TableLayoutPanel3.Controls.Add(Me.GlassButton3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnT, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GlassButton4, 2, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'tblDays: the weekday headers, then six rows of seven day cells
        '
        Me.tblDays.ColumnCount = 7
        Me.tblDays.RowCount = 7
        For i As Integer = 0 To 6
            Me.tblDays.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0! / 7))
            Me.tblDays.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0! / 7))
        Next
        Me.tblDays.Controls.Add(Me.Day1Button, 0, 0)
        Me.tblDays.Controls.Add(Me.Day2Button, 1, 0)
        Me.tblDays.Controls.Add(Me.Day3Button, 2, 0)
        Me.tblDays.Controls.Add(Me.Day4Button, 3, 0)
        Me.tblDays.Controls.Add(Me.Day5Button, 4, 0)
        Me.tblDays.Controls.Add(Me.Day6Button, 5, 0)
        Me.tblDays.Controls.Add(Me.Day7Button, 6, 0)
        Dim cells() As GARTALIN.Windows.Forms.CButton = {Me.btnDay1, Me.btnDay2, Me.btnDay3, Me.btnDay4, Me.btnDay5, Me.btnDay6, Me.btnDay7, Me.btnDay8, Me.btnDay9, Me.btnDay10, Me.btnDay11, Me.btnDay12, Me.btnDay13, Me.btnDay14, Me.btnDay15, Me.btnDay16, Me.btnDay17, Me.btnDay18, Me.btnDay19, Me.btnDay20, Me.btnDay21, Me.btnDay22, Me.btnDay23, Me.btnDay24, Me.btnDay25, Me.btnDay26, Me.btnDay27, Me.btnDay28, Me.btnDay29, Me.btnDay30, Me.btnDay31, Me.btnDay32, Me.btnDay33, Me.btnDay34, Me.btnDay35, Me.btnDay36, Me.btnDay37, Me.btnDay38, Me.btnDay39, Me.btnDay40, Me.btnDay41, Me.btnDay42}
        For i As Integer = 0 To 41
            cells(i).Name = "btnDay" & (i + 1)
            cells(i).Dock = System.Windows.Forms.DockStyle.Fill
            cells(i).Margin = New System.Windows.Forms.Padding(0)
            Me.tblDays.Controls.Add(cells(i), i Mod 7, 1 + i \ 7)
        Next
        Me.tblDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblDays.Margin = New System.Windows.Forms.Padding(0)
        Me.tblDays.Name = "tblDays"
        '
        'Panel1: the year, decade and century view
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnToday, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TableLayoutPanel4: the twelve months, years or decades, three in a row
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.RowCount = 4
        For i As Integer = 0 To 3
            Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0! / 3))
            Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Next
        Dim months() As GARTALIN.Windows.Forms.CButton = {Me.MonthButton1, Me.MonthButton2, Me.MonthButton3, Me.MonthButton4, Me.MonthButton5, Me.MonthButton6, Me.MonthButton7, Me.MonthButton8, Me.MonthButton9, Me.MonthButton10, Me.MonthButton11, Me.MonthButton12}
        For i As Integer = 0 To 11
            months(i).Name = "MonthButton" & (i + 1)
            Me.TableLayoutPanel4.Controls.Add(months(i), i Mod 3, i \ 3)
        Next
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        '
        'tblConversions: the selected date, then the date in the Gregorian, Hijri and Jalali calendars
        '
        Me.tblConversions.ColumnCount = 4
        Me.tblConversions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.tblConversions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.tblConversions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblConversions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblConversions.RowCount = 1
        Me.tblConversions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblConversions.Controls.Add(Me.btnSelected, 0, 0)
        Me.tblConversions.Controls.Add(Me.btnGreg, 1, 0)
        Me.tblConversions.Controls.Add(Me.HijriButton, 2, 0)
        Me.tblConversions.Controls.Add(Me.btnJalali, 3, 0)
        Me.tblConversions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblConversions.Name = "tblConversions"
        Me.tblConversions.Visible = False
        Me.btnEvents.Visible = False
        '
        'MonthViewCAL
        '
        Me.Controls.Add(Me.tblMain)
        Me.Name = "MonthViewCAL"
        Me.Size = New System.Drawing.Size(320, 260)
        Me.tblMain.ResumeLayout(False)
        Me.tblViewer.ResumeLayout(False)
        Me.tblCalendar.ResumeLayout(False)
        Me.tblConversions.ResumeLayout(False)
        Me.tblDays.ResumeLayout(False)
        Me.tblToday.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
