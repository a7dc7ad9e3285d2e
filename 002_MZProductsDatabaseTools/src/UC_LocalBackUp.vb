''' <summary>
''' Declares the class as an empty shell, with no members or behavior here.
''' </summary>
Public Class UC_LocalBackUp

End Class
