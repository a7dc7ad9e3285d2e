Namespace Resources
    ''' <summary>
    ''' Texts of the library that other parts build their captions with.
    ''' </summary>
    Public NotInheritable Class Strings
        ''' <summary>The separator between the first and last year of a range, as in 2020-2029.</summary>
        Public Const csto As String = "-"
    End Class
End Namespace
