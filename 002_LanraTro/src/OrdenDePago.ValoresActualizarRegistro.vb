' Handles the values grid and the saving of a payment order form. When a payment type is chosen in
' a values row, SeleccionValor fills shared global state (IdTPE, ModoAddSimple, IdRegistroActual)
' and opens the matching modal dialog. After the dialog closes it reloads the values table and
' recomputes balances. The two GENERO_RETENCION routines add a withholding row to [OP-VALORES],
' but only in add mode, and use whatever IdTPE was last looked up. ACTUALIZAR_REGISTRO validates
' the totals and then inserts or updates the [OP] header through the Campos column names.
' BloquearNroOP and CARGAR_TALONARIO both choose their lock key or numbering sequence from
' EnNegro.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handler for the payment-type editor in a values row. The sender must be a GridLookUpEdit, or
    ''' the DirectCast below throws InvalidCastException.
    ''' </summary>
    Private Sub SeleccionValor(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Both texts go through VB's implicit string-to-number conversion. For example, saldos
        ' 1000 and OP total 1000 give 0, so nothing is left to pay. The focused row is deleted and
        ' the handler exits only when the box returns OK.
        If ((txtTotalSaldos.Text - txtTotalOP.Text) <= 0) Then

            If XtraMessageBox.Show("No existe saldo alguno para pagar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle)

                Exit Sub

            End If

        End If

        Dim Control As DevExpress.XtraEditors.GridLookUpEdit
        Control = DirectCast(sender, DevExpress.XtraEditors.GridLookUpEdit)
        ' Each edit branch overwrites the global record id with the row's ID_RV. Keeping the old
        ' value lets the last statement restore the form's own record id, which
        ' ACTUALIZAR_REGISTRO later uses in its WHERE clause.
        Dim IdRegistroPrevio As Object = USR_VariablesGlobalesProyecto.IdRegistroActual
        ' Finds the payment type id by the exact visible text, ignoring types whose RECIBO_B is 1.
        ' The withholding insert routines read this global, so it must be set before they run.
        USR_VariablesGlobalesProyecto.IdTPE = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS PAGO ENTIDAD] where TPE='" & Replace(Control.Text, "'", "''") & "' and RECIBO_B <> 1", "ID_TPE")

        ' Text is matched exactly. A type with an empty branch, or text matching no case, only
        ' performs the IdTPE lookup and the final id restore.
        Select Case Control.Text

            '*********************************************************
            Case "Efectivo" 'OK

                'EFECTIVO
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    ' A new-item row means the dialog works in add mode. Any existing row switches
                    ' to edit mode, and that row's ID_RV becomes the current record id the dialog
                    ' works on.
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If

                ' Modal call, so the reload and balance recalculation below run only after the
                ' dialog closes. The grid then reflects whatever the dialog wrote.
                OrdenPagoEfectivo.ShowDialog()
                OrdenPagoEfectivo.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()
                ' Only the cash branch also rebuilds the observations text. It does so by calling
                ' the button's click handler with Nothing for both arguments.
                btnComponerObservaciones_Click(Nothing, Nothing)

                '*********************************************************
            Case "Cheque" 'OK

                'CHEQUES DE TERCEROS
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If

                ChequesDisponiblesOP.ShowDialog()
                ChequesDisponiblesOP.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()

                '*********************************************************

            Case "Cheque Propio" 'OK

                'CHEQUES PROPIOS
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ' Only this branch clears the consultation flag before opening its dialog, so the
                ' dialog is not left in consult mode from an earlier use.
                USR_VariablesGlobalesProyecto.mbModoConsulta = False

                OrdenPagoChequePropio.ShowDialog()
                OrdenPagoChequePropio.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()

                '*********************************************************

            Case "Transferencia" 'OK

                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If

                OrdenPagoTransferencia.ShowDialog()
                OrdenPagoTransferencia.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()

                '*********************************************************

            Case "Acred. Banc."

            ' These types have empty bodies. Choosing one opens no dialog and adds no value for
            ' the row.
            Case "Tarjeta Crédito" 'NO

            Case "Documento" 'NO

            Case "Financiación" 'NO

            Case "Préstamo" 'NO

            Case "Recaudadora" 'Pendiente

            Case "Retención IVA" 'OK

                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    ' Unlike the other branches, the withholding branches set the mode but never
                    ' set IdRegistroActual. In edit mode their dialogs see whatever id was already
                    ' current.
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                End If

                OrdenPagoRetencionIva.ShowDialog()
                OrdenPagoRetencionIva.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()

                '*********************************************************

            Case "Retención Ganancias" 'OK

                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                End If

                OrdenPagoRetencionGanancias.ShowDialog()
                OrdenPagoRetencionGanancias.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()

                '*********************************************************
            Case "Retención SUSS" 'NO

            Case "Retención" 'NO

            Case "Debito Automático" 'ok

                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If

                OrdenPagoDebitoAut.ShowDialog()
                OrdenPagoDebitoAut.Dispose()

                CreateDataTableVALORES(True)
                ACTUALIZAR_SALDO_VALORES()

        End Select

        ' Restores the id saved before the Select Case, so no branch's row id leaks out of this
        ' handler.
        USR_VariablesGlobalesProyecto.IdRegistroActual = IdRegistroPrevio

    End Sub


    ''' <summary>
    ''' Inserts the IIBB withholding as a values row, but only when the form is adding a new order.
    ''' In edit mode it just refreshes. CANTIDAD and IMPORTE both receive the withholding amount,
    ''' currency and rate are fixed at 1, and ID_BC, TITULAR and NRO_TRAN get constant values.
    ''' </summary>
    Private Sub GENERO_RETENCION_EN_VALORES()

        ' 'Patron AddNew o Edit

        If mbAddNewFlag Then

            Dim Connection As SqlConnection 'Objeto Conexion. para conectarnos
            Connection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

            Dim Command As SqlCommand 'Objeto Comando. para crear la consulta SQL
            Command = New SqlCommand

            Dim Sql1 As String

            Sql1 = "insert into [OP-VALORES] ("

            Sql1 += "NRO_OP,"
            Sql1 += "ID_TPE,"
            Sql1 += "DESCRIPCION,"
            Sql1 += "CANTIDAD,"
            Sql1 += "IMPORTE,"
            Sql1 += "ID_MONEDA,"
            Sql1 += "COTIZACION,"
            Sql1 += "FECHA,"
            Sql1 += "ID_BC,"
            Sql1 += "TITULAR,"
            Sql1 += "NRO_TRAN"

            Sql1 += ") values ("

            ' The OP number text is put in without quotes, so it must hold numeric text for the
            ' insert to parse.
            Sql1 += txtNroOP.Text & ","
            ' Uses the IdTPE left by the most recent SeleccionValor lookup. Callers must make sure
            ' that lookup happened for the right type.
            Sql1 += USR_VariablesGlobalesProyecto.IdTPE & ","
            ' The description is the label's text with its single quotes doubled, followed by " -
            ' MONEDA PESOS".
            Sql1 += "'" & Replace(lblRetIIBB.Text, "'", "''") & " - MONEDA PESOS',"
            ' CDbl runs outside the Try, so empty or non-numeric text throws before any connection
            ' is opened. The exception propagates to the caller.
            Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtRetIIBB.Text)) & ","
            Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtRetIIBB.Text)) & ","
            Sql1 += "1,"
            Sql1 += "1,"
            Sql1 += "'" & Replace(txtFecha.Text, "'", "''") & "',"
            Sql1 += "14,"
            Sql1 += "'',"
            Sql1 += "0"

            Sql1 += ")"

            Connection.Open()
            Try
                Command = New SqlCommand(Sql1, Connection)
                ' The insert runs through ExecuteReader. The Finally block closes the connection
                ' even when the command throws.
                Dim Dr As SqlDataReader = Command.ExecuteReader
            Finally
                Connection.Close()
            End Try

        End If

        ' Runs in both modes, so the grid and balances are refreshed even when nothing was
        ' inserted.
        CreateDataTableVALORES(True)
        ACTUALIZAR_SALDO_VALORES()

    End Sub

    ''' <summary>
    ''' Same flow as the IIBB routine, with a fixed description and the amount taken from txtRetGan.
    ''' It also inserts only in add mode and relies on the current IdTPE.
    ''' </summary>
    Private Sub GENERO_RETENCION_EN_VALORES_GANANCIAS()

        ' 'Patron AddNew o Edit

        If mbAddNewFlag Then

            Dim Connection As SqlConnection 'Objeto Conexion. para conectarnos
            Connection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

            Dim Command As SqlCommand 'Objeto Comando. para crear la consulta SQL
            Command = New SqlCommand

            Dim Sql1 As String

            Sql1 = "insert into [OP-VALORES] ("

            Sql1 += "NRO_OP,"
            Sql1 += "ID_TPE,"
            Sql1 += "DESCRIPCION,"
            Sql1 += "CANTIDAD,"
            Sql1 += "IMPORTE,"
            Sql1 += "ID_MONEDA,"
            Sql1 += "COTIZACION,"
            Sql1 += "FECHA,"
            Sql1 += "ID_BC,"
            Sql1 += "TITULAR,"
            Sql1 += "NRO_TRAN"

            Sql1 += ") values ("

            Sql1 += txtNroOP.Text & ","
            Sql1 += USR_VariablesGlobalesProyecto.IdTPE & ","
            Sql1 += "'RETENCIONES IMPTO. A LAS GANANCIAS - MONEDA PESOS',"
            Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtRetGan.Text)) & ","
            Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtRetGan.Text)) & ","
            Sql1 += "1,"
            Sql1 += "1,"
            Sql1 += "'" & Replace(txtFecha.Text, "'", "''") & "',"
            Sql1 += "14,"
            Sql1 += "'',"
            Sql1 += "0"

            Sql1 += ")"

            Connection.Open()
            Try
                Command = New SqlCommand(Sql1, Connection)
                Dim Dr As SqlDataReader = Command.ExecuteReader
            Finally
                Connection.Close()
            End Try

        End If

        CreateDataTableVALORES(True)
        ACTUALIZAR_SALDO_VALORES()

    End Sub

    ''' <summary>
    ''' Validates the form and writes the [OP] header, returning True on success. m_guardar starts
    ''' True and is set False on each failed validation. Any exception is shown in a message box and
    ''' the function returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            m_guardar = True

            ' An empty entity selection stops the save and moves focus back to the entity editor.
            If ((GridLookUpEditENTIDADES.Text = "")) Then

                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then

                    GridLookUpEditENTIDADES.Select()
                    m_guardar = False

                    Return False

                End If

            End If

            ' Both totals are compared exactly as Doubles. For example, "1500" and "1500,00" can
            ' match, while 1500.01 against 1500 fails.
            If CDbl(txtTotalSaldos.Text) <> CDbl(txtTotalOP.Text) Then

                If XtraMessageBox.Show("El Total de los Saldos no coincide con el Total de los Valores de la Cobranza.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then

                    m_guardar = False
                    Return False

                End If

            End If

            ' Relies on implicit conversion of the text to a number. A zero or negative total is
            ' rejected after the two totals have already been found equal.
            If txtTotalSaldos.Text <= 0 Then

                If XtraMessageBox.Show("El Total de la orden de pago no puede ser cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then

                    m_guardar = False
                    Return False

                End If

            End If

            Dim Connection As SqlConnection 'Objeto Conexion. para conectarnos
            Connection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

            Dim Command As SqlCommand 'Objeto Comando. para crear la consulta SQL
            Command = New SqlCommand

            Dim Sql1 As String
            Dim Razon As String

            ' Builds the reference from a prefix chosen by EnNegro, then the talonario text, then
            ' the trimmed OP number. For example, talonario "0003" and number "123" give
            ' "OP-X-0003-123" when EnNegro is False.
            If USR_VariablesGlobalesProyecto.EnNegro Then
                Razon = "NP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim
            Else
                Razon = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim
            End If

            ' 'Patron AddNew o Edit

            If mbAddNewFlag Then

                ' Column order Campos(1) through Campos(12) must line up one-for-one with the
                ' values appended below. Campos(0) is reserved as the key column for the update's
                ' WHERE clause.
                Sql1 = "insert into [OP] ("

                Sql1 += Campos(1) & ","
                Sql1 += Campos(2) & ","
                Sql1 += Campos(3) & ","

                Sql1 += Campos(4) & ","

                Sql1 += Campos(5) & ","
                Sql1 += Campos(6) & ","
                Sql1 += Campos(7) & ","
                Sql1 += Campos(8) & ","
                Sql1 += Campos(9) & ","
                Sql1 += Campos(10) & ","

                Sql1 += Campos(11) & ","
                Sql1 += Campos(12)

                Sql1 += ") values ("

                Sql1 += "'" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFecha.Text) & "',"
                ' CInt throws on non-integer text. The Catch block then reports the error and the
                ' function returns False.
                Sql1 += CInt(txtNroTalonario.Text) & ","
                Sql1 += CInt(txtNroOP.Text) & ","
                ' EditValue is concatenated as is, so an empty selection would produce invalid
                ' SQL. The validation above is what prevents that.
                Sql1 += GridLookUpEditENTIDADES.EditValue & ","

                Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotalSaldos.Text) & ","

                Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotalOP.Text) & ","
                Sql1 += "'" & Replace(txtObservaciones.Text, "'", "''") & "',"
                Sql1 += "'" & Razon & "',"

                ' The same EnNegro flag that chose the reference prefix is stored as 1 or 0.
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    Sql1 += "1,"
                Else
                    Sql1 += "0,"
                End If

                Sql1 += SIS_FuncionesGenerales.FORMATO_IMPORTE(txtRetIIBB.Text) & ","

                ' Only the insert writes -1 into Campos(11). The update never touches that column,
                ' so an edit keeps its stored value.
                Sql1 += "-1,"
                Sql1 &= GridLookUpEditCC.EditValue

                Sql1 += ")"

            Else

                Sql1 = "update [OP] SET "


                Sql1 += "[" & Campos(1) & "]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFecha.Text) & "',"
                Sql1 += "[" & Campos(2) & "]=" & CInt(txtNroTalonario.Text) & ","
                Sql1 += "[" & Campos(3) & "]=" & CInt(txtNroOP.Text) & ","

                Sql1 += "[" & Campos(4) & "]=" & GridLookUpEditENTIDADES.EditValue & ","

                Sql1 += "[" & Campos(5) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotalSaldos.Text) & ","
                Sql1 += "[" & Campos(6) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotalOP.Text) & ","

                Sql1 += "[" & Campos(7) & "]='" & Replace(txtObservaciones.Text, "'", "''") & "',"
                Sql1 += "[" & Campos(8) & "]='" & Razon & "',"

                If USR_VariablesGlobalesProyecto.EnNegro Then
                    Sql1 += "[" & Campos(9) & "]=1,"
                Else
                    Sql1 += "[" & Campos(9) & "]=0,"
                End If

                Sql1 += "[" & Campos(10) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtRetIIBB.Text) & ","

                Sql1 += "[" & Campos(12) & "]=" & GridLookUpEditCC.EditValue

            End If

            If mbAddNewFlag Then

            Else
                ' Only updates get a WHERE clause. It targets the record held in IdRegistroActual,
                ' which SeleccionValor takes care to restore.
                Sql1 += " WHERE " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual

            End If

            Connection.Open()
            Try
                Command = New SqlCommand(Sql1, Connection)

                ' Both the insert and the update run through ExecuteReader. The Finally block
                ' closes the connection whether or not the command succeeds.
                Dim Dr As SqlDataReader = Command.ExecuteReader

            Finally
                Connection.Close()
            End Try

            'Recupera el ultimo nro de ID para poder asignarlo al control y actualizar la consulta con dicho valor

            If mbAddNewFlag Then
                ' After an insert, the new ID_OP is looked up by matching NRO_OP against the OP
                ' number text. The result is stored in ValorNuevoSimple for the caller to
                ' reposition on the new record.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "NRO_OP", "ID_OP", txtNroOP.Text, False)
            End If


            Return True

        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Prevents two users from issuing the same order number. It checks for an existing lock under
    ''' a key chosen by EnNegro, combined with the OP number. If the lock is held it warns and
    ''' returns False; otherwise it records the lock and returns True.
    ''' </summary>
    Public Function BloquearNroOP() As Boolean

        'Bloquea la edicion por parte de otro Usuario

        Try

            If USR_VariablesGlobalesProyecto.EnNegro Then

                If USR_SQL.REGISTRO_BLOQUEADO("NUESTRO PAGO", txtNroOP.Text) Then

                    XtraMessageBox.Show("La emisión de ordenes de pago está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Return False

                End If

                ' The EnNegro path returns here, so the "ORDEN PAGO" check below runs only when
                ' EnNegro is False.
                USR_SQL.INGRESAR_BLOQUEO("NUESTRO PAGO", txtNroOP.Text)

                Return True

            End If

            If USR_SQL.REGISTRO_BLOQUEADO("ORDEN PAGO", txtNroOP.Text) Then

                XtraMessageBox.Show("La emisión de ordenes de pago está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Return False

            End If

            USR_SQL.INGRESAR_BLOQUEO("ORDEN PAGO", txtNroOP.Text)

            Return True

        Catch ex As Exception

            ' On any exception it ends the pending data update on the balances grid and reports
            ' failure by returning False, with no message shown.
            GridViewSaldos.EndDataUpdate()
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Fills the talonario and the next order number from separate sequences depending on EnNegro.
    ''' The talonario uses the TAL_OP or TAL_NP key formatted to width 4, and the number uses the
    ''' next OP or NP value formatted to width 8.
    ''' </summary>
    Private Sub CARGAR_TALONARIO()
        If USR_VariablesGlobalesProyecto.EnNegro = False Then
            txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_OP", "N")), 4)
            txtNroOP.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_OP, 8)
        Else
            txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_NP", "N")), 4)
            txtNroOP.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_NP, 8)
        End If



    End Sub

End Class
