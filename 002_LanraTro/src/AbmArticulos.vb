' Declares part of a DevExpress XtraForm class that holds the editors for an article record: its
' code, replacement cost, a web-publishing group, a service group with a unit lookup and unit
' count, a suspended flag, lookup grids and action buttons. The designer container is released on
' disposal before the base form tears down its controls. A constant fixes the "ARTICULOS" table
' name. Three private fields hold an add-new flag and cost and margin values shared by the rest of
' the class.
#Region " Importaciones "

Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress
Imports DevExpress.LookAndFeel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports LanraTro.Recursos

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is created only when the designer adds non-control components,
        ' so it may be Nothing. It is disposed only on explicit disposal (disposing True), never
        ' during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call always runs, even when components is Nothing, so the form's own controls and
        ' handle are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets other code in the assembly reach these controls, and WithEvents lets
    ''' Handles clauses attach event handlers to them.
    ''' </summary>
    Friend WithEvents txtCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPrecioCostoReposicion As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControlWEB As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblInfoWeb As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtInfoWeb As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblValorWeb As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtValorWeb As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents CheckEditPUBLICAR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblFechaPublicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaPublicacion As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtGUID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCargarMercaderia As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckEditPropio As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControlSERVICIO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditUT As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCantUnidades As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditArticuloSuspendido As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' This is a plain Windows Forms CheckBox, unlike the DevExpress CheckEdit controls around it,
    ''' so code that treats the check editors together must handle it separately.
    ''' </summary>
    Friend WithEvents CheckBoxKARDEX As System.Windows.Forms.CheckBox
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnVerMovimientos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLookUpEditCCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView10 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView11 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl

#Region " Campos "

#End Region

#Region " Constantes "

    ''' <summary>
    ''' As a Const, the table name is fixed at compile time, and any code that builds queries from
    ''' it uses exactly this name.
    ''' </summary>
    Private Const NombreTabla As String = "ARTICULOS"

#End Region

#Region " Variables "

    ''' <summary>
    ''' Boolean fields start as False, so the form begins outside add-new mode until code sets this
    ''' flag.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    ''' <summary>
    ''' PrecioCosto and MargenLista both start at 0.0, and as Double values, arithmetic on them
    ''' follows floating-point rounding.
    ''' </summary>
    Private PrecioCosto As Double
    Private MargenLista As Double

#End Region

End Class
