Imports RichText.Office

''' <summary>
''' 001: the editor behind its licence check, and the table dialog driven through its own controls.
''' </summary>
Public Class RichTextOfficeTests

    <Fact>
    Public Sub EditorEndsInTheLicenceRefusal()
        AssertLicenceRefused(Sub()
                                 ' Constructing the editor is expected to fail in its type
                                 ' initializer, with a LicenseException as the inner exception.
                                 Dim editor As New AdvancedRTFEditor()
                             End Sub)
    End Sub

    <Fact>
    Public Sub TableDialogBuildsTheTableOnOK()
        ' OnUi runs the body on the shared STA thread and rethrows any failure here.
        OnUi(Sub()
                 Using dialog As New TableDialog()
                     ' Show is non-modal, so the test keeps control and can set values and click
                     ' buttons itself.
                     dialog.Show()
                     ' As the user sees them: the rows box first, then the box beside the "Column" label.
                     Dim boxes = dialog.Controls.OfType(Of TextBox).OrderBy(Function(t) t.Left).ToArray()
                     boxes(1).Text = "2"
                     dialog.ResultGrid.Item(1, 1).Value = 2
                     boxes(0).Text = "3"
                     dialog.btnOK.PerformClick()
                     Assert.Equal(DialogResult.OK, dialog.DialogResult)
                     ' The expected row has one \cellx per column; it repeats three times because
                     ' the rows box holds 3, and then a closing paragraph follows.
                     Dim row = "\trowd\trrh400\cellx1000\cellx3000\intbl\cell\cell\row"
                     Assert.Equal(row & row & row & "\pard\par ", dialog.Table)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub TableDialogCancelAndNonNumericColumns()
        OnUi(Sub()
                 Using dialog As New TableDialog()
                     dialog.Show()
                     dialog.txtColumns.Text = "2"
                     ' The grid holds one row per column typed.
                     Assert.Equal(2, dialog.ResultGrid.RowCount)
                     dialog.txtColumns.Text = "two"
                     ' Non-numeric text empties the grid instead of throwing.
                     Assert.Equal(0, dialog.ResultGrid.RowCount)
                     dialog.btnCancel.PerformClick()
                     Assert.Equal(DialogResult.Cancel, dialog.DialogResult)
                     ' After Cancel, Table is expected to be an empty string.
                     Assert.Equal("", dialog.Table)
                 End Using
             End Sub)
    End Sub
End Class
