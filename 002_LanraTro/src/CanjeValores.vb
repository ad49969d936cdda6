' Designer-side part of a DevExpress form that holds the form's shared state: data tables for
' incoming and outgoing value movements and their types, per-payment-kind totals, and cleanup of
' designer components on disposal.
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CanjeValores
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose and only when the
        ' designer created one; the finalizer path skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs last, after the owned components are released.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Dim mbAddNewFlag As Boolean
    Dim tbl As New DataTable(NombreTabla)
    Dim tblIngresos As New DataTable("MOVIMIENTOS-VALORES INGRESOS")
    Dim tblEgresos As New DataTable("MOVIMIENTOS-VALORES EGRESOS")
    Dim tblTipoIngresos As New DataTable("TIPOS INGRESOS")
    Dim tblTipoEgresos As New DataTable("TIPOS EGRESOS")
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Dim clone As DataView
    Dim Campos() As String = {"ID_MOV", "FECHA_MOV", "TALONARIO", "NRO_MOV", "TOTAL_MOV", "OBSERVACIONES", "REFERENCIA", "ANULADO_B"}
    Dim ComboConceptos As New RepositoryItemComboBox
    ''' <summary>
    ''' Separate Double accumulators per payment kind, each starting at zero until set.
    ''' </summary>
    Dim TotalEfectivo As Double
    Dim TotalTransferencia As Double
    Dim TotalTarjeta As Double
    Dim TotalCheques As Double
    Dim ObservacionesMovimientos As String
    Dim TextBoton As String


    Dim m_cancelar As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
