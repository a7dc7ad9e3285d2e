' Lets the calendar's month view switch between three layouts of its header buttons and month
' grid. Setting CalendarViewMode stores the mode and rearranges the table layout's cells at once.
' A shared constructor checks the type's license before any instance can be made.
Imports GARTALIN.Windows.Forms

<System.ComponentModel.LicenseProvider(GetType(LicenseHost.CalendarLicense))> _
Partial Public Class CalendarView
#Region "Special Objects"


#Region "Enums"

    Public Enum ViewMode
        StyleOne
        StyleTwo
        StyleThree
    End Enum

#End Region

#End Region

    Public Property CalendarViewMode As ViewMode
        Get
            Return mViewMode
        End Get
        Set(ByVal value As ViewMode)
            ' The layout is rebuilt on every set, even when the mode is unchanged.
            mViewMode = value
            UpdateLayout()
        End Set
    End Property

    Private Sub UpdateLayout()
        Select Case mViewMode
            Case ViewMode.StyleOne
                tlpMonthView.SetRowSpan(btnNextMonth, 1)
                tlpMonthView.SetRowSpan(btnPrevMonth, 1)
                tlpMonthView.SetColumn(btnCurrentMonth, 0)
                tlpMonthView.SetColumnSpan(btnCurrentMonth, 3)
                tlpMonthView.SetColumn(tlpMonth, 0)
                tlpMonthView.SetColumnSpan(tlpMonth, 3)
            ' Centres the current-month button in column 1 and stretches both arrow buttons over
            ' two rows beside it.
            Case ViewMode.StyleTwo
                tlpMonthView.SetColumnSpan(btnCurrentMonth, 1)
                tlpMonthView.SetColumn(btnCurrentMonth, 1)
                tlpMonthView.SetRowSpan(btnNextMonth, 2)
                tlpMonthView.SetRowSpan(btnPrevMonth, 2)
                tlpMonthView.SetColumn(tlpMonth, 0)
                tlpMonthView.SetColumnSpan(tlpMonth, 3)
            ' Also narrows the month grid to column 1, with the arrow buttons spanning three rows
            ' on either side.
            Case ViewMode.StyleThree
                tlpMonthView.SetColumnSpan(btnCurrentMonth, 1)
                tlpMonthView.SetColumn(btnCurrentMonth, 1)
                tlpMonthView.SetColumnSpan(tlpMonth, 1)
                tlpMonthView.SetColumn(tlpMonth, 1)
                tlpMonthView.SetRowSpan(btnNextMonth, 3)
                tlpMonthView.SetRowSpan(btnPrevMonth, 3)
        End Select
    End Sub


#Region "Private Variables"
    ''' <summary>
    ''' Starts as StyleOne.
    ''' </summary>
    Private mViewMode As ViewMode = ViewMode.StyleOne
#End Region


#Region "Constructor and Destructor"
    Shared Sub New()
        ' Runs once per type, and LicenseManager.Validate throws a LicenseException when no valid
        ' license is found.
        System.ComponentModel.LicenseManager.Validate(GetType(CalendarView))
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

End Class
