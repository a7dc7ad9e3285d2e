' Stand-in for an outside popup library: a borderless window that hosts one control (a Picker)
' until it is closed.
Namespace PopupControl
    Public Class Popup
        Inherits Form

        Public Sub New(ByVal content As Control)
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            ClientSize = content.Size
            content.Dock = DockStyle.Fill
            Controls.Add(content)
        End Sub
    End Class
End Namespace
