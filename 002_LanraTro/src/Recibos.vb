' Designer half of the Recibos XtraForm: it releases the designer component container on disposal
' and declares the grid columns, lookup editors, label and button edit that the form's controls
' use. It also holds per-instance state: a fixed table-name constant, a Boolean flag, a DataView
' field, eight Double totals and a String for receipt notes.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports LanraTro.KRN_FuncionesGenerales
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call frees the container, and components stays Nothing when no
        ' designer component required one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both branches, so the form's own handle and child controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' As a repository item, this in-place editor can be shared by every grid column assigned to
    ''' it.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditCTACTE As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

    Private Const NombreTabla As String = "RECIBOS"
    Private mbAddNewFlag As Boolean
    ' Declaro la tabla de vinculada al FORMS
    Dim clone As System.Data.DataView
    ''' <summary>
    ''' Each Double total starts at 0.0 for every new form instance, so any accumulation begins from
    ''' zero.
    ''' </summary>
    Dim TotalEfectivo As Double
    Dim TotalTransferencia As Double
    Dim TotalTarjeta As Double
    Dim TotalRetencionIva As Double
    Dim TotalRetencionIvaIB As Double
    Dim TotalRetencionIvaGanancias As Double
    Dim TotalRetencionIvaSUSS As Double
    Dim TotalCheques As Double
    ''' <summary>
    ''' This field starts as Nothing until code assigns it.
    ''' </summary>
    Dim ObservacionesRecibo As String
End Class
