''' <summary>
''' The base form of the maker's programs: a plain form whose Show...Button properties switch the
''' caption buttons.
''' </summary>
Public Class FormBasic
    Inherits Form

    Public Property DefaultFormSize As Size
    Public Property HeaderFont As Font

    Public Property ShowHelpButton As Boolean
        Get
            Return HelpButton
        End Get
        Set(value As Boolean)
            HelpButton = value
        End Set
    End Property

    Public Property ShowMaximizeButton As Boolean
        Get
            Return MaximizeBox
        End Get
        Set(value As Boolean)
            MaximizeBox = value
        End Set
    End Property

    Public Property ShowMinimizeButton As Boolean
        Get
            Return MinimizeBox
        End Get
        Set(value As Boolean)
            MinimizeBox = value
        End Set
    End Property
End Class
