#Region "Imports"

Imports System.Globalization
#End Region

''' <summary>تقویم</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Picker
    Inherits System.Windows.Forms.UserControl

#Region "Variables"
    ''' <summary>
    ''' Culture fields are Nothing until assigned, so formatting must not run before they are
    ''' set.
    ''' </summary>
    Dim _displayCulture As CultureInfo

    Dim _hijriCulture As CultureInfo

    Dim _jalaliCulture As CultureInfo

    ''' <summary>تقویم فارسی</summary>
    Dim _persianCalendar As PersianCalendar

    ''' <summary>
    ''' Integer fields start at zero until assigned. Zero is not a valid month or year, so these
    ''' must be set before any calendar conversion uses them.
    ''' </summary>
    Dim _monthIndex As Integer

    Dim _gregorianMonth As Integer

    Dim _hijriMonth As Integer

    Dim _jalaliMonth As Integer

    Dim _gregorianYear As Integer

    ''' <summary>
    ''' Integer like the month and year fields, so it is also zero until assigned.
    ''' </summary>
    Dim TodayGD As Integer

    Dim _jalaliYear As Integer

    ''' <summary>
    ''' Holds DateTime.MinValue until first assigned.
    ''' </summary>
    Dim _gregorianDate As DateTime

    ''' <summary>محل عنوان</summary>
    Private _titleMode As TitleMode

    ''' <summary>قلم</summary>
    Private _titleFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _dayFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _weekDayFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _headerFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _todayFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _selectedFont As System.Drawing.Font

    ''' <summary>قلم</summary>
    Private _holidayFont As System.Drawing.Font

    Private _titleColor As System.Drawing.Color

    Private _dayColor As System.Drawing.Color

    Private _todayColor As System.Drawing.Color

    Private _holidayColor As System.Drawing.Color

    ''' <summary>نوع تقویم</summary>
    Private _calendarStyle As CalendarStyle

    Private _showToday As Boolean

    Private _showHolidays As Boolean

    ''' <summary>نخستین روز هفته</summary>
    Private _firstWeekDay As WeekDayGregorian

    ''' <summary>نوع روز</summary>
    Private _dayType As DayType

    ''' <summary>
    ''' Uses the same WeekDayGregorian type as _firstWeekDay, so all week boundaries are
    ''' expressed in Gregorian weekday terms whatever calendar is shown.
    ''' </summary>
    Private _startWeekDay As WeekDayGregorian

    Private _endWeekDay As WeekDayGregorian

    ''' <summary>نما</summary>
    Private _viewMode As ViewMode

    ''' <summary>
    ''' Integer offset that starts at zero, meaning no shift until it is set.
    ''' </summary>
    Private _dayOffset As Integer

    ''' <summary>
    ''' Nothing until assigned. Any formatting call that reads it needs a value first.
    ''' </summary>
    Private _dateFormat As String

    ''' <summary>کلیک دکمه</summary>
    Public Event DayClick As DayClickEventHandler

#End Region

#Region "Designer Generated Code"
    ''' <summary>
    ''' Disposes designer components and then the base control. DebuggerNonUserCode makes the
    ''' debugger treat this method as non-user code, so "Just My Code" steps over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Owned components are released only on an explicit Dispose call, not from the
            ' finalizer path. _components stays Nothing if the designer never created a
            ' container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base control is still disposed if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Container for designer-created non-visual components. It is owned by this control and
    ''' released in Dispose.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents tblViewer As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents tblCalendar As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents tblDays As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' DayButton1 through DayButton7 are a separate set of seven, one per weekday column.
    ''' </summary>
    Friend WithEvents DayButton7 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton6 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton5 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton4 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton3 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton2 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents DayButton1 As GARTALIN.Windows.Forms.CButton

    ''' <summary>
    ''' Numbering continues from MonthDay13Button into DayButton14 through DayButton42, so
    ''' together they cover positions 1 to 42. That is six rows of seven, enough for any month
    ''' that starts on any weekday and runs up to 31 days.
    ''' </summary>
    Friend WithEvents MonthDay1Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay2Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay3Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay4Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay5Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay6Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay7Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay8Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay9Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay10Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay11Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay12Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents MonthDay13Button As GARTALIN.Windows.Forms.CButton

    Friend WithEvents btnToday As GARTALIN.Windows.Forms.CButton

    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents Cell12 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell11 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell10 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell9 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell8 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell7 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell6 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell5 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell4 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell3 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell2 As GARTALIN.Windows.Forms.CButton

    Friend WithEvents Cell1 As GARTALIN.Windows.Forms.CButton

#End Region

End Class
