Namespace Controls
    ''' <summary>
    ''' A label; the border and drawing properties only hold what the designer sets.
    ''' </summary>
    Public Class LabelControl
        Inherits Label

        Public Enum Direction
            Horizontal
        End Enum

        Public Property AutoSized As Boolean
        Public Property TopBorder As Boolean
        Public Property BottomBorder As Boolean
        Public Property LeftBorder As Boolean
        Public Property RightBorder As Boolean
        Public Property BorderColor As Color
        Public Property BorderThickness As Single
        Public Property DrawMode As Drawing.Text.TextRenderingHint
        Public Property LabelBorderStyle As Drawing2D.DashStyle
        Public Property TextDirection As Direction
    End Class
End Namespace
