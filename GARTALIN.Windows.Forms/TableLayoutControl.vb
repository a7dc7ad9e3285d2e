''' <summary>
''' A table layout panel; the border properties only hold what the designer sets.
''' </summary>
Public Class TableLayoutControl
    Inherits TableLayoutPanel

    Public Property BorderColor As Color
    Public Property BorderType As Drawing2D.DashStyle
    Public Property ShowBorder As Boolean
End Class
