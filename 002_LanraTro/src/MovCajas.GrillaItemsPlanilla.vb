Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors

Partial Public Class MovCajas
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Totals that INICIALIZAR_SALDOS fills: the two Inicial fields hold sums dated before
    ''' txtDesde, and TotalIngresos/TotalEgresos hold sums over all of [MOV CAJAS] with no date
    ''' limit.
    ''' </summary>
    Structure Saldos
        Dim TotalIngresosInicial As Double
        Dim TotalEgresosInicial As Double

        Dim TotalIngresos As Double
        Dim TotalEgresos As Double

        Dim SaldoInicial As Double
    End Structure

    ''' <summary>
    ''' Fills the shared tblItems and returns that same instance, so the grid bound to it in
    ''' MovCajas_Load shows later refreshes without being rebound. Refrescar False adds the columns
    ''' and is only valid once, because adding them again would raise a duplicate-column error; True
    ''' only clears the rows.
    ''' </summary>
    Public Function CreateDataTable_ITEMS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblItems.Columns.Add("ID_MC", GetType(Integer))
            tblItems.Columns.Add("FECHA", GetType(DateTime))
            tblItems.Columns.Add("CC", GetType(String))
            tblItems.Columns.Add("CONCEPTO", GetType(String))
            tblItems.Columns.Add("INGRESO", GetType(Double))
            tblItems.Columns.Add("EGRESO", GetType(Double))
            tblItems.Columns.Add("TP", GetType(String))
            tblItems.Columns.Add("ID_CEN_COSTO", GetType(Integer))
            ' SALDO is not read from the view: CreateRow computes it as a running balance on
            ' SaldoActual, so INICIALIZAR_SALDOS must reset SaldoActual before each reload.
            tblItems.Columns.Add("SALDO", GetType(Double))
            ' TV holds the first two letters of TP, which CreateRow derives.
            tblItems.Columns.Add("TV", GetType(String))
        Else
            tblItems.Rows.Clear()
        End If

        Dim startRecord As Integer = 0
        Dim SQLs As String = "Select ID_MC,FECHA,CC,CONCEPTO,INGRESO,EGRESO,TP,ID_CEN_COSTO from [VISTA MOV CAJAS] "

        ' Both bounds combine the date text and the time text, such as a date followed by "
        ' 23:59:59", so the query can stop at a time within the last day.
        SQLs = SQLs & " WHERE FECHA >=@Desde AND FECHA <= @Hasta "

        ' Each optional filter is appended only when its lookup has a value. The matching
        ' parameter is added under the same condition further down, so the two blocks must stay in
        ' step.
        If IsNothing(GridLookUpEditUSUARIOS.EditValue) = False Then
            SQLs = SQLs & " AND ID_USUARIO=@IdUsuario"
        End If
        If IsNothing(GridLookUpEditCC_FILTRO.EditValue) = False Then
            SQLs = SQLs & " AND ID_CC=@IdCC"
        End If
        If IsNothing(GridLookUpEditMONEDAS.EditValue) = False Then
            SQLs = SQLs & " AND ID_MONEDA=@IdMoneda"
        End If
        If Not txtFiltroConcepto.Text = "" Then
            ' The concept filter is a contains match done by the server, with the user's text
            ' passed as a parameter.
            SQLs = SQLs & " AND CONCEPTO LIKE('%' + @Concepto + '%')"
        End If

        ' Ordering by FECHA and then ID_MC fixes the order in which CreateRow accumulates the
        ' running SALDO.
        SQLs = SQLs & " ORDER BY FECHA,ID_MC"

        Dim conn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(SQLs, conn)
        Dim ds As New DataSet("consulta")

        da.SelectCommand.Parameters.AddWithValue("@Desde", txtDesde.Text & " " & txtHoraDesde.Text)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", txtHasta.Text & " " & txtHoraHasta.Text)
        If IsNothing(GridLookUpEditUSUARIOS.EditValue) = False Then
            da.SelectCommand.Parameters.AddWithValue("@IdUsuario", GridLookUpEditUSUARIOS.EditValue)
        End If
        If IsNothing(GridLookUpEditCC_FILTRO.EditValue) = False Then
            da.SelectCommand.Parameters.AddWithValue("@IdCC", GridLookUpEditCC_FILTRO.EditValue)
        End If
        If IsNothing(GridLookUpEditMONEDAS.EditValue) = False Then
            da.SelectCommand.Parameters.AddWithValue("@IdMoneda", GridLookUpEditMONEDAS.EditValue)
        End If
        If Not txtFiltroConcepto.Text = "" Then
            da.SelectCommand.Parameters.AddWithValue("@Concepto", txtFiltroConcepto.Text)
        End If

        Try
            Try
                ' An open failure is only reported. The connection stays closed, the block below
                ' is skipped, and the table keeps no rows after the earlier clear.
                conn.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, ex.Message, True, False)
            End Try

            If conn.State = ConnectionState.Open Then

                Try
                    da.Fill(ds, "consulta")
                    conn.Close()

                    Dim startColumns As Integer = 0

                    ' startColumns is always 0, so every fetched row is converted through
                    ' CreateRow in query order. If Fill or CreateRow throws, the rows already
                    ' added stay in the table.
                    For startRecord = startColumns To ds.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("ITEMS", ds.Tables("consulta").Rows(startRecord)))
                    Next

                Catch exs As Exception

                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, exs.Message, True, False)
                End Try

            End If

            conn.Dispose()
        Catch ex As Exception

            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' The count is of rows in tblItems after this load, so it is 0 when the connection or the
        ' query failed.
        txtCantidadMovimientos.Text = "Cantidad de Movimientos: " & tblItems.Rows.Count

        CreateDataTable_ITEMS = tblItems
    End Function

    ''' <summary>
    ''' Checked means all users: the lookup is hidden. Its EditValue is kept, though, and
    ''' CreateDataTable_ITEMS reads only EditValue, so only GENERAR_REPORTE follows this checkbox.
    ''' </summary>
    Private Sub CheckBoxUSUARIO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxUSUARIO.CheckedChanged
        If CheckBoxUSUARIO.Checked = True Then
            GridLookUpEditUSUARIOS.Visible = False
        Else
            GridLookUpEditUSUARIOS.Visible = True
            GridLookUpEditUSUARIOS.Select()
        End If
    End Sub

    Private Sub CheckBoxCUENTA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCUENTA.CheckedChanged
        If CheckBoxCUENTA.Checked = True Then
            GridLookUpEditCC_FILTRO.Visible = False
        Else
            GridLookUpEditCC_FILTRO.Visible = True
            GridLookUpEditCC_FILTRO.Select()
        End If
    End Sub

    Private Sub GENERAR_REPORTE()
        ' The grid and the saldos are refreshed first, so the report is based on the same query
        ' state the screen shows.
        btnConsultar_Click(Nothing, Nothing)

        Application.DoEvents()

        Dim DesdeA As String
        Dim DesdeM As String
        Dim DesdeD As String
        Dim HastaA As String
        Dim HastaM As String
        Dim HastaD As String

        ' Year, month and day are split out to build Crystal Date(y,m,d) literals. The report
        ' range therefore covers whole days and ignores the time fields.
        DesdeA = CDate(txtDesde.Text).Year.ToString
        DesdeM = CDate(txtDesde.Text).Month.ToString
        DesdeD = CDate(txtDesde.Text).Day.ToString

        HastaA = CDate(txtHasta.Text).Year.ToString
        HastaM = CDate(txtHasta.Text).Month.ToString
        HastaD = CDate(txtHasta.Text).Day.ToString

        ' Opening balance per payment type, dated before the start date and with no user, account
        ' or concept filter. For example, EFECTIVO with 500 in and 200 out before that date gives
        ' SaldoInicialEF = 300.
        KRN_Cajas.SaldoInicialEF = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND TP='EFECTIVO'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND TP='EFECTIVO'")
        KRN_Cajas.SaldoInicialCH = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND TP='CHEQUE'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND TP='CHEQUE'")
        KRN_Cajas.SaldoInicialTR = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND TP='TARJETA'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND TP='TARJETA'")

        Dim SQLRPT As String
        SQLRPT = "{VISTA_MOV_CAJAS.FECHA} in Date(" & DesdeA & "," & DesdeM & "," & DesdeD & " ) to Date(" & HastaA & "," & HastaM & "," & HastaD & ") "

        Dim Subtitulo As String

        Subtitulo = ""

        Subtitulo = Subtitulo & "Fecha desde ( " & txtDesde.Text & " hasta " & txtHasta.Text & ";"

        If CheckBoxUSUARIO.Checked = True Then

        Else
            ' A lookup text starting with "[" is treated as no selection, so the report is
            ' cancelled and focus returns to the lookup.
            If GridLookUpEditUSUARIOS.Text.StartsWith("[") = False Then
                SQLRPT = SQLRPT & " AND {VISTA_MOV_CAJAS.ID_USUARIO}=" & GridLookUpEditUSUARIOS.EditValue
                Subtitulo = Subtitulo & "(Usuario " & GridLookUpEditUSUARIOS.Text & ");"
            Else
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditUSUARIOS.Focus()
                    Exit Sub
                End If
            End If
        End If

        If CheckBoxCUENTA.Checked = True Then

        Else
            If GridLookUpEditCC_FILTRO.Text.StartsWith("[") = False Then
                SQLRPT = SQLRPT & " AND {VISTA_MOV_CAJAS.ID_CC}=" & GridLookUpEditCC_FILTRO.EditValue
                Subtitulo = Subtitulo & "(Cuenta " & GridLookUpEditCC_FILTRO.Text & ");"
            Else
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditCC_FILTRO.Focus()
                    Exit Sub
                End If
            End If
        End If

        If Not txtFiltroConcepto.Text = "" Then
            ' Crystal selection uses * as its wildcard, and single quotes are doubled so the text
            ' stays inside the string literal.
            SQLRPT = SQLRPT & " AND {VISTA_MOV_CAJAS.CONCEPTO} LIKE '*" & Replace(txtFiltroConcepto.Text, "'", "''") & "*'"
            Subtitulo = Subtitulo & "Concepto contiene " & txtFiltroConcepto.Text & ";"
        End If

        Subtitulo = "(" & Subtitulo & ")"

        Cursor = Cursors.WaitCursor

        With Reportes
            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Caja.rpt"
            .RPT_FiltroSQL = SQLRPT
            ' Parameters are passed as name=value pairs joined with &. The three opening balances
            ' are preformatted with two decimals.
            .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&TITULO=Planilla de Caja&SUBTITULO=" & Subtitulo & "&SaldoInicialEF=" & Format(KRN_Cajas.SaldoInicialEF, "##,##0.00") & "&SaldoInicialCH=" & Format(KRN_Cajas.SaldoInicialCH, "##,##0.00") & "&SaldoInicialTR=" & Format(KRN_Cajas.SaldoInicialTR, "##,##0.00")
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1

            .ShowDialog()
            .Dispose()
        End With
        Cursor = Cursors.Default
    End Sub

    Private Sub GridControlITEMS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlITEMS.DoubleClick
        Dim CAMPO_CC As String

        ' Hit-testing at the mouse position ignores double-clicks on headers or on empty grid
        ' space. Group rows and invalid handles are excluded as well.
        Dim HI As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridViewITEMS.CalcHitInfo(GridControlITEMS.PointToClient(MousePosition))
        If HI.RowHandle < 0 Then Exit Sub

        If GridViewITEMS.IsGroupRow(GridViewITEMS.FocusedRowHandle) Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        ' The displayed CC text picks which document form to open. Any other account does nothing.
        CAMPO_CC = GridViewITEMS.GetRowCellDisplayText(GridViewITEMS.FocusedRowHandle, "CC").ToString
        Dim CAMPO_CONCEPTO As String

        CAMPO_CONCEPTO = GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCEPTO")

        Select Case CAMPO_CC
            Case "Orden de Pago"
                ' Cancellation entries ("Anulación…") open nothing.
                If CAMPO_CONCEPTO.StartsWith("Anulación") = True Then Exit Sub
                Dim v() As String

                ' The third space-separated word of the concept is taken as the document's
                ' REFERENCE. A concept with fewer than three words would throw here.
                v = Split(CAMPO_CONCEPTO, " ")

                ModoAddSimple = False
                ' The ID_OP whose REFERENCE matches is stored in IdRegistroActual, with
                ' ModoAddSimple False, before the OrdenDePago dialog opens.
                IdRegistroActual = DEVOLUCION_PRIMARIA("OP", "REFERENCIA", "ID_OP", v(2), True)

                With OrdenDePago
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Recibo"

                If CAMPO_CONCEPTO.StartsWith("Anulación") = True Then Exit Sub
                Dim v() As String

                v = Split(CAMPO_CONCEPTO, " ")

                ModoAddSimple = False
                ' Same lookup as for Orden de Pago, but in RECIBOS by REFERENCE to get ID_REC
                ' before the Recibos dialog opens.
                IdRegistroActual = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", v(2), True)

                With Recibos
                    .ShowDialog()
                    .Dispose()
                End With

            Case Else
                Exit Sub
        End Select
    End Sub
End Class
