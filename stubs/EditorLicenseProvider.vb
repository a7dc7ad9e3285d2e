' Stand-in for the provider of the maker's licence service, which cannot be reached here: it
' grants no licence, so every licence check through it is refused.
Imports System.ComponentModel

Namespace Licensing
    Public Class EditorLicenseProvider
        Inherits LicenseProvider

        Public Overrides Function GetLicense(context As LicenseContext, type As Type, instance As Object, allowExceptions As Boolean) As License
            If allowExceptions Then Throw New LicenseException(type, instance, "The licence service refused " & type.Name & ": no licence is granted here.")
            Return Nothing
        End Function
    End Class
End Namespace
