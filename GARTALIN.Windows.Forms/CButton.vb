''' <summary>
''' A button that raises ClickButtonArea when it is clicked. The fill, shape and tracker
''' properties only hold what the designer sets.
''' </summary>
Public Class CButton
    Inherits Button

    Public Enum eFillType
        Solid
        Normal
    End Enum

    Public Enum eShape
        Ellipse
        Rectangle
    End Enum

    Public Event ClickButtonArea(ByVal Sender As Object, ByVal e As MouseEventArgs)

    Private _Corners As New CornersProperty

    Public Property BorderColor As Color
    Public Property ColorFillSolid As Color
    Public Property CenterPtTracker As DesignerRectTracker
    Public Property FocusPtTracker As DesignerRectTracker
    Public Property ColorFillBlend As cBlendItems
    Public Property FillType As eFillType
    Public Property FillTypeLinear As Drawing2D.LinearGradientMode
    Public Property FocalPoints As New cFocalPoints
    Public Property SideImage As Image
    Public Property ImageSize As Size
    Public Property SideImageSize As Size
    Public Property Shape As eShape
    Public Property TextMargin As Padding
    Public Property TextShadowShow As Boolean

    Public Property Corners As CornersProperty
        Get
            Return _Corners
        End Get
        Set(value As CornersProperty)
            _Corners = If(value, New CornersProperty)
        End Set
    End Property

    Private _clickPoint As Point

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        _clickPoint = e.Location
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        RaiseEvent ClickButtonArea(Me, New MouseEventArgs(MouseButtons.Left, 1, _clickPoint.X, _clickPoint.Y, 0))
    End Sub
End Class

Public Class CornersProperty
    Public Property All As Short
    Public Property LowerLeft As Short
    Public Property LowerRight As Short
    Public Property UpperLeft As Short
    Public Property UpperRight As Short
End Class

Public Class cFocalPoints
    Public Property CenterPtX As Single
    Public Property CenterPtY As Single
    Public Property FocusPtX As Single
    Public Property FocusPtY As Single
End Class

Public Class DesignerRectTracker
    Public Property IsActive As Boolean
    Public Property TrackerRectangle As RectangleF
End Class

Public Class cBlendItems
    Public Property iColor As Color()
    Public Property iPoint As Single()
End Class
