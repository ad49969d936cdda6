' Holds a DevExpress XtraForm's child controls as WithEvents fields, along with private fields
' that keep per-instance state between calls on the same open form: tax flags, amounts, entity
' data and status flags. Because the control fields are WithEvents, assigning a control to one of
' them attaches every handler declared with a Handles clause on that field. Reassigning the field
' detaches those handlers from the old instance. Dispose releases the components container first,
' then lets the base form release its controls and window handle.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is touched only on an explicit Dispose call, where disposing is True. When
        ' a finalizer calls with False, other managed objects may already be finalized. The
        ' Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called last and on both paths, so the inherited form always releases its own resources;
        ' without this call they would stay held until finalization.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field from here on is WithEvents, so a handler bound with Handles fires only
    ''' while the field refers to the instance raising the event.
    ''' </summary>
    Friend WithEvents GroupControlDATOS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaComprobante As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTC As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCONTROL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLETRA As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleEntidad As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroCAI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A GridLookUpEdit shows its drop-down list through the GridView declared right after it, here
    ''' GridView1. Columns and filtering for that list are set on the view, not on the editor
    ''' itself.
    ''' </summary>
    Friend WithEvents GridLookUpEditEntidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEntidad As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PANEL_GRILLA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControlPIE As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControlIMPUTACION As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RadioGroupFormaImputacion As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControlFISCAL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAñoFiscal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMesFiscal As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnulada As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtCotMoneda As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GridLookUpEditMONEDAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaCot As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlIMPORTES As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtSubtotal As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditDESCUENTO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridLookUpEditIVA As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtIVA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtGravado As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtExento As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtII As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPIBPROV As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPIB As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPIVA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtBonificacion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIBProvincia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are in-place editors. One instance can be assigned to many grid cells, and
    ''' changing its settings affects every cell that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditARTICULOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditCODIGOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CheckIva As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Ax-prefixed wrapper of an ActiveX control, hosted on the form like any other control;
    ''' creating the form needs the underlying COM component registered on the machine.
    ''' </summary>
    Friend WithEvents AxHASAR1 As AxFiscalPrinterLib.AxHASAR
    Friend WithEvents txtTalonarioRef As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNumeroRef As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFacAsoc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNC As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConfecciona As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblInfoCae As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFE As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditDEPOSITOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblTipoOperacion As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A ButtonEdit raises ButtonClick with the pressed button as argument, so whatever buttons it
    ''' has can share one handler that branches on that button.
    ''' </summary>
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridLookUpEditLP As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView10 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblLP As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler may update
    ''' controls directly, but a slow handler freezes the form; it ticks only while Enabled is True.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnSegSuspendido As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnSeguimiento As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Has its own Interval and Enabled state, so it runs independently of Timer1.
    ''' </summary>
    Friend WithEvents TimerINTERNET As System.Windows.Forms.Timer
    Friend WithEvents lblReceptor As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnVencimientosFCE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroupMotivoNC As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnCancelaCP As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A MemoExEdit shows only a single-line cell and opens the full text in a popup, which suits
    ''' long multi-line values inside a grid row.
    ''' </summary>
    Friend WithEvents RepositoryItemMemoExEditDetallado As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit

    ''' <summary>
    ''' A class-level Dim declares a Private field. Numeric and Boolean fields below start at 0 and
    ''' False, and String fields at Nothing, until code assigns them. A String field therefore needs
    ''' a Nothing check before any member call on it.
    ''' </summary>
    Dim IdNexoItemLocal As Integer

    'para deteminar si saco o no el iva
    Dim ResponsabilidadIVA As String
    ''' <summary>
    ''' Starts False on every new form instance and keeps whatever value was last set for as long as
    ''' the form lives.
    ''' </summary>
    Dim EsRI As Boolean

    Dim NroEntidad As String
    ''' <summary>
    ''' Each name in this Dim is Double, so amounts carry binary floating-point rounding; for
    ''' example, 0.1 + 0.2 yields 0.30000000000000004, and comparing totals for equality needs
    ''' rounding first.
    ''' </summary>
    Dim Subtotal As Double, Iva As Double, TotalItem As Double
    Dim CaptionBotonera As String

    'VARIABLES PARA ACTUALIZAR EL STOCK
    Dim PrecioUnitario As Double, Cantidad As Double, ExistenciaReal As Double, ExistenciaMinima As Double, PuntoPedido As Double, LimiteCredito As Double, SaldoActual As Double
    ''' <summary>
    ''' Declared as String rather than a number, so any arithmetic with it depends on converting the
    ''' text first.
    ''' </summary>
    Dim IvaActual As String

    ''' <summary>
    ''' A Double starting at 0 until assigned.
    ''' </summary>
    Dim IvaUnico As Double

    'para cortar los precios
    Dim IvaNuevo, IvaViejo As String
    ''' <summary>
    ''' A String starting as Nothing.
    ''' </summary>
    Dim FacturarA As String

    Dim DNI As String 'PROVISORIO PARA IMPRESION DEL DNI POR SI HOMONIMOS EN EL CLIENTE

    ''' <summary>
    ''' Starts at 0, so any discount computed from it before it is assigned comes out as 0.
    ''' </summary>
    Dim DescuentoLista As Double

    ''' <summary>
    ''' Defaults to False; the value persists across events on the same form until code changes it.
    ''' </summary>
    Dim FocalizarGrilla As Boolean

    Dim COD_BARRAS_FE As String

    ''' <summary>
    ''' An Integer field starting at 0.
    ''' </summary>
    Dim DIAS_ENTREVISTA As Integer
    ''' <summary>
    ''' Starts False and, being a field, keeps a value set during one operation until code resets
    ''' it, so a later operation can still see it.
    ''' </summary>
    Dim mbErrorAFIP As Boolean
    ''' <summary>
    ''' Also False by default, so code that reads it before anything sets it sees the no-connection
    ''' state.
    ''' </summary>
    Dim HayInternet As Boolean

End Class
