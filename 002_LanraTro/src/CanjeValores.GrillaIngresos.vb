' Loads one value-exchange movement into a DevExpress form: the header row from MOVIMIENTOS, the
' income values from a view filtered on INGRESO_B = 1, and the income types that feed a grid
' lookup editor. On load, the form fills the income grid and its lookup, then the egress grid and
' its lookup, then the header through CreateDataTable, and finally switches to new-entry or
' read-only query mode depending on mbAddNewFlag. Each loader opens its own SqlConnection, fills a
' DataSet, copies the rows into a form-level DataTable through CreateRow, and reports failures
' through PROCESAR_ERROR instead of throwing. The loaders share tbl, tblIngresos, tblTipoIngresos,
' Campos, mbAddNewFlag and the header text boxes, so call order decides which values each query
' sees.
Option Explicit On

Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors.Repository

Partial Public Class CanjeValores
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class Public Function"

    ''' <summary>
    ''' Key that CreateDataTable passes to CreateRow to pick the eight-field header layout; the SQL
    ''' text names its table separately.
    ''' </summary>
    Private Const NombreTabla As String = "MOVIMIENTOS"

    ''' <summary>
    ''' Turns a source DataRow into an object array whose positions match the columns of the target
    ''' DataTable, so Rows.Add can take it positionally; a key that matches no Case returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case NombreTabla
                ' Field names come from Campos, and positions 0 to 7 must keep the types added in
                ' CreateDataTable: Integer, DateTime, String, String, Double, String, String,
                ' Boolean.
                Return New Object(7) {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7))}

            Case "VISTA MOVIMIENTOS-VALORES"
                ' Forty-eight elements (indices 0 to 47) in exactly the order of the tblIngresos
                ' columns built in CreateDataTableINGRESOS; adding or moving a field in one place
                ' needs the same change in the other.
                Return New Object(47) {dr("ID_RV"), dr("NRO_MOV"), dr("ID_TC"),
                                       dr("DESCRIPCION"), dr("CANTIDAD"), dr("IMPORTE"),
                                       dr("COTIZACION"), dr("ID_MONEDA"), dr("FECHA"),
                                       dr("ID_BC"), dr("TITULAR"), dr("NRO_TRAN"),
                                       dr("ID_BP"), dr("ID_TARJETA"), dr("NRO_CUPON"),
                                       dr("FECHA_CUPON"), dr("CUOTAS"), dr("TITULAR_TARJETA"),
                                       dr("NRO_TARJETA"), dr("AUTORIZACION"), dr("RET_TIPO"),
                                       dr("RET_NRO"), dr("RET_EMISOR"), dr("RET_FEC_EMISION"),
                                       dr("RET_FEC_OPERACION"), dr("RET_AUX"), dr("RET_BASE"),
                                       dr("RET_ALICUOTA"), dr("RET_IMPORTE"), dr("RET_REFERENCIA"),
                                       dr("CHQ_ID_BANCO"), dr("CHQ_IMPORTE"), dr("CHQ_EMISION"),
                                       dr("CHQ_VENCIMIENTO"), dr("CHQ_NRO"), dr("CHQ_NRO_CTA"),
                                       dr("CHQ_LIBRADOR"), dr("CHQ_CUIT"), dr("CHQ_LIBRADO"),
                                       dr("CHQ_ENDOSO"), dr("CHQ_DIFERIDO_B"), dr("CHQ_ENDOSO2"),
                                       dr("CHQ_OBSERVACIONES"), dr("CHQ_ID"), dr("CHQ_VTO"),
                                       dr("CHQ_ENTREGADOA"), dr("ID_MOV"), dr("INGRESO_B")}


            ' Two-element layout for tblTipoIngresos, used as the lookup source of income types.
            Case "TIPOS CANJE"
                'ID_TC, TC
                Return New Object(1) {dr("ID_TC"), dr("TC")}

        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Builds the header table tbl, loads the current movement (or an empty result in add mode),
    ''' fills the date, talonario and number boxes, and binds the totals and comments boxes to tbl.
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        '// PARAMETROS QUE DEVE ENVIAR.
        Dim sSql As String
        Dim mConexion As SqlConnection
        Dim mDataAdapter As SqlDataAdapter
        Dim mDataSet As DataSet
        Dim indice As Integer
        Dim i As Integer = 0

        '/// AGREGO LAS COLUMNAS EN EL ORDEN REQUERIDO POR LA TABLA.
        '/// EN ESTE CASO, EL ORDEN ES EL MISMO AL DEVUELTO POR EL CREATE ROW.
        Try

            ' Column adds sit in a Try because a second call finds the columns already present and
            ' DataColumnCollection.Add throws; the Catch swallows that, so the existing columns
            ' are kept and loading goes on.
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(DateTime))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))

        Catch
            Err.Clear()
        End Try

        '// ARMA LA SENTENCIA SELECT A EJECUTAR.
        If mbAddNewFlag Then
            ' In add mode the filter asks for key 0, so the query normally returns only the schema
            ' and no rows.
            sSql = "Select * from [MOVIMIENTOS] where " & Campos(0) & "=0"
        Else
            sSql = "Select * from [MOVIMIENTOS] where " & Campos(0) & "=@ID"
        End If

        mConexion = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        mDataAdapter = New SqlDataAdapter(sSql, mConexion)
        If Not mbAddNewFlag Then
            ' Query mode binds the record being viewed, taken from IdRegistroActual, as the @ID
            ' parameter.
            mDataAdapter.SelectCommand.Parameters.AddWithValue("@ID", USR_VariablesGlobalesProyecto.IdRegistroActual)
        End If
        mDataSet = New DataSet("consulta")

        Try

            '// BUSCA LOS CAMPOS PARA LA TABLA.
            Try
                ' An open failure is reported to the user; the state check below then skips
                ' loading and the table comes back without rows.
                mConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            '// CONTROLA Y CARGA DE DATOS EN EL RECORDSET.
            If mConexion.State = ConnectionState.Open Then
                Try
                    ' Fill caches the result in the DataSet, so the connection can be closed
                    ' straight after, before the rows are copied.
                    mDataAdapter.Fill(mDataSet, "consulta")
                    mConexion.Close()
                    '// CARGO LOS DATOS EN EL DATATABLE.
                    For indice = 0 To mDataSet.Tables("consulta").Rows.Count - 1
                        ' Rows are appended to the form-level tbl, not replaced, so each call adds
                        ' to whatever tbl already holds.
                        tbl.Rows.Add(CreateRow(NombreTabla, mDataSet.Tables("consulta").Rows(indice)))
                    Next

                    If mbAddNewFlag Then
                        ' A new movement is dated with the server date rather than the local
                        ' clock.
                        txtFechaMovimiento.EditValue = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                    Else
                        ' Query mode needs at least one loaded row; with zero rows, Rows(0)
                        ' throws, the inner Catch reports it, and the bindings below are never
                        ' added.
                        txtFechaMovimiento.Text = tbl.Rows(0)("FECHA_MOV")
                    End If

                    If mbAddNewFlag Then
                        ' A new movement gets the next number from DEVOLUCION_PROXIMO_MOV, padded
                        ' through MASCARA_CEROS with a width of 8.
                        txtNroMovimiento.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_MOV(), 8)
                    Else
                        ' Talonario and movement number are padded to widths 4 and 8, and a " - "
                        ' suffix is appended to the talonario text.
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0)("TALONARIO"), 4) & " - "
                        txtNroMovimiento.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0)("NRO_MOV"), 8)
                    End If

                    ' Both the income and egress totals bind to the same column, Campos(4), which
                    ' is typed Double.
                    txtTotalIngresos.DataBindings.Add("EditValue", tbl, Campos(4))
                    txtTotalEgresos.DataBindings.Add("EditValue", tbl, Campos(4))
                    txtComentarios.DataBindings.Add("EditValue", tbl, Campos(5))

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ' Disposed both after a normal load and after a reported failure inside the inner
            ' handlers; the outer Catch covers errors raised outside them.
            mConexion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function

    ''' <summary>
    ''' F11 closes the form as a confirmation; F12 also sets m_cancelar = True, which is what
    ''' separates a cancel from a confirm once the form is closed. TextBoton records which key was
    ''' used.
    ''' </summary>
    Private Sub CanjeValores_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F11
                TextBoton = "(F11) Confirmar"
                Me.Close()
            Case Keys.F12
                TextBoton = "(F12) Salir"
                m_cancelar = True
                Me.Close()
        End Select

    End Sub

    Private Sub CanjeValores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ModoAddSimple can only switch add mode on; a False value leaves mbAddNewFlag as it was.
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' The income grid loads before CreateDataTable fills txtNroMovimiento, and
        ' CreateDataTableINGRESOS parses that box with CInt, so its query uses whatever the box
        ' holds at this point.
        GridControlINGRESOS.DataSource = CreateDataTableINGRESOS(False)

        RepositoryItemGridLookUpEditTPI.DataSource = CreateDataTableTPI(False)
        ' The handler is attached after the data source is set, so SeleccionValorIngreso runs on
        ' each later change of the income type.
        AddHandler RepositoryItemGridLookUpEditTPI.EditValueChanged, AddressOf SeleccionValorIngreso

        GridControlEGRESOS.DataSource = CreateDataTableEGRESOS(False)
        RepositoryItemGridLookUpEditTPE.DataSource = CreateDataTableTPE(False)
        AddHandler RepositoryItemGridLookUpEditTPE.EditValueChanged, AddressOf SeleccionValorEgreso

        ' The return value is not needed because tbl is a form field filled in place, and the
        ' header boxes are set inside the call.
        CreateDataTable()

        If mbAddNewFlag = True Then
            Me.Text = Me.Text & " - NUEVO"
            ' Add mode deletes any existing value rows stored under the new movement number and
            ' reloads the income grid, so the user starts from an empty grid.
            BORRAR_GRILLAS()
            txtComentarios.Select()
        Else
            Me.Text = Me.Text & " - CONSULTA"
            ' Query mode makes the form read-only: the panel is disabled, the new-item rows are
            ' removed, and the ID_TPE column cannot be edited in either view.
            PanelControl2.Enabled = False
            GridViewIngresos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            GridViewIngresos.RefreshData()
            GridViewEgresos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            GridViewEgresos.RefreshData()
            GridViewIngresos.Columns("ID_TPE").OptionsColumn.AllowEdit = False
            GridViewEgresos.Columns("ID_TPE").OptionsColumn.AllowEdit = False
        End If


    End Sub

    ''' <summary>
    ''' First call (Refrescar = False) builds the columns and configures the lookup editor; later
    ''' calls with True only clear and reload the rows, keeping the editor setup.
    ''' </summary>
    Public Function CreateDataTableTPI(ByVal Refrescar As Boolean) As DataTable
        'DATATABLE
        'tblTiposCanje (ID_TC Int,TC Varchar (50))

        '// PARAMETROS QUE DEVE ENVIAR.
        Dim sSql As String
        Dim mConexion As SqlConnection
        Dim mDataAdapter As SqlDataAdapter
        Dim mDataSet As DataSet
        Dim indice As Integer

        '/// AGREGO LAS COLUMNAS EN EL ORDEN REQUERIDO POR LA TABLA.
        '/// EN ESTE CASO, EL ORDEN ES EL MISMO AL DEVUELTO POR EL CREATE ROW.
        If Refrescar = False Then
            ' These adds sit outside any Try, so the False path must run only once; a second False
            ' call would fail on the duplicate column names.
            tblTipoIngresos.Columns.Add("ID_TC", GetType(Integer))
            tblTipoIngresos.Columns.Add("TC", GetType(String))
        Else
            tblTipoIngresos.Rows.Clear()
        End If

        '// ARMA LA SENTENCIA SELECT A EJECUTAR.
        sSql = "Select * from [TIPOS CANJE] WHERE INGRESO_B = 1 ORDER BY TC"

        mConexion = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        mDataAdapter = New SqlDataAdapter(sSql, mConexion)
        mDataSet = New DataSet("consulta")

        Try

            '// BUSCA LOS CAMPOS PARA LA TABLA.
            Try
                mConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTPI", Err.Number, ex.Message, True, False)
            End Try

            '// CONTROLA Y CARGA DE DATOS EN EL RECORDSET.
            If mConexion.State = ConnectionState.Open Then
                Try
                    mDataAdapter.Fill(mDataSet, "consulta")
                    mConexion.Close()
                    '// CARGO LOS DATOS EN EL DATATABLE.
                    For indice = 0 To mDataSet.Tables("consulta").Rows.Count - 1
                        ' Rows come from a query that keeps only INGRESO_B = 1 types, ordered by
                        ' TC, so the lookup lists income types alphabetically.
                        tblTipoIngresos.Rows.Add(CreateRow("TIPOS CANJE", mDataSet.Tables("consulta").Rows(indice)))
                    Next

                    ' Lookup columns are added only on the first load; adding them again on
                    ' refresh would duplicate the fields in the popup view.
                    If Refrescar = False Then
                        Dim oFIELDcId, oFIELDcDescripcion As GridColumn
                        oFIELDcId = RepositoryItemGridLookUpEditTPI.View.Columns.AddField("ID_TC")
                        oFIELDcId.VisibleIndex = 0
                        ' ID_TC stays in the view but is hidden, because the editor needs it as
                        ' ValueMember while the user sees only TC.
                        oFIELDcId.Visible = False
                        oFIELDcDescripcion = RepositoryItemGridLookUpEditTPI.View.Columns.AddField("TC")
                        With oFIELDcDescripcion
                            .VisibleIndex = 1
                            .Caption = "Tipo de Ingreso Recibido"
                            .Width = 90
                            .OptionsColumn.AllowSize = False ' No se puede modificar el tamaño
                            .OptionsColumn.AllowMove = False ' No se puede mover
                            .OptionsColumn.AllowShowHide = False ' No se puede ocultar
                        End With
                        ' With ValueMember ID_TC, the grid cell stores the integer type id and
                        ' shows its TC text; NullText is displayed while no type is chosen.
                        With RepositoryItemGridLookUpEditTPI
                            .DataSource = tblTipoIngresos
                            .NullText = "[Elija un Tipo]"
                            .ValueMember = "ID_TC"
                            .DisplayMember = "TC"
                        End With
                    End If


                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTPI", Err.Number, ex.Message, True, False)
                End Try
            End If

            mConexion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTPI", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblTipoIngresos

    End Function

    ''' <summary>
    ''' Loads the income value rows of the current movement into tblIngresos; Refrescar = False
    ''' builds the 48 columns first, and True clears the rows and keeps the schema.
    ''' </summary>
    Public Function CreateDataTableINGRESOS(ByVal Refrescar As Boolean) As DataTable

        '// PARAMETROS QUE DEVE ENVIAR.
        Dim sSql As String
        Dim mConexion As SqlConnection
        Dim mDataAdapter As SqlDataAdapter
        Dim mDataSet As DataSet
        Dim indice As Integer

        '/// AGREGO LAS COLUMNAS EN EL ORDEN REQUERIDO POR LA TABLA.
        '/// EN ESTE CASO, EL ORDEN ES EL MISMO AL DEVUELTO POR EL CREATE ROW.
        If Refrescar = False Then
            ' The column order here is the positional contract with the "VISTA
            ' MOVIMIENTOS-VALORES" case of CreateRow.
            tblIngresos.Columns.Add("ID_RV", GetType(Integer))
            tblIngresos.Columns.Add("NRO_MOV", GetType(Integer))
            tblIngresos.Columns.Add("ID_TC", GetType(Integer))
            tblIngresos.Columns.Add("DESCRIPCION", GetType(String))
            tblIngresos.Columns.Add("CANTIDAD", GetType(Double))
            tblIngresos.Columns.Add("IMPORTE", GetType(Double))
            tblIngresos.Columns.Add("COTIZACION", GetType(Double))
            tblIngresos.Columns.Add("ID_MONEDA", GetType(Integer))
            tblIngresos.Columns.Add("FECHA", GetType(DateTime))
            tblIngresos.Columns.Add("ID_BC", GetType(Integer))
            tblIngresos.Columns.Add("TITULAR", GetType(String))
            tblIngresos.Columns.Add("NRO_TRAN", GetType(Integer))
            tblIngresos.Columns.Add("ID_BP", GetType(Integer))
            tblIngresos.Columns.Add("ID_TARJETA", GetType(Integer))
            tblIngresos.Columns.Add("NRO_CUPON", GetType(String))
            tblIngresos.Columns.Add("FECHA_CUPON", GetType(DateTime))
            tblIngresos.Columns.Add("CUOTAS", GetType(String))
            tblIngresos.Columns.Add("TITULAR_TARJETA", GetType(String))
            tblIngresos.Columns.Add("NRO_TARJETA", GetType(String))
            tblIngresos.Columns.Add("AUTORIZACION", GetType(String))
            tblIngresos.Columns.Add("RET_TIPO", GetType(String))
            tblIngresos.Columns.Add("RET_NRO", GetType(String))
            tblIngresos.Columns.Add("RET_EMISOR", GetType(String))
            tblIngresos.Columns.Add("RET_FEC_EMISION", GetType(DateTime))
            tblIngresos.Columns.Add("RET_FEC_OPERACION", GetType(DateTime))
            tblIngresos.Columns.Add("RET_AUX", GetType(String))
            tblIngresos.Columns.Add("RET_BASE", GetType(Double))
            tblIngresos.Columns.Add("RET_ALICUOTA", GetType(Double))
            tblIngresos.Columns.Add("RET_IMPORTE", GetType(Double))
            tblIngresos.Columns.Add("RET_REFERENCIA", GetType(String))
            tblIngresos.Columns.Add("CHQ_ID_BANCO", GetType(Integer))
            tblIngresos.Columns.Add("CHQ_IMPORTE", GetType(Double))
            tblIngresos.Columns.Add("CHQ_EMISION", GetType(DateTime))
            tblIngresos.Columns.Add("CHQ_VENCIMIENTO", GetType(DateTime))
            tblIngresos.Columns.Add("CHQ_NRO", GetType(String))
            tblIngresos.Columns.Add("CHQ_NRO_CTA", GetType(String))
            tblIngresos.Columns.Add("CHQ_LIBRADOR", GetType(String))
            tblIngresos.Columns.Add("CHQ_CUIT", GetType(String))
            tblIngresos.Columns.Add("CHQ_LIBRADO", GetType(String))
            tblIngresos.Columns.Add("CHQ_ENDOSO", GetType(String))
            tblIngresos.Columns.Add("CHQ_DIFERIDO_B", GetType(Boolean))
            tblIngresos.Columns.Add("CHQ_ENDOSO2", GetType(String))
            tblIngresos.Columns.Add("CHQ_OBSERVACIONES", GetType(String))
            tblIngresos.Columns.Add("CHQ_ID", GetType(Integer))
            tblIngresos.Columns.Add("CHQ_VTO", GetType(DateTime))
            tblIngresos.Columns.Add("CHQ_ENTREGADOA", GetType(String))
            tblIngresos.Columns.Add("ID_MOV", GetType(Integer))
            tblIngresos.Columns.Add("INGRESO_B", GetType(Boolean))
        Else
            ' Clearing rows keeps the columns and any grid bound to tblIngresos, so a refresh
            ' reloads the data without rebinding.
            tblIngresos.Rows.Clear()
        End If

        '// ARMA LA SENTENCIA SELECT A EJECUTAR.
        If mbAddNewFlag Then
            ' The box text goes through CInt and back to text, so "00000125" becomes 125 in the
            ' SQL; a non-numeric box throws here, before any Try.
            sSql = "Select * from [VISTA MOVIMIENTOS-VALORES] WHERE INGRESO_B = 1 AND NRO_MOV=" & CInt(txtNroMovimiento.Text).ToString()
        Else
            sSql = "Select * from [VISTA MOVIMIENTOS-VALORES] where INGRESO_B = 1 AND NRO_MOV=@NRO_MOV"
        End If

        mConexion = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        mDataAdapter = New SqlDataAdapter(sSql, mConexion)
        If Not mbAddNewFlag Then
            ' Query mode passes the same parsed number as the @NRO_MOV parameter instead of
            ' building it into the SQL text.
            mDataAdapter.SelectCommand.Parameters.AddWithValue("@NRO_MOV", CInt(txtNroMovimiento.Text))
        End If
        mDataSet = New DataSet("consulta")

        Try

            '// BUSCA LOS CAMPOS PARA LA TABLA.
            Try
                mConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableINGRESOS", Err.Number, ex.Message, True, False)
            End Try

            '// CONTROLA Y CARGA DE DATOS EN EL RECORDSET.
            If mConexion.State = ConnectionState.Open Then
                Try
                    mDataAdapter.Fill(mDataSet, "consulta")
                    mConexion.Close()
                    '// CARGO LOS DATOS EN EL DATATABLE.
                    For indice = 0 To mDataSet.Tables("consulta").Rows.Count - 1
                        ' Each view row is mapped through CreateRow so its 48 values land in the
                        ' matching tblIngresos columns.
                        tblIngresos.Rows.Add(CreateRow("VISTA MOVIMIENTOS-VALORES", mDataSet.Tables("consulta").Rows(indice)))
                    Next

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableINGRESOS", Err.Number, ex.Message, True, False)
                End Try
            End If

            mConexion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableINGRESOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblIngresos

    End Function

    ''' <summary>
    ''' Deletes every MOVIMIENTOS-VALORES row stored under the movement number currently in the box,
    ''' then reloads only the income table; the egress grid is not refreshed here.
    ''' </summary>
    Private Sub BORRAR_GRILLAS()
        ' The box text is inserted unchanged, so the filter uses the padded number exactly as it
        ' is displayed.
        If USR_SQL.EJECUTAR_SQL("Delete from [MOVIMIENTOS-VALORES] where NRO_MOV=" & txtNroMovimiento.Text) = False Then
            ' A False result from EJECUTAR_SQL is reported with the current Err values, and the
            ' income refresh below still runs.
            KRN_ManejoDeErrores.PROCESAR_ERROR("BORRAR_GRILLAS", Err.Number, Err.Description, True, False)
        End If
        CreateDataTableINGRESOS(True)
    End Sub

    ''' <summary>
    ''' Sums IMPORTE over the income grid and writes the result to txtTotalIngresos; for example,
    ''' amounts 100.5 and 49.5 give 150.
    ''' </summary>
    Public Sub ACTUALIZAR_TOTAL_INGRESOS()

        Dim dTotalGrilla As Double = 0
        Dim i As Integer

        Try

            If (tblIngresos.Rows.Count - 1) >= 0 Then
                For i = 0 To (tblIngresos.Rows.Count - 1)
                    ' Rows are read through the grid view by row handle 0 to Count-1, not from
                    ' tblIngresos directly; a DBNull IMPORTE cannot be added and ends up in the
                    ' Catch.
                    dTotalGrilla += GridViewIngresos.GetDataRow(i)("IMPORTE")
                Next
            End If

            ' An empty table leaves the total at 0; the Double is converted to text implicitly, so
            ' it is formatted with the current culture.
            txtTotalIngresos.Text = dTotalGrilla
        Catch ex As Exception
            ' Unlike the loaders, this method does not report through PROCESAR_ERROR: it wraps the
            ' full exception text and rethrows it to the caller.
            Throw New Exception("Actualizar total ingresos error: " & ex.ToString())
        End Try

    End Sub

#End Region

End Class
