Partial Class Picker
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lnkDay14 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay15 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay16 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay17 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay18 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay19 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay20 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay21 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay22 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay23 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay24 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay25 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay26 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay27 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay28 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay29 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay30 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay31 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay32 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay33 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay34 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay35 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay36 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay37 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay38 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay39 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay40 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay41 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay42 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tblToday As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DToday As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton1 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton2 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DPrevMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DNextMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents tblMonth As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GlassButton4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton3 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnT As GARTALIN.Windows.Forms.CButton
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tblViewer = New System.Windows.Forms.TableLayoutPanel()
        Me.tblCalendar = New System.Windows.Forms.TableLayoutPanel()
        Me.tblDays = New System.Windows.Forms.TableLayoutPanel()
        Me.tblToday = New System.Windows.Forms.TableLayoutPanel()
        Me.tblMonth = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DMonth = New GARTALIN.Windows.Forms.CButton()
        Me.DToday = New GARTALIN.Windows.Forms.CButton()
        Me.DPrevMonth = New GARTALIN.Windows.Forms.CButton()
        Me.DNextMonth = New GARTALIN.Windows.Forms.CButton()
        Me.GlassButton1 = New GARTALIN.Windows.Forms.CButton()
        Me.GlassButton2 = New GARTALIN.Windows.Forms.CButton()
        Me.GlassButton3 = New GARTALIN.Windows.Forms.CButton()
        Me.GlassButton4 = New GARTALIN.Windows.Forms.CButton()
        Me.btnT = New GARTALIN.Windows.Forms.CButton()
        Me.btnToday = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton1 = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton2 = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton3 = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton4 = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton5 = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton6 = New GARTALIN.Windows.Forms.CButton()
        Me.DayButton7 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay1 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay2 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay3 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay4 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay5 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay6 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay7 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay8 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay9 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay10 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay11 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay12 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay13 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay14 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay15 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay16 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay17 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay18 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay19 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay20 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay21 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay22 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay23 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay24 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay25 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay26 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay27 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay28 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay29 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay30 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay31 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay32 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay33 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay34 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay35 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay36 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay37 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay38 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay39 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay40 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay41 = New GARTALIN.Windows.Forms.CButton()
        Me.lnkDay42 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell1 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell2 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell3 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell4 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell5 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell6 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell7 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell8 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell9 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell10 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell11 = New GARTALIN.Windows.Forms.CButton()
        Me.Cell12 = New GARTALIN.Windows.Forms.CButton()
        Me.tblMain.SuspendLayout()
        Me.tblViewer.SuspendLayout()
        Me.tblCalendar.SuspendLayout()
        Me.tblDays.SuspendLayout()
        Me.tblToday.SuspendLayout()
        Me.tblMonth.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Every button fills its cell; the day cells are found by their names lnkDay1 to lnkDay42.
        '
        For Each button As GARTALIN.Windows.Forms.CButton In New GARTALIN.Windows.Forms.CButton() {Me.DMonth, Me.DToday, Me.DPrevMonth, Me.DNextMonth, Me.GlassButton1, Me.GlassButton2, Me.GlassButton3, Me.GlassButton4, Me.btnT, Me.btnToday, Me.DayButton1, Me.DayButton2, Me.DayButton3, Me.DayButton4, Me.DayButton5, Me.DayButton6, Me.DayButton7}
            button.Dock = System.Windows.Forms.DockStyle.Fill
            button.Margin = New System.Windows.Forms.Padding(0)
        Next
        Me.DMonth.Name = "DMonth"
        Me.DToday.Name = "DToday"
        Me.GlassButton2.Text = "<"
        Me.GlassButton1.Text = ">"
        Me.DPrevMonth.Text = "<"
        Me.DNextMonth.Text = ">"
        Me.GlassButton3.Text = "<"
        Me.GlassButton4.Text = ">"
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowCount = 1
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.tblViewer, 0, 0)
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
        Me.tblCalendar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblCalendar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCalendar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblCalendar.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.tblCalendar.Controls.Add(Me.tblDays, 0, 1)
        Me.tblCalendar.Controls.Add(Me.tblToday, 0, 2)
        Me.tblCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCalendar.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCalendar.Name = "tblCalendar"
        '
        'TableLayoutPanel4, tblToday, TableLayoutPanel3: a wide button between two arrows
        '
        For Each row As System.Windows.Forms.TableLayoutPanel In New System.Windows.Forms.TableLayoutPanel() {Me.TableLayoutPanel4, Me.tblToday, Me.TableLayoutPanel3}
            row.ColumnCount = 3
            row.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
            row.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            row.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
            row.RowCount = 1
            row.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            row.Dock = System.Windows.Forms.DockStyle.Fill
            row.Margin = New System.Windows.Forms.Padding(0)
        Next
        Me.TableLayoutPanel4.Controls.Add(Me.GlassButton2, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.DMonth, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.GlassButton1, 2, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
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
        Me.tblDays.Controls.Add(Me.DayButton1, 0, 0)
        Me.tblDays.Controls.Add(Me.DayButton2, 1, 0)
        Me.tblDays.Controls.Add(Me.DayButton3, 2, 0)
        Me.tblDays.Controls.Add(Me.DayButton4, 3, 0)
        Me.tblDays.Controls.Add(Me.DayButton5, 4, 0)
        Me.tblDays.Controls.Add(Me.DayButton6, 5, 0)
        Me.tblDays.Controls.Add(Me.DayButton7, 6, 0)
        Dim cells() As GARTALIN.Windows.Forms.CButton = {Me.lnkDay1, Me.lnkDay2, Me.lnkDay3, Me.lnkDay4, Me.lnkDay5, Me.lnkDay6, Me.lnkDay7, Me.lnkDay8, Me.lnkDay9, Me.lnkDay10, Me.lnkDay11, Me.lnkDay12, Me.lnkDay13, Me.lnkDay14, Me.lnkDay15, Me.lnkDay16, Me.lnkDay17, Me.lnkDay18, Me.lnkDay19, Me.lnkDay20, Me.lnkDay21, Me.lnkDay22, Me.lnkDay23, Me.lnkDay24, Me.lnkDay25, Me.lnkDay26, Me.lnkDay27, Me.lnkDay28, Me.lnkDay29, Me.lnkDay30, Me.lnkDay31, Me.lnkDay32, Me.lnkDay33, Me.lnkDay34, Me.lnkDay35, Me.lnkDay36, Me.lnkDay37, Me.lnkDay38, Me.lnkDay39, Me.lnkDay40, Me.lnkDay41, Me.lnkDay42}
        For i As Integer = 0 To 41
            cells(i).Name = "lnkDay" & (i + 1)
            cells(i).Dock = System.Windows.Forms.DockStyle.Fill
            cells(i).Margin = New System.Windows.Forms.Padding(0)
            Me.tblDays.Controls.Add(cells(i), i Mod 7, 1 + i \ 7)
        Next
        Me.tblDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblDays.Margin = New System.Windows.Forms.Padding(0)
        Me.tblDays.Name = "tblDays"
        '
        'Panel1 and tblMonth: the year, decade and century view
        '
        Me.Panel1.Controls.Add(Me.tblMonth)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.tblMonth.ColumnCount = 1
        Me.tblMonth.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMonth.RowCount = 3
        Me.tblMonth.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblMonth.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMonth.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblMonth.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.tblMonth.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.tblMonth.Controls.Add(Me.btnToday, 0, 2)
        Me.tblMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMonth.Name = "tblMonth"
        Me.tblMonth.Visible = False
        '
        'TableLayoutPanel2: the twelve months, years or decades, three in a row
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.RowCount = 4
        For i As Integer = 0 To 3
            Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0! / 3))
            Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Next
        Dim months() As GARTALIN.Windows.Forms.CButton = {Me.Cell1, Me.Cell2, Me.Cell3, Me.Cell4, Me.Cell5, Me.Cell6, Me.Cell7, Me.Cell8, Me.Cell9, Me.Cell10, Me.Cell11, Me.Cell12}
        For i As Integer = 0 To 11
            months(i).Name = "Cell" & (i + 1)
            months(i).Dock = System.Windows.Forms.DockStyle.Fill
            months(i).Margin = New System.Windows.Forms.Padding(0)
            Me.TableLayoutPanel2.Controls.Add(months(i), i Mod 3, i \ 3)
        Next
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'Picker
        '
        Me.Controls.Add(Me.tblMain)
        Me.Name = "Picker"
        Me.Size = New System.Drawing.Size(300, 230)
        Me.tblMain.ResumeLayout(False)
        Me.tblViewer.ResumeLayout(False)
        Me.tblCalendar.ResumeLayout(False)
        Me.tblDays.ResumeLayout(False)
        Me.tblToday.ResumeLayout(False)
        Me.tblMonth.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
