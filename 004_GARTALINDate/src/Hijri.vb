Imports System.Globalization

Namespace Hijri
    ''' <summary>
    ''' Today's date in the Hijri calendar of the Arabic (Saudi Arabia) culture, shifted by a
    ''' number of days (the Hijri correction).
    ''' </summary>
    Public Module Dates
        Private ReadOnly HijriCulture As New CultureInfo("ar-SA")

        ''' <summary>Short form yyyy/MM/dd, the form of the day cells' tags.</summary>
        Public Function HDateNow(ByVal days As Integer) As String
            Return DateTime.Now.AddDays(days).ToString("yyyy/MM/dd", HijriCulture)
        End Function

        ''' <summary>The culture's long date form.</summary>
        Public Function HDateNowLong(ByVal days As Integer) As String
            Return DateTime.Now.AddDays(days).ToString("D", HijriCulture)
        End Function
    End Module
End Namespace
