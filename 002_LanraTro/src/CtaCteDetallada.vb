' Shows one entity's current account ledger in a DevExpress grid, lets the user open the source
' document of a row by double-clicking, and prints a statement for a date range; EsProveedor
' decides whether the entity is treated as a customer or a supplier. On load, the column names
' from CreateCampos drive both the table schema and CreateRow's mapping, and CreateDataTable fills
' the shared table tbl from [VISTA CTACTE], adding advance-allocation rows under customer
' receipts. Balance labels come from global helper functions, and the position label is recomputed
' whenever the focused row changes. Printing copies the grid rows with a running balance into [RPT
' CTACTE], keyed by user, then opens the report with a date filter and an opening balance summed
' from the grid. Closing is limited to F12 and the Salir button, which both go through CERRAR and
' m_cancelar.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class CtaCteDetallada

    ''' <summary>
    ''' Column names in a fixed order. Every Campos(n) index used by CreateRow, CreateRowANC and
    ''' CreateDataTable relies on it, so reordering CreateCampos shifts all of them.
    ''' </summary>
    Dim Campos() As String
    ''' <summary>
    ''' One table kept for the form's lifetime and bound once as the grid's data source. Refreshes
    ''' clear and refill it in place, so the grid picks up new rows without rebinding.
    ''' </summary>
    Dim tbl As New DataTable("CtaCte")
    ''' <summary>
    ''' Only CERRAR sets this, so the user closes the form only through F12 or the Salir button.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub CtaCteDetallada_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Cancels every user close that does not come through CERRAR, including the window's close box.
    ''' </summary>
    Private Sub CtaCteDetallada_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes started by the application or Windows pass through; only a user close is blocked
        ' until CERRAR has set the flag.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub CtaCteDetallada_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub CtaCteDetallada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Must run before CreateDataTable, which takes its column names from Campos.
        Campos = CreateCampos()

        lblEntidad.Text = " Cuenta Corriente de [ " & g_CUIT & " ] " & msRazonSocial.ToUpper

        ' A fixed early start date, so the printed range covers the whole history unless the user
        ' narrows it.
        txtDesde.DateTime = "01/01/2005"
        Dim oFunc As New KRN_FuncionesGenerales.FuncionesGenerales
        ' The end date comes from the server clock rather than the local machine.
        txtHasta.DateTime = FORMATO_FECHA(oFunc.DEVOLVER_FECHA_SERVER(False))
        oFunc = Nothing

        ' False creates the columns. It may be used only this once, because adding the same column
        ' names to tbl again throws.
        GridControlCTACTE.DataSource = CreateDataTable(False)

        ' Placeholder only; ACTUALIZAR_SALDO_POSICIONADO2 below overwrites it.
        lblDetalleCtaCtePosicion.Text = "$ 0,00"
        ACTUALIZAR_SALDO()
        ACTUALIZAR_SALDO_POSICIONADO2()

        GridViewCTACTE.Focus()
        ' Moving to the last row focuses the newest movement and raises FocusedRowChanged, which
        ' recomputes the position balance for that row.
        GridViewCTACTE.MoveLast()

    End Sub

    ''' <summary>
    ''' Sixteen names, indexes 0 to 15, in the order CreateRow copies them into tbl.
    ''' </summary>
    Function CreateCampos() As Object()
        Dim Campos(15) As String

        Campos(0) = "ID_CTACTE"
        Campos(1) = "NRO_CUIT"
        Campos(2) = "FECHA_PAGO"
        Campos(3) = "FECHA_VENCIMIENTO"
        Campos(4) = "CONCEPTO"
        Campos(5) = "DEBE"
        Campos(6) = "HABER"
        Campos(7) = "REFERENCIA"
        Campos(8) = "CONTROL"
        Campos(9) = "PROVEEDOR_B"
        Campos(10) = "ID_ENTIDAD"
        Campos(11) = "REF_CTACTE"
        Campos(12) = "SALDADO_B"
        Campos(13) = "REF_CTACTE2"
        Campos(14) = "PAGO_CONTADO_B"
        Campos(15) = "FECHA_COMPROBANTE"

        Return Campos

    End Function

    ''' <summary>
    ''' Maps one source row to the 16 leading columns of tbl and rewrites only CONCEPTO; the caller
    ''' sets OPERACION.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()

        Dim strConcepto As String

        ' A PAGO_CONTADO_B of False converts to text starting with "F", so those rows keep their
        ' stored concept. True or a null value falls through to the reference checks.
        If dr(Campos(14)).ToString.StartsWith("F") Then
            strConcepto = dr(Campos(4)).ToString
        Else
            ' Example: PAGO_CONTADO_B True, a REFERENCIA starting "FC" and CONCEPTO "Venta" give
            ' "Venta [Contado]".
            If dr(Campos(7)).ToString.StartsWith("FC") Or dr(Campos(7)).ToString.StartsWith("NC") Or dr(Campos(7)).ToString.StartsWith("ND") Then
                strConcepto = dr(Campos(4)) & " [Contado]"
            ElseIf dr(Campos(7)).ToString.StartsWith("AD") Or dr(Campos(7)).ToString.StartsWith("AC") Then
                ' Debit and credit notices take their concept from [VISTA AVISOS DC] by exact
                ' reference. Single quotes are doubled so the reference stays inside the SQL
                ' string literal.
                strConcepto = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,CONCEPTO from [VISTA AVISOS DC] where REFERENCIA='" & Replace(dr(Campos(7)).ToString, "'", "''") & "'", "CONCEPTO")
            Else
                strConcepto = dr(Campos(4))
            End If
        End If

        ' Checked last, so a direct-advance receipt link overrides whatever concept the branches
        ' above chose.
        If dr(Campos(13)).ToString.StartsWith("RC-X-") Then
            strConcepto = dr(Campos(4)) & " [Anticipo Directo]"
        End If

        ' Removes the "zxx-" marker wherever it appears in the final concept.
        strConcepto = Replace(strConcepto, "zxx-", "")

        Return New Object() _
               {dr(Campos(0)), _
                dr(Campos(1)), _
                dr(Campos(2)), _
                dr(Campos(3)), _
                strConcepto, _
                dr(Campos(5)), _
                dr(Campos(6)), _
                dr(Campos(7)), _
                dr(Campos(8)), _
                dr(Campos(9)), _
                dr(Campos(10)), _
                dr(Campos(11)), _
                dr(Campos(12)), _
                dr(Campos(13)), _
                dr(Campos(14)), _
                dr(Campos(15))}
    End Function

    ''' <summary>
    ''' Builds an extra row for one allocation read from [RECIBOS-SALDOS]: ID_CTACTE 0, DEBE set to
    ''' the absolute SALDO, HABER 0 and CONTROL from the reader, with the other fields copied from
    ''' the receipt's source row. Only 15 values are returned, so FECHA_COMPROBANTE and OPERACION
    ''' stay null in the added row.
    ''' </summary>
    Function CreateRowANC(ByVal dr As DataRow, ByVal Rs2 As SqlDataReader) As Object()

        Return New Object() _
               {0, _
                dr(Campos(1)), _
                dr(Campos(2)), _
                dr(Campos(3)), _
                Rs2("CONCEPTO") & " << fix 240", _
                Math.Abs(Rs2("SALDO")), _
                0, _
                dr(Campos(7)), _
                Rs2("CONTROL"), _
                dr(Campos(9)), _
                dr(Campos(10)), _
                dr(Campos(11)), _
                dr(Campos(12)), _
                dr(Campos(13)), _
                dr(Campos(14))}
    End Function

    ''' <summary>
    ''' Refrescar False builds the schema and loads; True clears tbl and reloads. Either way the
    ''' same tbl is returned, partly filled if an error stops the loop part way.
    ''' </summary>
    Public Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tbl.Columns.Add(Campos(0), GetType(Integer))
            tbl.Columns.Add(Campos(1), GetType(String))
            tbl.Columns.Add(Campos(2), GetType(Date))
            tbl.Columns.Add(Campos(3), GetType(Date))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(Double))
            tbl.Columns.Add(Campos(6), GetType(Double))
            tbl.Columns.Add(Campos(7), GetType(String))
            tbl.Columns.Add(Campos(8), GetType(String))
            tbl.Columns.Add(Campos(9), GetType(Boolean))
            tbl.Columns.Add(Campos(10), GetType(Integer))
            tbl.Columns.Add(Campos(11), GetType(String))
            tbl.Columns.Add(Campos(12), GetType(Boolean))
            tbl.Columns.Add(Campos(13), GetType(String))
            tbl.Columns.Add(Campos(14), GetType(Boolean))
            tbl.Columns.Add(Campos(15), GetType(Date))
            tbl.Columns.Add("OPERACION", GetType(String))
        Else
            tbl.Clear()
        End If

        ' Ordered by FECHA_COMPROBANTE, then ID_CTACTE. The running balances in printing and
        ' SALDO_INICIAL_DESDE_GRILLA depend on this order as long as the grid is not resorted.
        Dim strlSQL As String = _
               "Select * from [VISTA CTACTE] where ID_ENTIDAD=" & g_IDENTIDAD & " ORDER BY FECHA_COMPROBANTE,ID_CTACTE"

        Dim objDBConnection As New SqlConnection(CadenaConexionSQLWindows)
        Dim objDataAdapter As New SqlDataAdapter(strlSQL, objDBConnection)
        Dim DSDetalles As New DataSet("consulta")

        Try

            ' A failed open is reported. The state check below then skips loading, and the table
            ' comes back empty.
            Try
                objDBConnection.Open()
            Catch exp As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, exp.Message, True, False)
            End Try

            If objDBConnection.State = ConnectionState.Open Then

                Try

                    objDataAdapter.Fill(DSDetalles, "consulta")
                    ' The data is already in DSDetalles, so the main connection is closed before
                    ' the per-receipt queries open their own.
                    objDBConnection.Close()

                    ' Holds the last receipt reference already expanded, and "?" lets the first
                    ' receipt through. It changes only on receipt rows, so a receipt that comes up
                    ' again with no other receipt in between is not expanded a second time.
                    Dim strReferenciaAnt As String = "?"

                    For A = 0 To DSDetalles.Tables("consulta").Rows.Count - 1

                        Dim drFila As DataRow = tbl.Rows.Add(CreateRow(DSDetalles.Tables("consulta").Rows(A)))

                        ' A null DEBE makes CDbl throw. The outer Catch takes it, and the loop
                        ' stops with the rows added so far kept.
                        If CDbl(drFila("DEBE")) <> 0 Then
                            ' D for rows with a debit, A otherwise, including rows where both
                            ' amounts are zero.
                            drFila("OPERACION") = "D"
                        Else
                            drFila("OPERACION") = "A"
                        End If

                        'Verifico si hay pagos de anticipos para anexar sus datos.
                        If EsProveedor = False Then 'Solo para clientes.
                            If Mid(drFila("REFERENCIA").ToString, 1, 3) = "RC-" AndAlso drFila("REFERENCIA") <> strReferenciaAnt Then
                                Dim cn As New SqlConnection(CadenaConexionSQLWindows)
                                Try
                                    Dim cm As New SqlCommand
                                    cn.Open()

                                    ' The receipt number is characters 11 to 18 of the reference:
                                    ' if they are "00001234", the query uses NRO_REC=1234.
                                    ' Non-numeric text makes CInt throw; the Catch below reports
                                    ' it and the loop goes on.
                                    cm = New SqlCommand( _
 "Select * from [RECIBOS-SALDOS] WHERE CONTROL LIKE('ANC-%') AND NRO_REC=" & CInt(Mid(drFila("REFERENCIA").ToString, 11, 8)) & " order by ID_RS", cn)

                                    Dim dr2 As SqlDataReader = cm.ExecuteReader

                                    If dr2.HasRows Then
                                        While dr2.Read
                                            ' Allocation rows are appended right after their
                                            ' receipt row, so they show beneath it in load order.
                                            ' They get no OPERACION value.
                                            tbl.Rows.Add(CreateRowANC(DSDetalles.Tables("consulta").Rows(A), dr2))
                                        End While
                                    End If
                                    cn.Close()
                                Catch
                                    ' Resets the main window's cursor before showing the error.
                                    PantallaPrincipal.Cursor = Cursors.Default
                                    PROCESAR_ERROR("INGRESAR_ANC_CTACTE", Err.Number, Err.Description, True, False)
                                    Err.Clear()
                                Finally
                                    cn.Dispose()
                                End Try
                                ' Recorded even when the query failed, so the same receipt is not
                                ' queried again on the next receipt row.
                                strReferenciaAnt = drFila("REFERENCIA")
                            End If
                        End If

                    Next

                Catch exp As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, exp.Message, True, False)
                End Try
            End If

            DSDetalles.Dispose()
            objDataAdapter.Dispose()
            objDBConnection.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    Private Sub ACTUALIZAR_SALDO()

        ' Current balance from the global helper for this entity. A negative value gets a green
        ' background; zero or positive gets red.
        Dim dSaldo As Double = DEVOLVER_SALDO_ACTUAL(g_IDENTIDAD, "")
        lblDetalleCtaCte.Text = "$ " & Format(dSaldo, "n2")

        If dSaldo < 0 Then
            lblDetalleCtaCte.BackColor = Color.FromArgb(155, 187, 89)
        Else
            lblDetalleCtaCte.BackColor = Color.FromArgb(192, 80, 77)
        End If

    End Sub

    Private Sub GridControlCTACTE_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlCTACTE.DoubleClick

        Dim sStr As String
        ' Hit-testing the mouse position ensures the double-click landed on a row and not on a
        ' header or an empty area. The row actually opened is the focused one.
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridViewCTACTE.CalcHitInfo(GridControlCTACTE.PointToClient(MousePosition))
        If info.RowHandle < 0 Then
            Exit Sub
        End If

        If GridViewCTACTE.IsGroupRow(GridViewCTACTE.FocusedRowHandle) Then Exit Sub

        If GridViewCTACTE.FocusedRowHandle < 0 Then Exit Sub

        ' Prefixing with "" turns a null concept into empty text.
        sStr = "" & GridViewCTACTE.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "CONCEPTO")
        Dim strReferencia As String = Convert.ToString(GridViewCTACTE.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "REF_CTACTE"))
        Dim strReferencia2 As String

        If IsDBNull(GridViewCTACTE.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "REF_CTACTE2")) Then
            strReferencia2 = ""
        Else
            strReferencia2 = GridViewCTACTE.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "REF_CTACTE2")
        End If

        ' Reset on every double-click, so only the ATC branch leaves consultation mode on.
        mbModoConsulta = False

        'Verificamos si estamos en el Detalle de un Comprobante de Cliente.
        If strReferencia.StartsWith("ATC") Then
            mbModoConsulta = True
            ModoAddSimple = False
            IdRegistroActual = DEVOLUCION_PRIMARIA("CC", "REFERENCIA", "ID_CP", strReferencia, True)
            Exit Sub
        End If

        'Verificamos si estamos en el Detalle de un Recibo Anticipo Directo.
        If strReferencia2.StartsWith("RC-X-") Then
            ModoAddSimple = False
            ' REF_CTACTE2 is tested before the REF_CTACTE prefixes, so a direct-advance receipt
            ' opens Recibos even when REF_CTACTE matches a document prefix.
            IdRegistroActual = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", strReferencia2, True)
            Recibos.ShowDialog()
            Recibos.Dispose()
            Exit Sub
        End If

        'Verificamos si estamos en el Detalle de una Factura Contado/Financiada.
        Dim strCOMPROBANTE_B As String

        If strReferencia.StartsWith("FCP") Or _
           strReferencia.StartsWith("NCP") Or _
           strReferencia.StartsWith("NDP") Or _
           strReferencia.StartsWith("NIC") Or _
           strReferencia.StartsWith("NIP") Or _
           strReferencia.StartsWith("SC") Or _
           strReferencia.StartsWith("CIP") Or _
           strReferencia.StartsWith("DIP") Or _
           strReferencia.StartsWith("FCC") Or _
           strReferencia.StartsWith("NCC") Or _
           strReferencia.StartsWith("NDC") Or _
           strReferencia.StartsWith("FCE") Or _
           strReferencia.StartsWith("NCE") Or _
           strReferencia.StartsWith("NDE") Or _
           strReferencia.StartsWith("CIC") Or _
           strReferencia.StartsWith("DIC") Then

            ModoAddSimple = False

            ' The lookup is restricted to this entity's CP rows, so a reference shared with
            ' another entity does not match.
            Dim strlSQL As String = "Select ID_CP,ID_ENTIDAD,REFERENCIA from [CP] where ID_ENTIDAD=" _
                                   + g_IDENTIDAD + " and REFERENCIA='" & Replace(strReferencia, "'", "''") & "'"
            IdRegistroActual = DEVOLUCION_PRIMARIA_SQL(strlSQL, "ID_CP")

            ' "..." is what the lookup returns when nothing matched; in that case no form opens.
            If IdRegistroActual = "..." Then Exit Sub

            strCOMPROBANTE_B = DEVOLUCION_PRIMARIA("CP", "ID_CP", "CONCEPTO_B", IdRegistroActual, False).ToUpper

            ' The flag is compared as upper-cased text, so both the English and the Spanish
            ' spelling of false select the item-based form.
            If strCOMPROBANTE_B = "FALSE" Or strCOMPROBANTE_B = "FALSO" Then

                mbViaOT = False
                ComprobantesItem.ShowDialog()
                ComprobantesItem.Dispose()
            Else
                ComprobantesConcepto.ShowDialog()
                ComprobantesConcepto.Dispose()
            End If

            Exit Sub
        End If

        'Verificamos si estamos en el Detalle de un Recibo.
        If strReferencia.StartsWith("RC") Or strReferencia.StartsWith("SP") Then

            ModoAddSimple = False
            ' Receipts, with prefix RC or SP, open in Recibos by their REFERENCIA.
            IdRegistroActual = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", strReferencia, True)
            Recibos.ShowDialog()
            Recibos.Dispose()
            Exit Sub
        End If

        'Verificamos si estamos en el Detalle de una Orden de Pago.
        If strReferencia.StartsWith("OP") Or strReferencia.StartsWith("NP") Then

            ModoAddSimple = False
            ' Payment orders, with prefix OP or NP, open in OrdenDePago by their REFERENCIA.
            IdRegistroActual = DEVOLUCION_PRIMARIA("OP", "REFERENCIA", "ID_OP", strReferencia, True)
            OrdenDePago.ShowDialog()
            OrdenDePago.Dispose()
            Exit Sub
        End If

        'Verificamos si estamos en el Detalle de un Comprobante de Stock.
        Dim strNumero As String

        If strReferencia.StartsWith("ACC") Or strReferencia.StartsWith("ADC") Then
            ' The stock document reference is taken as the last 19 characters of the concept. A
            ' shorter concept uses "..." as the reference instead.
            If sStr.Length < 19 Then
                strNumero = "..."
            Else
                strNumero = sStr.Substring(sStr.Length - 19, 19)
            End If

            ModoAddSimple = False
            IdRegistroActual = DEVOLUCION_PRIMARIA("CS", "REFERENCIA", "ID_CS", strNumero, True)

            If IdRegistroActual <> "..." Then
                ' A reference starting "SAL" sets TipoMovimiento to S and any other sets E, before
                ' the stock form opens.
                If strNumero.StartsWith("SAL") Then
                    TipoMovimiento = "S"
                Else
                    TipoMovimiento = "E"
                End If
                ComprobantesStock.ShowDialog()
                ComprobantesStock.Dispose()
            End If
        End If
    End Sub

    Private Sub lblEntidad_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblEntidad.MouseDown

        ' A right-click toggles EnNegro and the banner color. Any mouse button then reloads the
        ' table.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If EnNegro = True Then
                EnNegro = False
                lblEntidad.BackColor = Color.RoyalBlue
            Else
                EnNegro = True
                lblEntidad.BackColor = Color.Black
            End If
        End If
        ' True clears and refills the bound table, so the grid shows fresh data without rebinding.
        CreateDataTable(True)
    End Sub

    Private Sub GridViewCTACTE_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewCTACTE.RowStyle

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim productUnits As String

        ' Negative handles are not data rows and keep the default style.
        If e.RowHandle < 0 Then Exit Sub

        ' The focused-row highlight is checked first and takes precedence over the cash-payment
        ' color.
        If e.RowHandle = GridViewCTACTE.FocusedRowHandle Then
            e.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFE7A1")
            e.Appearance.BackColor2 = System.Drawing.ColorTranslator.FromHtml("#FFE7A1")
        Else
            ' Compares the displayed check-box text, so both the English and the Spanish captions
            ' are accepted.
            productUnits = View.GetRowCellDisplayText(e.RowHandle, View.Columns("PAGO_CONTADO_B"))
            If productUnits = "Checked" Or productUnits = "Checkeado" Then
                e.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml("#9CB6E7")
                e.Appearance.BackColor2 = System.Drawing.ColorTranslator.FromHtml("#9CB6E7")
            End If
        End If

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim strBOTON As String = e.Button.Caption
        Select Case strBOTON
            ' Matches on the button caption text, so the case label must match the caption
            ' exactly.
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub


    Private Sub CERRAR()
        ' Must be set before Close; otherwise FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GridViewCTACTE_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewCTACTE.FocusedRowChanged
        ' Keeps the position label in step with the payment date of the focused row.
        ACTUALIZAR_SALDO_POSICIONADO2()
    End Sub

    Private Sub ACTUALIZAR_SALDO_POSICIONADO()
        If GridViewCTACTE.FocusedRowHandle < 0 Then Exit Sub

        Dim sbSAL_HAB As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(HABER) from [VISTA CTACTE] where ID_ENTIDAD=" _
                                          & g_IDENTIDAD & " and ID_CTACTE <=" _
                                          & GridViewCTACTE.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "ID_CTACTE").ToString), 2))

        Dim sbSAL_DEB As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(DEBE) from [VISTA CTACTE] where ID_ENTIDAD=" _
                                          & g_IDENTIDAD & " and ID_CTACTE <=" _
                                          & GridViewCTACTE.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "ID_CTACTE").ToString), 2))


        lblDetalleCtaCtePosicion.Text = "$ " & Format(sbSAL_HAB - sbSAL_DEB, "n2")
    End Sub

    Private Sub ACTUALIZAR_SALDO_POSICIONADO2()
        ' The balance up to the focused row's displayed FECHA_PAGO, minus cash payments up to that
        ' date, both taken from global helpers for this entity.
        Dim dPOSICION As Double = DEVOLVER_SALDO_ACTUAL_A_FECHA(g_CUIT, GridViewCTACTE.GetFocusedRowCellDisplayText("FECHA_PAGO").ToString, g_IDENTIDAD)
        Dim dPAGOS As Double = DEVOLVER_PAGOS_A_FECHA_CONTADO(g_CUIT, GridViewCTACTE.GetFocusedRowCellDisplayText("FECHA_PAGO").ToString, g_IDENTIDAD)
        lblDetalleCtaCtePosicion.Text = "$ " & Format(dPOSICION - dPAGOS, "n2")
    End Sub

    Private Sub ACTUALIZAR_SALDO_POSICIONADO3()

        If GridViewCTACTE.FocusedRowHandle < 0 Then Exit Sub

        Dim dSaldo As Double = 0

        For A = 0 To GridViewCTACTE.FocusedRowHandle
            If GridViewCTACTE.GetRowCellDisplayText(A, "CONCEPTO").ToString.Contains("[Anticipo Directo]") Then
                'No toma en cuenta los Anticipos Directos.
            Else
                If GridViewCTACTE.GetRowCellValue(A, "PAGO_CONTADO_B").ToString = "" Then
                    'CTACTE toma en cuenta el PAGO_CONTADO_B=F.
                    'LIBROS toma en cuenta el PAGO_CONTADO_B=F y PAGO_CONTADO_B="".
                    dSaldo += GridViewCTACTE.GetRowCellDisplayText(A, "HABER").ToString
                    dSaldo -= GridViewCTACTE.GetRowCellDisplayText(A, "DEBE").ToString
                Else
                    If GridViewCTACTE.GetRowCellValue(A, "PAGO_CONTADO_B").ToString.StartsWith("F") Then
                        'CTACTE toma en cuenta el PAGO_CONTADO_B=F.
                        'LIBROS toma en cuenta el PAGO_CONTADO_B=F y PAGO_CONTADO_B="".
                        dSaldo += GridViewCTACTE.GetRowCellDisplayText(A, "HABER").ToString
                        dSaldo -= GridViewCTACTE.GetRowCellDisplayText(A, "DEBE").ToString
                    End If
                End If
            End If
        Next

        lblDetalleCtaCtePosicion.Text = "$ " & Format(dSaldo, "n2")

    End Sub

    ''' <summary>
    ''' DEBE minus HABER from the first row onwards, stopping at the first receipt
    ''' date after Hasta. This works only while rows stay ordered by receipt date. Example: DEBE 100
    ''' then HABER 40, both before Hasta, gives 60.
    ''' </summary>
    Private Function SALDO_INICIAL_DESDE_GRILLA(ByVal Hasta As String) As Double
        Dim dSaldo As Double = 0

        For A = 0 To GridViewCTACTE.RowCount - 1

            ' Rows with an empty FECHA_COMPROBANTE, such as the allocation rows from CreateRowANC,
            ' never stop the loop and are always summed.
            If GridViewCTACTE.GetRowCellDisplayText(A, "FECHA_COMPROBANTE").ToString <> "" AndAlso CDate(GridViewCTACTE.GetRowCellDisplayText(A, "FECHA_COMPROBANTE").ToString) > CDate(Hasta) Then
                Exit For
            End If

            ' Display text is turned into Double by VB's implicit conversion, so it has to parse
            ' in the current culture.
            dSaldo -= GridViewCTACTE.GetRowCellDisplayText(A, "HABER").ToString
            dSaldo += GridViewCTACTE.GetRowCellDisplayText(A, "DEBE").ToString

        Next

        Return dSaldo

    End Function

    Private Sub btnIMPRIMIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIMPRIMIR.Click

        ' Both dates are required, and focus goes to whichever one is empty.
        If txtDesde.Text = "" Or txtHasta.Text = "" Then
            XtraMessageBox.Show("Ingrese la fecha que falta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If txtDesde.Text = "" Then
                txtDesde.Select()
            Else
                txtHasta.Select()
            End If
            Exit Sub
        End If

        If CDate(txtDesde.Text) > CDate(txtHasta.Text) Then
            XtraMessageBox.Show("La fecha inicial no puede ser mayor que la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDesde.Select()
            Exit Sub
        End If

        ' The active user's ID keys the report rows, so each user's print works on separate rows.
        Dim strUsuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

        ' This user's previous rows are removed first; if the delete fails, nothing is printed.
        If EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & strUsuario) = False Then
            Exit Sub
        End If

        Dim C As Integer
        Dim dSaldo As Double = 0
        Dim dDebe As Double = 0
        Dim dHaber As Double = 0
        Dim strREF_CUENTA_CORRIENTE As String
        ' The entity identifier comes from the AbmEntidades form's label and is passed to the
        ' detail lookups. The entity fields written on each row are read from mEntidad.
        strREF_CUENTA_CORRIENTE = AbmEntidades.lblID.Text
        DEVOLUCION_DETALLE_ENTIDAD_CTACTE(strREF_CUENTA_CORRIENTE)

        If EsProveedor Then
            DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(strREF_CUENTA_CORRIENTE)
            Dim strContado As String = ""
            Dim lCONTADO As Integer

            ' Every grid row is written, whatever its date. The report filter applies the date
            ' range later, so the running balance already includes earlier movements.
            For C = 0 To GridViewCTACTE.RowCount - 1
                'Verifico si es un pago por anticipo directo.
                If GridViewCTACTE.GetRowCellDisplayText(C, "REF_CTACTE2").ToString.StartsWith("OP-X-") Then
                    ' Direct-advance payment orders count as cash whatever their PAGO_CONTADO_B.
                    lCONTADO = 1 'Se toma en cuenta en los reportes.
                    strContado = "[Contado op] "
                Else
                    ' A PAGO_CONTADO_B of False or empty gives CONTADO_B 0 and no prefix; True
                    ' gives 1 and "[Contado] ".
                    If GridViewCTACTE.GetRowCellValue(C, "PAGO_CONTADO_B").ToString.StartsWith("F") Or GridViewCTACTE.GetRowCellValue(C, "PAGO_CONTADO_B").ToString = "" Then
                        strContado = ""
                        lCONTADO = 0 'No se toma en cuenta en los reportes por tener PAGO_CONTADO_B = vacio.
                    Else
                        strContado = "[Contado] "
                        lCONTADO = 1 'Se toma en cuenta en los reportes.
                    End If
                End If
                dHaber = GridViewCTACTE.GetRowCellDisplayText(C, "HABER").ToString
                dDebe = GridViewCTACTE.GetRowCellDisplayText(C, "DEBE").ToString
                ' The running balance is DEBE minus HABER in grid order: DEBE 100, then HABER 40,
                ' then DEBE 30 give SALDO 100, 60 and 90.
                dSaldo -= GridViewCTACTE.GetRowCellDisplayText(C, "HABER").ToString
                dSaldo += GridViewCTACTE.GetRowCellDisplayText(C, "DEBE").ToString

                Dim ssqlCO As String = _
                    "insert into [RPT CTACTE] " _
                    & "(FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO," _
                    & "ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,CONTADO_B) values ('" _
                    & FORMATO_FECHA(GridViewCTACTE.GetRowCellDisplayText(C, "FECHA_COMPROBANTE").ToString) & "','" _
                    & FORMATO_FECHA(GridViewCTACTE.GetRowCellDisplayText(C, "FECHA_VENCIMIENTO").ToString) & "','" _
                    & Replace(GridViewCTACTE.GetRowCellDisplayText(C, "REF_CTACTE").ToString, "'", "''") & "','" _
                    & strContado & Replace(GridViewCTACTE.GetRowCellDisplayText(C, "CONCEPTO").ToString, "'", "''") & "'," _
                    & FORMATO_IMPORTE(dDebe) & "," _
                    & FORMATO_IMPORTE(dHaber) & "," _
                    & FORMATO_IMPORTE(dSaldo) & ",'" _
                    & Replace(mEntidad.NombreEntidad, "'", "''") & "','" _
                    & Replace(mEntidad.Direccion, "'", "''") & "','" _
                    & Replace(mEntidad.Localidad, "'", "''") & "','" _
                    & Replace(mEntidad.CatIva, "'", "''") & "','" _
                    & Replace(mEntidad.Cuit, "'", "''") & "'," _
                    & strUsuario & "," & lCONTADO & ")"

                ' A failed insert stops the whole print. The rows written so far stay in [RPT
                ' CTACTE], and no report is shown.
                If EJECUTAR_SQL(ssqlCO) = False Then
                    Exit Sub
                End If

            Next
        Else
            DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(strREF_CUENTA_CORRIENTE)
            Dim strContado As String = ""
            Dim lCONTADO As Integer

            ' Works like the supplier loop, except the direct-advance test uses "RC-X-" and the
            ' concept prefix is "[Contado Anticipo] ".
            For C = 0 To GridViewCTACTE.RowCount - 1

                'Verifico si es un pago por anticipo directo.
                If GridViewCTACTE.GetRowCellDisplayText(C, "REF_CTACTE2").ToString.StartsWith("RC-X-") Then
                    lCONTADO = 1 'Utiliza los importes correctos en reportes para detalle de CtaCte.
                    strContado = "[Contado Anticipo] "
                Else
                    If GridViewCTACTE.GetRowCellValue(C, "PAGO_CONTADO_B").ToString.StartsWith("F") Or GridViewCTACTE.GetRowCellValue(C, "PAGO_CONTADO_B").ToString = "" Then
                        strContado = ""
                        lCONTADO = 0 'No se toma en cuenta en los reportes por tener PAGO_CONTADO_B = vacio.
                    Else
                        strContado = "[Contado] "
                        lCONTADO = 1 'Se toma en cuenta en los reportes.
                    End If
                End If
                dHaber = GridViewCTACTE.GetRowCellDisplayText(C, "HABER").ToString
                dDebe = GridViewCTACTE.GetRowCellDisplayText(C, "DEBE").ToString
                dSaldo -= GridViewCTACTE.GetRowCellDisplayText(C, "HABER").ToString
                dSaldo += GridViewCTACTE.GetRowCellDisplayText(C, "DEBE").ToString

                Dim ssqlCO As String = _
                    "insert into [RPT CTACTE] " _
                    & "(FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO," _
                    & "ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,CONTADO_B) values ('" _
                    & FORMATO_FECHA(GridViewCTACTE.GetRowCellDisplayText(C, "FECHA_COMPROBANTE").ToString) & "','" _
                    & FORMATO_FECHA(GridViewCTACTE.GetRowCellDisplayText(C, "FECHA_VENCIMIENTO").ToString) & "','" _
                    & Replace(GridViewCTACTE.GetRowCellDisplayText(C, "REF_CTACTE").ToString, "'", "''") & "','" _
                    & strContado & Replace(GridViewCTACTE.GetRowCellDisplayText(C, "CONCEPTO").ToString, "'", "''") & "'," _
                    & FORMATO_IMPORTE(dDebe) & "," _
                    & FORMATO_IMPORTE(dHaber) & "," _
                    & FORMATO_IMPORTE(dSaldo) & ",'" _
                    & Replace(mEntidad.NombreEntidad, "'", "''") & "','" _
                    & Replace(mEntidad.Direccion, "'", "''") & "','" _
                    & Replace(mEntidad.Localidad, "'", "''") & "','" _
                    & Replace(mEntidad.CatIva, "'", "''") & "','" _
                    & Replace(mEntidad.Cuit, "'", "''") & "'," _
                    & strUsuario & "," & lCONTADO & ")"

                If EJECUTAR_SQL(ssqlCO) = False Then
                    Exit Sub
                End If

            Next

        End If

        ' Disabled so that another print cannot start while this one runs; both are re-enabled
        ' after the report dialog closes.
        btnIMPRIMIR.Enabled = False
        PANEL_FECHAS.Enabled = False

        Dim desde_ano As String = CDate(txtDesde.Text).Year.ToString
        Dim desde_mes As String = CDate(txtDesde.Text).Month.ToString
        Dim desde_dia As String = CDate(txtDesde.Text).Day.ToString
        Dim hasta_ano As String = CDate(txtHasta.Text).Year.ToString
        Dim hasta_mes As String = CDate(txtHasta.Text).Month.ToString
        Dim hasta_dia As String = CDate(txtHasta.Text).Day.ToString

        ' The selection formula is built from the numeric year, month and day, so it does not
        ' depend on how the date text is formatted.
        Dim junto As String = "{RPT_CTACTE.FECHA_COMPROBANTE} in Date(" + desde_ano + "," + desde_mes + "," + desde_dia + " ) to Date(" + hasta_ano + "," + hasta_mes + "," + hasta_dia + ") "

        Dim strREF_CUENTA As String = DEVOLUCION_PRIMARIA("ENTIDADES", "REFERENCIA", "ID_ENTIDAD", g_REFERENCIA, True)
        Dim strSaldoInicial, strSaldoNormal, strComboTipoCuenta As String

        Me.Cursor = Cursors.WaitCursor
        ' The day before Desde is passed, so rows dated on Desde itself fall after the cutoff.
        ' With Desde on the 10th, rows through the 9th make up the opening balance.
        Dim dSaldoInicial As Double = SALDO_INICIAL_DESDE_GRILLA(DateAdd(DateInterval.Day, -1, CDate(txtDesde.Text)))
        strSaldoInicial = dSaldoInicial.ToString("C2")
        Me.Cursor = Cursors.Default

        ' Tells the report which kind of account it prints.
        If EsProveedor Then strComboTipoCuenta = "ESPROVEEDOR=T" Else strComboTipoCuenta = "ESPROVEEDOR=F"

        With Reportes
            .RPT_Name = PathRPT & "CtaCteEntidad2.rpt"
            ' Limits the report to this user's rows and to the Desde to Hasta range.
            .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & strUsuario & " and " & junto

            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1

            ' TOTAL_SALDO is the full-grid running balance, which already includes the movements
            ' before Desde.
            .RPT_Parametros = strComboTipoCuenta & "&DETALLADO=V&EMPRESA=" & _
            msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & _
            "&TITULO=Resumen de Cuenta&SUBTITULO=(Fecha de pago desde el " & txtDesde.Text & " al " & txtHasta.Text & ")&SALDO_INICIAL=" & strSaldoInicial & _
            "&TOTAL_SALDO=" & Format(dSaldo, "c2")

            ' Shown modally, so the lines below run only after the report closes.
            .ShowDialog()

        End With

        btnIMPRIMIR.Enabled = True
        PANEL_FECHAS.Enabled = True

    End Sub

End Class
