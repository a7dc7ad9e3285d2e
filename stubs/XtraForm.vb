' Stand-in for the outside form library's XtraForm, which no registry here serves: a plain form.
Namespace DevExpress.XtraEditors
    Public Class XtraForm
        Inherits System.Windows.Forms.Form
    End Class
End Namespace
