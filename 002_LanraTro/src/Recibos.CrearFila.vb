' Converts a DataRow into a positional object array whose layout depends on the source table name,
' and handles two form events. On close, the form calls BORRAR_BLOQUEO for NombreTabla and for "SU
' PAGO", both keyed by the receipt number from txtNroRecibo passed through MASCARA_CEROS with
' width 8, then sets FG to Nothing. F11 calls GUARDAR and F12 calls CERRAR.
Imports DevExpress.XtraEditors.Controls

Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each case returns its values in the order listed, so reordering a list changes which value
    ''' lands in each array slot.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim SALDO As Double
        Select Case Tabla
            ' Select Case takes the first matching case, so if NombreTabla equals one of the
            ' literal names below, this eleven-field Campos layout wins.
            Case NombreTabla
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), _
                                     dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), _
                                     dr(Campos(8)), dr(Campos(9)), dr(Campos(10))}
            Case "VISTA RECIBOS-SALDOS"
                ' For a provider the balance is negated, so a SALDO of 150.5 becomes -150.5; it is
                ' then placed as the last element.
                If (EsProveedor = True) Then SALDO = CDbl(dr("SALDO")) * -1 Else SALDO = dr("SALDO")
                Return New Object() {dr("ID_RS"), dr("NRO_REC"), dr("CONCEPTO"), dr("ID_CTACTE"),
                                     dr("FECHA_VENCIMIENTO"), dr("FECHA_COMPROBANTE"), dr("DETALLE"), dr("DEBE"),
                                     dr("HABER"), dr("CONTROL"), dr("N_B"), SALDO}
            Case "VISTA RECIBOS-VALORES"
                Return New Object() {dr("ID_RV"), dr("NRO_REC"), dr("ID_TPE"), dr("DESCRIPCION"),
                                     dr("CANTIDAD"), dr("IMPORTE"), dr("COTIZACION"), dr("ID_MONEDA"),
                                     dr("FECHA"), dr("ID_BC"), dr("TITULAR"), dr("NRO_TRAN"),
                                     dr("ID_BP"), dr("ID_TARJETA"), dr("NRO_CUPON"), dr("FECHA_CUPON"),
                                     dr("CUOTAS"), dr("TITULAR_TARJETA"), dr("NRO_TARJETA"), dr("AUTORIZACION"),
                                     dr("RET_TIPO"), dr("RET_NRO"), dr("RET_EMISOR"), dr("RET_FEC_EMISION"),
                                     dr("RET_FEC_OPERACION"), dr("RET_AUX"), dr("RET_BASE"), dr("RET_ALICUOTA"),
                                     dr("RET_IMPORTE"), dr("RET_REFERENCIA"), dr("CHQ_ID_BANCO"), dr("CHQ_IMPORTE"),
                                     dr("CHQ_EMISION"), dr("CHQ_VENCIMIENTO"), dr("CHQ_NRO"), dr("CHQ_NRO_CTA"),
                                     dr("CHQ_LIBRADOR"), dr("CHQ_CUIT"), dr("CHQ_LIBRADO"), dr("CHQ_ENDOSO"),
                                     dr("CHQ_DIFERIDO_B"), dr("CHQ_ENDOSO2"), dr("CHQ_OBSERVACIONES")}
            Case "TIPOS PAGO ENTIDAD"
                Return New Object() {dr("ID_TPE"), dr("TPE")}

            Case "VISTA COMBOBOX CTACTE SALDOS"
                Return New Object() {dr("ID_CTACTE"), dr("REFERENCIA"), dr("CONTROL"), dr("ID_ENTIDAD")}
        End Select
        ' A table name matching no case returns Nothing.
        Return Nothing
    End Function
    Private Sub Recibos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both calls build their key the same way from the same text box.
        BORRAR_BLOQUEO(NombreTabla, MASCARA_CEROS(txtNroRecibo.Text, 8))
        BORRAR_BLOQUEO("SU PAGO", MASCARA_CEROS(txtNroRecibo.Text, 8))
        FG = Nothing
    End Sub

    Private Sub Recibos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

End Class
