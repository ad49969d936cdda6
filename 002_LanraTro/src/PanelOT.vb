' Designer half of a DevExpress XtraForm whose constructor builds the controls and whose Dispose
' releases the components container before base disposal.
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PanelOT
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents tit16 As System.Windows.Forms.Label
    Friend WithEvents btn15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tit15 As System.Windows.Forms.Label

    Private Indice As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only explicit disposal touches components, and it is skipped when the container was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
