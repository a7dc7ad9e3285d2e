''' <summary>
''' The message box of the maker's programs.
''' </summary>
Public Module Messages
    Public Function ShowMessage(ByVal owner As IWin32Window, ByVal text As String, Optional ByVal caption As String = "") As DialogResult
        Return MessageBox.Show(owner, text, caption)
    End Function
End Module
