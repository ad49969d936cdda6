' Builds the budget form's data on load: lookup tables for clients, insurers, currencies, VAT
' rates and states, the header through CreateDataTable, and the item grid, then sets up the form
' either for a new budget or for viewing an existing one. Each CreateDataTable builder keeps one
' form-level DataTable: the first call (Refrescar False) adds its columns, later calls clear its
' rows, and rows are copied in from a SQL query through a DataSet and CreateRow. Errors are caught
' and passed to PROCESAR_ERROR, so a builder still returns its table, possibly empty. Order
' matters in Load: IdNexoItemLocal must be set before the item query runs, and tbl must hold a
' header row before tbl.Rows(0) is read.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_SQL
Imports LanraTro.ModuleMain
Imports LanraTro.KRN_FuncionesComboBox
Imports LanraTro.Sis_ControlNum
Imports LanraTro.KRN_ManejoDeErrores
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports LanraTro.SIS_FuncionesGenerales
Imports DevExpress.XtraCharts
Imports LanraTro.KRN_Aplicaciones

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills tblItems with the items whose ID_PRE equals IdNexoItemLocal and returns that same
    ''' table object, so a grid bound to it stays bound across refreshes. Refrescar False adds the
    ''' columns and belongs to the first call; True clears the rows and keeps the schema.
    ''' </summary>
    Function CreateDataTableCC_ITEMS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblItems.Columns.Add("ID_IC", GetType(Integer))
            tblItems.Columns.Add("ID_PRE", GetType(Integer))
            tblItems.Columns.Add("ID_ARTICULO", GetType(Integer))
            tblItems.Columns.Add("DESCRIPCION", GetType(String))
            tblItems.Columns.Add("PUNIT", GetType(Double))
            tblItems.Columns.Add("CANTIDAD", GetType(Double))
            tblItems.Columns.Add("PORC_IVA", GetType(Double))
            tblItems.Columns.Add("IVA", GetType(Double))
            tblItems.Columns.Add("TOTAL", GetType(Double))
            tblItems.Columns.Add("ID_PH", GetType(Integer))
            tblItems.Columns.Add("RUBRO", GetType(String))
            tblItems.Columns.Add("FUERA_B", GetType(Boolean))
            tblItems.Columns.Add("ID_ACCION", GetType(Integer))
        Else
            tblItems.Rows.Clear()
        End If

        ' The id is concatenated into the SQL text. For a new budget Load runs this with
        ' IdNexoItemLocal at 0, so it fetches leftover rows with ID_PRE=0, which Load then
        ' deletes.
        Dim strSQLlocal As String = "Select ID_IC,ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA, " & _
        "IVA,TOTAL,ID_PH,RUBRO,FUERA_B,ID_ACCION from [VISTA PRE ITEMS] where ID_PRE=" & IdNexoItemLocal

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(strSQLlocal, cn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                ' If the connection cannot open, the error is reported. The method then returns
                ' tblItems with no new rows, and on a refresh its old rows are already gone.
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
            End Try
            If cn.State = ConnectionState.Open Then    'La conexion esta abierta
                Try
                    ' The connection is closed right after Fill, so it is not held open while rows
                    ' are copied into tblItems.
                    da.Fill(ds, "consulta")
                    cn.Close()

                    Dim rows As Integer
                    For rows = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Each fetched row goes to CreateRow with the key "CP ITEMS", and the
                        ' returned row is added to tblItems.
                        tblItems.Rows.Add(CreateRow("CP ITEMS", ds.Tables("consulta").Rows(rows)))
                    Next

                    '*************************************************
                    'Creo una clave primaria:
                    tblItems.Columns("ID_IC").Unique = True

                Catch ex As Exception
                    ' If Fill or the copy fails part way, any rows already added stay in tblItems.
                    PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Dispose also runs when the open failed, since that error was caught above.
            cn.Dispose()
        Catch
            ' Catches anything else through the Err object and clears it, so the function still
            ' reaches its return.
            PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returns the shared form-level table, not a copy.
        CreateDataTableCC_ITEMS = tblItems
    End Function

    ''' <summary>
    ''' ModoAddSimple forces new-budget mode. The lookups are loaded first, then the header, then
    ''' the items, and the rest of the form is set for new or view mode.
    ''' </summary>
    Private Sub Presupuestos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        If ModoAddSimple Then
            mbAddNewFlag = True
        End If


        CreateDataTableENTIDADES(False)
        CreateDataTableMONEDAS(False)
        CreateDataTableIVA(False)
        CreateDataTableEP(False)
        CreateDataTableVEHICULOS(False, "-1")
        CreateDataTableCAUSAS(False)
        CreateDataTableSEGUROS(False)
        CreateDataTableUSUARIOS(False)


        ' IdNexoItemLocal is chosen here because CreateDataTableCC_ITEMS reads it when it builds
        ' its query.
        If mbAddNewFlag Then
            IdNexoItemLocal = 0
            ValidesPresupuesto = PARAMETRO_SISTEMA("D_PRE")
        Else
            IdNexoItemLocal = IdRegistroActual

        End If

        ' ControlColor runs whenever a FUERA check box in the item grid changes state.
        AddHandler RepositoryItemCheckEditFUERA.CheckStateChanged, AddressOf ControlColor
        CreateDataTable()

        ' With SISBUS at "S", the first client query only matches ID_ENTIDAD=0. An existing budget
        ' therefore reloads the client and vehicle lookups with just the ids in the first header
        ' row. This needs tbl to have at least one row.
        If PARAMETRO_SISTEMA("SISBUS") = "S" And Not mbAddNewFlag Then
            CreateDataTableENTIDADES(True, tbl.Rows(0)("ID_ENTIDAD"))
            CreateDataTableVEHICULOS(True, tbl.Rows(0)("ID_VEHICULO"))
        End If

        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(False)
        ' The primary key is set after the first fill and makes ID_IC unique, so a later item with
        ' a repeated ID_IC raises an error.
        tblItems.PrimaryKey = New DataColumn() {tblItems.Columns("ID_IC")}

        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(False)
        CreateDataTableACCIONES(False)
        RepositoryItemGridLookUpEditACCIONES.ImmediatePopup = True

        ' With CODBARRAS at "S", the article lookup does not open its popup as soon as typing
        ' starts. Otherwise it does.
        If PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False
        Else
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True
        End If

        ' PRE_MAX at "S" maximizes the form and restores the item grid layout saved under
        ' regKeysFormPre.
        If PARAMETRO_SISTEMA("PRE_MAX") = "S" Then
            Me.WindowState = FormWindowState.Maximized
            GridViewITEMS.RestoreLayoutFromRegistry(regKeysFormPre)
        End If

        If mbAddNewFlag Then
            EnNegro = False
            ActualizarImportes = False
            ' Deletes stored items with ID_PRE=0 and clears the rows the earlier item query loaded
            ' for id 0, so the new budget starts empty.
            EJECUTAR_SQL("Delete from [PRE ITEMS] WHERE ID_PRE=0")
            tblItems.Rows.Clear()
            Me.Text = Me.Text & " - NUEVO"
            ' Tries successive numbers until CONTROL_NUM accepts one. If it rejects the numbers
            ' for 42 and 43 but accepts 44, the loop ends with the value built from 44. CInt
            ' parses the text back, so it must stay numeric.
            Dim NroControl As String = MASCARA_CEROS(DEVOLUCION_PROXIMO_PRESUPUESTO(), 8)
            While CONTROL_NUM("PRE", NroControl) = False
                NroControl = MASCARA_CEROS(CInt(NroControl) + 1, 8)
            End While
            ' The control box and the voucher number box both get the same number.
            txtCONTROL.Text = NroControl
            txtNroComprobante.Text = NroControl
            ' From here on IdNexoItemLocal holds the id from GENERAR_ID_ACTUAL, not 0.
            IdNexoItemLocal = GENERAR_ID_ACTUAL()
            ' With talonario "0001" and voucher "00000042" this gives "PRC-X-0001-00000042".
            NroPropiedad = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
            ' Opens a blank item row so entry can start at once.
            GridViewITEMS.AddNewRow()
            txtNroTalonario.Enabled = False
            txtNroComprobante.Enabled = False
            ' In new mode only buttons 0 and 1 show among buttons 0 to 6. Button 7 is left
            ' unchanged.
            BOTONERA.Properties.Buttons(0).Visible = True
            BOTONERA.Properties.Buttons(1).Visible = True
            BOTONERA.Properties.Buttons(2).Visible = False
            BOTONERA.Properties.Buttons(3).Visible = False
            BOTONERA.Properties.Buttons(4).Visible = False
            BOTONERA.Properties.Buttons(5).Visible = False
            BOTONERA.Properties.Buttons(6).Visible = False

            GridLookUpEditEntidades.Select()

        Else
            Me.Text = Me.Text & " - CONSULTA"
            btnGestionTurnos.Visible = True
            ' ActualizarImportes is True in view mode and False in new mode, and it is set before
            ' ACTUALIZAR_IMPORTES runs.
            ActualizarImportes = True
            ACTUALIZAR_IMPORTES()
            BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Salir"
            BOTONERA.Properties.Buttons(4).Visible = True
            BOTONERA.Properties.Buttons(5).Visible = False
            BOTONERA.Properties.Buttons(6).Visible = True
            BOTONERA.Properties.Buttons(1).Visible = False
            BOTONERA.Properties.Buttons(7).Visible = True

            GridControlITEMS.Enabled = True
            PanelControlPIE.Enabled = True
            GroupControlACCIONES.Visible = True

            CONTROL_TURNOS()

            ' The visibility of txtCerrado or txtAnulada is the test: if either shows, the form is
            ' made read-only and button 5 is shown.
            If txtCerrado.Visible Or txtAnulada.Visible Then
                CONTROL_DESHABILITAR()
                BOTONERA.Properties.Buttons(5).Visible = True
            End If

            ' IdPreFacturas takes the first column of the header row.
            IdPreFacturas = tbl.Rows(0).Item(0)

            ' Once any row in [PRE-CP] refers to this budget, the client can no longer be changed.
            If CANTIDAD_REGISTROS("Select ID_PRE from [PRE-CP] where ID_PRE=" & IdPreFacturas) > 0 Then
                GridLookUpEditEntidades.Enabled = False
            Else
                GridLookUpEditEntidades.Enabled = True
            End If

            ' In view mode NroPropiedad comes from the stored REFERENCIA instead of being built.
            NroPropiedad = tbl.Rows(0).Item("REFERENCIA").ToString

        End If


        ' IdPreDuplicado and TurnosViaPre are reset in both modes.
        IdPreDuplicado = "-1"

        TurnosViaPre = False

        ACTUALIZAR_BOTON_FACTURAS()

        ACTUALIZAR_BOTON_REPUESTOS()

        ACTUALIZAR_BOTON_SUCESOS()

        ' In new mode the user lookup is editable only with the MOD_PREPA permission. In view mode
        ' its state is left as it is.
        If mbAddNewFlag Then
            GridLookUpEditUSUARIOS.Enabled = AUTORIZAR_PERMISO("MOD_PREPA")
        End If

        txtObservaciones.Visible = True

        PantallaPrincipal.CONTROL_LICENCIA()

        ' mbPiracy is read after CONTROL_LICENCIA. This runs after CONTROL_DESHABILITAR, so it
        ' overrides the enabled state that method set for the same buttons.
        If mbPiracy Then
            btnGenerarFactura.Enabled = False
            btnAvisoDebito.Enabled = False
            btnAvisoDebitoVer.Enabled = False
            btnDuplPre.Enabled = False
        Else
            btnGenerarFactura.Enabled = True
            btnAvisoDebito.Enabled = True
            btnAvisoDebitoVer.Enabled = True
            btnDuplPre.Enabled = True
        End If

        ' The row is checked first, so renglones keeps its prior value when PRE_RENGLON is not
        ' defined.
        If CANTIDAD_REGISTROS("Select CODIGO from [PARAMETROS SISTEMA] where CODIGO='PRE_RENGLON'") > 0 Then
            renglones = PARAMETRO_SISTEMA("PRE_RENGLON")
        End If


    End Sub

    ''' <summary>
    ''' Makes a closed or cancelled budget read-only: data, items, amounts, adjustments and billing
    ''' are locked, while btnPasAjustes and btnSucesos stay enabled.
    ''' </summary>
    Private Sub CONTROL_DESHABILITAR()
        GroupControlDATOS.Enabled = False

        GridViewITEMS.OptionsBehavior.Editable = False
        GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
        GroupControlIMPORTES.Enabled = False
        btnPasAjustes.Enabled = True
        btnSucesos.Enabled = True
        txtObservaciones.Enabled = False
        btnPreTomar.Enabled = False

        btnDelAjustes.Enabled = False
        GroupControlAJUSTES.Enabled = False

        btnGenerarFactura.Enabled = False
        btnAvisoDebito.Enabled = False
        btnAvisoDebitoVer.Enabled = False

        ' While the OT button reads "Ver OT Asociada" it stays usable, so the linked work order
        ' can still be opened.
        If btnGenerarOT.Text <> "Ver OT Asociada" Then
            btnGenerarOT.Enabled = False
            btnDelServicios.Visible = False
            btnPasajeServiciosOt.Visible = False
        End If

        ' If the OrdenTrabajo form is open, generating an OT and duplicating the budget are both
        ' blocked.
        If EstaAbierto(OrdenTrabajo) Then
            btnGenerarOT.Enabled = False
            btnDuplPre.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills tblENTIDADES with clients and binds it to GridLookUpEditEntidades. Its Refrescar and
    ''' return rules are the same as for the items, and IdTabla is used only on a refresh under
    ''' SISBUS.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable

        If Not Refrescar Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
            tblENTIDADES.Columns.Add("CLASE_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ACTIVO_B", GetType(Boolean))
        Else
            tblENTIDADES.Rows.Clear()
        End If

        Dim strSQLlocal As String
        Dim ConParametro As Boolean = False

        ' There are three queries. Without SISBUS it loads every client. With SISBUS the first
        ' load matches only ID_ENTIDAD=0, and a refresh loads just the client given by IdTabla.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            If Refrescar Then
                strSQLlocal = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=@IdTabla order by ENTIDAD_COMPLETA"
                ConParametro = True
            Else
                strSQLlocal = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=0 order by ENTIDAD_COMPLETA"
            End If
        Else
            strSQLlocal = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' order by ENTIDAD_COMPLETA"
        End If

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(strSQLlocal, cn)
        If ConParametro Then
            ' IdTabla is sent as a parameter and not concatenated into the SQL.
            da.SelectCommand.Parameters.AddWithValue("@IdTabla", IdTabla)
        End If
        Dim ds As New DataSet("consulta")

        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try
            If cn.State = ConnectionState.Open Then    'La conexion esta abierta
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    Dim rows As Integer
                    For rows = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", ds.Tables("consulta").Rows(rows)))
                    Next

                    ' Grid columns are added only on the first load, so refreshes do not add them
                    ' again. The id column exists but stays hidden.
                    If Not Refrescar Then
                        Dim colId As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        colId.VisibleIndex = 0
                        colId.Caption = "?"
                        colId.Visible = False
                        Dim colEntidad As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        colEntidad.VisibleIndex = 1
                        colEntidad.Caption = "Entidad"
                        colEntidad.Width = 250
                        Dim colActivo As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ACTIVO_B")
                        colActivo.VisibleIndex = 2
                        colActivo.Caption = "Activo"
                        colActivo.Width = 50
                    End If

                    ' The data source is rebound on every call. ValueMember is ID_ENTIDAD, which
                    ' is a String column here.
                    With GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        CreateDataTableENTIDADES = tblENTIDADES
    End Function

    ''' <summary>
    ''' Same pattern as the client lookup, limited to clients of class 'Seguro' and with no SISBUS
    ''' filter. It uses the "ENTIDADES" CreateRow key because its columns match.
    ''' </summary>
    Function CreateDataTableSEGUROS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblSeguros.Columns.Add("ID_ENTIDAD", GetType(String))
            tblSeguros.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
            tblSeguros.Columns.Add("CLASE_ENTIDAD", GetType(String))
            tblSeguros.Columns.Add("ACTIVO_B", GetType(Boolean))
        Else
            tblSeguros.Rows.Clear()
        End If

        Dim strSQLlocal As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and CLASE_ENTIDAD='Seguro' order by ENTIDAD_COMPLETA"

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(strSQLlocal, cn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
            End Try
            If cn.State = ConnectionState.Open Then    'La conexion esta abierta
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    Dim rows As Integer
                    For rows = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblSeguros.Rows.Add(CreateRow("ENTIDADES", ds.Tables("consulta").Rows(rows)))
                    Next

                    If Not Refrescar Then
                        Dim colId As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ID_ENTIDAD")
                        colId.VisibleIndex = 0
                        colId.Caption = "?"
                        colId.Visible = False
                        Dim colEntidad As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        colEntidad.VisibleIndex = 1
                        colEntidad.Caption = "Entidad"
                        colEntidad.Width = 250
                        Dim colActivo As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ACTIVO_B")
                        colActivo.VisibleIndex = 2
                        colActivo.Caption = "Activo"
                        colActivo.Width = 50
                    End If

                    With GridLookUpEditSEGUROS.Properties
                        .DataSource = tblSeguros
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        CreateDataTableSEGUROS = tblSeguros
    End Function

    ''' <summary>
    ''' The VAT, currency and state lookups go to CARGAR_COMBOBOX with the table, the editor, the
    ''' source table, its key and display fields, a caption, and mbAddNewFlag as it stands when
    ''' called.
    ''' </summary>
    Function CreateDataTableIVA(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableIVA = CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditIVA, "TASAS IVA", "ID_TI", "TI", "Tasa de IVA", mbAddNewFlag, Refrescar)
    End Function

    Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableMONEDAS = CARGAR_COMBOBOX(tblMonedas, GridLookUpEditMONEDAS, "MONEDAS", "ID_MONEDA", "NOMBRE", "Moneda", mbAddNewFlag, Refrescar)
    End Function

    Function CreateDataTableEP(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableEP = CARGAR_COMBOBOX(tblEP, GridLookUpEditEP, "ESTADOS PRE", "ID_EP", "EP", "Estado del Presupuesto", mbAddNewFlag, Refrescar)
    End Function

End Class
