' Declares the controls and form-level state of a DevExpress form: check boxes, a picture edit, a
' group and a panel, buttons, labels, a progress bar, a picture box and a button edit, each
' declared WithEvents so handlers can attach through Handles clauses. The constructor builds them
' through InitializeComponent. Dispose releases the components container before the base form's
' cleanup. Fields hold two cancel flags, a closing flag, a new-item counter, 37 column names and a
' 72-slot string array.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RPT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RCPT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPAT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RMGTI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RMGTD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CFRENTE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CREJS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RREJS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RFRENTE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CPC As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RPC As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControlBOTONERA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnBajada2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtEstado As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCancelar3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

    Dim mbCerrar As Boolean = False
    ''' <summary>
    ''' Starts as Nothing until assigned, so any use before assignment must allow for a null
    ''' reference.
    ''' </summary>
    Dim IdArticuloSeleccionado As String
    ''' <summary>
    ''' Declared with an upper bound of 71, so NombreAutoparte holds 72 slots, indices 0 through 71. Every slot
    ''' starts as Nothing, not as an empty string.
    ''' </summary>
    Dim NombreAutoparte(71) As String
    ''' <summary>
    ''' Holds 37 column names in a fixed order, so index 0 is ID_ARTICULO and index 36 is KARDEX_B.
    ''' </summary>
    Dim Campos As String() = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", "ID_MONEDA", "ID_UM", "ID_TI", _
"ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", "PRECIO_COSTO", "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", _
"EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", _
"GUID", "PROPIO_B", "ID_UT", "UNIDADES", "BAJA_B", "KARDEX_B"}
    Dim cancelar As Boolean = False
    Dim ItemsNuevos As Integer = 0
    ''' <summary>
    ''' Kept separate from cancelar above; both start False, and nothing shown links the two.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the call when disposing is False or no container was created, avoiding a
        ' null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the container was released, so the base form always gets its own
        ' cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
