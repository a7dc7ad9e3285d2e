''' <summary>
''' A host program of the editor: it puts an AdvancedRTFEditor on its form and shows it, and
''' prints what happened. Where the editor can't be created the form closes again.
''' </summary>
Public Class EditorHost
    Inherits Form

    Private Sub EditorHost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "AdvancedRTFEditor example"
        Try
            Controls.Add(New RichText.Office.AdvancedRTFEditor With {.Dock = DockStyle.Fill})
            Console.WriteLine("The editor is shown.")
        Catch ex As TypeInitializationException
            Console.WriteLine("The editor could not be created: " & ex.InnerException.GetType().Name & ": " & ex.InnerException.Message)
            BeginInvoke(New Action(AddressOf Close))
        End Try
    End Sub
End Class
