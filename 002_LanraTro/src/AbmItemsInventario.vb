' Declares part of a DevExpress XtraForm that the Windows Forms designer maintains, alongside a
' few private fields holding form state. Disposal releases the designer's component container
' before handing off to the base form.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AbmItemsInventario
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is true only on an explicit Dispose call, so the container is released then
        ' and skipped during finalization; the null check covers a form that never created
        ' designer components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases and after the container, so the form's own handles go
        ' last.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckEditPUBLICAR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtValorWeb As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtInfoWeb As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblValorWeb As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInfoWeb As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFechaPublicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLookUpEditCCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl

    ' ********************************************************************************************************
    '
    '       Declaraciones
    '
    ' ********************************************************************************************************

    Private mbAddNewFlag As Boolean  'Indica una nueva entrada 

    ''' <summary>
    ''' Being Const, this table name is fixed at compile time and identical for every instance.
    ''' </summary>
    Private Const NombreTabla As String = "ARTICULOS"            ' Obtenemos la tabla principal del formulario

    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private PrecioCosto As Double

End Class
