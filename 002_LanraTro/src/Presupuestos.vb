' Holds the designer-side declarations of the Presupuestos form: the DevExpress buttons, editors,
' grid lookup, group box and labels, declared WithEvents so handlers can bind to them, and a set
' of numeric, string and flag fields that keep form-level state between calls. Dispose releases
' the designer's component container and then hands off to the XtraForm base.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; on the finalizer path disposing is
        ' False and managed objects are left alone. The Nothing check covers a form whose designer
        ' created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are always
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls, and Friend makes them
    ''' reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents btnCargaRapida As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSucesos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoom As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnPaquetes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSegTelefonico As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdjuntarArchivos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAbrirArchivos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFotos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCargaAvanzada As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnProforma As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEnviarTurno As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEnviarWP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridLookUpEditEP As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView9 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHistorial As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAjustarRepuestos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControlRESPUESTA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents CONTADOR_RESPUESTA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAvisoDebito As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAvisoDebitoVer As DevExpress.XtraEditors.SimpleButton

    Private clone As DataView
    Private IdNexoItemLocal As Integer

    ''' <summary>
    ''' A bare Dim at class level is Private in Visual Basic, so these fields have the same access
    ''' as the ones declared with Private.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Private PañosActual As Double

    Dim ResponsabilidadIVA As String
    Dim EsRI As Boolean

    Dim NroEntidad As String
    ''' <summary>
    ''' Like the other Double fields, these start at 0 and the Boolean fields start at False until
    ''' something assigns them.
    ''' </summary>
    Dim Subtotal As Double
    Dim SubtotalR As Double
    Dim SubtotalS As Double
    Dim SubtotalC As Double
    Dim SubtotalM As Double
    Dim SubtotalO As Double
    Dim Iva As Double
    Dim TotalItem As Double
    Dim CaptionBotonera As String
    Dim PrecioUnitario As Double
    Dim Cantidad As Double
    Dim ExistenciaReal As Double
    Dim ExistenciaMinima As Double
    Dim PuntoPedido As Double

End Class
