' Lists account-movement vouchers for purchases or sales in a filterable grid and opens the
' matching detail form when a row is double-clicked. A query runs in two stages. CreateDataTable
' first clears the user's rows in the [CONSULTA COMPROBANTES] staging table and builds a filtered
' SELECT over [VISTA CTACTE]. GENERAR_CONSULTA_COMPROBANTES_LOCAL_CTACTE then inserts one staging
' row per source row, adding a resolved ID_REF and an annulled flag. CreateDataTable reads the
' staging rows back with extra type, series and number filters into tbl, the grid's single data
' source. Load must run CreateCampos before the one call to CreateDataTable(False), which adds
' tbl's columns.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports DevExpress.Data.Localization
Imports LanraTro.KRN_FuncionesComboBox
Imports LanraTro.USR_VariablesGlobalesProyecto

Public Class ConsultaComprobantes2

    ''' <summary>
    ''' Column names used by position across the form: index 3 is COMPROBANTE, 4 is REFERENCIA and
    ''' 13 is VALOR. The order here must match the column additions in CreateDataTable and the
    ''' Valores array in CreateRow.
    ''' </summary>
    Dim Campos() As String
    ''' <summary>
    ''' Created once and bound to the grid on Load. Refreshes only clear and refill its rows, so the
    ''' grid binding is never replaced.
    ''' </summary>
    Dim tbl As New DataTable("Comprobantes")
    Dim tblEntidades As New DataTable("ENTIDADES")

    Dim m_cancelar As Boolean = False

    Private Sub ConsultaComprobantes2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only CERRAR sets m_cancelar, so the title-bar close button and Alt+F4 are cancelled
        ' here; a user closes the form only through F12 or the "(F12) Salir" button. KeyPreview is on, so
        ' F12 reaches the form's KeyDown from any child control.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub ConsultaComprobantes2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' The order matters here. The FCE flags must be set before the grid paints, and Campos must be
    ''' filled before CreateDataTable names its columns.
    ''' </summary>
    Private Sub ConsultaComprobantes2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        USR_VariablesGlobalesProyecto.SituacionFCE = PARAMETRO_SISTEMA("FCE_SITUACION")
        USR_VariablesGlobalesProyecto.CbuFCE = PARAMETRO_SISTEMA("FCE_CBU")
        USR_VariablesGlobalesProyecto.MontoFCE = PARAMETRO_SISTEMA("FCE_MONTO")

        ' Only the situations "E" and "A" count as an FCE emitter. RowCellStyle reads this flag to
        ' tint FCE, NCE and NDE rows.
        If USR_VariablesGlobalesProyecto.SituacionFCE = "E" Or USR_VariablesGlobalesProyecto.SituacionFCE = "A" Then
            USR_VariablesGlobalesProyecto.EsEmisorFCE = True
        Else
            USR_VariablesGlobalesProyecto.EsEmisorFCE = False
        End If

        If USR_VariablesGlobalesProyecto.EsEmisorFCE Then
            LabelControl12.Visible = True
            LabelControl15.Visible = True
        End If

        Campos = CreateCampos()

        CreateDataTableENTIDADES(False)

        ' The first and only call with False adds tbl's columns and runs a query with whatever
        ' filters the controls hold at load.
        GridControlCOMPROBANTES.DataSource = CreateDataTable(False)


        '-------------------------------------------------------------------------------------
        USR_VariablesGlobalesProyecto.mbViaOT = False

    End Sub
    ''' <summary>
    ''' Changing the annulled filter re-runs the whole two-stage query, date validation included.
    ''' </summary>
    Private Sub RadioGroupANULADOS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupANULADOS.SelectedIndexChanged
        btnConsultar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The array built here is a String(), which is why it can be stored in the String() field
    ''' Campos.
    ''' </summary>
    Function CreateCampos() As Object()

        ' New String(13) gives an upper bound of 13, so the array has 14 names, indexes 0 to 13.
        Dim Parametros As String() = New String(13) {"ID_CC", "ID_USUARIO", "FECHA", "COMPROBANTE", "REFERENCIA", "ENTIDAD", "TOTAL", "ID_REF", "ID_ENTIDAD", "MONEDA", "ANULADO_B", "NRO_SINIESTRO", "PATENTE", "VALOR"}
        Return Parametros

    End Function

    ''' <summary>
    ''' Copies the first 13 fields in Campos order. It then appends a 14th display value for the
    ''' VALOR column, derived from COMPROBANTE.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()

        Dim COMPROBANTE As String

        ' Only values starting with "AN" are rewritten. For a supplier, "ANP-X-0001" becomes
        ' "OP-X-0001". For a client, "ANC-..." becomes "RC-...". A client value starting "ANP"
        ' stays unchanged, because only "ANC" is replaced.
        If dr(Campos(3)).ToString.StartsWith("AN") Then
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                COMPROBANTE = Replace(dr(Campos(3)).ToString, "ANP", "OP")

            Else
                COMPROBANTE = Replace(dr(Campos(3)).ToString, "ANC", "RC")
            End If

        Else
            COMPROBANTE = dr(Campos(3)).ToString
        End If

        ' Column 3 keeps the raw COMPROBANTE, while VALOR gets the rewritten one. RowCellStyle
        ' tests VALOR, not COMPROBANTE.
        Dim Valores As Object() = {dr(Campos(0)), dr(Campos(1)),
                                   dr(Campos(2)), dr(Campos(3)),
                                   dr(Campos(4)), dr(Campos(5)),
                                   dr(Campos(6)), dr(Campos(7)),
                                   dr(Campos(8)), dr(Campos(9)),
                                   dr(Campos(10)), dr(Campos(11)),
                                   dr(Campos(12)), COMPROBANTE}
        Return Valores

    End Function

    ''' <summary>
    ''' The supplier or client entity view is chosen from EsProveedor. The lookup's EditValue is
    ''' later concatenated into the ID_ENTIDAD= filters of both query stages.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable

        If USR_VariablesGlobalesProyecto.EsProveedor Then
            Return CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", False, Refrescar)
        Else
            Return CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", False, Refrescar)
        End If

    End Function

    Private Sub GridControlCOMPROBANTES_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlCOMPROBANTES.DoubleClick

        USR_VariablesGlobalesProyecto.ModoAddSimple = False

        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        ' The hit test uses the current mouse position. A double-click on a header or on empty
        ' space gives a negative RowHandle and opens nothing.
        info = GridViewCOMPROBANTES.CalcHitInfo(GridControlCOMPROBANTES.PointToClient(MousePosition))

        If info.RowHandle < 0 Then Exit Sub

        If GridViewCOMPROBANTES.IsGroupRow(GridViewCOMPROBANTES.FocusedRowHandle) Then Exit Sub
        If GridViewCOMPROBANTES.FocusedRowHandle < 0 Then Exit Sub

        ' The prefix of REFERENCIA, not COMPROBANTE, picks which form opens. A prefix matching
        ' none of the branches does nothing.
        Dim TipoComprobante As String = GridViewCOMPROBANTES.GetRowCellValue(GridViewCOMPROBANTES.FocusedRowHandle, "REFERENCIA")

        ' Set before any dialog is shown. Each branch below relies on this value being current for
        ' the clicked row.
        USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewCOMPROBANTES.GetRowCellValue(GridViewCOMPROBANTES.FocusedRowHandle, "ID_REF")

        If TipoComprobante.StartsWith("ANP") Or TipoComprobante.StartsWith("OP") Then

            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            ' The default form instance is disposed after its modal use, so the next double-click
            ' gets a fresh instance. The same pattern repeats in every branch.
            OrdenDePago.ShowDialog()
            OrdenDePago.Dispose()
            Exit Sub

        ElseIf TipoComprobante.StartsWith("ANC") Or TipoComprobante.StartsWith("RC") Then

            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            Recibos.ShowDialog()
            Recibos.Dispose()
            Exit Sub

        ElseIf TipoComprobante.StartsWith("ADP") Or TipoComprobante.StartsWith("ACP") Or TipoComprobante.StartsWith("ADC") Or TipoComprobante.StartsWith("ACC") Then


            USR_VariablesGlobalesProyecto.ModoAddSimple = False

            AvisoDebitoCredito.ShowDialog()
            AvisoDebitoCredito.Dispose()
            Exit Sub

        ElseIf TipoComprobante.StartsWith("FCP") Or TipoComprobante.StartsWith("NCP") Or TipoComprobante.StartsWith("NDP") Or TipoComprobante.StartsWith("SC") Or
               TipoComprobante.StartsWith("CIP") Or TipoComprobante.StartsWith("DIP") Or
               TipoComprobante.StartsWith("NIC") Or TipoComprobante.StartsWith("NIP") Or
               TipoComprobante.StartsWith("FCC") Or TipoComprobante.StartsWith("NCC") Or TipoComprobante.StartsWith("NDC") Or
               TipoComprobante.StartsWith("FCE") Or TipoComprobante.StartsWith("NCE") Or TipoComprobante.StartsWith("NDE") Or
               TipoComprobante.StartsWith("SP") Or
               TipoComprobante.StartsWith("CIC") Or TipoComprobante.StartsWith("DIC") Then

            ' For these voucher types, the CONCEPTO_B value of the CP row is read as text and
            ' upper-cased. "FALSE" or "FALSO" opens the item form. Any other text, an empty one
            ' included, opens the concept form.
            Dim COMPROBANTEItem As String = DEVOLUCION_PRIMARIA("CP", "ID_CP", "CONCEPTO_B", USR_VariablesGlobalesProyecto.IdRegistroActual, False).ToUpper

            'Verificar si el comprobante se genera por items o por concepto
            If COMPROBANTEItem = "FALSE" Or COMPROBANTEItem = "FALSO" Then

                ComprobantesItem.ShowDialog()
                ComprobantesItem.Dispose()

            Else

                ComprobantesConcepto.ShowDialog()
                ComprobantesConcepto.Dispose()

            End If


            Exit Sub

        ElseIf TipoComprobante.StartsWith("MIP") Or TipoComprobante.StartsWith("MIC") Then

            USR_VariablesGlobalesProyecto.ModoAddSimple = False

            CompensacionComprobantes.ShowDialog()
            CompensacionComprobantes.Dispose()
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Both dates blank means no date filter. Both filled must be in order: Desde 10/05 with Hasta
    ''' 01/05 is rejected. Exactly one filled is also rejected.
    ''' </summary>
    Private Sub btnConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsultar.Click

        'Validaciones
        If Not txtDesde.Text = "" And Not txtHasta.Text = "" Then

            ' CDate parses the editor text, so both texts must be valid dates by this point.
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then

                XtraMessageBox.Show("El rango de fechas es incorrecto.",
                                    "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub

            End If

        Else

            If txtDesde.Text = "" And txtHasta.Text = "" Then
            Else
                XtraMessageBox.Show("El rango de fechas es incorrecto.",
                                    "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub

            End If

        End If

        '--------------------------------------------------------------------------------------------------------------------
        PantallaPrincipal.Cursor = Cursors.WaitCursor
        ' The return value is ignored. tbl is already the grid's data source, so refilling its
        ' rows updates the grid.
        CreateDataTable(True)
        PantallaPrincipal.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Stage one rebuilds the user's staging rows from the account view. Stage two reads them back,
    ''' with the filters that only apply to staged columns.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable

        If USR_VariablesGlobalesProyecto.EsProveedor Then
            ' Later code picks the PROVEEDOR_B filter by matching this text. If it changes to
            ' anything other than "Compras" or "Ventas", stage one inserts nothing.
            txtOperacion.Text = "Compras"
        Else
            txtOperacion.Text = "Ventas"
        End If

        'Cabecera de la tabla 
        If Refrescar Then

            ' On refresh only the rows go. Adding the columns a second time would throw, because a
            ' DataTable rejects duplicate column names.
            tbl.Rows.Clear()

        Else

            ' Runs once, on the first call. Column types must match what CreateRow copies from the
            ' staging rows.
            tbl.Columns.Add(Campos(0), GetType(Integer))     'idCntaCte'
            tbl.Columns.Add(Campos(1), GetType(Integer))     'id User'
            tbl.Columns.Add(Campos(2), GetType(Date))     'fecha comprobante
            tbl.Columns.Add(Campos(3), GetType(String))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(String))
            tbl.Columns.Add(Campos(6), GetType(Double))
            tbl.Columns.Add(Campos(7), GetType(String))
            tbl.Columns.Add(Campos(8), GetType(Integer))
            tbl.Columns.Add(Campos(9), GetType(String))
            tbl.Columns.Add(Campos(10), GetType(Boolean))     'Anulado Bool'
            tbl.Columns.Add(Campos(11), GetType(String))     'Nro Siniestro'
            tbl.Columns.Add(Campos(12), GetType(String))     'Patente'
            ' The literal "VALOR" is the same name as Campos(13).
            tbl.Columns.Add("VALOR", GetType(String))

        End If

        ' The user's ID_USUARIO is looked up by alias. It is concatenated unquoted into the
        ' staging SQL, so it must be numeric text.
        Dim Usuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)

        ' Deleting this user's staging rows first makes every query start from an empty per-user
        ' set. Other users' rows are not touched.
        If Not EJECUTAR_SQL("Delete from [CONSULTA COMPROBANTES] where ID_USUARIO=" & Usuario) Then Debugger.Break()
        System.Threading.Thread.Sleep(150)

        ' TOP 100 caps the source rows. Since stage one inserts one staging row per source row,
        ' each run stages at most 100 rows before the stage-two filters.
        Dim SQL As String = "SELECT top 100 * from [VISTA CTACTE] where "
        ' Checked means all entities, expressed as ID_ENTIDAD <> 0. Unchecked means only the
        ' entity chosen in the lookup.
        If CheckBoxENTIDADES.Checked Then
            SQL = SQL & "ID_ENTIDAD <> 0"
        Else
            SQL = SQL & "ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue
        End If


        '--------------------------------------- RESTRICCIÓN SOLO MOVIMIENTOS CON NOMBRE DE ENTIDAD 
        SQL = SQL & " and NOMBRE IS NOT NULL "


        '--------------------------------------- FECHAS
        If Not txtDesde.Text = "" And Not txtHasta.Text = "" Then

            ' Both bounds are inclusive and use FECHA_COMPROBANTE of the view.
            SQL = SQL & " and FECHA_COMPROBANTE >= '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND FECHA_COMPROBANTE <= '" & FORMATO_FECHA(txtHasta.DateTime) & "'"

        End If



        '--------------------------------------- ESTADO (ANULADOS)
        Select Case RadioGroupANULADOS.SelectedIndex
            ' Index 0 means all, 1 only not annulled and 2 only annulled, judged here by the
            ' view's ANULADA_B.
            Case 0
            Case 1
                SQL = SQL & " and ANULADA_B=0 "
            Case 2
                SQL = SQL & " and ANULADA_B=1 "
        End Select

        '---------------------------------------
        If Not txtPatente.Text = "" Then
            ' This is a prefix match with single quotes doubled: "AB1" matches "AB123".
            SQL = SQL & " and PATENTE LIKE '" & txtPatente.Text.Trim.Replace("'", "''") & "%' "
        End If

        If Not txtNroSiniestro.Text = "" Then
            SQL = SQL & " and NRO_SINIESTRO LIKE '" & txtNroSiniestro.Text.Trim.Replace("'", "''") & "%' "
        End If


        Select Case txtOperacion.Text
            Case "Compras"
                ' Purchases keep PROVEEDOR_B=1 and drop references starting MIP. Sales keep the
                ' rest and drop MIC.
                SQL = SQL & " AND PROVEEDOR_B=1 AND REFERENCIA NOT LIKE 'MIP%'"

                If Not GENERAR_CONSULTA_COMPROBANTES_LOCAL_CTACTE(SQL, Usuario) AndAlso Debugger.IsAttached Then Debugger.Break()

            Case "Ventas"
                SQL = SQL & " AND PROVEEDOR_B <> 1 AND REFERENCIA NOT LIKE 'MIC%'"

                If Not GENERAR_CONSULTA_COMPROBANTES_LOCAL_CTACTE(SQL, Usuario) AndAlso Debugger.IsAttached Then Debugger.Break()

        End Select


        '==========================================================================================================
        SQL = "Select * from [CONSULTA COMPROBANTES] where ID_USUARIO=" & Usuario

        If CheckBoxENTIDADES.Checked Then
            SQL = SQL & " and ID_ENTIDAD <> 0"
        Else
            SQL = SQL & " and ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue
        End If

        '-----------------------------------------------------------------------------
        If Not txtDesde.Text = "" And Not txtHasta.Text = "" Then

            SQL = SQL & "  and FECHA >= '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND FECHA <= '" & FORMATO_FECHA(txtHasta.DateTime) & "'"

        End If

        '------------------------------------------------------------------------------

        Select Case RadioGroupANULADOS.SelectedIndex
            Case 0
            Case 1
                ' Here ANULADO_B is the FLAG computed during staging, not the view's ANULADA_B.
                ' Types for which ESTA_ANULADO is not called are staged with 0.
                SQL = SQL & " and ANULADO_B=0 "
            Case 2
                SQL = SQL & " and ANULADO_B=1 "
        End Select

        '---------------------------------------
        If Not txtPatente.Text = "" Then
            SQL = SQL & " and PATENTE LIKE '" & txtPatente.Text.Trim.Replace("'", "''") & "%' "
        End If

        If Not txtNroSiniestro.Text = "" Then
            SQL = SQL & " and NRO_SINIESTRO LIKE '" & txtNroSiniestro.Text.Trim.Replace("'", "''") & "%' "
        End If

        '--------------------------------------- BUSQUEDA POR TIPO DE COMPROBANTE (incluye FCE, NCE, NDE)
        If Not txtTC.Text = "(Cualquiera)" Then

            Dim sBusquedaComprobante As String

            If EsProveedor Then
                Select Case txtTC.Text
                    Case "Factura"
                        sBusquedaComprobante = "FCP"

                    Case "Nota de Débito"
                        sBusquedaComprobante = "NDP"

                    Case "Nota de Crédito"
                        sBusquedaComprobante = "NCP"

                    Case "FCE Factura"
                        sBusquedaComprobante = "FCE"

                    Case "FCE Nota de Crédito"
                        sBusquedaComprobante = "NCE"

                    Case "FCE Nota de Débito"
                        sBusquedaComprobante = "NDE"

                End Select
            Else
                Select Case txtTC.Text
                    Case "Factura"
                        sBusquedaComprobante = "FCC"

                    Case "Nota de Débito"
                        sBusquedaComprobante = "NDC"

                    Case "Nota de Crédito"
                        sBusquedaComprobante = "NCC"

                    Case "FCE Factura"
                        sBusquedaComprobante = "FCE"

                    Case "FCE Nota de Crédito"
                        sBusquedaComprobante = "NCE"

                    Case "FCE Nota de Débito"
                        sBusquedaComprobante = "NDE"

                End Select
            End If

            SQL = SQL & " and COMPROBANTE LIKE '" & sBusquedaComprobante & "%' "
        End If

        'SERIE
        If Not txtLETRA.Text = "" Then
            ' The series must appear between dashes. Letter A matches '%-A-%', as in
            ' "FCC-A-0001-00001234".
            SQL = SQL & " and COMPROBANTE LIKE '%-" & txtLETRA.Text.Replace("'", "''") & "-%' "
        End If

        'NRO.TALONARIO
        If Not txtNroTalonario.Text = "" Then
            ' The talonario number goes through MASCARA_CEROS with width 4 and must sit between
            ' two dashes. The voucher number below uses width 8 and needs only a leading dash.
            SQL = SQL & " and COMPROBANTE LIKE '%-" & MASCARA_CEROS(txtNroTalonario.Text, 4) & "-%' "
        End If

        'NRO.COMPROBANTE
        If Not txtNroComprobante.Text = "" Then
            SQL = SQL & " and COMPROBANTE LIKE '%-" & MASCARA_CEROS(txtNroComprobante.Text, 8) & "%' "
        End If

        ' --------------------------------------------------------------------------
        Dim ConexionSQL As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim AdaptadorSQL As New SqlClient.SqlDataAdapter(SQL, ConexionSQL)
        Dim MiDataSet As New DataSet("consulta")

        Try
            'Abrimos la conexion
            Try
                ' An open failure is reported. The fill below is skipped, and tbl stays empty
                ' after a refresh.
                ConexionSQL.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)

            End Try

            ' The fill runs only when the connection opened. Otherwise tbl keeps whatever the
            ' refresh left in it.
            If ConexionSQL.State = ConnectionState.Open Then
                'Llenamos el DataSet
                Try

                    AdaptadorSQL.Fill(MiDataSet, "consulta")

                    'Cerramos la conexión
                    ConexionSQL.Close()


                    'añadimos los registros del DataSet a la tabla
                    For NRO As Integer = 0 To MiDataSet.Tables(0).Rows.Count - 1

                        ' Index 4 of the fetched row is compared with REFERENCIA, column 4 of tbl.
                        ' The first row for a given value is kept and later ones are skipped.
                        If EVITA_DUPLICADOS(MiDataSet.Tables(0).Rows(NRO)(4)) Then
                            tbl.Rows.Add(CreateRow(MiDataSet.Tables(0).Rows(NRO)))
                        End If

                    Next

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If

            '------------------------------------------------------------------------------------------------
            MiDataSet.Dispose()
            AdaptadorSQL.Dispose()
            ConexionSQL.Dispose()


        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' tbl is returned even after a reported error, possibly only partly filled.
        Return tbl

    End Function

    ''' <summary>
    ''' Scans every row already in tbl. It returns False as soon as column 4 equals REFERENCIA, and
    ''' returns True for an empty table or when no row matches.
    ''' </summary>
    Function EVITA_DUPLICADOS(ByVal REFERENCIA As String) As Boolean

        Dim dr As DataRow

        For NRO = 0 To tbl.Rows.Count - 1

            dr = tbl.Rows(NRO)

            If dr(4).ToString = REFERENCIA Then Return False

        Next
        '----------------------------------------
        Return True

    End Function

    ''' <summary>
    ''' Reads the annulled column of the CP, OP or RECIBOS row as text. It returns 1 for "TRUE" or
    ''' "VERDADERO" and 0 for anything else.
    ''' </summary>
    Private Function ESTA_ANULADO(ByVal TipoComprobante As String, ByVal IdComprobante As Integer) As Integer

        Dim Estado As String

        Select Case TipoComprobante
            Case "CP"
                'Factura, ND, NC, FCE, NCE, NDE
                Estado = DEVOLUCION_PRIMARIA("CP", "ID_CP", "ANULADA_B", IdComprobante, False).ToUpper
                If Estado = "TRUE" Or Estado = "VERDADERO" Then
                    Return 1
                Else
                    Return 0
                End If

            Case "OP"
                Estado = DEVOLUCION_PRIMARIA("OP", "ID_OP", "ANULADO_B", IdComprobante, False).ToUpper
                If Estado = "TRUE" Or Estado = "VERDADERO" Then
                    Return 1
                Else
                    Return 0
                End If

            Case "REC"
                Estado = DEVOLUCION_PRIMARIA("RECIBOS", "ID_REC", "ANULADO_B", IdComprobante, False).ToUpper
                If Estado = "TRUE" Or Estado = "VERDADERO" Then
                    Return 1
                Else
                    Return 0
                End If

            Case Else

        End Select

    End Function

    ''' <summary>
    ''' Inserts one staging row per source row. It returns True when every row was processed and
    ''' False after a reported exception. Rows inserted before the failure remain.
    ''' </summary>
    Public Function GENERAR_CONSULTA_COMPROBANTES_LOCAL_CTACTE(ByVal SQL As String, ByVal IdUsuario As String) As Boolean

        Dim ConexionSQL As SqlClient.SqlConnection = Nothing

        Try

            '----------------------------------------------------------------------------------------
            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim ID_REF As String = ""

            '----------------------------------------------------------------------------------------
            Dim dr As SqlClient.SqlDataReader
            '----------------------------------------------------------------------------------------

            Dim oCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand()
            '----------------------------------------------------------------------------------------
            Dim FLAG As Integer
            Dim IMPORTE As Double
            ConexionSQL.Open()

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            oCommand = New SqlClient.SqlCommand(SQL, ConexionSQL)
            dr = oCommand.ExecuteReader()

            '----------------------------------------------------------------------
            If dr.HasRows = True Then


                Do While dr.Read()

                    FLAG = 0

                    ' The first three characters of REFERENCIA choose how ID_REF is resolved.
                    ' "ANP-X-..." gives "ANP".
                    Select Case (Mid(dr.Item("REFERENCIA").ToString, 1, 3))

                        'Facturas CP: Factura, Nota de Débito o Crédito
                        Case "FCP", "NCP", "NDP"

                            ID_REF = dr.Item("ID_CP")

                            FLAG = ESTA_ANULADO("CP", ID_REF)

                            'Ordenes de Pago AP/AC
                        Case "ANP"

                            ' A CONTROL already starting "OP-" is used as the reference directly.
                            ' Otherwise "OP-X" is joined to CONTROL from its sixth character:
                            ' "ANP-X-0001-00000012" becomes "OP-X-0001-00000012".
                            If Mid(dr.Item("CONTROL"), 1, 3) = "OP-" Then
                                ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_OP,REFERENCIA from [OP] where REFERENCIA='" & dr.Item("CONTROL").ToString.Replace("'", "''") & "'", "ID_OP")
                            Else
                                ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_OP,REFERENCIA from [OP] where REFERENCIA='OP-X" & Mid(dr.Item("CONTROL"), 6).Replace("'", "''") & "'", "ID_OP")
                            End If
                            FLAG = ESTA_ANULADO("OP", ID_REF)

                            'AvisosDC  AD/AC
                        Case "ADP", "ACP"

                            ' Avisos are resolved by their REFERENCIA and get no annulled check,
                            ' so their FLAG stays 0.
                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_DC,REFERENCIA from [AVISOS DC] where REFERENCIA='" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'", "ID_DC")

                            'Pago Directo OP-
                        Case "OP-"

                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_OP,REFERENCIA from [OP] where REFERENCIA='" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'", "ID_OP")

                            FLAG = ESTA_ANULADO("OP", ID_REF)

                        Case "MIP"
                            'Recuperamos el ID_REF de las MI
                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_MI,REFERENCIA from [MI] where REFERENCIA='" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'", "ID_MI")

                            'Recibos Cliente ANC RC
                        Case "ANC"

                            ' Client receipts are matched by client, total and payment date, not
                            ' by reference. No annulled check is made for them.
                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_REC,ID_CLIENTE,TOTAL_REC,FECHA_REC from [RECIBOS] where ID_CLIENTE=" & CInt(dr.Item("ID_ENTIDAD")) &
                                                             " AND TOTAL_REC=" & FORMATO_IMPORTE(dr.Item("HABER")) &
                                                             " AND FECHA_REC='" & dr.Item("FECHA_PAGO") & "'", "ID_REC")

                            'COMPROBANTES CLIENTE: FC, ND, NC, FCE, NDE, NCE
                        Case "FCC", "NCC", "NDC", "FCE", "NCE", "NDE"

                            ID_REF = dr.Item("ID_CP")

                            FLAG = ESTA_ANULADO("CP", ID_REF)

                            'AvisosDC AD/AC cliente
                        Case "ADC", "ACC"

                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_DC,REFERENCIA from [AVISOS DC] where REFERENCIA='" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'", "ID_DC")

                        Case "MIC"
                            'Recuperamos el ID_REF de las MI
                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_MI,REFERENCIA from [MI] where REFERENCIA='" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'", "ID_MI")

                            'Recibos Cliente RC
                        Case "RC-"

                            ID_REF = DEVOLUCION_PRIMARIA_SQL("Select ID_REC,REFERENCIA from [RECIBOS] where REFERENCIA='" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'", "ID_REC")

                            FLAG = ESTA_ANULADO("REC", ID_REF)

                        Case Else

                            ' An unknown prefix stages ID_REF 0 with FLAG 0.
                            ID_REF = "0"

                    End Select

                    'FORMATEO DE NUMEROS
                    If dr.Item("CONTROL").ToString.StartsWith("OP-X-") And dr.Item("REFERENCIA").ToString.StartsWith("ANP-X-") Then

                        IMPORTE = Math.Abs(CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_OP,TOTAL_OP from [OP] where ID_OP=" & ID_REF, "TOTAL_OP")))

                    Else
                        IMPORTE = Math.Abs(dr.Item("DEBE")) + Math.Abs(dr.Item("HABER"))

                    End If


                    ' COMPROBANTE takes the view's CONTROL, ENTIDAD the name looked up in
                    ' [ENTIDADES], and MONEDA the view's NOMBRE. FLAG becomes ANULADO_B.
                    SQL = "insert into [CONSULTA COMPROBANTES] (ID_USUARIO,FECHA,COMPROBANTE,REFERENCIA,ENTIDAD,ID_ENTIDAD,TOTAL,ID_REF,MONEDA,PATENTE,NRO_SINIESTRO,ANULADO_B) values (" &
                           IdUsuario & "," &
                           "'" & FORMATO_FECHA(dr.Item("FECHA_COMPROBANTE")) & "'," &
                           "'" & dr.Item("CONTROL").ToString.Replace("'", "''") & "'," &
                           "'" & dr.Item("REFERENCIA").ToString.Replace("'", "''") & "'," &
                           "'" & Replace(DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & CInt(dr.Item("ID_ENTIDAD")), "ENTIDAD"), "'", "''") & "'," &
                           CInt(dr.Item("ID_ENTIDAD")) & "," &
                           FORMATO_IMPORTE(IMPORTE) & "," &
                           ID_REF & "," &
                           "'" & dr.Item("NOMBRE").ToString.Replace("'", "''") & "'," &
                           "'" & dr.Item("PATENTE").ToString.Replace("'", "''") & "'," &
                           "'" & dr.Item("NRO_SINIESTRO").ToString.Replace("'", "''") & "'," &
                           FLAG & ")"

                    If Not EJECUTAR_SQL(SQL) AndAlso Debugger.IsAttached Then Debugger.Break()


                Loop
            End If

            '//////////////////////////////////////////////////////////////////////

            Return True


        Catch

            PROCESAR_ERROR("GENERAR_CONSULTA_COMPROBANTES_LOCAL_CTACTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False

        Finally
            ' Runs on both success and failure, so the connection is released even when the loop
            ' stops early.
            If ConexionSQL IsNot Nothing Then ConexionSQL.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Annulled rows get a red background, except the focused one. Rows of an FCE emitter whose
    ''' VALOR starts FCE, NCE or NDE are tinted thistle.
    ''' </summary>
    Private Sub GridViewCOMPROBANTES_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCOMPROBANTES.RowCellStyle
        Dim ANULADO As String
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender

        If e.RowHandle < 0 Then Exit Sub
        ' ANULADO_B is a Boolean column, so its text is "True" or "False". Upper-casing lets it
        ' match "TRUE", and "VERDADERO" is accepted too.
        ANULADO = View.GetRowCellValue(e.RowHandle, View.Columns("ANULADO_B")).ToString.ToUpper
        If ANULADO = "TRUE" Or ANULADO = "VERDADERO" Then
            If Not e.RowHandle = GridViewCOMPROBANTES.FocusedRowHandle Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = ColorTranslator.FromHtml("#FFFFFF")
            End If
        End If

        ' This check runs after the red one. An annulled FCE row therefore shows thistle, even
        ' when focused.
        If USR_VariablesGlobalesProyecto.EsEmisorFCE Then
            If View.GetRowCellDisplayText(e.RowHandle, "VALOR").ToString.StartsWith("FCE") Or
                View.GetRowCellDisplayText(e.RowHandle, "VALOR").ToString.StartsWith("NCE") Or
                    View.GetRowCellDisplayText(e.RowHandle, "VALOR").ToString.StartsWith("NDE") Then
                e.Appearance.BackColor = Color.Thistle
                e.Appearance.ForeColor = ColorTranslator.FromHtml("#000000")
            End If

        End If

    End Sub

    ''' <summary>
    ''' When the lookup text begins with "[", the handler returns without changing visibility or
    ''' re-querying.
    ''' </summary>
    Private Sub CheckBoxENTIDADES_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxENTIDADES.CheckedChanged
        '----------------------------------------------------------------
        If GridLookUpEditENTIDADES.Text.StartsWith("[") Then Exit Sub
        '----------------------------------------------------------------

        GridLookUpEditENTIDADES.Visible = Not CheckBoxENTIDADES.Checked

        '----------------------------------------------------------------
        btnConsultar_Click(Nothing, Nothing)

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by caption, so renaming the button's caption disconnects it.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub
    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels a user close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub ExportarAExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        ' On cancel nothing is exported. On OK the grid goes as XLS to the chosen file.
        Dim res = Me.SaveFileDialog1.ShowDialog(Me)

        If res = DialogResult.OK Then
            Me.GridControlCOMPROBANTES.ExportToXls(Me.SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub ExportarAPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAPDFToolStripMenuItem.Click
        ' The grid is exported to PDF only when the dialog returns OK.
        Dim res = Me.SaveFileDialog2.ShowDialog(Me)
        If res = DialogResult.OK Then
            'Generar PDF
            Me.GridControlCOMPROBANTES.ExportToPdf(Me.SaveFileDialog2.FileName)
        End If
    End Sub
End Class
