' Stand-in for an outside tab control whose source is not in the repo: a TabControl whose
' HideTabs hides the page headers, so that only code chooses the page.
Namespace TabControlWithoutHeader.Dotnetrix.Samples.VB
    Public Class TabControl
        Inherits System.Windows.Forms.TabControl

        Private _HideTabs As Boolean

        Public Property HideTabs As Boolean
            Get
                Return _HideTabs
            End Get
            Set(value As Boolean)
                _HideTabs = value
                UpdateStyles()
                PerformLayout()
            End Set
        End Property

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                If _HideTabs Then Return ClientRectangle
                Return MyBase.DisplayRectangle
            End Get
        End Property
    End Class
End Namespace
