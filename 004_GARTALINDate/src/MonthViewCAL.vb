Imports System.ComponentModel
Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<LicenseProvider(GetType(LicenseHost.CalendarLicense))> _
Partial Public Class MonthViewCAL
    Inherits UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

#Region " LifeTime Management "

    ''' <summary>
    ''' Fields declared WithEvents keep their Handles clauses attached to whatever instance is
    ''' assigned. Replacing one of these controls at run time moves its event wiring to the new
    ''' instance, and the old one stops raising into this class.
    ''' </summary>
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblViewer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblCalendar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblConversions As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents DToday As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents tblDays As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DPrevMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DNextMonth As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' Day1Button to Day7Button are a separate set of seven, apart from the 42 day cells.
    ''' </summary>
    Friend WithEvents Day7Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day6Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day5Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day4Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day3Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day2Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Day1Button As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' MonthDay1Button to MonthDay7Button plus DayButton8 to DayButton42 give 42 cells, six rows of
    ''' seven. A 31-day month whose first day falls in the last column fills 6 + 31 = 37 of them, so
    ''' there is room for it.
    ''' </summary>
    Friend WithEvents MonthDay1Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthDay2Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthDay3Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthDay4Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthDay5Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthDay6Button As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthDay7Button As GARTALIN.Windows.Forms.CButton
    ''' <summary>
    ''' There are twelve month buttons, MonthButton1 to MonthButton12, one per month of the year.
    ''' </summary>
    Friend WithEvents MonthButton12 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton11 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton10 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton9 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton8 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton7 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton6 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton5 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton3 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton2 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents MonthButton1 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tblToday As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DNext As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DPrev As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GlassButton4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton3 As GARTALIN.Windows.Forms.CButton
#End Region

    ''' <summary>
    ''' The culture and calendar fields are separate per date system, so Gregorian, local and
    ''' alternate formatting can differ within the same view.
    ''' </summary>
    Private _gregorianCulture As CultureInfo
    Private _localCulture As CultureInfo
    Private _alternateCulture As CultureInfo
    Private _persianCalendar As PersianCalendar
    Private _displayYear As Integer
    Private _displayMonth As Integer
    Private _hijriYear As Integer
    Private _firstDayIndex As Integer
    Private _gregorianMonth As Integer
    Private _monthShift As Integer
    Private _columnCount As Integer
    Private _headerColor As Color
    ''' <summary>
    ''' The selected date is held in two fields of different types, a DateTime here and a String in
    ''' _selectedDate.
    ''' </summary>
    Private _selectedDate2 As DateTime
    Private _titleMode As TitleMode
    Private _titleFont As Font
    Private _dayFont As Font
    Private _baseDayFont As Font
    Private _eventFont As Font
    Private _cornersSetting As GARTALIN.Windows.Forms.CornersProperty
    Private _holidayFont As Font
    Private _todayFont As Font
    Private _selectedFont As Font
    Private _todayColor As Color
    Private _selectedColor As Color
    Private _holidayColor As Color
    Private _eventColor As Color
    Private _calendarStyle As CalendarStyle
    Private _showJalali As Boolean
    Private _showHijri As Boolean
    Private _firstWeekDay As WeekDayGregorian
    Private _dayType As DayType
    Private _weekendStart As WeekDayGregorian
    Private _weekendEnd As WeekDayGregorian
    Private _conversionsVisible As Boolean
    Private _eventsVisible As Boolean
    Private _viewMode As ViewMode
    Private _hijriDayOffset As Integer
    Private _selectedDate As String
    Private _todayMark As TodaySign
    Private _borderColor As Color
    Private _daysBackColor As Color
    Private _daysTitleBackColor As Color
    Private _baseFont As Font
    Private _dayClickHandler As DayClickEventHandler

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base UserControl Dispose run even if disposing the component
        ' container throws. Without it, the window handle and child controls would never be
        ' released.
        Try
            ' Components are disposed only when disposing is True, the explicit Dispose path. On
            ' the finalizer path they are left alone. _components stays Nothing when no components
            ' were added, so the check is needed before the call.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This must run last, after the container is disposed, so the base class tears down
            ' the control only once its own components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
