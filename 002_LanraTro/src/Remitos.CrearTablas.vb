' Loads one REM header and its item rows from SQL Server into in-memory DataTables and binds them,
' along with several lookup lists, to DevExpress editors on the Remitos form. Remitos_Load sets
' the order: lookup lists first, then IdNexoItemLocal (0 for a new record, the current record id
' otherwise), then the header through CreateDataTable, the items, the articles, and finally the
' new-record or view-mode setup. Each loader opens its own connection, fills a DataSet, and copies
' rows through CreateRow into a form-level table (tbl, tblItems or tblENTIDADES). Failures are
' reported through PROCESAR_ERROR instead of being thrown. Refrescar False builds the columns on
' the first call; True clears the rows before a reload.
Imports System.Data.SqlClient
Imports KRN_CreatePopUp
Partial Public Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declaraciones"

#End Region

#Region "Crear Filas"

    ''' <summary>
    ''' Converts one source DataRow into an object array for DataTable.Rows.Add, choosing the field
    ''' list by the Tabla key. Rows.Add assigns values by position, so each array's order and length
    ''' must match the columns of its target table. For example, the six "REM ITEMS" values line up
    ''' with the six columns that CreateDataTableCC_ITEMS defines. An unrecognized key returns
    ''' Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "COMPROBANTE"
                ' Twenty slots (0 to 19), matching the twenty columns that CreateDataTable adds to
                ' tbl. Each source column is selected by whatever Campos holds at the same
                ' position.
                Dim values(19) As Object
                values(0) = dr(Campos(0))
                values(1) = dr(Campos(1))
                values(2) = dr(Campos(2))
                values(3) = dr(Campos(3))
                values(4) = dr(Campos(4))
                values(5) = dr(Campos(5))
                values(6) = dr(Campos(6))
                values(7) = dr(Campos(7))
                values(8) = dr(Campos(8))
                values(9) = dr(Campos(9))
                values(10) = dr(Campos(10))
                values(11) = dr(Campos(11))
                values(12) = dr(Campos(12))
                values(13) = dr(Campos(13))
                values(14) = dr(Campos(14))
                values(15) = dr(Campos(15))
                values(16) = dr(Campos(16))
                values(17) = dr(Campos(17))
                values(18) = dr(Campos(18))
                values(19) = dr(Campos(19))
                Return values
            Case "TC"
                Dim values(2) As Object
                values(0) = dr("ID_TC")
                values(1) = dr("TC")
                values(2) = dr("DESCRIPCION")
                Return values
            Case "ENTIDADES"
                Dim values(1) As Object
                values(0) = dr("ID_ENTIDAD")
                values(1) = dr("ENTIDAD_COMPLETA")
                Return values
            Case "ARTICULOS"
                Dim values(1) As Object
                values(0) = dr("ID_ARTICULO")
                values(1) = dr("ARTICULO")
                Return values
            Case "REM ITEMS"
                Dim values(5) As Object
                values(0) = dr("ID_IC")
                values(1) = dr("ID_REM")
                values(2) = dr("ID_ARTICULO")
                values(3) = dr("CODIGO")
                values(4) = dr("DESCRIPCION")
                values(5) = dr("CANTIDAD")
                Return values
            Case "DEPOSITOS"
                Dim values(1) As Object
                values(0) = dr("ID_DEPOSITO")
                values(1) = dr("DEPOSITO_COMPLETO")
                Return values
            Case Else
                Return Nothing
        End Select
    End Function

#End Region

#Region "Grilla"


    ''' <summary>
    ''' Fills tblItems with the item rows of the current header, selected by IdNexoItemLocal. Pass
    ''' False only on the first call, because it adds the six columns and adding them again would
    ''' throw. True keeps the schema and clears the rows before reloading.
    ''' </summary>
    Public Function CreateDataTableCC_ITEMS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblItems.Columns.Add("ID_IC", GetType(Int32))
            tblItems.Columns.Add("ID_REM", GetType(Int32))
            tblItems.Columns.Add("ID_ARTICULO", GetType(Int32))
            tblItems.Columns.Add("CODIGO", GetType(String))
            tblItems.Columns.Add("DESCRIPCION", GetType(String))
            tblItems.Columns.Add("CANTIDAD", GetType(Double))

        Else
            tblItems.Rows.Clear()
        End If

        Dim strSQLSelect As Object
        ' The id is concatenated into the SQL text, so IdNexoItemLocal must be set before this
        ' runs. Remitos_Load calls this while a new record's id is still 0.
        strSQLSelect = "Select ID_IC,ID_REM,ID_ARTICULO,CODIGO,DESCRIPCION,CANTIDAD from [VISTA REM ITEMS] where ID_REM=" & IdNexoItemLocal

        Dim Cn = New Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows) : Dim Da As New SqlDataAdapter(strSQLSelect, Cn) : Dim DS As New DataSet("consulta")
        Try
            Try
                Cn.Open()
            Catch exc As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, exc.Message, True, False)
            End Try
            ' An open failure is reported. The fill is then skipped, and the table is returned
            ' empty or unchanged.
            If Cn.State = ConnectionState.Open Then
                Try
                    ' The connection is closed right after Fill because the rest of the work uses
                    ' only the in-memory DataSet.
                    Da.Fill(DS, "consulta") : Cn.Close()
                    For x As Integer = 0 To DS.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("REM ITEMS", DS.Tables("consulta").Rows(x)))
                    Next
                    ' Uniqueness is applied after loading. If the query returned a repeated ID_IC,
                    ' setting it throws and the catch below reports it, and the rows already added
                    ' stay in place.
                    tblItems.Columns("ID_IC").Unique = True
                Catch exc As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, exc.Message, True, False)
                End Try
            End If
            ' Dispose runs on both the opened and the failed-open paths; only an exception that
            ' escapes the inner handlers skips it.
            Cn.Dispose()
        Catch
            ' Any error the inner handlers did not catch is read from the legacy Err object, which
            ' is then cleared so it does not carry into later Err checks.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblItems
    End Function

#End Region

#Region "CARGA DE FORMULARIO"

    '' *******************************************************************************************
    '' Evento: Carga del formulario (LOAD)
    '' *******************************************************************************************
    Private Sub Remitos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Define si esta en modo agregar simple(mbAddNewFlag = True) o en modo agregar editar/consultar(mbAddNewFlag = False)
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True

        ' The lookup lists load first with False so their columns are created once; they do not
        ' depend on IdNexoItemLocal.
        CreateDataTableENTIDADES(False)
        CreateDataTableMONEDAS(False)
        CreateDataTableTRANSPORTES(False)
        CreateDataTableDEPOSITOS(False)

        ' IdNexoItemLocal must be set before CreateDataTable and CreateDataTableCC_ITEMS, which
        ' both build their WHERE clause from it.
        If mbAddNewFlag Then
            IdNexoItemLocal = 0
        Else
            IdNexoItemLocal = USR_VariablesGlobalesProyecto.IdRegistroActual
        End If

        CreateDataTable()

        ' inciciar la busqueda por codigo o por descripcion de los articulos
        If USR_SQL.PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False
        Else
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True
        End If

        ' The grid gets tblItems once its columns exist. The primary key on ID_IC is set
        ' afterwards, on the column CreateDataTableCC_ITEMS has already made unique.
        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(False)
        tblItems.PrimaryKey = {tblItems.Columns("ID_IC")}

        CreateDataTableARTICULOS(False)


        If mbAddNewFlag Then
            'Si es nuevo---------------------
            USR_VariablesGlobalesProyecto.EnNegro = False
            Me.Text = Me.Text & " - NUEVO"
            Dim ControlNueva As String
            ' The proposed number comes from DEVOLUCION_PROXIMO_REMITO, passed through
            ' MASCARA_CEROS at width 8. The loop advances while CONTROL_NUM returns False. For
            ' example, "00000123" is parsed by CInt to 123, becomes 124, is formatted again, and
            ' the check repeats.
            ControlNueva = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_REMITO, 8)
            Do While CONTROL_NUM("REM", ControlNueva) = False
                ControlNueva = USR_SQL.MASCARA_CEROS(CInt(ControlNueva) + 1, 8)
            Loop
            txtCONTROL.Text = ControlNueva
            txtNroComprobante.Text = ControlNueva
            ' The items grid was loaded above with id 0; from here on, IdNexoItemLocal holds the
            ' value that GENERAR_ID_ACTUAL returns.
            IdNexoItemLocal = GENERAR_ID_ACTUAL()
            ' txtNroTalonario was already filled by CreateDataTable in its new-record branch, so
            ' both numbers are available here to build the RMC-X composite.
            USR_VariablesGlobalesProyecto.NroPropiedad = "RMC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
            GridViewITEMS.AddNewRow()
            ' In new mode the talonario and the number come from the code above and cannot be
            ' edited.
            txtNroTalonario.Enabled = False
            txtNroComprobante.Enabled = False
            BOTONERA.Properties.Buttons(1).Visible = False
            GridViewITEMS.CancelUpdateCurrentRow()
        Else
            'Si no es nuevo------------------
            Me.Text = Me.Text & " - CONSULTA"
            ' View mode makes the form read-only. The items grid stays enabled but is not editable
            ' and has no new-item row.
            BOTONERA.Properties.Buttons(0).Caption = "Salir"
            BOTONERA.Properties.Buttons(1).Visible = False
            GridViewITEMS.OptionsBehavior.Editable = False
            GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            GroupControlDATOS.Enabled = False
            GridControlITEMS.Enabled = True
            PanelControlPIE.Enabled = False
            BOTONERA.Properties.Buttons(2).Visible = True

        End If
        ' Copies the associated voucher reference from the ComprobantesItem form's text boxes,
        ' joined with dashes as TC-LETRA-talonario-number.
        txtFacAsociada.Text = ComprobantesItem.txtTC.Text & "-" & ComprobantesItem.txtLETRA.Text & "-" & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text
        GridLookUpEditEntidades.Select()

    End Sub

#End Region

#Region "DATA RELACIONAL GRID LOOK UP LISTADO ENTIDADES"


    ''' <summary>
    ''' Loads active clients (TIPO_ENTIDAD 'Cliente', ACTIVO_B = 1, sorted by ENTIDAD_COMPLETA) into
    ''' tblENTIDADES and binds them to the entity lookup. ID_ENTIDAD is stored as text here, so any
    ''' value assigned to the lookup's EditValue must be text as well.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
        Else
            tblENTIDADES.Rows.Clear()
        End If


        Dim strSQLSelect As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 order by ENTIDAD_COMPLETA"

        Dim Cn = New Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows) : Dim Da As New SqlDataAdapter(strSQLSelect, Cn) : Dim DS As New DataSet("consulta")
        Try
            Try
                Cn.Open()
            Catch exc As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, exc.Message, True, False)
            End Try
            If Cn.State = ConnectionState.Open Then
                Try
                    Da.Fill(DS, "consulta") : Cn.Close()
                    For x As Integer = 0 To DS.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", DS.Tables("consulta").Rows(x)))
                    Next

                    ' Grid columns are added to the lookup only on the first load, so a refresh
                    ' only rebinds and never duplicates them. The id column stays as a hidden
                    ' field so that ValueMember can use it.
                    If Not Refrescar Then
                        Dim ColId As DevExpress.XtraGrid.Columns.GridColumn
                        Dim Y As DevExpress.XtraGrid.Columns.GridColumn

                        ColId = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        ColId.VisibleIndex = 0
                        ColId.Caption = "?"
                        ColId.Visible = False

                        Y = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        Y.VisibleIndex = 1
                        Y.Caption = "Entidad"
                        Y.Width = 250

                    End If

                    ' The binding is reapplied on every call, refreshes included, and
                    ' BestFitColumns sizes the columns to the current rows.
                    With GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With
                Catch exc As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, exc.Message, True, False)
                End Try
            End If
            Cn.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblENTIDADES
    End Function

#End Region

#Region "DATA RELACIONAL GRID LOOK UP LISTADOS"

    ''' <summary>
    ''' Each of these three lookups delegates to CARGAR_COMBOBOX and returns its result. The
    ''' arguments are the backing table, the editor, the source table or view, the value field, the
    ''' display field, a caption, the new-record flag and the refresh flag.
    ''' </summary>
    Public Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableMONEDAS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblMonedas, GridLookUpEditMONEDAS, "MONEDAS", "ID_MONEDA", "NOMBRE", _
                         "Moneda", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableTRANSPORTES(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableTRANSPORTES = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTransportes, GridLookUpEditTRANSPORTES, "TRANSPORTES", "ID_TRANSPORTE", "TRANSPORTE", _
                         "Transporte", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableDEPOSITOS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableDEPOSITOS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblDepositos, GridLookUpEditDEP_ORIG, "VISTA DEPOSITOS", "ID_DEPOSITO", "DEPOSITO_COMPLETO", _
                         "Depósitos", mbAddNewFlag, Refrescar)
    End Function


#End Region

#Region "CONEXION A LA BASE - LLENADO DE LA TABLA"

    '' *******************************************************************************************
    '' Conexion a la Base y csarga de la tabla virtual con los datos
    '' *******************************************************************************************
    Public Function CreateDataTable() As DataTable

        Dim x As Int32 = 0
        ' Columns are added inside a Try whose error is discarded. On a second call the first Add
        ' of an existing name throws, so the schema already built stays unchanged. The column
        ' order must match the twenty "COMPROBANTE" values from CreateRow.
        Try
            tbl.Columns.Add("ID_REM", GetType(Int32))
            tbl.Columns.Add("FECHA", GetType(Date))
            tbl.Columns.Add("ID_ENTIDAD", GetType(Int32))
            tbl.Columns.Add("ID_TC", GetType(Int32))
            tbl.Columns.Add("LETRA", GetType(String))
            tbl.Columns.Add("TALONARIO", GetType(Int32))
            tbl.Columns.Add("NRO", GetType(Int32))
            tbl.Columns.Add("ID_MONEDA", GetType(Int32))
            tbl.Columns.Add("COT_MONEDA", GetType(Double))
            tbl.Columns.Add("COT_FECHA", GetType(Date))
            tbl.Columns.Add("OBSERVACIONES", GetType(String))
            tbl.Columns.Add("ANULADA_B", GetType(Boolean))
            tbl.Columns.Add("CONTROL", GetType(String))
            tbl.Columns.Add("FECHA_VENC", GetType(Date))
            tbl.Columns.Add("REFERENCIA", GetType(String))
            tbl.Columns.Add("PROVEEDOR_B", GetType(Boolean))
            tbl.Columns.Add("ID_TRANSPORTE", GetType(Int32))
            tbl.Columns.Add("VALOR_DECLARADO", GetType(Double))
            tbl.Columns.Add("BULTOS", GetType(Int32))
            tbl.Columns.Add("ID_DEPOSITO", GetType(Int32))
        Catch
            Err.Clear()
        End Try

        Dim strSQLSelect As String : strSQLSelect = "Select * from [REM] where ID_REM=" & IdNexoItemLocal

        Dim Cn = New Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows) : Dim Da As New SqlDataAdapter(strSQLSelect, Cn) : Dim DS As New DataSet("consulta")
        Try
            Try
                Cn.Open()
            Catch exc As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, exc.Message, True, False)
            End Try
            If Cn.State = ConnectionState.Open Then
                Try
                    Da.Fill(DS, "consulta") : Cn.Close()
                    For x = 0 To DS.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("COMPROBANTE", DS.Tables("consulta").Rows(x)))
                    Next

                    ' In new mode the editors get defaults instead of values from tbl.
                    If mbAddNewFlag Then
                        'Valores iniciales 

                        'Si no es Proveedor, la fecha del comprobante no se puede modificar
                        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                            txtFechaComprobante.Enabled = False
                        End If

                        ' The dates come from the server clock through DEVOLVER_FECHA_SERVER, not
                        ' from the local machine, and pass twice through FORMATO_FECHA.
                        txtFechaComprobante.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))
                        txtFechaVencimiento.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))


                        ' The talonario comes from CONTROL_CLAVE for key "TAL_REM". CInt requires
                        ' that value to be numeric text, and it is shown at width 4.
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_REM", "N")), 4)

                        txtFechaCot.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))
                        ' Default currency is the value DEVOLUCION_PRIMARIA returns for MONEDAS
                        ' with "1-Pesos"; the default depot below is looked up the same way in
                        ' DEPOSITOS with "N/A".
                        GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)

                        txtAnulada.Visible = False

                        GridLookUpEditDEP_ORIG.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("DEPOSITOS", "DEPOSITO", "ID_DEPOSITO", "N/A", True)

                    Else

                        ' Reading Rows(0) requires the query to have returned a row. If none did,
                        ' or a date or ANULADA_B holds DBNull, an exception is thrown, the catch
                        ' below reports it, and the remaining assignments are skipped.
                        txtFechaComprobante.DateTime = tbl.Rows(0).Item("FECHA")
                        ' The lookup's ID_ENTIDAD is text (as ValorNuevoSimple sets it), so the
                        ' integer id of the header is passed as text.
                        GridLookUpEditEntidades.EditValue = tbl.Rows(0).Item("ID_ENTIDAD").ToString()
                        txtLETRA.Text = tbl.Rows(0).Item("LETRA")
                        ' Talonario and number are data-bound to tbl first, and then the displayed
                        ' text is passed through MASCARA_CEROS at widths 4 and 8.
                        txtNroTalonario.DataBindings.Add("EditValue", tbl, "TALONARIO")
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4)
                        txtNroComprobante.DataBindings.Add("EditValue", tbl, "NRO")
                        txtNroComprobante.Text = USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)
                        GridLookUpEditMONEDAS.EditValue = tbl.Rows(0).Item("ID_MONEDA")
                        txtFechaCot.DateTime = tbl.Rows(0).Item("COT_FECHA")
                        ' "#.00" keeps two decimals without forcing a leading digit: 1.5 shows as
                        ' "1.50" and 0.5 as ".50".
                        txtCotMoneda.Text = Format(tbl.Rows(0).Item("COT_MONEDA"), "#.00")
                        txtObservaciones.DataBindings.Add("EditValue", tbl, "OBSERVACIONES")

                        ' An annulled header shows the txtAnulada marker and hides button 2;
                        ' otherwise the marker is hidden and the button shown.
                        If CBool(tbl.Rows(0).Item("ANULADA_B")) Then
                            txtAnulada.Visible = True
                            BOTONERA.Properties.Buttons(2).Visible = False
                        Else
                            txtAnulada.Visible = False
                            BOTONERA.Properties.Buttons(2).Visible = True
                        End If
                        txtFechaVencimiento.DateTime = tbl.Rows(0).Item("FECHA_VENC")
                        GridLookUpEditTRANSPORTES.EditValue = tbl.Rows(0).Item("ID_TRANSPORTE")
                        txtValorDeclarado.DataBindings.Add("EditValue", tbl, "VALOR_DECLARADO")
                        txtBultos.DataBindings.Add("EditValue", tbl, "BULTOS")
                        GridLookUpEditDEP_ORIG.EditValue = tbl.Rows(0).Item("ID_DEPOSITO")
                    End If
                Catch exc As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, exc.Message, True, False)
                End Try
            End If
            Cn.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

#End Region

End Class
