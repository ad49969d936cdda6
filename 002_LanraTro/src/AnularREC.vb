' Voids a receipt identified by a booklet number and a receipt number, and reverses what the
' receipt recorded. Leaving either number field pads it and rebuilds the shared Referencia, using
' the SP-X prefix when EnNegro is set and RC-X otherwise, then shows the receipt's detail. F11 or
' the void button runs GUARDAR, which calls ANULAR_COMPROBANTE; the form closes only if that
' returns True. ANULAR_COMPROBANTE validates the input, asks for confirmation and a typed code,
' undoes each payment value by type, deletes or reopens account entries, and finally flags the
' receipt as voided. CONSULTAR_VALOR and EJECUTAR_COMANDO open a fresh connection on every call
' and report failure as "..." or False.
Imports DevExpress.XtraEditors

Public Class AnularREC

    ''' <summary>
    ''' Only ACTUALIZAR_DETALLE and btnVer_Click rebuild this, so it holds whatever the two fields
    ''' contained at their last focus loss or Ver click; ANULAR_COMPROBANTE reads it without
    ''' rebuilding it.
    ''' </summary>
    Dim Referencia As String
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Only CERRAR sets this, so it is the single way past the close block in FormClosing.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub txtNroTalonario_LostFocus(sender As Object, e As System.EventArgs) Handles txtNroTalonario.LostFocus
        ' The 4 here and the 8 in the receipt handler are the widths of the two number parts of
        ' the reference; the padded text is what goes into Referencia.
        txtNroTalonario.Text = MASCARA_CEROS(txtNroTalonario.Text, 4)
        Call ACTUALIZAR_DETALLE()
    End Sub

    Private Sub txtNroComprobante_LostFocus(sender As Object, e As System.EventArgs) Handles txtNroComprobante.LostFocus
        txtNroComprobante.Text = MASCARA_CEROS(txtNroComprobante.Text, 8)
        Call ACTUALIZAR_DETALLE()
    End Sub

    ''' <summary>
    ''' Builds the reference from the padded fields. For example, with EnNegro False, booklet "0001"
    ''' and receipt "00000123" give "RC-X-0001-00000123". That string is looked up by
    ''' DEVOLUCION_DETALLE_REC and later used by every query in ANULAR_COMPROBANTE.
    ''' </summary>
    Private Sub ACTUALIZAR_DETALLE()

        ' EnNegro is shared outside this form. Load resets it to False, so the RC-X branch applies
        ' here unless other code changes it while the form is open.
        If EnNegro Then
            Referencia = "SP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Else
            Referencia = "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        End If
        lblDetalleEntidad.Text = DEVOLUCION_DETALLE_REC(Referencia)
        lblDetalleEntidad.Refresh()
    End Sub

    Private Sub AnularREC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the helper instance held in FG once the form is gone.
        FG = Nothing
    End Sub

    Private Sub AnularREC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is blocked unless CERRAR set m_cancelar. The title-bar close button does
        ' nothing, and only F12, Salir, or a successful void closes the form.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub AnularREC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' These keys mirror the two BOTONERA buttons, so both paths end in the same GUARDAR and
        ' CERRAR calls.
        Select Case e.KeyCode
            Case Keys.F12
                Call CERRAR()
            Case Keys.F11
                Call GUARDAR()
        End Select
    End Sub

    Private Sub AnularREC_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Forces the RC-X prefix for every reference this form builds, unless EnNegro is changed
        ' after load.
        EnNegro = False
    End Sub

    Private Sub txtLETRA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown

    End Sub

    ''' <summary>
    ''' Returns True only after validation, confirmation, every reversal step and the final voided
    ''' flag have all succeeded. Each failure shows a message and returns False. Every helper call
    ''' commits on its own connection, so an early Return leaves earlier deletes and updates in
    ''' place.
    ''' </summary>
    Private Function ANULAR_COMPROBANTE() As Boolean

        ' The Return sits inside the OK test, so the focus move and the exit both depend on the
        ' dialog's result.
        If txtNroTalonario.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtNroTalonario.Select()
                Return False
            End If
        End If

        If txtNroComprobante.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtNroComprobante.Select()
                Return False
            End If
        End If

        Dim ID_REC As String
        ' The ANULADO_B <> 1 filter means "..." comes back both for a missing receipt and for one
        ' already voided. It also comes back when the query itself fails.
        ID_REC = CONSULTAR_VALOR("Select ID_REC,REFERENCIA from [RECIBOS] where REFERENCIA=@REFERENCIA and ANULADO_B <> 1", "ID_REC", _
                                 New SqlClient.SqlParameter("@REFERENCIA", Referencia))

        If ID_REC = "..." Then
            If XtraMessageBox.Show("El comprobante solicitado no existe en el sistema o se anuló anteriormente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtNroTalonario.Select()
                Return False
            End If
        End If

        Dim ANULADO As String
        ' This query has no voided filter, so it acts as a second guard. The stored value is
        ' compared as text, and both spellings are accepted.
        ANULADO = CONSULTAR_VALOR("Select ANULADO_B,REFERENCIA from [RECIBOS] where REFERENCIA=@REFERENCIA", "ANULADO_B", _
                                  New SqlClient.SqlParameter("@REFERENCIA", Referencia))
        If ANULADO = "True" Or ANULADO = "Verdadero" Then
            If XtraMessageBox.Show("El comprobante solicitado ya se encuentra anulado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtNroTalonario.Select()
                Return False
            End If
        End If

        ' Only the receipt number is passed here, not the booklet number or the full reference.
        If HABILITA_ANULACION_REC(txtNroComprobante.Text) = False Then
            XtraMessageBox.Show("No se puede anular este comprobante, posee valores asociados que no se pueden revertir.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim CONTROL As String
        Dim DETALLE As String
        Dim ID_CLIENTE As String
        Dim REFERENCIA_CTACTE As String
        If XtraMessageBox.Show("Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Anulación Comprobante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The user has to retype this number exactly. Cancelling the InputBox gives an empty
            ' string, which fails IsNumeric; keeping the default "0" fails the zero check. The
            ' final test compares text, so "4821" with a leading space passes IsNumeric but does
            ' not match "4821".
            Dim MU_STR As String = CStr(GetRandom(1000, 9999))
            Dim VERIFICACION As String = InputBox("Ingrese el Número que figura entre paréntesis" & vbCrLf & "( " & MU_STR.ToString & " ):", "Validación", "0")
            If IsNumeric(VERIFICACION) = False Then Return False
            If CDbl(VERIFICACION) = 0 Then
                Return False
            End If
            If MU_STR <> VERIFICACION Then Return False
        Else
            Return False
        End If

        ' Con stays open with DR reading throughout the loop, while every helper called inside the
        ' loop opens its own connection.
        Dim Con As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim Cmd As New SqlClient.SqlCommand

            Con.Open()
            ' Each row is one payment value of the receipt. Rows are matched on the receipt number
            ' alone, without the booklet number.
            Cmd = New SqlClient.SqlCommand("SELECT NRO_REC,TPE,CHQ_NRO,CANTIDAD,ID_MONEDA,COTIZACION,ID_BP,IMPORTE from [VISTA RECIBOS-VALORES] WHERE NRO_REC=@NRO_REC", Con)
            Cmd.Parameters.AddWithValue("@NRO_REC", txtNroComprobante.Text)
            Dim DR As SqlClient.SqlDataReader = Cmd.ExecuteReader
            While DR.Read

                ' TPE values not listed below fall through without any action, and the loop moves
                ' on to the next value.
                Select Case DR.Item("TPE")

                    Case "Efectivo"

                        DETALLE = "Cobro Recibo RC-X-"
                        CONTROL = "RECIBO"
                        ' Reverses the cash entry against the account that DEVOLUCION_PRIMARIA
                        ' finds for "Recibo". A False result only shows a warning, and the void
                        ' carries on.
                        If MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True), _
                                           IdSucursalActiva, _
                                           IdUsuarioActivo, _
                                           "Anulación " & "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, _
                                           False, _
                                           DR.Item("CANTIDAD"), _
                                           DR.Item("ID_MONEDA"), _
                                           1, _
                                           "EFECTIVO", _
                                           "Anulación REC", _
                                           "01/01/1980", _
                                           "1") = False Then
                            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            End If
                        End If

                    Case "Retención"

                        ' Removes retentions by the RC-X reference even when EnNegro is set.
                        ' Unlike the cash branches, a failure here aborts the whole void.
                        If EJECUTAR_COMANDO("Delete from [RETENCIONES RECIBIDAS] where RET_REFERENCIA=@RET_REFERENCIA", _
                                            New SqlClient.SqlParameter("@RET_REFERENCIA", "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text)) = False Then
                            XtraMessageBox.Show("No se puede eliminar la retención, se encontró un error en la operación 435.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                    Case "Tarjeta Crédito"

                        'Si MOVIENTO CAJA devuelve TRUE quiere decir que aun no se realizó por reformas, para evitar inconsistencias se continua la anulación
                        If MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True), _
                                           IdSucursalActiva, _
                                           IdUsuarioActivo, _
                                           "Anulación " & "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, _
                                           False, _
                                           DR.Item("CANTIDAD"), _
                                           DR.Item("ID_MONEDA"), _
                                           1, _
                                           "TARJETA", _
                                           "Anulación REC", _
                                           "01/01/1980", _
                                           "1") = False Then
                            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            End If
                        End If

                    Case "Cheque"
                        'Obtengo el ID_CLIENTE de la tabla recibos para obtener el ID_ENTIDAD de VISTA_ENTIDADES_CLIENTE -> ENTIDAD_PAGO
                        ID_CLIENTE = DEVOLUCION_PRIMARIA_SQL("Select NRO_REC,ID_CLIENTE from [VISTA REC] where NRO_REC=" & CType(txtNroComprobante.Text, Integer), "ID_CLIENTE")
                        If ID_CLIENTE = "..." Then
                            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 5.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                        ID_CLIENTE = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD_PAGO from [VISTA ENTIDADES CLIENTE] where ID_ENTIDAD=" & ID_CLIENTE, "ENTIDAD_PAGO")
                        If ID_CLIENTE = "..." Then
                            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 5.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                        'Antes de eliminar el VDT, obtengo su ID
                        REFERENCIA_CTACTE = CONSULTAR_VALOR("Select ID,NRO_COMPROBANTE,REFERENCIA,IMPORTE from [VISTA VDT] where REFERENCIA=@REFERENCIA" _
                                                            & " and NRO_COMPROBANTE=@NRO_COMPROBANTE" _
                                                            & " and IMPORTE=" & FORMATO_IMPORTE(DR.Item("IMPORTE")), "ID", _
                                                            New SqlClient.SqlParameter("@REFERENCIA", Referencia), _
                                                            New SqlClient.SqlParameter("@NRO_COMPROBANTE", CStr(DR.Item("CHQ_NRO"))))
                        If REFERENCIA_CTACTE = "..." Then
                            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 10.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                        ' The cheque check gets the paying entity and the VDT id. Only after it
                        ' passes is the VDT row deleted and the cash entry reversed, in that
                        ' order.
                        If HABILITA_ANULACION_CHEQUE(ID_CLIENTE, REFERENCIA_CTACTE) = False Then
                            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 4.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        Else
                            If EJECUTAR_SQL("delete from [VDT] where ID=" & REFERENCIA_CTACTE) = False Then
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 7.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If

                            'Si MOVIENTO CAJA devuelve TRUE quiere decir que aun no se realizó por reformas, para evitar inconsistencias se continua la anulación
                            If MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True), _
                                               IdSucursalActiva, _
                                               IdUsuarioActivo, _
                                               "Anulación " & "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, _
                                               False, _
                                               DR.Item("CANTIDAD"), _
                                               DR.Item("ID_MONEDA"), _
                                               1, _
                                               "CHEQUE", _
                                               "Anulación REC", _
                                               "01/01/1980", _
                                               "1") = False Then
                                If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                End If
                            End If

                        End If

                End Select

            End While

            ' A second connection is used so this reader can stay open while EJECUTAR_COMANDO
            ' writes to CTACTE from its own connections.
            Dim con_sucursal As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Try
                'Elimino los registros de las cuentas

                Dim cmd_sucursal As New SqlClient.SqlCommand
                con_sucursal.Open()

                ' Works on every account entry whose REF_CTACTE is this receipt's reference. An
                ' entry whose own REFERENCIA starts with "AN" ("AD" when EnNegro is set) is
                ' deleted. Any other entry reopens every row sharing its CONTROL by setting
                ' SALDADO_B to 0.
                cmd_sucursal = New SqlClient.SqlCommand("Select REFERENCIA,CONTROL,REF_CTACTE,REF_CTACTE2 from [CTACTE] where REF_CTACTE=@REF_CTACTE", con_sucursal)
                cmd_sucursal.Parameters.AddWithValue("@REF_CTACTE", Referencia)
                Dim dr_sucursal As SqlClient.SqlDataReader = cmd_sucursal.ExecuteReader
                While dr_sucursal.Read
                    CONTROL = dr_sucursal.Item("CONTROL")
                    ID_CLIENTE = dr_sucursal.Item("REF_CTACTE")

                    If EnNegro Then
                        DETALLE = "AD"
                    Else
                        DETALLE = "AN"
                    End If

                    If dr_sucursal.Item("REFERENCIA").StartsWith(DETALLE) = True Then
                        If EJECUTAR_COMANDO("delete from [CTACTE] where REFERENCIA=@REFERENCIA", _
                                            New SqlClient.SqlParameter("@REFERENCIA", CStr(dr_sucursal.Item("REFERENCIA")))) = False Then
                            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If
                    Else
                        If EJECUTAR_COMANDO("update [CTACTE] SET SALDADO_B=0 where CONTROL=@CONTROL", _
                                            New SqlClient.SqlParameter("@CONTROL", CONTROL)) = False Then
                            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If
                    End If
                End While
                ' Closing here and again in Finally does no harm, because Close on an already
                ' closed connection does nothing.
                con_sucursal.Close()

                ' Removes the entries that point back to this receipt through REF_CTACTE2, always
                ' matched with the RC-X form of the reference.
                If EJECUTAR_COMANDO("delete from [CTACTE] where REF_CTACTE2=@REF_CTACTE2", _
                                    New SqlClient.SqlParameter("@REF_CTACTE2", "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text)) = False Then
                    XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

            Catch ex As Exception
                ' Errors in this block are reported and return False, and the outer Finally still
                ' closes Con.
                PROCESAR_ERROR("HABILITA_ANULACION_REC", Err.Number, Err.Description, True, False)
                Err.Clear()
                Return False
            Finally
                con_sucursal.Close()
            End Try

            ' The entries that the loop left in place, whose CONTROL groups were reopened, are
            ' deleted here. No account entry with REF_CTACTE equal to the reference remains after
            ' this.
            If EJECUTAR_COMANDO("delete from [CTACTE] where REF_CTACTE=@REF_CTACTE", _
                                New SqlClient.SqlParameter("@REF_CTACTE", Referencia)) = False Then
                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            ' The voided flag is set last. If any earlier step returned, the receipt still passes
            ' the ID_REC check at the start, and a later attempt repeats the steps.
            If EJECUTAR_COMANDO("update [RECIBOS] SET ANULADO_B=1 where REFERENCIA=@REFERENCIA", _
                                New SqlClient.SqlParameter("@REFERENCIA", Referencia)) = False Then
                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            Con.Close()

        Catch ex As Exception
            PROCESAR_ERROR("HABILITA_ANULACION_REC", Err.Number, Err.Description, True, False)
            Err.Clear()
            XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Finally
            Con.Close()
        End Try

        ' Reached only when no step above returned, after Finally has closed Con.
        XtraMessageBox.Show("Comprobante anulado correctamente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True

    End Function

    Private Sub btnVer_Click(sender As System.Object, e As System.EventArgs) Handles btnVer.Click
        ' ModoAddSimple and IdRegistroActual are shared values that are set before the Recibos
        ' form opens.
        ModoAddSimple = False

        If EnNegro Then
            Referencia = "SP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Else
            Referencia = "RC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        End If

        ' This also rebuilds Referencia, so a void started afterwards uses the reference shown
        ' here. The existence check does not filter on the voided flag, so voided receipts can
        ' still be viewed.
        If CONSULTAR_VALOR("Select REFERENCIA from [RECIBOS] where REFERENCIA=@REFERENCIA", "REFERENCIA", _
                           New SqlClient.SqlParameter("@REFERENCIA", Referencia)) <> "..." Then
            IdRegistroActual = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", Referencia, True)
            ' The shared Recibos instance is shown modally and then disposed. In VB, the next use
            ' of the default instance creates a fresh form.
            Recibos.ShowDialog()
            Recibos.Dispose()
        Else
            XtraMessageBox.Show("El comprobante que desea consultar no existe en el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Returns the named column of the first row as text. It returns "..." when there is no row,
    ''' when the value is DBNull, or when the query throws, and callers cannot tell these three
    ''' cases apart.
    ''' </summary>
    Private Function CONSULTAR_VALOR(ByVal Consulta As String, ByVal Campo As String, ByVal ParamArray Parametros() As SqlClient.SqlParameter) As String
        Try
            Using ConConsulta As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
                Using CmdConsulta As New SqlClient.SqlCommand(Consulta, ConConsulta)
                    ' A SqlParameter can belong to only one command's collection, which is why
                    ' every caller builds new parameter instances for each call.
                    CmdConsulta.Parameters.AddRange(Parametros)
                    ConConsulta.Open()
                    Using DrConsulta As SqlClient.SqlDataReader = CmdConsulta.ExecuteReader
                        ' Rows after the first are ignored, so a query matching several rows
                        ' yields whichever row the database returns first.
                        If DrConsulta.Read AndAlso Not IsDBNull(DrConsulta.Item(Campo)) Then
                            Return CStr(DrConsulta.Item(Campo))
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            PROCESAR_ERROR("CONSULTAR_VALOR", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return "..."
    End Function

    ''' <summary>
    ''' Returns True whenever the command runs without an exception, including when it affects zero
    ''' rows. A delete that matches nothing therefore counts as success.
    ''' </summary>
    Private Function EJECUTAR_COMANDO(ByVal Consulta As String, ByVal ParamArray Parametros() As SqlClient.SqlParameter) As Boolean
        Try
            Using ConComando As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
                Using CmdComando As New SqlClient.SqlCommand(Consulta, ConComando)
                    CmdComando.Parameters.AddRange(Parametros)
                    ConComando.Open()
                    CmdComando.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("EJECUTAR_COMANDO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    Private Sub CERRAR()
        ' The flag has to be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' On failure the form stays open with its fields intact, so the user can correct the
        ' numbers and try again.
        If ANULAR_COMPROBANTE() = True Then
            Call CERRAR()
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matches on the exact caption text, so changing a button's caption stops that button from
        ' working.
        Select Case e.Button.Caption
            Case "(F11) Anular Comprobante"
                Call GUARDAR()
            Case "(F12) Salir"
                Call CERRAR()
        End Select

    End Sub

End Class
