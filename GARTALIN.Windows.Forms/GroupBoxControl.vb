''' <summary>
''' A group box with a header; the header and border properties only hold what the designer sets.
''' </summary>
Public Class GroupBoxControl
    Inherits GroupBox

    Public Enum CheckMode
        CheckBox
        None
    End Enum

    Public Property BorderColor As Color
    Public Property HeaderSpliterColor As Color
    Public Property TitleBackColor As Color
    Public Property CheckStyle As CheckMode
    Public Property HeaderAlignment As HorizontalAlignment
    Public Property HeaderFont As Font
    Public Property ShowBorder As Boolean
    Public Property TextRenderMode As Drawing.Text.TextRenderingHint
End Class
