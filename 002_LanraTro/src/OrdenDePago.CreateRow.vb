' Turns a DataRow into an object array whose layout depends on the table or view name, and handles
' closing the OrdenDePago form and its function keys. CreateRow chooses the column order by name.
' The form-level NombreTabla and Campos supply the main table's columns, and EsProveedor sets the
' sign of the balance. On close, the form releases two locks built from txtNroOP and clears FG.
' F11 and F12 call GUARDAR and CERRAR only when the matching toolbar buttons are visible.
Imports LanraTro.USR_VariablesGlobalesProyecto

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    'CONSTANTES DE ESTE FORMULARIO

    'VARIABLES A NIVEL DE FORMULARIOS
    'LAS UTILIZA; GUARDAR, CANCELAR, ETC
    'FUNCION INTERCAMBIO DE TABLAS FECH ROW
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        ' Callers read the returned values by position, so the order inside each Case matters. A
        ' name that matches no Case returns Nothing instead of raising an error.
        Select Case Tabla

            ' Uses Campos(0) to Campos(13), so Campos needs at least 14 entries and each must be a
            ' column of dr. The values come out in the same order as the Campos entries.
            Case NombreTabla '##################################################
                Return New Object() {dr.Item(Campos(0)), _
                                      dr.Item(Campos(1)), _
                                      dr.Item(Campos(2)), _
                                      dr.Item(Campos(3)), _
                                      dr.Item(Campos(4)), _
                                      dr.Item(Campos(5)), _
                                      dr.Item(Campos(6)), _
                                      dr.Item(Campos(7)), _
                                      dr.Item(Campos(8)), _
                                      dr.Item(Campos(9)), _
                                      dr.Item(Campos(10)), _
                                      dr.Item(Campos(11)), _
                                      dr.Item(Campos(12)), _
                                      dr.Item(Campos(13))}


            Case "VISTA OP-SALDOS" '################################
                ' The balance is kept for a supplier and negated otherwise. For example, SALDO 150
                ' gives 150 when EsProveedor is True and -150 when it is False. CDbl raises an
                ' error if SALDO holds DBNull.
                Dim SALDOD As Double
                If EsProveedor = True Then
                    SALDOD = CDbl(dr("SALDO"))
                Else
                    SALDOD = CDbl(dr("SALDO")) * -1
                End If
                ' The adjusted SALDOD goes in the twelfth and last position, replacing the raw
                ' SALDO column.
                Return New Object() {dr.Item("ID_RS"), _
                                      dr.Item("NRO_OP"), _
                                      dr.Item("CONCEPTO"), _
                                      dr.Item("ID_CTACTE"), _
                                      dr.Item("FECHA_VENCIMIENTO"), _
                                      dr.Item("FECHA_COMPROBANTE"), _
                                      dr.Item("DETALLE"), _
                                      dr.Item("DEBE"), _
                                      dr.Item("HABER"), _
                                      dr.Item("CONTROL"), _
                                      dr.Item("N_B"), _
                                      SALDOD}


            Case "VISTA OP-VALORES" '##################################################
                ' Returns 30 values. They are copied straight from the row with no conversion, so
                ' DBNull values in the retention and cheque fields pass through unchanged.
                Return New Object() {dr.Item("ID_RV"), _
                                      dr.Item("NRO_OP"), _
                                      dr.Item("ID_TPE"), _
                                      dr.Item("DESCRIPCION"), _
                                      dr.Item("CANTIDAD"), _
                                      dr.Item("IMPORTE"), _
                                      dr.Item("COTIZACION"), _
                                      dr.Item("ID_MONEDA"), _
                                      dr.Item("FECHA"), _
                                      dr.Item("ID_BC"), _
                                      dr.Item("TITULAR"), _
                                      dr.Item("ID_BP"), _
                                      dr.Item("NRO_TRAN"), _
                                      dr.Item("RET_TIPO"), _
                                      dr.Item("RET_NRO"), _
                                      dr.Item("RET_EMISOR"), _
                                      dr.Item("RET_FEC_EMISION"), _
                                      dr.Item("RET_FEC_OPERACION"), _
                                      dr.Item("RET_AUX"), _
                                      dr.Item("RET_BASE"), _
                                      dr.Item("RET_ALICUOTA"), _
                                      dr.Item("RET_IMPORTE"), _
                                      dr.Item("RET_REFERENCIA"), _
                                      dr.Item("CHQ_ID"), _
                                      dr.Item("CHQ_NRO"), _
                                      dr.Item("CHQ_EMISION"), _
                                      dr.Item("CHQ_VTO"), _
                                      dr.Item("CHQ_ENTREGADOA"), _
                                      dr.Item("CHQ_DIFERIDO_B"), _
                                      dr.Item("ID_CH")}

            Case "TIPOS PAGO ENTIDAD" '###################################################
                ' Returns a two-element pair: the payment type id, then its text.
                Return New Object() {dr.Item("ID_TPE"), dr.Item("TPE")}

            Case "VISTA COMBOBOX CTACTE SALDOS" '###########################################
                Return New Object() {dr.Item("ID_CTACTE"), _
                                     dr.Item("REFERENCIA"), _
                                     dr.Item("CONTROL"), _
                                     dr.Item("ID_ENTIDAD")}
            ' Callers must handle Nothing for any unrecognised name.
            Case Else
                Return Nothing
        End Select
    End Function

    Private Sub OrdenDePago_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both lock kinds are removed with the same key: the order number from txtNroOP passed
        ' through MASCARA_CEROS with width 8. The key has to be built this way so it can match how
        ' the lock was registered.
        USR_SQL.BORRAR_BLOQUEO("ORDEN PAGO", USR_SQL.MASCARA_CEROS(Me.txtNroOP.Text, 8))
        USR_SQL.BORRAR_BLOQUEO("NUESTRO PAGO", USR_SQL.MASCARA_CEROS(Me.txtNroOP.Text, 8))
        'objetos del proyecto
        FG = Nothing
    End Sub
    Private Sub OrdenDePago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'OPCIONES ENCONTRADAS EN LOS FORMULARIOS, SEGUN TIPO
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F11
                ' F11 saves only while the first toolbar button is shown.
                If BOTONERA.Properties.Buttons(0).Visible = False Then Exit Sub
                GUARDAR()

            Case Windows.Forms.Keys.F12
                ' F12 is ignored only when buttons 1 and 3 are both hidden. If either one is
                ' visible, CERRAR runs.
                If BOTONERA.Properties.Buttons(1).Visible = False And BOTONERA.Properties.Buttons(3).Visible = False Then Exit Sub
                CERRAR()
        End Select

    End Sub

End Class
