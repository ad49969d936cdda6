Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports LanraTro.ClasesSQL
Imports LanraTro.FuncionesGlobales


Partial Public Class MovCajas
    Inherits DevExpress.XtraEditors.XtraForm

End Class
