Namespace Controls
    ''' <summary>
    ''' A rich text box whose caret position (X the column, Y the line) can be read and set.
    ''' </summary>
    Public Class ExtendedRichTextBox
        Inherits RichTextBox

        Public Property CaretPosition As Point
            Get
                Dim line As Integer = GetLineFromCharIndex(SelectionStart)
                Return New Point(SelectionStart - GetFirstCharIndexFromLine(line), line)
            End Get
            Set(value As Point)
                SelectionStart = Math.Max(0, GetFirstCharIndexFromLine(value.Y)) + value.X
            End Set
        End Property
    End Class
End Namespace
