<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaPagoContado
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A call with disposing False comes from the finalizer; it skips the components container
        ' and goes straight to the base, so no other managed object is touched from there.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases each component that was registered in it, in one
            ' call.
            components.Dispose()
        End If
        ' The base call runs in both cases and comes last, so the form's controls and window
        ' handle are released after the components.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents: Friend lets other code in the same assembly
    ''' reach it, and WithEvents lets a Handles clause in this class subscribe to its events.
    ''' </summary>
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The amount and total fields are DevExpress SpinEdit editors, so they hold numeric values
    ''' rather than free text; txtImporteTarjeta and txtImporteCheques below are of the same type.
    ''' </summary>
    Friend WithEvents txtImporteEfectivo As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblEstado As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPrecioVenta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVuelto As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtTotalEntrega As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPrecioVenta As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnAsignarEfectivo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' GridControlTARJETAS is a DevExpress grid; the GridView and GridColumn fields that follow are
    ''' the view and column types such a grid uses to lay out its rows.
    ''' </summary>
    Friend WithEvents GridControlTARJETAS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTARJETAS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The RepositoryItem fields are editor definitions rather than controls; a grid column uses
    ''' one through its ColumnEdit property, and one item can serve several columns.
    ''' </summary>
    Friend WithEvents RepositoryItemTextEditMAYUSCULA As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A RepositoryItemGridLookUpEdit shows a dropdown grid of choices and stores the value of the
    ''' row picked from it.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditTARJETAS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditNROTARJETA As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemSpinEditCUOTAS is a numeric spin editor definition, unlike the text editors
    ''' declared around it.
    ''' </summary>
    Friend WithEvents RepositoryItemSpinEditCUOTAS As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporteTarjeta As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControlCHEQUES As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCHEQUES As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditBANCOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditCUIT As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditFECHA As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditN2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporteCheques As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' BOTONERA is a ButtonEdit, a text box that can carry one or more buttons at its edges.
    ''' </summary>
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

End Class
