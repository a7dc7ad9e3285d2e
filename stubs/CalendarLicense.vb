' Stand-in for the maker's licence service of the date library, which cannot be reached here: it
' grants no licence, so every licence check through it is refused.
Namespace LicenseHost
    Public Class CalendarLicense
        Inherits Licensing.EditorLicenseProvider
    End Class
End Namespace
