Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports KRN_FuncionesGenerales
Imports System.Convert
Imports DevExpress.XtraEditors.Controls

Partial Public Class CanjeValores
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validates the header fields, then writes one movement row: an INSERT when mbAddNewFlag is
    ''' set, otherwise an UPDATE of the row keyed by IdRegistroActual. It returns True only after
    ''' the statement runs, and FormClosing relies on a False result to keep the form open. Any
    ''' exception, including from CDate, CDbl or CInt on bad text, ends in the Catch, which shows
    ''' the message and returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Dim MiComando As SqlClient.SqlCommand
        Dim MiConexion As SqlClient.SqlConnection
        Dim Cadena As String
        Dim CADENA_ID As String
        Dim Dr As SqlClient.SqlDataReader

        Try


            Dim FECHA As String = txtFechaMovimiento.Text
            If FECHA.Trim = "" Then
                ' Only an OK button is offered, so Show returns OK and this branch always returns
                ' False. The same holds for each check below.
                If XtraMessageBox.Show("Debe ingresar la fecha del movimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If


            ' CDate throws on text that is not a date, and the Catch turns that into an error
            ' message and a False result. The comparison uses the server's date, not the local
            ' clock.
            If CDate(txtFechaMovimiento.Text) > FG.DEVOLVER_FECHA_SERVER(False) Then
                If XtraMessageBox.Show("La fecha del movimiento no puede ser superior a la fecha actual.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            ' Or evaluates both sides, so both totals must parse as numbers. For example, ingresos
            ' 150 and egresos 0 stops here, while 150 and 150 passes this check and the next.
            If CDbl(txtTotalIngresos.Text) = 0 Or CDbl(txtTotalEgresos.Text) = 0 Then
                If XtraMessageBox.Show("Los totales deben ser distintos de cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            ' The totals must match exactly as Doubles. Because they are equal past this point,
            ' only txtTotalEgresos is written as the amount.
            If CDbl(txtTotalIngresos.Text) <> CDbl(txtTotalEgresos.Text) Then
                If XtraMessageBox.Show("Los totales de ingresos y egresos son distintos deben ser iguales.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            ' GRABA EN BASE
            If USR_VariablesGlobalesProyecto.EnNegro Then
                ' Both branches build the same text. With talonario "0001" and movement " 123 ",
                ' the id is "MOV-X-0001-123", since only the movement number is trimmed.
                CADENA_ID = "MOV-X-" & txtNroTalonario.Text & "-" & txtNroMovimiento.Text.Trim
            Else
                CADENA_ID = "MOV-X-" & txtNroTalonario.Text & "-" & txtNroMovimiento.Text.Trim
            End If

            ' Both statements below run on this one connection, which is opened just before
            ' execution and closed right after.
            MiConexion = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            MiComando = New SqlClient.SqlCommand()

            ' Campos is used by position: 0 is the key filter, and 1 to 6 take the date,
            ' talonario, movement number, amount, comments and the MOV-X id. Campos(7) is written
            ' only on insert, with 0.
            If mbAddNewFlag = True Then
                Cadena = "insert into [" & NombreTabla & "] ("
                Cadena = Cadena & Campos(1) & ","
                Cadena = Cadena & Campos(2) & ","
                Cadena = Cadena & Campos(3) & ","
                Cadena = Cadena & Campos(4) & ","
                Cadena = Cadena & Campos(5) & ","
                Cadena = Cadena & Campos(6) & ","
                Cadena = Cadena & Campos(7)
                Cadena = Cadena & ") values ("
                ' The date goes through FORMATO_FECHA inside quotes, the amount through
                ' FORMATO_IMPORTE, and both numbers through CInt. Non-numeric talonario or
                ' movement text therefore throws into the Catch.
                Cadena = Cadena & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaMovimiento.Text) & "',"
                Cadena = Cadena & CInt(txtNroTalonario.Text) & ","
                Cadena = Cadena & CInt(txtNroMovimiento.Text) & ","
                Cadena = Cadena & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotalEgresos.Text) & ","
                ' Single quotes in the comments are doubled so the text stays inside its SQL
                ' literal.
                Cadena = Cadena & "'" & Replace(txtComentarios.Text, "'", "''") & "',"
                Cadena = Cadena & "'" & CADENA_ID & "',"
                Cadena = Cadena & "0"
                Cadena = Cadena & ")"
            Else
                ' The UPDATE sets the same six fields as the insert but leaves Campos(7)
                ' unchanged.
                Cadena = "update [" & NombreTabla & "] SET "
                Cadena = Cadena & "[" & Campos(1) & "]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaMovimiento.Text) & "',"
                Cadena = Cadena & "[" & Campos(2) & "]=" & CInt(txtNroTalonario.Text) & ","
                Cadena = Cadena & "[" & Campos(3) & "]=" & CInt(txtNroMovimiento.Text) & ","
                Cadena = Cadena & "[" & Campos(4) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotalEgresos.Text) & ","
                Cadena = Cadena & "[" & Campos(5) & "]='" & Replace(txtComentarios.Text, "'", "''") & "',"
                Cadena = Cadena & "[" & Campos(6) & "]='" & CADENA_ID & "'"

            End If

            If mbAddNewFlag = True Then
            Else
                ' The WHERE clause is appended only for the update; the insert needs none.
                Cadena = Cadena & " WHERE " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual
            End If

            MiConexion.Open()
            MiComando = New SqlClient.SqlCommand(Cadena, MiConexion)
            ' The statement runs through ExecuteReader and the connection is closed right after,
            ' so no rows are read from Dr.
            Dr = MiComando.ExecuteReader()
            MiConexion.Close()

            If mbAddNewFlag = True Then
                ' After an insert, the new row's ID_MOV is read back by matching NRO_MOV to the
                ' movement number, and it is stored in the shared ValorNuevoSimple.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "NRO_MOV", "ID_MOV", Me.txtNroMovimiento.Text, False)
            End If

            Return True

        Catch ex As Exception
            ' A failure can happen before Dr or MiConexion is assigned, so each is checked for
            ' Nothing before it is closed.
            If Dr IsNot Nothing Then Dr.Close()
            If MiConexion IsNot Nothing Then MiConexion.Close()
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' The action comes from TextBoton, which BOTONERA_ButtonClick sets before GUARDAR or CERRAR
    ''' calls Close. Confirm saves the header first and cancels the close if that fails; only after
    ''' that are cash and cheque movements written for each grid row. A failure in those movements
    ''' shows a message but doesn't stop the close, so the header remains saved.
    ''' </summary>
    Private Sub CanjeValores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.TextBoton
            Case "(F11) Confirmar"
                If ACTUALIZAR_REGISTRO() = False Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' The loop stops at RowCount - 2, so the grid's last row is not processed. With
                ' three rows, i takes 0 and 1.
                For i As Integer = 0 To GridViewIngresos.RowCount - 2
                    ' The row's ID_TC is turned into its type name from TIPOS CANJE and
                    ' upper-cased, so the match ignores case. Types other than EFECTIVO and CHEQUE
                    ' write nothing.
                    Select Case USR_SQL.DEVOLUCION_PRIMARIA("TIPOS CANJE", "ID_TC", "TC", GridViewIngresos.GetRowCellValue(i, "ID_TC"), False).ToUpper
                        Case "EFECTIVO"
                            Dim Id_CC As Integer = USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Canje Valores", True)
                            Dim Id_Suc As Integer = USR_VariablesGlobalesProyecto.IdSucursalActiva
                            Dim Id_E As Integer = USR_VariablesGlobalesProyecto.IdUsuarioActivo
                            ' The True flag marks an income movement; the egresos loop passes
                            ' False. Amount, currency and rate come from the row's CANTIDAD,
                            ' ID_MONEDA and COTIZACION, and ID_MONEDA goes through CDbl before
                            ' CInt, which rounds a fractional value.
                            If KRN_Cajas.MOVIMIENTO_CAJA(Id_CC, Id_Suc, Id_E, "Canje de valores " & "MOV" & " X-" & Me.txtNroTalonario.Text & "-" & Me.txtNroMovimiento.Text & " / " & Me.txtComentarios.Text.Trim, True, GridViewIngresos.GetRowCellValue(i, "CANTIDAD"), CInt(CDbl(GridViewIngresos.GetRowCellValue(i, "ID_MONEDA"))), GridViewIngresos.GetRowCellValue(i, "COTIZACION"), "EFECTIVO", "", "01/01/1980", "1") = False Then
                                If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                End If
                            End If
                        ' A cheque row first adds the cheque to VDT and then records the same cash
                        ' income as the cash case, typed "CHEQUE".
                        Case "CHEQUE"

                            'ingreso cheques al sistema
                            Dim DIFERIDO As Integer
                            Dim dato As String = GridViewIngresos.GetRowCellValue(i, "CHQ_DIFERIDO_B")
                            ' The cell's text is compared with both "True" and "Verdadero", so
                            ' either form marks the cheque as deferred. Anything else, including
                            ' an empty cell, gives 0.
                            If dato = "True" Or dato = "Verdadero" Then DIFERIDO = 1 Else DIFERIDO = 0
                            Dim CADENA_ID As String = "MOV-X-" & txtNroTalonario.Text & "-" & txtNroMovimiento.Text

                            Try
                                ' Id_BCo must hold digits, because CLng at the end of the
                                ' statement throws on empty or non-numeric text.
                                Dim Id_BCo As String = GridViewIngresos.GetRowCellValue(i, "CHQ_ID_BANCO")

                                ' Text values have their quotes doubled. The bank name is looked
                                ' up from the row's bank id, and ID_MONEDA is always the currency
                                ' named "1-Pesos", not the row's own currency. CONTROL takes the
                                ' MOV-X id, and the literal zeros fill CUENTA_IMPUTACION,
                                ' ID_ENTIDAD and ID_BC.
                                Dim Secuencia As String = "insert into [VDT] (TIPO,NRO_COMPROBANTE,FECHA_EMISION,FECHA_INGRESO,FECHA_VTO,IMPORTE,BANCO,OBSERVACIONES,CUENTA_IMPUTACION,ID_MONEDA,REFERENCIA,CUIT,LIBRADOR,LIBRADO,ENDOSO,ENDOSO2,NRO_CTA,DIFERIDO_B,ID_ENTIDAD,CONTROL,ID_BC,ID_BANCO,FECHA_ACREDITACION) " & _
                                        "values ( 'C','" & Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_NRO")), "'", "''") & "','" & _
                                        SIS_FuncionesGenerales.FORMATO_FECHA(GridViewIngresos.GetRowCellValue(i, "CHQ_EMISION")) & "','" & _
                                        SIS_FuncionesGenerales.FORMATO_FECHA(GridViewIngresos.GetRowCellValue(i, "FECHA")) & "','" & _
                                        SIS_FuncionesGenerales.FORMATO_FECHA(GridViewIngresos.GetRowCellValue(i, "CHQ_VENCIMIENTO")) & "'," & _
                                        SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewIngresos.GetRowCellValue(i, "CHQ_IMPORTE")) & ",'" & _
                                        Replace(Convert.ToString(USR_SQL.DEVOLUCION_PRIMARIA("BANCOS", "ID_BANCO", "BANCO", GridViewIngresos.GetRowCellValue(i, "CHQ_ID_BANCO"), False)), "'", "''") & "','" & _
                                        Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_OBSERVACIONES")), "'", "''") & "',0" & "," & _
                                        USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ",'" & "MOV-X-" & Me.txtNroTalonario.Text & "-" & Me.txtNroMovimiento.Text.Trim & "','" & _
                                        Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_CUIT")), "'", "''") & "','" & _
                                        Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_LIBRADOR")), "'", "''") & "','" & _
                                        Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_LIBRADO")), "'", "''") & "','" & _
                                        Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_ENDOSO")), "'", "''") & "','" & _
                                        Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_ENDOSO2")), "'", "''") & "','" & Replace(Convert.ToString(GridViewIngresos.GetRowCellValue(i, "CHQ_NRO_CTA")), "'", "''") & "'," & DIFERIDO & ",0" & ",'" & CADENA_ID & "',0" & "," & CLng(Id_BCo) & ",'01/01/1900'" & ")"
                                ' A failed insert only shows a message; the cash movement below is
                                ' still written.
                                If USR_SQL.EJECUTAR_SQL(Secuencia) = False Then
                                    XtraMessageBox.Show("Hubo al menos un error al ingresar el cheque, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Catch ex As Exception
                                Err.Clear()
                                ' The new exception carries the original's full text. The ingresos
                                ' loop has no Try of its own, so this exception leaves the
                                ' FormClosing handler.
                                Throw New Exception("system row: " & ex.ToString)
                            End Try


                            Dim Id_CC As Integer = USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Canje Valores", True)
                            Dim Id_Suc As Integer = USR_VariablesGlobalesProyecto.IdSucursalActiva
                            Dim Id_E As Integer = USR_VariablesGlobalesProyecto.IdUsuarioActivo
                            If KRN_Cajas.MOVIMIENTO_CAJA(Id_CC, Id_Suc, Id_E, "Canje de valores " & "MOV" & " X-" & Me.txtNroTalonario.Text & "-" & Me.txtNroMovimiento.Text & " / " & Me.txtComentarios.Text.Trim, True, GridViewIngresos.GetRowCellValue(i, "CANTIDAD"), CInt(CDbl(GridViewIngresos.GetRowCellValue(i, "ID_MONEDA"))), GridViewIngresos.GetRowCellValue(i, "COTIZACION"), "CHEQUE", "", "01/01/1980", "1") = False Then
                                If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                End If
                            End If

                        Case Else
                    End Select
                Next

                ' Unlike the income loop, any exception here is passed to PROCESAR_ERROR and the
                ' close goes ahead. The same RowCount - 2 bound applies.
                Try
                    'actualiza las cuentas, tengo los cambios de la grilla agregados en al grilla de egresos
                    For i As Integer = 0 To GridViewEgresos.RowCount - 2
                        Select Case USR_SQL.DEVOLUCION_PRIMARIA("TIPOS CANJE", "ID_TC", "TC", GridViewEgresos.GetRowCellValue(i, "ID_TC"), False).ToUpper
                            Case "EFECTIVO"
                                'genera salida de caja
                                Dim Id_CC As Integer = USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Canje Valores", True)
                                Dim Id_Suc As Integer = USR_VariablesGlobalesProyecto.IdSucursalActiva
                                Dim Id_E As Integer = USR_VariablesGlobalesProyecto.IdUsuarioActivo
                                If KRN_Cajas.MOVIMIENTO_CAJA(Id_CC, Id_Suc, Id_E, "Canje de valores " & "MOV" & " X-" & Me.txtNroTalonario.Text & "-" & Me.txtNroMovimiento.Text & " / " & Me.txtComentarios.Text.Trim, False, GridViewEgresos.GetRowCellValue(i, "CANTIDAD"), CInt(CDbl(GridViewEgresos.GetRowCellValue(i, "ID_MONEDA"))), GridViewEgresos.GetRowCellValue(i, "COTIZACION"), "EFECTIVO", "", "01/01/1980", "1") = False Then
                                    If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                    End If
                                End If
                            ' Outgoing cheques match "CHEQUE TERCERO", not "CHEQUE", so an egreso
                            ' row typed "CHEQUE" falls into Case Else. The existing VDT row is
                            ' found by CHQ_ID; its FECHA_EGRESO is set to the movement date, and
                            ' FECHA_OP, NRO_OP and ENTREGADOA are reset.
                            Case "CHEQUE TERCERO"

                                'quita el cheque del sistema
                                If USR_SQL.EJECUTAR_SQL("update [VDT] set FECHA_EGRESO='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaMovimiento.Text) & "', FECHA_OP='01/01/1900', NRO_OP='', ENTREGADOA=''" & " where ID=" & CLng(GridViewEgresos.GetRowCellValue(i, "CHQ_ID"))) = False Then
                                    XtraMessageBox.Show("Hubo al menos un error al quitar el cheque, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If

                                ' The cash account is found by the name "Canje Valores", the same
                                ' account every branch here uses.
                                Dim Id_CC As Integer = USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Canje Valores", True)
                                Dim Id_Suc As Integer = USR_VariablesGlobalesProyecto.IdSucursalActiva
                                Dim Id_E As Integer = USR_VariablesGlobalesProyecto.IdUsuarioActivo
                                If KRN_Cajas.MOVIMIENTO_CAJA(Id_CC, Id_Suc, Id_E, "Canje de valores " & "MOV" & " X-" & Me.txtNroTalonario.Text & "-" & Me.txtNroMovimiento.Text & " / " & Me.txtComentarios.Text.Trim, False, GridViewEgresos.GetRowCellValue(i, "CANTIDAD"), CInt(CDbl(GridViewEgresos.GetRowCellValue(i, "ID_MONEDA"))), GridViewEgresos.GetRowCellValue(i, "COTIZACION"), "CHEQUE", "", "01/01/1980", "1") = False Then
                                    If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                    End If
                                End If

                            Case Else
                        End Select
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CanjeValores_FormClosing", Err.Number, ex.Message, True, False)
                End Try


            ' CERRAR sets m_cancelar to True before closing, so the close proceeds. While
            ' m_cancelar is still False, the close is cancelled.
            Case "(F12) Salir"

                If m_cancelar = False Then
                    e.Cancel = True
                End If

                ' In new mode, rows with this movement number are deleted from MOVIMIENTOS and
                ' MOVIMIENTOS-VALORES. This runs whether or not the close was cancelled above, and
                ' CInt throws on a blank movement number.
                If mbAddNewFlag = True Then
                    If USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [" & "MOVIMIENTOS" & "] where [" & "NRO_MOV" & "]=" & CInt(Me.txtNroMovimiento.Text)) = False Then KRN_ManejoDeErrores.PROCESAR_ERROR("CanjeValores_FormClosing", Err.Number, Err.Description, True, False)
                    If USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [" & "MOVIMIENTOS-VALORES" & "] where [" & "NRO_MOV" & "]=" & CInt(Me.txtNroMovimiento.Text)) = False Then KRN_ManejoDeErrores.PROCESAR_ERROR("CanjeValores_FormClosing", Err.Number, Err.Description, True, False)
                End If

            ' A close with any other TextBoton, such as the window's close box before any button
            ' was pressed, writes and deletes nothing.
            Case Else


        End Select

    End Sub

    ''' <summary>
    ''' The caption is stored before the call because FormClosing reads TextBoton to choose its
    ''' branch.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        TextBoton = e.Button.Caption
        Select Case e.Button.Caption
            Case "(F11) Confirmar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
            Case Else
        End Select
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving happens in FormClosing under the Confirm branch. If ACTUALIZAR_REGISTRO fails there,
    ''' the close is cancelled and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        Me.Close()

    End Sub

End Class
