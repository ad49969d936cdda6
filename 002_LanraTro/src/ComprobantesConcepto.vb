' Holds the designer-generated half of a DevExpress XtraForm: its spin, text, date, memo, check,
' radio, grid lookup, group, panel, label and button editors, declared as WithEvents fields, plus
' private working fields and the Dispose override. WithEvents lets handlers in the other part of
' the partial class attach to these controls through Handles clauses. Dispose releases the
' designer's component container before handing off to the base form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Numeric spin editors, unlike the plain TextEdit fields below, constrain input to numbers, so
    ''' code reading them gets a numeric value rather than free text.
    ''' </summary>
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
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaCot As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A grid lookup shows a dropdown grid of rows to pick from, not a simple list; its popup grid
    ''' view is configured by the designer.
    ''' </summary>
    Friend WithEvents GridLookUpEditMONEDAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCotMoneda As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnulada As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlFISCAL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAñoFiscal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMesFiscal As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlIMPUTACION As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RadioGroupFormaImputacion As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelControlPIE As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtSubtotal As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckIva As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTipoOperacion As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A ButtonEdit is a text box with embedded buttons, and its button clicks are raised as events
    ''' on this single control.
    ''' </summary>
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

    ''' <summary>
    ''' No initializers, so until other code assigns them the numbers start at 0, the Booleans at
    ''' False and the Strings at Nothing.
    ''' </summary>
    Private IdNexoItemLocal As Integer
    Private mbAddNewFlag As Boolean
    Private ResponsabilidadIVA As String
    Private EsRI As Boolean
    Private NroEntidad As String
    Private Subtotal As Double
    Private Iva As Double
    Private TotalItem As Double
    Private CaptionBotonera As String
    Private LimiteCredito As Double
    Private SaldoActual As Double
    Private IvaActual As String
    Private IvaUnico As Double
    Private IvaNuevo As String
    Private IvaViejo As String
    Private Referencia As String

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when the designer created no components needing disposal. The
        ' disposing flag is False on the finalizer path, where managed objects must not be
        ' touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form still releases its own handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
