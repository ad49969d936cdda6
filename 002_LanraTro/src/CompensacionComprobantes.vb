' Declares the designer-side fields of a DevExpress form: header labels, an entity lookup, a
' balances grid with in-cell editors, an apply button, a total spin editor and a button editor. It
' also holds three private members. Its Dispose override releases the designer's component
' container before handing off to the base form.
Imports KRN_FuncionesGenerales
Imports System.Data
Imports DevExpress.XtraEditors


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no non-visual components, so the check
        ' avoids a null call; disposing is False on the finalizer path, where managed objects must
        ' not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, with or without components, so the form's own
        ' resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses;
    ''' reassigning a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtNroMOV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEtiqueta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEnLetras As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCUIT_EMPRESA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLETRA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLookUpEditENTIDADES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControlSALDOS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControlSALDOS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSaldos As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are editors that the grid creates inside cells of the columns they are
    ''' assigned to, rather than standalone controls on the form.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditCTACTE As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEditFECHAS As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEditFLOAT As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAplicarSaldos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A SpinEdit holds a numeric EditValue, so any code reading it must convert from Object.
    ''' </summary>
    Friend WithEvents txtTotalSaldos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtTE As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEMPRESA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtinfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

#Region "Membres "

    Private Const NombreTabla As String = "MI"
    ''' <summary>
    ''' Starts as False until some code assigns it.
    ''' </summary>
    Private mbAddNewFlag As Boolean

    ''' <summary>
    ''' Remains Nothing until assigned, so any member access before assignment raises a
    ''' NullReferenceException.
    ''' </summary>
    Private clone As DataView

#End Region

End Class
