' Stand-in for the maker's string tables, where the code keeps its hidden strings: they are not
' decoded here, so every string asked for ends in an exception that says it is hidden.
Namespace ResourceLookup
    Public Class StringTable
        Public Shared Function GetString(ByVal id As Integer) As String
            Throw New InvalidOperationException("String " & id & " of the string table is hidden; the string tables are not decoded here.")
        End Function
    End Class
End Namespace

Namespace StringLookup
    Public Class StringTable
        Inherits ResourceLookup.StringTable
    End Class
End Namespace
