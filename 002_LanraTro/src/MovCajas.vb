' Backs a DevExpress form whose controls cover three jobs: choosing a date and hour range and
' running a query, showing the resulting movements in a grid with opening and closing totals, and
' entering a new movement with date, account, concept, currency and income or expense amount. The
' constructor builds every declared control through InitializeComponent, so no WithEvents field is
' usable before it returns. The form also owns named in-memory tables, a filter string and a few
' flags. Dispose releases the designer's component container before the base form tears itself
' down.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MovCajas
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the managed path (disposing = True) touches the container; on a finalizer pass
        ' other managed objects may already be gone. The Nothing check covers forms whose designer
        ' code never needed a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both paths so the base XtraForm always releases its own resources, even when the
        ' container branch was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind with Handles clauses; assigning a new control to one of these
    ''' fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents PANEL_CONSULTA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnConsultar As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The hour bounds are plain TextEdit boxes rather than date or time editors, so their contents
    ''' arrive as free text.
    ''' </summary>
    Friend WithEvents txtHoraDesde As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHoraHasta As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The grid, its view and these column and repository editors together define how each movement
    ''' row is displayed and edited in place.
    ''' </summary>
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridLookUpEditMONEDAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCantidadMovimientos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCC_ADD As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtConceptoADD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Income and expense for a new movement are separate SpinEdit fields, so each amount is
    ''' entered as its own numeric value.
    ''' </summary>
    Friend WithEvents txtIngresoADD As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtEgresoADD As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ComboBoxEditMONEDA_ADD As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaADD As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAgregar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Opening and closing figures are shown through LabelControl text, so they hold display
    ''' strings, not numeric values.
    ''' </summary>
    Friend WithEvents txtIngresosInicial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEgresosInicial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSaldoInicial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLimpiarFiltros As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTotalMovimientos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSaldoFinal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFinalEgresos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFinalIngresos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Plain WinForms check boxes sit beside the DevExpress editors; each is paired with a lookup
    ''' of the same subject, account or user.
    ''' </summary>
    Friend WithEvents CheckBoxCUENTA As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUSUARIO As System.Windows.Forms.CheckBox
    Friend WithEvents GridLookUpEditCC_FILTRO As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditUSUARIOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltroConcepto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEditValores As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Starts empty so that no filter text exists until the form assigns one.
    ''' </summary>
    Private FiltroSQL As String = ""
    ''' <summary>
    ''' Each form instance gets its own helper object, created together with the form.
    ''' </summary>
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Each DataTable is created with a fixed TableName at construction time, so the tables exist,
    ''' empty, before any control is bound to them.
    ''' </summary>
    Private tblCC As New DataTable("CUENTAS CAJA")
    Private tblCC_FILTRO As New DataTable("CUENTAS CAJA FILTRO")

    Private tblMonedas As New DataTable("MONEDAS")
    Private tblUsuarios As New DataTable("USUARIOS")
    Private tblCentroCosto As New DataTable("CENTRO COSTO")
    Private tblItems As New DataTable("ITEMS")

    ''' <summary>
    ''' Starts True, so the flag is already set on the very first pass through any code that reads
    ''' it.
    ''' </summary>
    Private Activar As Boolean = True

    ''' <summary>
    ''' Held as Double and starts at zero before any balance has been computed.
    ''' </summary>
    Private SaldoActual As Double = 0

    ''' <summary>
    ''' Public so code outside the form can read it; its type is nested inside this class.
    ''' </summary>
    Public ResultadoSaldos As MovCajas.Saldos

    ''' <summary>
    ''' Starts False; it stays False unless form code sets it.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because until it returns every control field above is
    ''' still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
