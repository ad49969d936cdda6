' Declares the controls and private state of a DevExpress XtraForm partial class and overrides
' Dispose so that its component container is released together with the form. The controls are
' declared WithEvents, so handlers elsewhere in the class can attach to them through Handles
' clauses. The private fields hold a table name, a flag, a DataView and running totals per payment
' kind, which the class shares between its methods.
Imports DevExpress.XtraEditors
Imports KRN_FuncionesGenerales
Imports KRN_BaseDatos
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing is True) and only if
        ' one was created, because components stays Nothing when no container-owned components
        ' exist.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are released even when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend exposes each control to the rest of the assembly, and WithEvents wires its events for
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAplicarSaldos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLookUpEditENTIDADES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEMPRESA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblRetIIBB As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRetIVA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRG As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRetGan As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtRetIVA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtRetIIBB As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

    Private Temporal As String

    Private Const NombreTabla As String = "OP"



    Private mbAddNewFlag As Boolean

    Dim clone As DataView


    'PARA AUTORIZACIONES
    Private TotalEfectivo As Double
    ''' <summary>
    ''' Each total is a Double that starts at 0 when the form is constructed, so a total stays zero
    ''' until code assigns it.
    ''' </summary>
    Private TotalTransferencia As Double
    Private TotalTarjeta As Double
    Private TotalRetencionIva As Double
    Private TotalRetencionIvaIB As Double
    Private TotalRetencionIvaGanancias As Double

    Private TotalRetencionIvaSUSS As Double

    Private TotalCheques As Double
    Private TotalChequesPropios As Double
    Private TotalDebitoAutomatico As Double
    Dim ObservacionesOP As String


    ''' <summary>
    ''' Class-level Dim is Private: CoefIIBB and NroRetencion start at 0, and Ref starts as Nothing,
    ''' not an empty string.
    ''' </summary>
    Dim CoefIIBB As Double
    Dim NroRetencion As Integer
    Dim Ref As String

End Class
