''' <summary>
''' The handler of a click on a day of MonthViewCAL or Picker; sender is the clicked day button.
''' </summary>
Public Delegate Sub DayClickEventHandler(ByVal sender As Object, ByVal e As EventArgs)
