Imports DevExpress.XtraEditors
Imports KRN_FuncionesGenerales.FuncionesGenerales

Public Class AnularOP

    ''' <summary>
    ''' Reference of the payment order being handled, such as "OP-X-0001-00000025".
    ''' ACTUALIZAR_DETALLE and btnVer_Click rebuild it from the two number boxes. ANULAR_COMPROBANTE
    ''' uses it as it was last built, so the boxes must lose focus (or Ver must be clicked) before
    ''' annulling.
    ''' </summary>
    Dim Referencia As String
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Gate read by AnularOP_FormClosing. Only CERRAR sets it True, so until then a close started
    ''' by the user is refused.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub txtNroTalonario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        ' Runs the talonario text through MASCARA_CEROS with width 4, then rebuilds the reference.
        ' The text typed and the stored REFERENCIA are then compared in the same fixed format.
        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4)
        ACTUALIZAR_DETALLE()
    End Sub

    Private Sub txtNroComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        ' Same normalisation for the comprobante number, with width 8. The later CInt calls on
        ' this text turn a value like "00000025" back into 25 for numeric comparisons.
        txtNroComprobante.Text = USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)
        ACTUALIZAR_DETALLE()
    End Sub

    ''' <summary>
    ''' Builds Referencia as prefix-"X"-talonario-comprobante and shows the detail that
    ''' DEVOLUCION_DETALLE_OP returns for it. The prefix is NP when the global EnNegro flag is set,
    ''' otherwise OP.
    ''' </summary>
    Private Sub ACTUALIZAR_DETALLE()
        If USR_VariablesGlobalesProyecto.EnNegro = True Then
            Referencia = "NP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Else
            Referencia = "OP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        End If
        lblDetalleEntidad.Text = USR_SQL.DEVOLUCION_DETALLE_OP(Referencia)
        lblDetalleEntidad.Refresh()
    End Sub


    Private Sub AnularOP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FG = Nothing
    End Sub
    ''' <summary>
    ''' Cancels only closes with reason UserClosing while m_cancelar is False, so the title-bar
    ''' close button does nothing. Other close reasons pass through, and F12, Salir or a successful
    ''' annulment close the form through CERRAR.
    ''' </summary>
    Private Sub AnularOP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub AnularOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case (Keys.F12)
                CERRAR()

            Case (Keys.F11)
                GUARDAR()

        End Select
    End Sub

    Private Sub AnularOP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Resets the shared EnNegro flag when the form opens. References built here therefore use
        ' the OP prefix unless other code changes the flag afterwards.
        USR_VariablesGlobalesProyecto.EnNegro = False
    End Sub


    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown
    End Sub

    ''' <summary>
    ''' Validates the entered comprobante, asks for confirmation and a typed code, and reverses each
    ''' payment value. It then rebuilds the supplier's current-account entries, removes emitted
    ''' retentions when that is configured, and finally sets ANULADO_B on the OP. It shows its own
    ''' messages and returns True only when every step succeeds.
    ''' </summary>
    Private Function ANULAR_COMPROBANTE() As Boolean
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
        ' DEVOLUCION_PRIMARIA_SQL returns "..." when no row matches. Because the filter excludes
        ' ANULADO_B = 1, a missing comprobante and an already annulled one both land in the same
        ' message. Quotes are doubled so the reference stays a valid SQL literal.
        Dim NumDevuelto As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OP,REFERENCIA from [OP] where REFERENCIA='" & Referencia.Replace("'", "''") & "' and ANULADO_B <> 1", "ID_OP")
        If NumDevuelto = "..." Then
            If XtraMessageBox.Show("El comprobante solicitado no existe en el sistema o se anuló anteriormente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtNroTalonario.Select()
                Return False
            End If
        End If
        Dim Anulado As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ANULADO_B,REFERENCIA from [OP] where REFERENCIA='" & Referencia.Replace("'", "''") & "'", "ANULADO_B")
        ' The flag comes back as text, so both the English and the Spanish string forms of a true
        ' boolean are accepted.
        If Anulado = "True" Or Anulado = "Verdadero" Then
            If XtraMessageBox.Show("El comprobante solicitado ya se encuentra anulado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtNroTalonario.Select()
                Return False
            End If
        End If

        ' The permission check receives only the comprobante number, not the talonario.
        If USR_SQL.HABILITA_ANULACION_OP(txtNroComprobante.Text) = False Then
            XtraMessageBox.Show("No se puede anular este comprobante, posee valores asociados que no se pueden revertir.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else


            Dim NumControl As String
            If XtraMessageBox.Show("Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Anulación Comprobante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Anti-slip check: a random number between 1000 and 9999 is shown and must be
                ' typed back. For example, if "( 4821 )" is shown, typing 4821 continues. Text
                ' that is not numeric (including an empty reply), the default 0, or any other
                ' number returns False with no message.
                Dim IntGener As String = SIS_FuncionesGenerales.GetRandom(1000, 9999)
                Dim IntValidacion As String = InputBox("Ingrese el Número que figura entre paréntesis" & vbCrLf & "( " & IntGener.ToString & " ):", "Validación", "0")
                If IsNumeric(IntValidacion) = False Then
                    Return False
                End If
                ' The InputBox default is "0", so accepting the box without typing aborts here.
                If IntValidacion = 0 Then
                    Return False
                End If
                If IntGener <> IntValidacion Then
                    Return False
                End If

            Else
                Return False
            End If

            '*****************************************************************************************************************

            Dim sqlConnection1 As System.Data.SqlClient.SqlConnection = Nothing
            Try
                sqlConnection1 = New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                Dim cmd As New System.Data.SqlClient.SqlCommand
                sqlConnection1.Open()
                'leer los valores de la OP, si posee efectivo/cheque/cheque propio/transfrencia hacer los ajustes correspondientes
                cmd = New SqlClient.SqlCommand("SELECT NRO_OP,TPE,CHQ_ID,CHQ_NRO,CANTIDAD,ID_MONEDA,COTIZACION,ID_BP from [VISTA OP-VALORES] WHERE NRO_OP=@NRO_OP", sqlConnection1)
                cmd.Parameters.AddWithValue("@NRO_OP", txtNroComprobante.Text)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                Dim SubTipoMovimiento As String
                Dim ProveedorCheque As String
                Dim nroref1 As String
                While dr.Read
                    Select Case dr.Item("TPE")
                            'EFECTIVO **********************************************************
                        Case "Efectivo"
                            ' Cash is reversed by recording a cash movement for the row's CANTIDAD
                            ' and ID_MONEDA in the cash account found under "Orden de Pago". The
                            ' description always uses the OP-X prefix, even when Referencia uses
                            ' NP.
                            If KRN_Cajas.MOVIMIENTO_CAJA(
                                   USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Orden de Pago", True),
                                   USR_VariablesGlobalesProyecto.IdSucursalActiva, USR_VariablesGlobalesProyecto.IdUsuarioActivo,
                                   "Anulación OP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text,
                                   True, dr.Item("CANTIDAD"), dr.Item("ID_MONEDA"), 1, "EFECTIVO",
                                   "Anulación OP", "01/01/1980", "1") = False Then
                                If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                                End If
                                Return False
                            End If
                            'TRANSFERENCIA *****************************************************
                        Case "Transferencia"
                            ' Bank transfers are not reversed automatically; the user is only
                            ' warned to make the adjustment by hand.
                            XtraMessageBox.Show("El comprobante posee asociada una transferencia bancaria, tenga en cuenta de generar el ajuste correspondiente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            'CHEQUE  ***********************************************************
                        Case "Cheque"
                            ' Two lookups give the entity that HABILITA_ANULACION_CHEQUE expects.
                            ' First the supplier ID comes from VISTA OP, then that supplier's
                            ' ENTIDAD_PAGO replaces it. A "..." result at either step aborts.
                            ProveedorCheque = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select NRO_OP,ID_PROVEEDOR from [VISTA OP] where NRO_OP=" & CInt(txtNroComprobante.Text), "ID_PROVEEDOR")
                            If ProveedorCheque = "..." Then
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 5.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If
                            ProveedorCheque = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD_PAGO from [VISTA ENTIDADES PROVEEDOR] where ID_ENTIDAD=" & ProveedorCheque, "ENTIDAD_PAGO")
                            If ProveedorCheque = "..." Then
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 5.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If
                            If USR_SQL.HABILITA_ANULACION_CHEQUE(ProveedorCheque, dr.Item("CHQ_ID")) = False Then
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 4.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            Else
                                ' Releases the third-party cheque: its egress and OP dates are
                                ' reset to 01/01/1900 and its OP number and recipient are blanked.
                                ' Its OP-VALORES row is then deleted, in that order.
                                If USR_SQL.EJECUTAR_SQL("update [VDT] set FECHA_EGRESO='01/01/1900', FECHA_OP='01/01/1900', NRO_OP='', ENTREGADOA='' where ID=" & dr.Item("CHQ_ID")) = False Then
                                    XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 7.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Return False
                                End If
                                If USR_SQL.EJECUTAR_SQL("delete from [OP-VALORES] where CHQ_ID=" & dr.Item("CHQ_ID")) = False Then
                                    XtraMessageBox.Show("No se puede eliminar el cheque de la orden de pago a anular este comprobante, se encontró un error en la operación 11.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Return False
                                End If
                            End If
                            'CHEQUE PROPIO *********************************************************
                        Case "Cheque Propio"
                            ' An own cheque is identified by Referencia, cheque number and bank
                            ' account ID (ID_BP). Once the check allows it, the matching VP row is
                            ' marked annulled rather than deleted.
                            If USR_SQL.HABILITA_ANULACION_CHEQUE_PROPIO(Referencia, dr.Item("CHQ_NRO"), dr.Item("ID_BP")) = False Then
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 8.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            Else
                                If USR_SQL.EJECUTAR_SQL("update [VP] set ANULADO_B=1 where REFERENCIA='" & Referencia.Replace("'", "''") & "' and NRO_COMPROBANTE=" & dr.Item("CHQ_NRO") & " and ID_BP=" & dr.Item("ID_BP")) = False Then
                                    XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 9.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Return False
                                End If
                            End If

                    End Select
                End While

                'últimos ajustes en la cuenta corriente ****************************************************************
                Dim sqlConnection3 As System.Data.SqlClient.SqlConnection = Nothing
                Try
                    sqlConnection3 = New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                    Dim cmd3 As New System.Data.SqlClient.SqlCommand
                    sqlConnection3.Open()

                    ' A second connection lists every current-account entry linked to this order
                    ' through REF_CTACTE. Each entry is either deleted or used to reopen the
                    ' document it settled.
                    cmd3 = New SqlClient.SqlCommand("Select REFERENCIA,CONTROL,REF_CTACTE from [CTACTE] where REF_CTACTE=@REF_CTACTE", sqlConnection3)
                    cmd3.Parameters.AddWithValue("@REF_CTACTE", Referencia)
                    Dim dr4 As SqlClient.SqlDataReader = cmd3.ExecuteReader
                    While dr4.Read
                        NumControl = dr4.Item("CONTROL")
                        nroref1 = dr4.Item("REFERENCIA")
                        ' Entries whose REFERENCIA starts with the prefix (AD when EnNegro is set,
                        ' otherwise AN) are deleted. Any other entry is treated as a settled
                        ' document: its CONTROL value is used to set SALDADO_B back to 0 for that
                        ' supplier. For example, an entry with CONTROL "C1" reopens every row of
                        ' the supplier whose CONTROL is "C1".
                        If USR_VariablesGlobalesProyecto.EnNegro = True Then
                            SubTipoMovimiento = "AD"
                        Else
                            SubTipoMovimiento = "AN"
                        End If
                        If dr4.Item("REFERENCIA").StartsWith(SubTipoMovimiento) Then
                            If USR_SQL.EJECUTAR_SQL("delete from [CTACTE] where REFERENCIA='" & nroref1 & "'") = False Then
                                System.Diagnostics.Debugger.Break()
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error al actualizar los datos.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If
                        Else

                            ' The supplier is looked up again for each entry. If it cannot be
                            ' found, the annulment stops before any reopening for that entry.
                            ProveedorCheque = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select NRO_OP,ID_PROVEEDOR from [VISTA OP] where NRO_OP=" & CInt(txtNroComprobante.Text), "ID_PROVEEDOR")
                            If ProveedorCheque <> "..." Then
                                If USR_SQL.EJECUTAR_SQL("update [CTACTE] SET SALDADO_B=0 where ID_ENTIDAD=" & ProveedorCheque & " AND CONTROL='" & NumControl & "'") = False Then
                                    System.Diagnostics.Debugger.Break()
                                    XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error al actualizar los datos.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Return False
                                End If
                            Else
                                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 214.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If

                        End If
                    End While
                    sqlConnection3.Close()

                    ' Also removes entries that point to this order through REF_CTACTE2. That
                    ' reference is always built with the OP prefix.
                    If USR_SQL.EJECUTAR_SQL("delete from [CTACTE] where REF_CTACTE2='OP-X-" & txtNroTalonario.Text.Replace("'", "''") & "-" & txtNroComprobante.Text.Replace("'", "''") & "'") = False Then
                        System.Diagnostics.Debugger.Break()
                        XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error al actualizar los datos.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                Catch
                    ' A failure in the current-account stage is reported and returns False. The
                    ' Finally block still closes the second connection.
                    KRN_ManejoDeErrores.PROCESAR_ERROR("HABILITA_ANULACION_OP", Err.Number, Err.Description, True, False)
                    Err.Clear()
                    Return False
                Finally
                    If sqlConnection3 IsNot Nothing Then sqlConnection3.Close()
                End Try

                'ELIMINAR TODO EL MOVIMIENTO DE LA CUENTA CORRIENTE
                If USR_SQL.EJECUTAR_SQL("delete from [CTACTE] where REF_CTACTE='" & Referencia.Replace("'", "''") & "'") = False Then
                    System.Diagnostics.Debugger.Break()
                    XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error al actualizar los datos.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                ' The system parameter AGPERIB is stored in the shared KRN_PadronWeb.RetieneIB.
                ' Only the value "P" causes the retentions emitted for this order to be deleted.
                KRN_PadronWeb.RetieneIB = USR_SQL.PARAMETRO_SISTEMA("AGPERIB")
                If KRN_PadronWeb.RetieneIB = "P" Then
                    If USR_SQL.EJECUTAR_SQL("delete from [RETENCIONES EMITIDAS] where OP='" & Referencia.Replace("'", "''") & "'") = False Then
                        System.Diagnostics.Debugger.Break()
                        XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error al actualizar los datos.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
                'ANULAR EL COMPROBANTE ***********************************************************************************************************
                If USR_SQL.EJECUTAR_SQL("update [OP] SET ANULADO_B=1 where REFERENCIA='" & Referencia.Replace("'", "''") & "'") = False Then
                    System.Diagnostics.Debugger.Break()
                    XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error al actualizar los datos.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                sqlConnection1.Close()

            Catch
                ' Any exception in the value or current-account stages ends up here. It is logged
                ' through PROCESAR_ERROR, the user is told, and False is returned, while Finally
                ' closes the first connection.
                KRN_ManejoDeErrores.PROCESAR_ERROR("HABILITA_ANULACION_OP", Err.Number, Err.Description, True, False)
                Err.Clear()
                XtraMessageBox.Show("No se puede anular este comprobante, se encontró un error en la operación 3.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            Finally
                If sqlConnection1 IsNot Nothing Then sqlConnection1.Close()
            End Try

            XtraMessageBox.Show("Comprobante anulado correctamente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Opens the existing order for viewing. It rebuilds the reference the same way
    ''' ACTUALIZAR_DETALLE does and, if a row exists, passes its ID_OP through the global
    ''' IdRegistroActual. It then shows OrdenDePago modally and disposes it afterwards.
    ''' </summary>
    Private Sub btnVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVer.Click
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        If USR_VariablesGlobalesProyecto.EnNegro = True Then
            Referencia = "NP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Else
            Referencia = "OP-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        End If
        If (USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [OP] where REFERENCIA='" & Referencia.Replace("'", "''") & "'") > 0) Then
            USR_VariablesGlobalesProyecto.IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("OP", "REFERENCIA", "ID_OP", Referencia, True)
            OrdenDePago.ShowDialog()
            OrdenDePago.Dispose()
        Else
            XtraMessageBox.Show("El comprobante que desea consultar no existe en el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Leyenda As String

        Leyenda = e.Button.Caption
        ' Dispatch is by the button's caption text, so a caption changed in the designer has to be
        ' changed here as well.
        Select Case Leyenda
            Case Is = "(F11) Anular Comprobante"
                GUARDAR()

            Case Is = "(F12) Salir"
                CERRAR()

        End Select
    End Sub

    ''' <summary>
    ''' Sets the flag first, because AnularOP_FormClosing would otherwise cancel the close that
    ''' Me.Close starts.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' The form closes only after a successful annulment; on any False result it stays open so
        ' the numbers can be corrected.
        If ANULAR_COMPROBANTE() = True Then
            CERRAR()
        End If
    End Sub

End Class
