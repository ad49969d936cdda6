' Loads a work-order form's lookup lists and item grid from SQL Server and sets the form up either
' to enter a new order or to view an existing one. The three CreateDataTable methods here share
' one pattern: on the first call (Refrescar False) they add the DataTable's columns, on a refresh
' they clear its rows, then they fill a temporary DataSet and copy each row through CreateRow.
' CreateRow's arrays must list values in the same order as those columns. The load handler sets
' IdNexoItemLocal before filling the item grid, because the item query filters on it. Failures to
' connect or read go to PROCESAR_ERROR, and the method still returns its table, possibly empty.
Imports System
Imports LanraTro.SIS_FuncionesGenerales
Imports System.Data.SqlClient

Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm


#Region "DECLARACIONES"


#End Region

    ''' <summary>
    ''' Turns a source DataRow into an object array for DataTable.Rows.Add, which assigns values by
    ''' position, so each case's order must match the column order of the table it feeds. An
    ''' unrecognised Tabla key returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case "COMPROBANTE"

                ' VB array bounds are inclusive, so aRow(28) holds 29 values, read through the
                ' Campos name list at indices 0 to 28.
                Dim aRow(28) As Object

                aRow(0) = dr(Campos(0))
                aRow(1) = dr(Campos(1))
                aRow(2) = dr(Campos(2))
                aRow(3) = dr(Campos(3))
                aRow(4) = dr(Campos(4))
                aRow(5) = dr(Campos(5))
                aRow(6) = dr(Campos(6))
                aRow(7) = dr(Campos(7))
                aRow(8) = dr(Campos(8))
                aRow(9) = dr(Campos(9))
                aRow(10) = dr(Campos(10))
                aRow(11) = dr(Campos(11))
                aRow(12) = dr(Campos(12))
                aRow(13) = dr(Campos(13))
                aRow(14) = dr(Campos(14))
                aRow(15) = dr(Campos(15))
                aRow(16) = dr(Campos(16))
                aRow(17) = dr(Campos(17))
                aRow(18) = dr(Campos(18))
                aRow(19) = dr(Campos(19))
                aRow(20) = dr(Campos(20))
                aRow(21) = dr(Campos(21))
                aRow(22) = dr(Campos(22))
                aRow(23) = dr(Campos(23))
                aRow(24) = dr(Campos(24))
                aRow(25) = dr(Campos(25))
                aRow(26) = dr(Campos(26))
                aRow(27) = dr(Campos(27))
                aRow(28) = dr(Campos(28))

                Return aRow

            ' Each remaining case reads fixed column names, so the source query or view must
            ' return those names or the indexer throws.
            Case "TC"

                Dim aRow(2) As Object

                aRow(0) = dr("ID_TC")
                aRow(1) = dr("TC")
                aRow(2) = dr("DESCRIPCION")

                Return aRow

            Case "ENTIDADES"

                Dim aRow(2) As Object

                aRow(0) = dr("ID_ENTIDAD")
                aRow(1) = dr("ENTIDAD_COMPLETA")
                aRow(2) = dr("ACTIVO_B")


                Return aRow

            Case "ARTICULOS"

                Dim aRow(2) As Object

                aRow(0) = dr("ID_ARTICULO")
                aRow(1) = dr("ARTICULO")
                aRow(2) = dr("BAJA_B")

                Return aRow

            ' The ten values match, in order, the ten columns CreateDataTableCC_ITEMS adds to
            ' tblItems.
            Case "CP ITEMS"

                Dim aRow(9) As Object

                aRow(0) = dr("ID_IC")
                aRow(1) = dr("ID_OT")
                aRow(2) = dr("ID_ARTICULO")
                aRow(3) = dr("DESCRIPCION")
                aRow(4) = dr("CANTIDAD")
                aRow(5) = dr("ASIGNADOA")
                aRow(6) = dr("FUERA_B")
                aRow(7) = dr("RUBRO")
                aRow(8) = dr("ID_ACCION")
                aRow(9) = dr("RECIBIDO_B")

                Return aRow

            Case "ACCIONES"

                Dim aRow(1) As Object

                aRow(0) = dr("ID_ACCION")
                aRow(1) = dr("ACCION")

                Return aRow

            Case "VEHICULOS"

                Dim aRow(2) As Object

                aRow(0) = dr("ID_VEHICULO")
                aRow(1) = dr("PATENTE")
                aRow(2) = dr("VEHICULO")

                Return aRow

            ' Any other key returns Nothing instead of throwing.
            Case Else
                Return Nothing

        End Select

    End Function

    ''' <summary>
    ''' Fills tblItems with the items of the order whose id is in IdNexoItemLocal and returns that
    ''' same table instance, which the form binds to GridControlITEMS.
    ''' </summary>
    Function CreateDataTableCC_ITEMS(ByVal Refrescar As Boolean) As DataTable

        ' Columns are added only on the first call; a second call with False would try to add
        ' existing column names, so later loads must pass True.
        If Refrescar = False Then

            tblItems.Columns.Add("ID_IC", GetType(System.Int32))
            tblItems.Columns.Add("ID_OT", GetType(System.Int32))
            tblItems.Columns.Add("ID_ARTICULO", GetType(System.Int32))
            tblItems.Columns.Add("DESCRIPCION", GetType(System.String))
            tblItems.Columns.Add("CANTIDAD", GetType(System.Double))
            tblItems.Columns.Add("ASIGNADOA", GetType(System.String))
            tblItems.Columns.Add("FUERA_B", GetType(System.Boolean))
            tblItems.Columns.Add("RUBRO", GetType(System.String))
            tblItems.Columns.Add("ID_ACCION", GetType(System.Int32))
            tblItems.Columns.Add("RECIBIDO_B", GetType(System.Boolean))

        Else

            ' On a refresh only the rows are cleared, so the grid's binding and the table's
            ' columns stay in place.
            tblItems.Rows.Clear()

        End If

        Dim SqlSRV As SqlClient.SqlConnection
        Dim miSqlDatAdapt As SqlClient.SqlDataAdapter
        Dim Comando As String
        Dim dataSetRet As DataSet

        ' The order id is passed as the @ID_OT parameter, not joined into the SQL text.
        Comando = "Select ID_IC,ID_OT,ID_ARTICULO,DESCRIPCION,CANTIDAD,ASIGNADOA,FUERA_B,RUBRO,ID_ACCION,RECIBIDO_B from [VISTA OT ITEMS] where ID_OT=@ID_OT"

        SqlSRV = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        miSqlDatAdapt = New SqlClient.SqlDataAdapter(Comando, SqlSRV)
        miSqlDatAdapt.SelectCommand.Parameters.AddWithValue("@ID_OT", IdNexoItemLocal)
        dataSetRet = New System.Data.DataSet("consulta")

        Try
            Try
                ' A failed open is reported. The State test below then skips the fill, so the
                ' table comes back empty, or cleared on a refresh.
                SqlSRV.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
            End Try
            If SqlSRV.State = ConnectionState.Open Then
                Dim rdoRecords As SqlClient.SqlDataReader
                Dim myColumn As DevExpress.XtraGrid.Columns.GridColumn

                Try
                    miSqlDatAdapt.Fill(dataSetRet, "consulta")
                    ' The connection is closed right after Fill, because the rows are copied from
                    ' the in-memory DataSet and not from the database.
                    SqlSRV.Close()

                    Dim nLoop As Integer

                    ' If the query returns no rows, the loop body never runs and tblItems stays
                    ' empty.
                    For nLoop = 0 To dataSetRet.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(Me.CreateRow("CP ITEMS", dataSetRet.Tables("consulta").Rows(nLoop)))
                    Next nLoop

                    ' Marking ID_IC unique throws if the loaded rows repeat an id; the catch below
                    ' reports that like any read error.
                    tblItems.Columns("ID_IC").Unique = True


                Catch objError As Exception
                    PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, objError.Message, True, False)
                End Try
            End If
            SqlSRV.Dispose()

        Catch objErrorGeneral As Exception
            PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Returned even after an error, so callers always get the shared table, possibly empty.
        Return tblItems

    End Function

    ''' <summary>
    ''' Loads lookups and items, then sets the window mode. The order matters: IdNexoItemLocal must
    ''' be set before CreateDataTableCC_ITEMS runs, and the mode block reads tbl, which must already
    ''' hold the current record when not adding.
    ''' </summary>
    Private Sub OrdenTrabajo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

#Region "INICIALIZACION DE VARIABLES"

        '###INICIALIZACION DE VARIABLES###

        If ModoAddSimple Then mbAddNewFlag = True

#End Region

#Region "CONFIGURACION DE CONTROLES"

        'CONFIGURACION DE CONTROLES: COMBOS, RADIOS, OPTIONS, ETC
        CreateDataTableENTIDADES(False)
        CreateDataTableVEHICULOS(False)
        CreateDataTableCAUSAS(False)
        CreateDataTableSEGUROS(False)
        CreateDataTableUSUARIOS(False)
        CreateDataTableCHAPISTAS(False)
        CreateDataTablePINTORES(False)
        CreateDataTableEO(False)


#End Region

#Region "VALORES INICIALES"

        ' In add mode the id is 0 while the items load, and GENERAR_ID_ACTUAL replaces it further
        ' down. Otherwise it comes from IdRegistroActual.
        If mbAddNewFlag Then
            IdNexoItemLocal = 0
        Else
            IdNexoItemLocal = IdRegistroActual
        End If

        'REFRESCO DE BOTONES DE VINCULOS

        REFRESCAR_BOTON_TABLA()

        ' These handlers are attached once per load, so each check change in the FUERA and
        ' RECIBIDO columns runs the colour and validation routines.
        AddHandler RepositoryItemCheckEditFUERA.CheckStateChanged, AddressOf ControlColor

        AddHandler RepositoryItemCheckEditRECIBIDO.CheckStateChanged, AddressOf ControlColorRecibido
        AddHandler RepositoryItemCheckEditRECIBIDO.Validating, AddressOf ValidacionRecibido

#End Region

#Region "TABLA DE REMITOS PARA LANZAR DESDE EL COMBO"

        'CREA LA TABLA DE REMITOS PARA LANZAR DESDE EL COMBO
        CreateDataTable()

#End Region

#Region "DATATABLE DE COMPROBANTES"

        ' Passing False builds the columns. The primary key is set on the next line, after the
        ' rows exist, so it applies to the loaded ids.
        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(False)
        tblItems.PrimaryKey = New DataColumn() {tblItems.Columns("ID_IC")}

        CreateDataTableARTICULOS(False)
        CreateDataTableACCIONES(False)

        RepositoryItemGridLookUpEditACCIONES.ImmediatePopup = True

        ' When the CODBARRAS system parameter is "S", the article lookup does not open its popup
        ' as soon as typing starts. With any other value it does.
        If USR_SQL.PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False
        Else
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True

        End If


#End Region


#Region "MODO DE LA VENTANA"


        ' Add mode takes a new number, hides record-only buttons and starts a blank item row.
        ' Consult mode reads the loaded record in tbl and may lock editing.
        If mbAddNewFlag Then 'MODO ALTA

            'CONFIGURACION DEL MODO ALTA

            USR_VariablesGlobalesProyecto.EnNegro = False

            Me.Text = Me.Text & " - NUEVO"

            Dim NumProx As String

            ' The next order number is left-padded with zeros to 8 characters, for example 41
            ' becomes "00000041".
            NumProx = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_OT(), 8)

            ' Steps the number up until CONTROL_NUM accepts it: if "00000041" is rejected, CInt
            ' gives 41, plus 1 is 42, padded to "00000042". The loop does not end while
            ' CONTROL_NUM keeps returning something other than True.
            Do Until CONTROL_NUM("OT", NumProx) = True
                NumProx = USR_SQL.MASCARA_CEROS(CInt(NumProx) + 1, 8)
            Loop

            txtCONTROL.Text = NumProx
            txtNroComprobante.Text = NumProx

            IdNexoItemLocal = GENERAR_ID_ACTUAL()

            ' Builds the reference from the booklet and number fields, e.g. booklet "0001" and
            ' number "00000042" give "OTC-X-0001-00000042".
            USR_VariablesGlobalesProyecto.NroPropiedad = "OTC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

            ' Opens a new row in the items grid so the user can start entering lines at once.
            GridViewITEMS.AddNewRow()

            txtNroTalonario.Enabled = False
            txtNroComprobante.Enabled = False

            'BOTONES
            BOTONERA.Properties.Buttons(2).Visible = False
            BOTONERA.Properties.Buttons(3).Visible = False
            BOTONERA.Properties.Buttons(4).Visible = False
            BOTONERA.Properties.Buttons(5).Visible = False

            btnIrPresupuesto.Visible = False

        Else 'MODO CONSULTA

            'CONFIGURACION DE INICIO EN MODO CONSULTA

            Me.Text = Me.Text & " - CONSULTA"

            ' Consult mode relabels button 0 and shows buttons 2 and 5, which add mode hid.
            BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Salir"

            BOTONERA.Properties.Buttons(1).Visible = False
            BOTONERA.Properties.Buttons(2).Visible = True
            BOTONERA.Properties.Buttons(4).Visible = False
            BOTONERA.Properties.Buttons(5).Visible = True

            GridControlITEMS.Enabled = True
            PanelControlPIE.Enabled = True

            ' Looks up the CONTROL_PRE value for this order, using the first column of tbl's first
            ' row as the ID_OT, and shows it as the button's text.
            btnIrPresupuesto.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OT,CONTROL_PRE from [VISTA OT] where ID_OT=" & tbl.Rows(0).Item(0), "CONTROL_PRE")

            ' The button is shown only when the Presupuestos form is not already open and the
            ' lookup gave a value other than "...".
            If (Not EstaAbierto(Presupuestos)) And (btnIrPresupuesto.Text <> "...") Then btnIrPresupuesto.Visible = True Else btnIrPresupuesto.Visible = False

            ' A visible closed or annulled label makes the record read-only and shows button 4.
            If (txtCerrada.Visible = True) Or (txtAnulada.Visible = True) Then

                CONTROL_DESHABILITAR()
                BOTONERA.Properties.Buttons(4).Visible = True

            End If

            ' In consult mode the reference comes from the stored REFERENCIA column, not from the
            ' booklet and number fields.
            USR_VariablesGlobalesProyecto.NroPropiedad = tbl.Rows(0).Item("REFERENCIA").ToString

            btnTablaServicios.Enabled = True

        End If

        GridLookUpEditEntidades.Select()

        ACTUALIZAR_BOTON_SUCESOS()

        ' Runs after the mode block, so for existing records this decides button 2 and the
        ' annulled label, overriding what the consult branch set.
        If mbAddNewFlag = False Then

            If tbl.Rows(0).Item("ANULADA_B") Then

                txtAnulada.Visible = True

                BOTONERA.Properties.Buttons(2).Visible = False

            Else

                txtAnulada.Visible = False

                BOTONERA.Properties.Buttons(2).Visible = True

            End If

        End If

        ' Cleared last, after all loading above has finished.
        mbRefrescarItemsOt = False

#End Region

    End Sub

    ''' <summary>
    ''' Makes the form read-only: the data group and observations are disabled, grid cells cannot be
    ''' edited, and the new-row line is removed so no items can be added.
    ''' </summary>
    Private Sub CONTROL_DESHABILITAR()

        GroupControlDATOS.Enabled = False
        GridViewITEMS.OptionsBehavior.Editable = False
        GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
        txtObservaciones.Enabled = False

    End Sub

    ''' <summary>
    ''' Fills tblAcciones and, on the first call only, adds the lookup's columns and binds it as the
    ''' ACCIONES lookup's data source.
    ''' </summary>
    Function CreateDataTableACCIONES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            tblAcciones.Columns.Add("ID_ACCION", GetType(System.Int32))
            tblAcciones.Columns.Add("ACCION", GetType(System.String))

        Else

            tblAcciones.Rows.Clear()

        End If

        Dim SqlSRV As SqlClient.SqlConnection
        Dim miSqlDatAdapt As SqlClient.SqlDataAdapter
        Dim Comando As String
        Dim dataSetRet As DataSet

        ' Select * is used, but CreateRow reads only ID_ACCION and ACCION, so other columns in
        ' ACCIONES are ignored. Rows come sorted by name.
        Comando = "Select * from [ACCIONES] ORDER BY ACCION"

        SqlSRV = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        miSqlDatAdapt = New SqlClient.SqlDataAdapter(Comando, SqlSRV)
        dataSetRet = New System.Data.DataSet("consulta")

        Try
            Try
                SqlSRV.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, ex.Message, True, False)
            End Try
            If SqlSRV.State = ConnectionState.Open Then
                Dim rdoRecords As SqlClient.SqlDataReader
                Dim myColumn As DevExpress.XtraGrid.Columns.GridColumn
                Dim Column1 As DevExpress.XtraGrid.Columns.GridColumn
                Dim Column2 As DevExpress.XtraGrid.Columns.GridColumn

                Try
                    miSqlDatAdapt.Fill(dataSetRet, "consulta")
                    SqlSRV.Close()

                    Dim nLoop As Integer

                    For nLoop = 0 To dataSetRet.Tables("consulta").Rows.Count - 1
                        tblAcciones.Rows.Add(Me.CreateRow("ACCIONES", dataSetRet.Tables("consulta").Rows(nLoop)))
                    Next nLoop

                    ' On a refresh the lookup is still bound to the same tblAcciones, so the
                    ' cleared and refilled rows appear without rebinding.
                    If Refrescar = False Then

                        Column1 = RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ID_ACCION")
                        Column1.VisibleIndex = 0
                        Column1.Visible = False

                        Column2 = RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ACCION")
                        Column2.VisibleIndex = 1
                        Column2.Caption = "Items"

                        ' ValueMember ID_ACCION matches the ID_ACCION column of tblItems, so each
                        ' item's stored id shows as the action's name.
                        With RepositoryItemGridLookUpEditACCIONES
                            .DataSource = tblAcciones
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ACCION"
                            .DisplayMember = "ACCION"
                            .View.BestFitColumns()

                        End With


                    End If

                Catch objError As Exception
                    PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, objError.Message, True, False)
                End Try
            End If
            SqlSRV.Dispose()

        Catch objErrorGeneral As Exception
            PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblAcciones

    End Function

    ''' <summary>
    ''' Fills tblENTIDADES with client entities for the entity lookup. Unlike the actions lookup, it
    ''' rebinds the data source on every call, including refreshes.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            ' ID_ENTIDAD is typed String here, so the lookup's values are text.
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(System.String))
            tblENTIDADES.Columns.Add("ACTIVO_B", GetType(System.Boolean))

        Else

            tblENTIDADES.Rows.Clear()

        End If

        Dim SqlSRV As SqlClient.SqlConnection
        Dim miSqlDatAdapt As SqlClient.SqlDataAdapter
        Dim Comando As String
        Dim dataSetRet As DataSet

        ' Only entities whose TIPO_ENTIDAD is 'Cliente' are listed, sorted by full name. Inactive
        ' ones are still loaded and shown through the Activo column.
        Comando = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' order by ENTIDAD_COMPLETA"

        SqlSRV = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        miSqlDatAdapt = New SqlClient.SqlDataAdapter(Comando, SqlSRV)
        dataSetRet = New System.Data.DataSet("consulta")

        Try
            Try
                SqlSRV.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try
            If SqlSRV.State = ConnectionState.Open Then
                Dim rdoRecords As SqlClient.SqlDataReader
                Dim myColumn As DevExpress.XtraGrid.Columns.GridColumn
                Dim Column1 As DevExpress.XtraGrid.Columns.GridColumn
                Dim ColumnSWT As DevExpress.XtraGrid.Columns.GridColumn
                Dim Column2 As DevExpress.XtraGrid.Columns.GridColumn

                Try
                    miSqlDatAdapt.Fill(dataSetRet, "consulta")
                    SqlSRV.Close()

                    Dim nLoop As Integer

                    For nLoop = 0 To dataSetRet.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(Me.CreateRow("ENTIDADES", dataSetRet.Tables("consulta").Rows(nLoop)))
                    Next nLoop

                    ' Grid columns are added only on the first call; adding them again on a
                    ' refresh would duplicate them in the popup.
                    If Refrescar = False Then

                        Column1 = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        Column1.VisibleIndex = 0
                        Column1.Caption = "?"
                        Column1.Visible = False

                        ColumnSWT = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        ColumnSWT.VisibleIndex = 1
                        ColumnSWT.Caption = "Entidad"
                        ColumnSWT.Width = 250

                        Column2 = GridLookUpEditEntidades.Properties.View.Columns.AddField("ACTIVO_B")
                        Column2.VisibleIndex = 2
                        Column2.Caption = "Activo"
                        Column2.Width = 50

                    End If

                    ' This runs whether or not Refrescar is set, so the binding and column widths
                    ' are applied again after each refresh.
                    With GridLookUpEditEntidades.Properties

                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()

                    End With

                Catch objError As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, objError.Message, True, False)
                End Try
            End If
            SqlSRV.Dispose()

        Catch objErrorGeneral As Exception
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblENTIDADES

    End Function

End Class
