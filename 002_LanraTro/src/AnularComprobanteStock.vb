''' <summary>
''' Windows form that voids a stock voucher picked by type, booklet number and voucher number, and
''' can also open it for viewing. The three inputs are joined into the Referencia key
''' ("type-X-booklet-number"), which every query here uses. GUARDAR checks the voucher exists and is
''' not yet voided, then asks for confirmation. ANULAR_COMPROBANTE then reverses each line's stock
''' and kardex entry and sets ANULADO_B on the CS row. User-initiated closes are blocked unless
''' CERRAR runs first, so the form leaves only through F12, the exit button or a successful void.
''' </summary>
Public Class AnularComprobanteStock
    ''' <summary>
    ''' Voucher key shared by every query; each entry point (view, button bar, F11) rebuilds it from
    ''' the controls before use.
    ''' </summary>
    Dim Referencia As String
    Private Sub txtNroTalonario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        ' Normalises the booklet number through USR_SQL.MASCARA_CEROS with width 4 when the field
        ' loses focus, so the typed value matches the stored key format.
        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4)
    End Sub

    ''' <summary>
    ''' Same normalisation for the voucher number, with width 8.
    ''' </summary>
    Private Sub txtNroComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        txtNroComprobante.Text = USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)
    End Sub

    Private Sub btnVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVer.Click

        ' These globals are set before ComprobantesStock opens, so that form sees a view-only
        ' session for the voucher found here.
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        ' Example: type "R", booklet "0001", voucher "00000025" give the key "R-X-0001-00000025".
        Referencia = ComboBoxEditTC.Text & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CS] where REFERENCIA='" & LiteralReferencia() & "'") > 0 Then
            ' Looks up the ID_CS and TM columns of the CS row whose REFERENCIA matches the key.
            USR_VariablesGlobalesProyecto.IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("CS", "REFERENCIA", "ID_CS", Referencia, True)
            USR_VariablesGlobalesProyecto.TipoMovimiento = USR_SQL.DEVOLUCION_PRIMARIA("CS", "REFERENCIA", "TM", Referencia, True)
            ' ComprobantesStock is the default form instance; disposing it after the modal dialog
            ' closes means the next view starts from a fresh instance.
            ComprobantesStock.ShowDialog()
            ComprobantesStock.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("El comprobante que desea consultar no existe en el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Reverses the stock and ledger of every line of the voucher in Referencia and marks the
    ''' voucher voided. Returns True only when the loop ends without a failed update and the
    ''' voucher is marked voided.
    ''' </summary>
    Private Function ANULAR_COMPROBANTE() As Boolean
        ' Declared outside Try so the Finally block can close it on any exit path, including an
        ' early Return.
        Dim Cnn As SqlClient.SqlConnection = Nothing
        Try
            Dim SQL As SqlClient.SqlCommand
            Dim StockAnterior As Double = 0
            Dim Es_Entrada_Bool As Boolean
            Cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            SQL = New SqlClient.SqlCommand
            Cnn.Open()

            SQL = New SqlClient.SqlCommand("Select ID,ID_ARTICULO,VALORIZADO_B,ID_DEPOSITO,REFERENCIA,DEPOSITO_COMPLETO,TM,CANTIDAD,TM_ITEM,ID_DEP_ORIG,ID_DEP_DEST,DEPOSITO_COMPLETO_ORIGEN,DEPOSITO_ORIGEN_DESTINO from [VISTA CS ITEMS] where REFERENCIA=@REFERENCIA ORDER BY ID", Cnn)
            ' If(Referencia, "") sends an empty string instead of Nothing, so the parameter always
            ' carries a value.
            SQL.Parameters.AddWithValue("@REFERENCIA", If(Referencia, ""))
            Dim DR As SqlClient.SqlDataReader = SQL.ExecuteReader
            ' Stays 0 and is passed unchanged to every kardex call below.
            Dim CostoPromedioUnitario As Double = 0

            Dim IdArticulo As Integer

            ' The reader above was opened with the key set by the caller; the kardex entries and
            ' the final count use this value rebuilt from the current controls.
            Referencia = ComboBoxEditTC.Text & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

            Do While DR.Read

                ' Each row is one voucher line; its article id drives the stock read and the
                ' update for that line.
                IdArticulo = DR.Item("ID_ARTICULO")
                USR_SQL.DEVOLUCION_DETALLE_ARTICULO(IdArticulo)

                'Graba el Stock Anterior del Articulo.
                Dim Afecta_Stock As Boolean


                ' When the lookup returns "..." the previous stock is taken as 0; otherwise the
                ' same query runs again and its EXISTENCIA_REAL value is used.
                If USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & IdArticulo, "EXISTENCIA_REAL") = "..." Then
                    StockAnterior = 0
                Else
                    StockAnterior = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & IdArticulo, "EXISTENCIA_REAL")
                End If

                ' The flag can arrive as text in either language ("True" or "Verdadero"); any
                ' other text, including an empty value, leaves Afecta_Stock False.
                If DR.Item("VALORIZADO_B").ToString = "True" Or DR.Item("VALORIZADO_B").ToString = "Verdadero" Then
                    Afecta_Stock = True
                Else
                    Afecta_Stock = False
                End If

                ' Reverses each line according to the voucher's movement type. C and E took stock
                ' in, so the quantity is subtracted (stock 10, quantity 3 gives 7). S took stock
                ' out, so it is added back (10 + 3 = 13). J follows the line's own TM_ITEM, and T
                ' only writes kardex entries. A type with no matching case leaves the row
                ' untouched.
                Select Case DR.Item("TM")
                    Case "C"
                        'ENTRADA
                        If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & FORMATO_IMPORTE(StockAnterior - CDbl(DR.Item("CANTIDAD"))) & " WHERE ID_ARTICULO=" & IdArticulo) = False Then
                            ' Return Nothing in a Boolean function yields False. Lines processed
                            ' earlier keep their updates, because nothing here runs inside a
                            ' transaction.
                            Return Nothing
                        Else
                            Es_Entrada_Bool = True
                            Threading.Thread.Sleep(50)
                            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & IdArticulo & " AND KARDEX_B=1") > 0 Then
                                ' A kardex reversal is written only for articles flagged
                                ' KARDEX_B=1. The description is "Anulación " plus the key, and
                                ' the line's own deposit is used.
                                MOVIMIENTO_KARDEX(IdArticulo, DR.Item("CANTIDAD"), Referencia, Es_Entrada_Bool, "Anulación " & Referencia, 0, 0, DR.Item("ID_DEPOSITO"), DR.Item("DEPOSITO_COMPLETO"), CostoPromedioUnitario, 1, Afecta_Stock)
                            End If
                        End If
                        ' This marks the whole voucher and runs once per line, setting the same
                        ' flag each time. If the view returns no rows, the voucher is never
                        ' marked and False is returned.
                        If ANULA_COMPROBANTE_STOCK() = False Then
                            Return Nothing
                        Else

                        End If
                    Case "J" 'Ajuste de stock
                        ' For an adjustment, an "S" item had taken stock out, so the quantity is
                        ' added back and the kardex entry is an exit. Any other TM_ITEM subtracts
                        ' and records an entry.
                        If DR.Item("TM_ITEM") = "S" Then
                            Es_Entrada_Bool = False
                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & FORMATO_IMPORTE(StockAnterior + CDbl(DR.Item("CANTIDAD"))) & " WHERE ID_ARTICULO=" & IdArticulo) = False Then
                                Return Nothing
                            End If
                        Else
                            Es_Entrada_Bool = True
                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & FORMATO_IMPORTE(StockAnterior - CDbl(DR.Item("CANTIDAD"))) & " WHERE ID_ARTICULO=" & IdArticulo) = False Then
                                Return Nothing
                            End If
                        End If
                        Threading.Thread.Sleep(50)
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & IdArticulo & " AND KARDEX_B=1") > 0 Then
                            MOVIMIENTO_KARDEX(IdArticulo, DR.Item("CANTIDAD"), Referencia, Es_Entrada_Bool, "Anulación " & Referencia, 0, 0, DR.Item("ID_DEPOSITO"), DR.Item("DEPOSITO_COMPLETO"), CostoPromedioUnitario, 1, Afecta_Stock)
                        End If
                        If ANULA_COMPROBANTE_STOCK() = False Then
                            Return Nothing
                        Else

                        End If
                    Case "E" 'Entrada
                        If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & FORMATO_IMPORTE(StockAnterior - CDbl(DR.Item("CANTIDAD"))) & " WHERE ID_ARTICULO=" & IdArticulo) = False Then
                            Return Nothing
                        Else
                            Es_Entrada_Bool = True
                            Threading.Thread.Sleep(50)
                            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & IdArticulo & " AND KARDEX_B=1") > 0 Then
                                MOVIMIENTO_KARDEX(IdArticulo, DR.Item("CANTIDAD"), Referencia, Es_Entrada_Bool, "Anulación " & Referencia, 0, 0, DR.Item("ID_DEPOSITO"), DR.Item("DEPOSITO_COMPLETO"), CostoPromedioUnitario, 1, Afecta_Stock)
                            End If
                        End If
                        If ANULA_COMPROBANTE_STOCK() = False Then
                            Return Nothing
                        Else

                        End If
                    Case "S" 'Salida
                        If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & FORMATO_IMPORTE(StockAnterior + CDbl(DR.Item("CANTIDAD"))) & " WHERE ID_ARTICULO=" & IdArticulo) = False Then
                            Return Nothing
                        Else
                            Es_Entrada_Bool = False
                            Threading.Thread.Sleep(50)
                            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & IdArticulo & " AND KARDEX_B=1") > 0 Then
                                MOVIMIENTO_KARDEX(IdArticulo, DR.Item("CANTIDAD"), Referencia, Es_Entrada_Bool, "Anulación " & Referencia, 0, 0, DR.Item("ID_DEPOSITO"), DR.Item("DEPOSITO_COMPLETO"), CostoPromedioUnitario, 1, Afecta_Stock)
                            End If
                        End If

                        If ANULA_COMPROBANTE_STOCK() = False Then
                            Return Nothing
                        Else

                        End If

                    ' A transfer does not touch EXISTENCIA_REAL. It writes two kardex entries, an
                    ' exit for the origin deposit and an entry for the destination deposit, each
                    ' with that deposit's own columns.
                    Case "T" 'Transferencia
                        Es_Entrada_Bool = False 'DEP ORIG
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & IdArticulo & " AND KARDEX_B=1") > 0 Then
                            MOVIMIENTO_KARDEX(IdArticulo, DR.Item("CANTIDAD"), Referencia, Es_Entrada_Bool, "Anulación " & Referencia, 0, 0, DR.Item("ID_DEP_ORIG"), DR.Item("DEPOSITO_COMPLETO_ORIGEN"), CostoPromedioUnitario, 1, Afecta_Stock)
                        End If
                        Es_Entrada_Bool = True 'DEP DEST
                        Threading.Thread.Sleep(50)
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & IdArticulo & " AND KARDEX_B=1") > 0 Then
                            MOVIMIENTO_KARDEX(IdArticulo, DR.Item("CANTIDAD"), Referencia, Es_Entrada_Bool, "Anulación " & Referencia, 0, 0, DR.Item("ID_DEP_DEST"), DR.Item("DEPOSITO_ORIGEN_DESTINO"), CostoPromedioUnitario, 1, Afecta_Stock)
                        End If
                        If ANULA_COMPROBANTE_STOCK() = False Then
                            Return Nothing
                        End If
                End Select
            Loop
            ' The reader must be closed before another command runs on the same connection.
            DR.Close()
            SQL = New SqlClient.SqlCommand("Select count(*) from [CS] where REFERENCIA=@REFERENCIA and ANULADO_B = 1", Cnn)
            SQL.Parameters.AddWithValue("@REFERENCIA", If(Referencia, ""))
            ' Success is judged by reading the voided flag back from CS, not by the loop itself.
            ' ExecuteScalar returns an Object, which is compared to 0 through late binding.
            Return SQL.ExecuteScalar() > 0 'Toda la tarea fue exitosa.
        Catch
            ' Any exception is reported through PROCESAR_ERROR, and False is returned, so GUARDAR
            ' shows no success message and keeps the form open.
            PROCESAR_ERROR("ANULAR_COMPROBANTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return Nothing
        Finally
            If Cnn IsNot Nothing Then Cnn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Sets ANULADO_B=1 on every CS row with the current key. A failed update returns Nothing,
    ''' which reads as False.
    ''' </summary>
    Private Function ANULA_COMPROBANTE_STOCK() As Boolean
        Threading.Thread.Sleep(50)
        If USR_SQL.EJECUTAR_SQL("update [CS] set ANULADO_B=1 WHERE REFERENCIA='" & LiteralReferencia() & "'") = False Then
            Return Nothing
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Doubles single quotes so the key can be embedded in a quoted SQL literal: "A'B" becomes
    ''' "A''B", and Nothing becomes an empty string.
    ''' </summary>
    Private Function LiteralReferencia() As String
        Return If(Referencia, "").Replace("'", "''")
    End Function

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Rebuilds the key from the controls before dispatch so GUARDAR works on what is currently
        ' shown. The captions must match the button texts exactly or nothing happens.
        Referencia = ComboBoxEditTC.Text & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Select Case e.Button.Caption
            Case Is = "(F11) Anular Comprobante"
                GUARDAR()
            Case Is = "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Set only by CERRAR; while it stays False, user-initiated closes are cancelled.
    ''' </summary>
    Private m_cancelar As Boolean = False

    Private Sub AnularComprobanteStock_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only CloseReason.UserClosing (title-bar close, Alt+F4) is blocked. Closes for other
        ' reasons, such as application exit or shutdown, go through.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True 'no se cierra el formulario
        End If
    End Sub

    Private Sub AnularComprobanteStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                ' F11 mirrors the "Anular Comprobante" button, rebuilding the key first just as
                ' the button bar does.
                Referencia = ComboBoxEditTC.Text & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                GUARDAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Without this flag the FormClosing handler would cancel Me.Close().
        m_cancelar = True 'Modifica la variable de la clase para permitir el cierre del formulario.
        Me.Close() 'Cierra el formulario.
    End Sub

    Private Sub GUARDAR()
        ' The checks run in order: already voided, then exists, then confirmation, and only then
        ' the void. Voiding a voided voucher twice would reverse its stock a second time. The form
        ' closes only after ANULAR_COMPROBANTE confirms the voided flag.
        If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA,ANULADO_B from [CS] where REFERENCIA='" & LiteralReferencia() & "' and ANULADO_B = 1") > 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("El comprobante que desea anular ya se encuentra anulado.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CS] where REFERENCIA='" & LiteralReferencia() & "'") > 0 Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Confirma la anulación del comprobante " & Referencia & " ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If ANULAR_COMPROBANTE() Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("El comprobante " & Referencia & " se anuló correctamente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CERRAR()
                    End If
                End If
            Else
                ' The key matched no CS row, so nothing is changed and the form stays open for
                ' another entry.
                DevExpress.XtraEditors.XtraMessageBox.Show("El comprobante que desea consultar no existe en el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

    End Sub

End Class
