' Partial DevExpress XtraForm holding the designer-declared controls and disposal for a remito
' entry screen. The header groups date editors, number text boxes and GridLookUpEdit selectors for
' entity, transport, origin deposit and currency. Each selector has its own GridView popup. An
' items grid uses repository editors inside its cells, and a footer panel holds an observations
' memo. A few private working fields complete the class, and the event handlers and load logic
' that use them are written in other parts of the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from the finalizer. The Nothing check covers forms whose designer
        ' code never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's handle and child controls are always
        ' released even when there is no components container.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any part of this partial class attach handlers to these controls through
    ''' Handles clauses. Reassigning one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents GroupControlDATOS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtLETRA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnulada As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEtiqueta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaComprobante As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCONTROL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleEntidad As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' GridLookUpEditEntidades shows its drop-down rows through the GridView1 popup view, and the
    ''' other lookups pair with GridView2, GridView3 and GridView5 the same way.
    ''' </summary>
    Friend WithEvents GridLookUpEditEntidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEntidad As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' GridControlITEMS renders through GridViewITEMS, and the GridColumn fields below are that
    ''' view's columns.
    ''' </summary>
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are shared in-cell editor templates, so changing one affects every column
    ''' that uses it. This article lookup supplies its rows through
    ''' RepositoryItemGridLookUpEdit1View.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditARTICULOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents PanelControlPIE As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtCotMoneda As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GridLookUpEditMONEDAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaCot As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditTRANSPORTES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtValorDeclarado As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtBultos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtFacAsociada As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RepositoryItemTextEditCANT As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ldlDepOrigen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditDEP_ORIG As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView

#Region "Declaraciones"

    ''' <summary>
    ''' Fields declared with Dim at class level are Private and start at their defaults until code
    ''' assigns them: 0 for the numbers, False for the flag and Nothing for the string.
    ''' </summary>
    Dim IdNexoItemLocal As Integer

    Dim mbAddNewFlag As Boolean
    Dim CaptionBotonera As String
    Dim Cantidad As Double

#End Region

End Class
