' Designer-managed portion of the ComprobantesStock form: it frees the component container on
' disposal and declares a grid column, a label, a total text box and private per-form state
' fields.
Imports System.Data
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed on an explicit Dispose call (disposing True) and only if
        ' it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal always runs, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTotalComprobante As DevExpress.XtraEditors.TextEdit

#Region "Declaraciones"
    Private ComprobanteStock As String
    Private IdNexoItemLocal As Integer
    Private mbAddNewFlag As Boolean
    ''' <summary>
    ''' Each form instance builds its own FuncionesGenerales helper at construction.
    ''' </summary>
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Private CaptionBotonera As String
    Private TotalComprobante As Double
    Private Referencia As String
    Private Talonario As String
    Private NroMOV As String
#End Region

End Class
