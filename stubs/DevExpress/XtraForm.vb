' Stand-in for DevExpress.XtraEditors.XtraForm (DevExpress WinForms): a plain Form that
' accepts the skin settings the program sets on it.
Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form
    End Class
End Namespace
