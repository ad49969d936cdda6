' Validates, saves and reprints receipts, and clears pending detail rows when a new receipt is
' abandoned. ACTUALIZAR_REGISTRO checks the entity and total and compares the receipt total with
' the balances total. If the user accepts a positive difference, it inserts an advance row into
' [RECIBOS-SALDOS], then writes the header with a parameterized insert or update chosen by
' mbAddNewFlag. EnNegro is shared state: it picks the booklet and number sequence in
' CARGAR_TALONARIO, the literal stored in the ninth column, and the report layout. The button bar
' routes to GUARDAR, which only sets flags and closes, or to CERRAR, which deletes a new receipt's
' saldos and valores rows before closing.
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Returns True only after the header row was written. Every validation exit sets m_guardar to
    ''' False and returns False, and any exception is shown in a message box and also returns False,
    ''' so callers can rely on the Boolean alone.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            Dim DiferenciaSaldos As Double
            Dim PuntoAsBas As String
            m_guardar = True

            'Verificar Datos
            If GridLookUpEditENTIDADES.Text = "" Or GridLookUpEditENTIDADES.Text.StartsWith("[") Then
                ' An empty entity text, or one starting with "[", is rejected and focus goes back
                ' to the lookup so the user can pick a real entity.
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditENTIDADES.Select()
                    m_guardar = False
                    Return False
                End If
            End If


            ' The text is compared with the number 0 through VB's implicit conversion. Non-numeric
            ' text throws, and the outer handler turns that into a False result.
            If txtTotalRecibo.Text = 0 Then
                ' Any result other than None counts, so dismissing the box in any way rejects the
                ' save.
                If XtraMessageBox.Show("El importe del recibo no puede ser cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.None Then
                    m_guardar = False
                    Return False
                End If
            End If

            ' Rounding to two decimals keeps floating residue out of the > 0 and < 0 branches. For
            ' example, a receipt of 1000.00 against balances of 850.50 gives 149.50, which offers
            ' an advance of $ 149.50.
            DiferenciaSaldos = Math.Round(txtTotalRecibo.Text - txtTotalSaldos.Text, 2)
            Select Case DiferenciaSaldos
                Case 0
                    'El total de Saldos es lo mismo que los Valores ingresados, seguir adelante y no hacer nada
                Case Is > 0
                    ' Answering No aborts without writing anything. Yes inserts the difference as
                    ' an advance balance before the header is saved.
                    If XtraMessageBox.Show("Existe una diferencia entre los saldos a cobrar y los valores ingresados, desea generar un anticipo por $ " & FORMATO_IMPORTE(DiferenciaSaldos) & " ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        m_guardar = False
                        Return False
                    Else 'Generar el recibo de anticipo y agregar el saldo correspondiente en los saldos

                        ' Grid refresh is suspended during the insert. EndDataUpdate is called on
                        ' both the failure path and the success path, so the grid is not left
                        ' suspended.
                        Me.GridViewSaldos.BeginDataUpdate()
                        Try


                            ' The advance row stores the receipt number zero-padded to 8,
                            ' ID_CTACTE 0, the rounded difference as SALDO and the fixed concept
                            ' "Anticipo Clientes". DETALLE and CONTROL carry the
                            ' RC-X-booklet-number reference, and N_B is 0. The values are
                            ' concatenated straight into the SQL text.
                            Dim sSQL As String = "insert into [RECIBOS-SALDOS] " &
                                        "(NRO_REC,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" &
                                        MASCARA_CEROS(txtNroRecibo.Text, 8) & "," &
                                        0 & "," &
                                        FORMATO_IMPORTE(DiferenciaSaldos) & "," &
                                        "'" & "Anticipo Clientes" & "'," &
                                        "'" & "Diferencia " & "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text & "'," &
                                        "'" & "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text & "'," &
                                        0 & ")"
                            If Not EJECUTAR_SQL(sSQL) Then
                                Throw New Exception("No se pudo grabar el anticipo.")
                            End If

                        Catch ex As Exception
                            Me.GridViewSaldos.EndDataUpdate()
                            ' The rethrown exception reaches the outer handler, so the header is
                            ' never written when the advance insert fails.
                            Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
                        End Try

                        Me.GridViewSaldos.EndDataUpdate()
                        ' Reloads the balances so the new advance row is part of the data, then
                        ' calls ACTUALIZAR_SALDO. The flow continues to the header write without
                        ' checking the difference again.
                        CreateDataTableSALDOS(True)

                        ACTUALIZAR_SALDO()
                    End If

                Case Is < 0
                    ' A negative difference always blocks the save. For example, a receipt of 800
                    ' against balances of 1000 gives -200, shown as "faltan $ 200" through
                    ' Math.Abs without FORMATO_IMPORTE.
                    If XtraMessageBox.Show("El total de valores ingresados es insuficiente para cancelar todos los comprobantes afectados faltan $ " & Math.Abs(DiferenciaSaldos).ToString & " , debe ingresar más valores o realizar una cancelación parcial.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        m_guardar = False
                        Return False
                    End If
            End Select
            ' The same RC-X-booklet-number reference as the advance row, but with the receipt
            ' number trimmed. It is stored through @p8.
            PuntoAsBas = "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text.Trim

            Dim SQLConn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim SqlCmd As New SqlClient.SqlCommand
            Dim SqlRecibo As String

            ' //////////////////////////////////////////////////////////////////////////////////////
            ' Construyendo la cadena SQL segun el modo de edicion
            ' //////////////////////////////////////////////////////////////////////////////////////

            If mbAddNewFlag Then
                ' Campos(1) to Campos(10) are the header columns and Campos(0) is the key used
                ' only in the update's WHERE. Column 9 receives a literal 1 or 0 from EnNegro
                ' instead of a parameter, which is why no @p9 exists.
                SqlRecibo = "insert into [" & NombreTabla & "] ("
                SqlRecibo = SqlRecibo & Campos(1) & ","
                SqlRecibo = SqlRecibo & Campos(2) & ","
                SqlRecibo = SqlRecibo & Campos(3) & ","
                SqlRecibo = SqlRecibo & Campos(4) & ","
                SqlRecibo = SqlRecibo & Campos(5) & ","
                SqlRecibo = SqlRecibo & Campos(6) & ","
                SqlRecibo = SqlRecibo & Campos(7) & ","
                SqlRecibo = SqlRecibo & Campos(8) & ","
                SqlRecibo = SqlRecibo & Campos(9) & ","
                SqlRecibo = SqlRecibo & Campos(10)
                SqlRecibo = SqlRecibo & ") values ("
                ' ACTUALIZACION DE CONTROLES
                ' ////////////////
                ' CAMPOS
                SqlRecibo = SqlRecibo & "@p1,"
                SqlRecibo = SqlRecibo & "@p2,"
                SqlRecibo = SqlRecibo & "@p3,"
                SqlRecibo = SqlRecibo & "@p4,"
                SqlRecibo = SqlRecibo & "@p5,"
                SqlRecibo = SqlRecibo & "@p6,"
                SqlRecibo = SqlRecibo & "@p7,"
                SqlRecibo = SqlRecibo & "@p8,"
                If EnNegro Then
                    SqlRecibo = SqlRecibo & "1,"
                Else
                    SqlRecibo = SqlRecibo & "0,"
                End If
                SqlRecibo = SqlRecibo & "@p10"

                SqlRecibo = SqlRecibo & ")"

            Else
                ' Unlike the insert, the update wraps each column name in brackets. The parameter
                ' names match the insert, so one set of AddWithValue calls serves both statements.
                SqlRecibo = "update [" & NombreTabla & "] SET "
                SqlRecibo = SqlRecibo & "[" & Campos(1) & "]=@p1,"
                SqlRecibo = SqlRecibo & "[" & Campos(2) & "]=@p2,"
                SqlRecibo = SqlRecibo & "[" & Campos(3) & "]=@p3,"
                SqlRecibo = SqlRecibo & "[" & Campos(4) & "]=@p4,"
                SqlRecibo = SqlRecibo & "[" & Campos(5) & "]=@p5,"
                SqlRecibo = SqlRecibo & "[" & Campos(6) & "]=@p6,"
                SqlRecibo = SqlRecibo & "[" & Campos(7) & "]=@p7,"
                SqlRecibo = SqlRecibo & "[" & Campos(8) & "]=@p8,"
                If EnNegro Then
                    SqlRecibo = SqlRecibo & "[" & Campos(9) & "]=1,"
                Else
                    SqlRecibo = SqlRecibo & "[" & Campos(9) & "]=0,"
                End If

                SqlRecibo = SqlRecibo & "[" & Campos(10) & "]=@p10"
            End If

            ' //////////////////////////////////////////////////////////////////////////////////////

            If mbAddNewFlag Then
            Else
                ' The update targets a single row by the key column, with @id bound to
                ' IdRegistroActual.
                SqlRecibo = SqlRecibo & " WHERE " & Campos(0) & "=@id"
            End If

            ' The connection is opened before the Try, so an open failure goes to the outer
            ' handler. The Finally disposes the command and closes the connection even when
            ' ExecuteNonQuery throws.
            SQLConn.Open()
            Try
            SqlCmd = New SqlClient.SqlCommand(SqlRecibo, SQLConn)
            ' Parameters follow the placeholder order. CInt drops the zero padding of the booklet
            ' and number, so "0001" is stored as 1. Amounts pass through FORMATO_IMPORTE, and
            ' AddWithValue infers each SQL type from the value it gets.
            SqlCmd.Parameters.AddWithValue("@p1", FORMATO_FECHA(txtFecha.Text))
            SqlCmd.Parameters.AddWithValue("@p2", CInt(txtNroTalonario.Text))
            SqlCmd.Parameters.AddWithValue("@p3", CInt(txtNroRecibo.Text))
            SqlCmd.Parameters.AddWithValue("@p4", GridLookUpEditENTIDADES.EditValue)
            SqlCmd.Parameters.AddWithValue("@p5", FORMATO_IMPORTE(txtTotalSaldos.Text))
            SqlCmd.Parameters.AddWithValue("@p6", FORMATO_IMPORTE(txtTotalRecibo.Text))
            SqlCmd.Parameters.AddWithValue("@p7", txtObservaciones.Text)
            SqlCmd.Parameters.AddWithValue("@p8", PuntoAsBas)
            SqlCmd.Parameters.AddWithValue("@p10", GridLookUpEditCC.EditValue)
            If Not mbAddNewFlag Then
                SqlCmd.Parameters.AddWithValue("@id", IdRegistroActual)
            End If
            SqlCmd.ExecuteNonQuery()
            Finally
                SqlCmd.Dispose()
                SQLConn.Close()
            End Try

            ' After an insert, ValorNuevoSimple receives the ID_REC found by looking up NRO_REC
            ' equal to the receipt number text.
            If mbAddNewFlag Then

                ' Caso de Insercion
                ValorNuevoSimple = DEVOLUCION_PRIMARIA(NombreTabla, "NRO_REC", "ID_REC", txtNroRecibo.Text, False)
            End If


            ' //////////////////////////////////////////////////////////////////////////////////////

            Return True

        Catch ex As Exception
            ' Shows the message of any exception, including those rethrown by the advance insert,
            ' and reports failure with False.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' EnNegro selects the TAL_SP key and DEVOLUCION_PROXIMO_SP instead of TAL_REC and
    ''' DEVOLUCION_PROXIMO_RECIBO. The booklet is padded to 4 digits and the number to 8, so 3 and
    ''' 125 become "0003" and "00000125".
    ''' </summary>
    Private Sub CARGAR_TALONARIO()
        If Not EnNegro Then
            Me.txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_REC", "N")), 4)
            Me.txtNroRecibo.Text = MASCARA_CEROS(DEVOLUCION_PROXIMO_RECIBO(), 8)
        Else
            Me.txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_SP", "N")), 4)
            Me.txtNroRecibo.Text = MASCARA_CEROS(DEVOLUCION_PROXIMO_SP(), 8)
        End If
    End Sub


    ''' <summary>
    ''' Text longer than 4000 characters is cut to its first 3990. A 4100-character text ends at
    ''' 3990, while one of exactly 4000 is kept whole.
    ''' </summary>
    Private Sub btnComponerObservaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComponerObservaciones.Click
        COMPONER_OBSERVACIONES()
        If Len(ObservacionesRecibo) > 4000 Then
            ObservacionesRecibo = ObservacionesRecibo.Substring(0, 3990)
        End If
        Me.txtObservaciones.Text = ObservacionesRecibo
    End Sub
    ''' <summary>
    ''' Rebuilds ObservacionesRecibo from scratch: a header line, one line per value row with its
    ''' description and amount in N2 format, then a second header and one line per balance row with
    ''' its concept. Line breaks are Chr(13) only.
    ''' </summary>
    Private Sub COMPONER_OBSERVACIONES()


        Dim i As Integer
        ObservacionesRecibo = "Recibí conforme el importe detallado de la siguiente manera: " & Chr(13) & Chr(13)
        For i = 0 To GridViewValores.RowCount - 1

            ObservacionesRecibo = ObservacionesRecibo &
            GridViewValores.GetRowCellValue(i, "DESCRIPCION") &
                " , por $ " & (Format(GridViewValores.GetRowCellValue(i, "IMPORTE"), "N2")) & Chr(13)
        Next
        ObservacionesRecibo = ObservacionesRecibo & Chr(13) & "Para afectar al pago de los siguientes comprobantes:" & Chr(13) & Chr(13)
        For i = 0 To GridViewSaldos.RowCount - 1
            ObservacionesRecibo = ObservacionesRecibo & GridViewSaldos.GetRowCellValue(i, "CONCEPTO") & Chr(13)
        Next

    End Sub

    ''' <summary>
    ''' Routing depends on the exact caption text, so changing a button caption silently disables
    ''' its action. Both F12 captions lead to CERRAR.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Confirmar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
            Case "(F12) Cancelar"
                CERRAR()

            Case "Reimprimir Recibo"
                Me.Cursor = Windows.Forms.Cursors.WaitCursor

                ' The totals are reset before accumulating, so repeated reprints do not add onto
                ' earlier sums.
                TotalEfectivo = 0
                TotalTransferencia = 0
                TotalTarjeta = 0
                TotalRetencionIva = 0
                TotalRetencionIvaIB = 0
                TotalRetencionIvaGanancias = 0
                TotalRetencionIvaSUSS = 0
                TotalCheques = 0

                Dim i As Integer
                Dim ImporteLetras As String
                Dim FechaRecibo As DateTime

                Dim AuxTipoValor As String
                ' Starts as "Cheque/s: " and becomes "-" once any cheque row is found. That is the
                ' value sent as DETALLE_CHEQUES.
                Dim DetalleCheques As Object = "Cheque/s: "


                For i = 0 To Me.GridViewValores.RowCount - 1

                    ' Each row's payment type name is looked up by ID_TPE and compared to exact
                    ' strings. Rows of other types add nothing, and a retention whose description
                    ' matches none of the four prefixes is not counted in any bucket.
                    AuxTipoValor = DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", Me.GridViewValores.GetRowCellValue(i, "ID_TPE"), False)

                    If AuxTipoValor = "Efectivo" Then TotalEfectivo = TotalEfectivo + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                    If AuxTipoValor = "Transferencia" Then TotalTransferencia = TotalTransferencia + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                    If AuxTipoValor = "Tarjeta Crédito" Then TotalTarjeta = TotalTarjeta + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                    If AuxTipoValor = "Retención" Then

                        If Me.GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("IVA RETENCIONES") Then TotalRetencionIva = TotalRetencionIva + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        If Me.GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES IMPTO. A LAS GANANCIAS") Then TotalRetencionIvaGanancias = TotalRetencionIvaGanancias + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        If Me.GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES SUSS RG 1784") Then TotalRetencionIvaSUSS = TotalRetencionIvaSUSS + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        If Me.GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES ING.BRUTOS (Buenos Aires)") Then TotalRetencionIvaIB = TotalRetencionIvaIB + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))

                    End If
                    If AuxTipoValor = "Cheque" Then
                        TotalCheques = TotalCheques + CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        DetalleCheques = "-"
                    End If
                Next
                ' The receipt total in words is padded with dashes to 88 characters.
                ImporteLetras = SIS_FuncionesGenerales.Numeros2Letras(txtTotalRecibo.Text, "Pesos").PadRight(88, "-"c)

                CopiaFiel = "ES COPIA FIEL."
                Threading.Thread.Sleep(1500)

                With Reportes


                    ' The report is filtered by the ID_REC in the first row of tbl, so tbl must
                    ' hold at least one row here.
                    .RPT_FiltroSQL = "{VISTA_REC.ID_REC}=" & tbl.Rows(0)("ID_REC")
                    ' This call fills mImpresionSucursal, so it must run before ViaImpresion and
                    ' Copias are read.
                    SETEA_IMPRESORA_SUCURSAL("Recibos")
                    .RPT_ModoImpresion = mImpresionSucursal.ViaImpresion
                    .RPT_CopiasImpresion = mImpresionSucursal.Copias

                    If EnNegro Then
                        ' The Sp layout receives only the cash and transfer totals and an empty
                        ' EMPRESA_DETALLE. Parameters are name=value pairs joined by "&".
                        ' NRO_RECIBO joins booklet and number with no separator, as in
                        ' "000100000125".
                        .RPT_Name = PathRPT & "Sp.rpt"
                        .RPT_Parametros = "EMPRESA=" & msEmpresa &
                        "&NRO_RECIBO=" & txtNroTalonario.Text & txtNroRecibo.Text &
                        "&IMPORTE_LETRAS=" & ImporteLetras &
                        "&COPIA=" & "ORIGINAL" &
                        "&EFECTIVO=$ " & (Format(TotalEfectivo, "N2")) &
                        "&TRANSFERENCIA=$ " & (Format(TotalTransferencia, "N2")) &
                        "&EMPRESA_DETALLE="


                    Else
                        ' The Recibo layout receives every bucket total, the cheque detail,
                        ' CopiaFiel and three company lines joined by CR LF. COPIA is still
                        ' "ORIGINAL" in both layouts.
                        .RPT_Name = PathRPT & "Recibo.rpt"

                        .RPT_Parametros = "EMPRESA=" & msEmpresa &
                        "&NRO_RECIBO=" & txtNroTalonario.Text & txtNroRecibo.Text &
                        "&IMPORTE_LETRAS=" & ImporteLetras &
                        "&COPIA=" & "ORIGINAL" &
                        "&EFECTIVO=$ " & (Format(TotalEfectivo, "N2")) &
                        "&TRANSFERENCIA=$ " & (Format(TotalTransferencia, "N2")) &
                        "&TARJETA=$ " & (Format(TotalTarjeta, "N2")) &
                        "&RETENCION_IVA=$ " & (Format(TotalRetencionIva, "N2")) &
                        "&RETENCION_IB=$ " & (Format(TotalRetencionIvaIB, "N2")) &
                        "&RETENCION_GANANCIAS=$ " & (Format(TotalRetencionIvaGanancias, "N2")) &
                        "&RETENCION_SUSS=$ " & (Format(TotalRetencionIvaSUSS, "N2")) &
                        "&CHEQUE=$ " & (Format(TotalCheques, "N2")) &
                        "&DETALLE_CHEQUES=" & DetalleCheques &
                        "&COPIA_FIEL=" & CopiaFiel &
                        "&EMPRESA_DETALLE=" & msLinea1 & Chr(13) + Chr(10) & msLinea2 & Chr(13) + Chr(10) & msLinea3


                    End If


                    ' Reportes is disposed right after the dialog closes.
                    .ShowDialog()
                    .Dispose()
                End With

                Me.Cursor = Windows.Forms.Cursors.Default
        End Select
    End Sub

    ''' <summary>
    ''' For a new receipt, deletes the rows in NombreTabla-SALDOS and NombreTabla-VALORES whose
    ''' NRO_REC equals the receipt text, including any advance row already inserted. A failed delete
    ''' halts at Stop. In every case m_cancelar is set before the form closes.
    ''' </summary>
    Private Sub CERRAR()


        If mbAddNewFlag Then
            'SI ES UN REGISTRO NUEVO QUE NO SE GRABO
            'POR CANCELACION O SALIDA
            'DEBERIA BORRAR LOS SALDOS GRABADOS
            'Y LOS VALORES GRABADOS

            Dim sSQL As String

            sSQL = "DELETE from [" & NombreTabla & "-SALDOS]" &
            " where " & "[NRO_REC]" & "='" & txtNroRecibo.Text & "'"

            If Not ELIMINAR_REGISTRO_GENERAL(sSQL) Then
                Stop
            End If

            sSQL = "DELETE from [" & NombreTabla & "-VALORES]" &
                " where " & "[NRO_REC]" & "='" & txtNroRecibo.Text & "'"

            If Not ELIMINAR_REGISTRO_GENERAL(sSQL) Then
                Stop
            End If
        End If
        m_cancelar = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Does no database work itself. It records that there were changes and a save request, then
    ''' closes the form.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True

        ' Se deja un indicador para saber si ha habido Guardado
        m_confirmar = False               ' SE ESTA GUARDANDO
        m_guardar = True

        Me.Close()
    End Sub


End Class
