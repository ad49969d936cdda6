' Declares part of a DevExpress form: its designer-held editors, labels, grid lookup, radio groups
' and buttons, a table-name constant, three private state fields, and the Dispose override that
' releases the designer's component container.
Imports LanraTro.CLN_Varios
Imports LanraTro.CLN_Entidades
Imports LanraTro.Funciones
Imports LanraTro.CLN_AccesoDatos
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AbmEntidades
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers declared with Handles attach to these controls, and Friend
    ''' exposes them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSaldosPendientes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupCTACTE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblRG As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditRG As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView13 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CheckBoxFCE As System.Windows.Forms.CheckBox
    Friend WithEvents btnEmails As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroupFCE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl

    Private Const NombreTabla As String = "ENTIDADES"


    ''' <summary>
    ''' These fields start as False, False and Nothing until other code of the class assigns them.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private ItemCorrecto As Boolean 'Item Correcto para Agregar o para Grabar Cambios
    Private IdRegistroActualLocal As String

    'System.Windows.Forms.Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, meaning the call came from Dispose
        ' rather than the finalizer. The container may be Nothing when no component needed it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own resources are always freed.
        MyBase.Dispose(disposing)
    End Sub
End Class
