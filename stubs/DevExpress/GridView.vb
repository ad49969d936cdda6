' Stand-in for DevExpress.XtraGrid.Views.Grid.GridView (DevExpress WinForms).
Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits Component
    End Class
End Namespace
