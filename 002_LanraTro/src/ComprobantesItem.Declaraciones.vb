' Declares the working state of the ComprobantesItem form: option flags, empty named DataTables
' and the ordered list of voucher column names. It also handles the form going away. On close it
' may open the Recibos dialog and resets a shared flag, and on dispose it restores the main
' screen's cursor.
Imports DevExpress.XtraBars
Imports System.Windows.Forms

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Each table is created empty and only its TableName is set here.
    ''' </summary>
    Dim tbl As New DataTable("COMPROBANTE")
    Dim tblTC As New DataTable("TC")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Dim tblMonedas As New DataTable("MONEDAS")
    Dim tblIVA As New DataTable("IVA")
    Dim tblCC As New DataTable("CC")
    Dim tblDepositos As New DataTable("DEPOSITOS")
    Dim tblLP As New DataTable("LISTA PRECIOS")
    Dim tblItems As New DataTable("CP ITEMS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Dim tblCodArticulos As New DataTable("COD ARTICULOS")
    Dim mbAddNewFlag As Boolean = False
    Dim mbCerrar As Boolean = False
    ''' <summary>
    ''' Column names in a fixed order starting with ID_CP, so any code that reads this array by
    ''' position depends on that order.
    ''' </summary>
    Dim Campos() As String = {"ID_CP", "FECHA", "ID_ENTIDAD", "ID_TC", "LETRA", "TALONARIO", "NRO", "CAI", "ID_MONEDA", _
                              "COT_MONEDA", "COT_FECHA", "OBSERVACIONES", "ID_TI", "SUBTOTAL", "DESCUENTO", "EXENTO", "GRAVADO", _
                              "IVA", "IVA21", "IVA27", "IVA105", "PER_IVA", "PER_IB", "PER_IB_PCIA", "IMP_INT", "TOTAL", "MES_FISCAL", _
                              "AÑO_FISCAL", "ANULADA_B", "CONTROL", "FECHA_VENC", "PAGO_CONTADO_B", "REFERENCIA", "CONCEPTO_B", _
                              "PROVEEDOR_B", "DESC_PORC_B", "DESTINO", "TAL_REFNC", "NRO_REFNC", "ID_USUARIO", "CAE", "FECHA_CAE", "ID_CC", _
                              "ID_DEPOSITO", "IVA_OTROS", "LP", "DESC_LP", "ALICUOTA_IB"}
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Dim ActualizarImportes As Boolean = True
    Dim EmitirRecibo As Boolean = False
    Dim EmitirRemito As Boolean = False
    Dim EmitirOP As Boolean = False
    Dim Leyenda As String = ""
    Dim Referencia As String = ""
    Dim coef As Integer = 1
    Dim IvaCalculo As String = "0"
    Dim Balancear As Boolean = True
    Dim FEManual As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Turns on DevExpress form skins once the components have been built.
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub ComprobantesItem_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' Puts the main screen's cursor back to the default as soon as this form is disposed.
        PantallaPrincipal.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The cash, the settlement and the payment order were done in FormClosing and no number is
    ''' reserved here; what is left is the receipt FormClosing asked for on a cash sale (Recibos
    ''' takes -6 as coming from this form) and the shared state.
    ''' </summary>
    Private Sub ComprobantesItem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both conditions must hold: a receipt was requested and the shared EsProveedor flag is
        ' False.
        If EmitirRecibo = True And USR_VariablesGlobalesProyecto.EsProveedor = False Then
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            USR_VariablesGlobalesProyecto.IdRegistroActual = "-6"
            ' Pauses the UI thread for 1.5 seconds before the receipt dialog opens.
            Threading.Thread.Sleep(1500)
            ' ShowDialog blocks until Recibos closes, and the next line then disposes that dialog.
            Recibos.ShowDialog()
            Recibos.Dispose()
        End If
        ' These lines run whether or not a receipt was shown, so EnNegro is False again for
        ' whichever screen runs next.
        FG = Nothing
        USR_VariablesGlobalesProyecto.EnNegro = False
    End Sub
End Class
