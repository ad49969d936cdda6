Partial Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtII As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPIBPROV As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPIB As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPIVA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtBonificacion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditVEHICULOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlVEHICULO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleVehiculos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditSEGUROS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditUSUARIOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTieneOR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridLookUpEditCAUSAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblCausa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroPaños As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCotMoneda As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GridLookUpEditMONEDAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtFechaCot As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlAJUSTES As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTotalAjustado As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPorcC As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPorcR As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPorcO As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPorcM As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubO_Aust As DevExpress.XtraEditors.SpinEdit
End Class
