Namespace Controls
    ''' <summary>
    ''' A text box with a small button at its right end that raises btn2Click, also while the box
    ''' is ReadOnly. The hint and check properties only hold what the designer sets.
    ''' </summary>
    Public Class TextBoxControl
        Inherits TextBox

        Public Event btn2Click(ByVal sender As Object, ByVal e As EventArgs)

        Private WithEvents btn2 As New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 24, .Visible = False, .Cursor = Cursors.Default}

        Public Property CheckLengthLimit As Integer
        Public Property ErrorText As String
        Public Property Hint As String
        Public Property HintColor As Color
        Public Property HintFont As Font
        Public Property HintLocation As ContentAlignment

        Public Sub New()
            Controls.Add(btn2)
        End Sub

        Public Property ShowButton As Boolean
            Get
                Return btn2.Visible
            End Get
            Set(value As Boolean)
                btn2.Visible = value
            End Set
        End Property

        Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
            RaiseEvent btn2Click(Me, e)
        End Sub
    End Class
End Namespace
