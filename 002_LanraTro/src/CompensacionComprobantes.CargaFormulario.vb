' Drives a form that records a compensation between a customer's or supplier's balances and either
' shows an existing movement read-only or prepares a new one. On load it fills form-level
' DataTables in a fixed order: the entity list, the balances grid from [VISTA MI-SALDOS], the
' current-account lookup, and then the header row from NombreTabla. Module-level state decides
' which SQL each loader runs: mbAddNewFlag, EsProveedor, EnNegro, IdRegistroActual and the SISBUS
' parameter. Each loader adds its table's columns on the first call (Refrescar = False). Later
' calls (Refrescar = True) only clear and refill rows, so the first-call form must run once before
' any refresh.
#Region "Imports"
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Layout
Imports System.Drawing.Imaging
Imports System.Windows.Forms
#End Region

Partial Public Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Constructor y Variables Locales"
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Header record for the movement. Its columns come from Campos in CreateDataTable, and it is
    ''' the binding source for the entity lookup and the total.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblEntidades As New DataTable("ENTIDADES")
    Dim tblSaldos As New DataTable("MI-SALDOS")
    Dim tblCtaCte As New DataTable("CTACTE")
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Column order matters: CreateDataTable adds types positionally, index 0 is the key used in
    ''' WHERE clauses, index 4 binds the entity lookup and index 5 binds txtTotalSaldos.
    ''' </summary>
    Dim Campos() As String = {"ID_MI", "FECHA", "TALONARIO", "NRO", "ID_ENTIDAD", "TOTAL_SALDOS", "REFERENCIA", "N_B"}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
#End Region

#Region "Carga de la Pantalla"
    Private Sub CompensacionComprobantes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ModoAddSimple forces new-entry mode regardless of how the flag arrived.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' Must run before any refresh call: only the False form adds the columns to tblEntidades
        ' and the lookup's grid columns.
        CreateDataTableENTIDADES(False)
        GridControlSALDOS.ForceInitialize()
        ' The grid is initialized before binding so that GridViewSaldos.Columns(...) can be
        ' reached later in this handler in consult mode.
        GridControlSALDOS.DataSource = CreateDataTableSALDOS(False) 'Carga la Lista
        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(False) 'Carga la Lista

        ' Besides filling tbl, this sets EnNegro and txtTE in consult mode, and both are read
        ' further down in Load.
        CreateDataTable()
        ' With SISBUS = "S" the first entity load holds only ID_ENTIDAD = 0, so in consult mode
        ' the record's own entity is fetched so the lookup can display it. The row-count check
        ' avoids indexing an empty tbl.
        If PARAMETRO_SISTEMA("SISBUS") = "S" And mbAddNewFlag = False And tbl.Rows.Count > 0 Then
            CreateDataTableENTIDADES(True, tbl.Rows(0)("ID_ENTIDAD"))
        End If

        ' If BloquearNroMOV returns False, the form closes and the rest of Load is skipped.
        If BloquearNroMOV() = False Then Me.Close() : Exit Sub

        txtEMPRESA.Text = msEmpresa
        txtCUIT_EMPRESA.Text = msCuitEmpresa
        lblConIva.Text = msIvaEmpresa

        If mbAddNewFlag = True Then
            Me.Text = Me.Text & " - NUEVO"
            ' Item index 1 is used for suppliers and 0 for customers. The same two texts,
            ' "Cliente" and "Proveedor", are what CreateDataTable writes in consult mode.
            If EsProveedor = True Then
                txtTE.SelectedIndex = 1
            Else
                txtTE.SelectedIndex = 0
            End If

            GridLookUpEditENTIDADES.Select()
            ' When opened from the Entidades panel, the focused row's entity is preselected.
            ' Setting EditValue raises EditValueChanged, which clears the grids and enables the
            ' balances panel.
            If NombreTablaGrillaPanel = "Entidades" Then GridLookUpEditENTIDADES.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
            BORRAR_GRILLAS()
            CARGAR_TALONARIO()
        Else
            Me.Text = Me.Text & " - CONSULTA"
            ' Consult mode is read-only: buttons 0 and 1 are hidden, the header panel is disabled,
            ' the new-item row is removed and the balance columns are locked.
            BOTONERA.Properties.Buttons(0).Visible = False 'graba
            BOTONERA.Properties.Buttons(1).Visible = False 'cancela
            ' EnNegro was set from the stored N_B flag in CreateDataTable. The letter is drawn red
            ' when it is True and black otherwise.
            If EnNegro = False Then
                txtLETRA.ForeColor = Color.Black
                txtLETRA.BackColor = Color.Transparent
            Else
                txtLETRA.ForeColor = Color.Red
                txtLETRA.BackColor = Color.Transparent
            End If
            PanelControl2.Enabled = False
            GridViewSaldos.OptionsView.NewItemRowPosition = NewItemRowPosition.None
            btnAplicarSaldos.Enabled = False
            ' The account lookup is reloaded in refresh mode, so the columns added during the
            ' first load are kept.
            RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True) 'Carga la Lista
            GridViewSaldos.RefreshData()
            With GridViewSaldos
                .Columns("ID_CTACTE").OptionsColumn.AllowEdit = False
                .Columns("DETALLE").OptionsColumn.AllowEdit = False
                .Columns("SALDO").OptionsColumn.AllowEdit = False
                .Columns("CONCEPTO").OptionsColumn.AllowEdit = False
            End With
        End If

    End Sub
#End Region

#Region "Metodos y Funciones Generales de la Pantalla"
    ''' <summary>
    ''' Loads the movement header into tbl and fills the date, number and entity-type fields from
    ''' it. It returns the same form-level tbl instance on every call.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        Dim i As Integer = 0

        'Añade las columnas
        Try
            ' On a repeat call the first Add throws because the column already exists. The Catch
            ' swallows it, so the schema is added only once.
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.DateTime)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
        Catch
            Err.Clear()
        End Try

        Dim consulta As String

        ' Add mode filters on ID_MI = 0 and binds no parameter, while consult mode binds @ID to
        ' IdRegistroActual. NombreTabla is concatenated inside brackets.
        If mbAddNewFlag = True Then
            consulta = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            consulta = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=@ID"
        End If

        Dim Dbconeccion As New SqlConnection(CadenaConexionSQLWindows)
        Dim DbComando As New SqlDataAdapter(consulta, Dbconeccion)
        If mbAddNewFlag = False Then DbComando.SelectCommand.Parameters.AddWithValue("@ID", IdRegistroActual)
        Dim DbDataSet As New DataSet("consulta")

        Try
            Try
                ' A failed Open is reported. The State check then skips the fill, so
                ' tbl stays empty.
                Dbconeccion.Open()
            Catch Excepcion As System.Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, Excepcion.Message, True, False)
            End Try

            'Verifica el estado de la conexión
            If Dbconeccion.State = ConnectionState.Open Then

                Try
                    DbComando.Fill(DbDataSet, "consulta")
                    Dbconeccion.Close()

                    'Carga los datos a una DataTable
                    For r As Integer = 0 To DbDataSet.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, DbDataSet.Tables("consulta").Rows(r)))
                    Next

                    If mbAddNewFlag = True Then
                        ' Add mode takes today's date from the server. Consult mode reads it from
                        ' the stored row. If no row was returned, Rows(0) throws into the inner
                        ' Catch and the bindings below are skipped.
                        txtFechaEnLetras.Text = Format(FG.DEVOLVER_FECHA_SERVER(False), "dddd, dd MMMM yyyy")
                        txtFecha.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                    Else
                        txtFechaEnLetras.Text = Format(tbl.Rows(0)("FECHA"), "dddd, dd MMMM yyyy")
                        txtFecha.Text = tbl.Rows(0)("FECHA")
                    End If

                    If mbAddNewFlag = True Then
                        ' A new movement gets its number from DEVOLUCION_PROXIMO_MI. The talonario
                        ' prefix with its " - " separator is filled only for an existing record.
                        txtNroMOV.Text = MASCARA_CEROS(DEVOLUCION_PROXIMO_MI, 8)
                    Else
                        txtNroTalonario.Text = MASCARA_CEROS(tbl.Rows(0)("TALONARIO"), 4) & " - "
                        txtNroMOV.Text = MASCARA_CEROS(tbl.Rows(0)("NRO"), 8)
                    End If

                    ' Once bound, choosing an entity writes ID_ENTIDAD into tbl's current row, and
                    ' txtTotalSaldos mirrors TOTAL_SALDOS.
                    GridLookUpEditENTIDADES.DataBindings.Add("EditValue", tbl, Campos(4))
                    txtTotalSaldos.DataBindings.Add("EditValue", tbl, Campos(5))

                    If mbAddNewFlag = False Then
                        ' N_B is a Boolean column, so comparing it with 0 is True when the flag is
                        ' off; EnNegro ends up True only when N_B is set. txtTE is chosen from the
                        ' entity's TIPO_ENTIDAD value.
                        If tbl.Rows(0)("N_B") = 0 Then EnNegro = False Else EnNegro = True
                        If DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "TIPO_ENTIDAD", tbl.Rows(0)("ID_ENTIDAD"), False) = "Cliente" Then txtTE.Text = "Cliente" Else txtTE.Text = "Proveedor"
                    End If

                Catch Excepcion As System.Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, Excepcion.Message, True, False)
                End Try
            End If
            ' Dispose runs on both paths, including when Open failed and the fill was skipped.
            Dbconeccion.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function


#Region "Funciones Generales de la Pantalla Cliente, Proveedores Empleados"
    Public Function CreateDataTableENTIDADES_bak(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable
        If EsProveedor = True Then
            Return CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", mbAddNewFlag, Refrescar)
        Else
            Return CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", mbAddNewFlag, Refrescar)
        End If
    End Function

    ''' <summary>
    ''' Fills the entity lookup from [VISTA ENTIDADES], filtered to suppliers or customers by
    ''' EsProveedor. The False form builds the columns and grid layout. The True form clears rows
    ''' and requeries, optionally for one id.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable
        If Refrescar = False Then
            tblEntidades.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblEntidades.Columns.Add("ENTIDAD_COMPLETA", GetType(System.String))
            tblEntidades.Columns.Add("CLASE_ENTIDAD", GetType(System.String))
            tblEntidades.Columns.Add("ACTIVO_B", GetType(System.Boolean))
        Else
            tblEntidades.Rows.Clear()
        End If

        Dim consulta As String

        Dim Dbconeccion As SqlClient.SqlConnection
        Dim DbComando As SqlClient.SqlDataAdapter
        Dim DbDataSet As DataSet
        Dim i As Integer
        Dim Col1 As GridColumn
        Dim col2 As GridColumn
        Dim col3 As GridColumn

        ' With SISBUS = "S" the list is not preloaded. The first call matches ID_ENTIDAD = 0, and
        ' a refresh loads only the id passed in IdTabla. Otherwise every entity of the type is
        ' loaded and @ID is not used.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            If Refrescar = True Then
                If EsProveedor = True Then
                    consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' AND ID_ENTIDAD=@ID order by ENTIDAD_COMPLETA"
                Else
                    consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=@ID order by ENTIDAD_COMPLETA"
                End If
            Else
                If EsProveedor = True Then
                    consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' AND ID_ENTIDAD=0 order by ENTIDAD_COMPLETA"
                Else
                    consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=0 order by ENTIDAD_COMPLETA"
                End If
            End If
        Else
            If EsProveedor = True Then
                consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' order by ENTIDAD_COMPLETA"
            Else
                consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' order by ENTIDAD_COMPLETA"
            End If
        End If

        Dbconeccion = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        DbComando = New SqlClient.SqlDataAdapter(consulta, Dbconeccion)
        ' @ID is bound whenever Refrescar is True. When the query text has no @ID, the parameter
        ' has no effect on the result.
        If Refrescar = True Then DbComando.SelectCommand.Parameters.AddWithValue("@ID", IdTabla)
        DbDataSet = New DataSet("consulta")

        Try
            Try
                Dbconeccion.Open()
            Catch Excepcion As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Excepcion.Message, True, False)
            End Try

            'Verifica el estado de la conexión
            If Dbconeccion.State = ConnectionState.Open Then
                Try
                    DbComando.Fill(DbDataSet, "consulta")
                    Dbconeccion.Close()

                    'Carga los datos a una DataTable
                    For i = 0 To DbDataSet.Tables("consulta").Rows.Count - 1
                        ' Each result row is copied into tblEntidades through CreateRow under the
                        ' "ENTIDADES" layout.
                        tblEntidades.Rows.Add(CreateRow("ENTIDADES", DbDataSet.Tables("consulta").Rows(i)))
                    Next

                    ' Grid columns are added only on the first load; repeating AddField on refresh
                    ' would add them again. The id column stays hidden but remains available as
                    ' the value member.
                    If Refrescar = False Then
                        'Columnas para ocultar
                        Col1 = GridLookUpEditENTIDADES.Properties.View.Columns.AddField("ID_ENTIDAD")
                        Col1.VisibleIndex = 0
                        Col1.Caption = "?"
                        Col1.Visible = False

                        col2 = GridLookUpEditENTIDADES.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        col2.VisibleIndex = 1
                        col2.Caption = "Entidad"
                        col2.Width = 250

                        col3 = GridLookUpEditENTIDADES.Properties.View.Columns.AddField("ACTIVO_B")
                        col3.VisibleIndex = 2
                        col3.Caption = "Activo"
                        col3.Width = 50
                    End If

                    ' Reassigned on every call. ValueMember makes EditValue hold ID_ENTIDAD, while
                    ' the box shows ENTIDAD_COMPLETA and "[Elija un Item]" when nothing is chosen.
                    With GridLookUpEditENTIDADES.Properties
                        .DataSource = tblEntidades
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch Excepcion As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Excepcion.Message, True, False)
                End Try
            End If

            Dbconeccion.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblEntidades
    End Function

    Private Sub GridLookUpEditENTIDADES_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditENTIDADES.ButtonClick

        ' Button 0 is handled with no action. Button 1 opens the search for the table that matches
        ' EsProveedor.
        Select Case e.Button.Index
            Case 0
            Case 1
                If EsProveedor = True Then
                    TablaBuscar = "Proveedores"
                Else
                    TablaBuscar = "Clientes"
                End If
                LLAMAR_BUSQUEDA()

        End Select

    End Sub

    ''' <summary>
    ''' Opens the search dialog only when SISBUS = "S". An IdBuscar of -1 after the dialog means
    ''' nothing was picked. Otherwise the lookup is reloaded with just that entity before the value
    ''' is set, so the id can be displayed.
    ''' </summary>
    Private Sub LLAMAR_BUSQUEDA()
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            CadenaBuscar = "?"
            Select Case TablaBuscar
                Case "Clientes"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()
                    If IdBuscar <> -1 Then
                        CreateDataTableENTIDADES(True, IdBuscar)
                        GridLookUpEditENTIDADES.EditValue = IdBuscar
                    End If

                Case "Proveedores"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()
                    If IdBuscar <> -1 Then
                        CreateDataTableENTIDADES(True, IdBuscar)
                        GridLookUpEditENTIDADES.EditValue = IdBuscar
                        ' Only the supplier branch calls the change handler directly. This clears
                        ' the grids and updates the panels even when EditValue did not change.
                        GridLookUpEditENTIDADES_EditValueChanged(Nothing, Nothing)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Any entity change clears the grids. A blank text, or one starting with "[" as the NullText
    ''' does, counts as no selection and disables applying balances.
    ''' </summary>
    Private Sub GridLookUpEditENTIDADES_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.EditValueChanged

        BORRAR_GRILLAS()

        If GridLookUpEditENTIDADES.Text.StartsWith("[") Or GridLookUpEditENTIDADES.Text = "" Then
            btnAplicarSaldos.Enabled = False
            PanelControlSALDOS.Enabled = False
        Else
            btnAplicarSaldos.Enabled = True
            PanelControlSALDOS.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads balance lines into tblSaldos, ordered by SALDO descending. The same instance is always
    ''' returned, so the grid bound once in Load shows later refreshes.
    ''' </summary>
    Public Function CreateDataTableSALDOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblSaldos.Columns.Add("ID_RS", GetType(System.Int32))
            tblSaldos.Columns.Add("NRO", GetType(System.Int32))
            tblSaldos.Columns.Add("CONCEPTO", GetType(System.String))
            tblSaldos.Columns.Add("ID_CTACTE", GetType(System.Int32))
            tblSaldos.Columns.Add("FECHA_VENCIMIENTO", GetType(System.DateTime))
            tblSaldos.Columns.Add("FECHA_COMPROBANTE", GetType(System.DateTime))
            tblSaldos.Columns.Add("DETALLE", GetType(System.String))
            tblSaldos.Columns.Add("DEBE", GetType(System.Double))
            tblSaldos.Columns.Add("HABER", GetType(System.Double))
            tblSaldos.Columns.Add("CONTROL", GetType(System.String))
            tblSaldos.Columns.Add("N_B", GetType(System.Boolean))
            tblSaldos.Columns.Add("SALDO", GetType(System.Double))
        Else
            tblSaldos.Rows.Clear()
        End If

        Dim consulta As String

        If mbAddNewFlag = True Then
            ' In add mode the customer and supplier branches build identical SQL. Only EnNegro
            ' changes the filter: N_B = 1 when True, N_B <> 1 otherwise.
            If txtTE.Text = "Cliente" Then
                If EnNegro = True Then
                    ' CInt(txtNroMOV.Text) runs before any Try, so text that is not numeric raises
                    ' to the caller instead of going through PROCESAR_ERROR.
                    consulta = "Select * from [VISTA MI-SALDOS] WHERE NRO=" & CInt(txtNroMOV.Text) & " and N_B = 1 ORDER BY SALDO DESC"
                Else
                    consulta = "Select * from [VISTA MI-SALDOS] WHERE NRO=" & CInt(txtNroMOV.Text) & " and N_B <> 1 ORDER BY SALDO DESC"
                End If
            Else
                If EnNegro = True Then
                    consulta = "Select * from [VISTA MI-SALDOS] WHERE NRO=" & CInt(txtNroMOV.Text) & " and N_B = 1 ORDER BY SALDO DESC"
                Else
                    consulta = "Select * from [VISTA MI-SALDOS] WHERE NRO=" & CInt(txtNroMOV.Text) & " and N_B <> 1 ORDER BY SALDO DESC"
                End If
            End If
        Else
            ' Consult mode selects explicit columns by ID_MI. The parameter is bound just below
            ' only in this mode.
            consulta = "Select ID_RS,NRO,CONCEPTO,ID_CTACTE,FECHA_VENCIMIENTO,FECHA_COMPROBANTE,DETALLE,DEBE,HABER,CONTROL,N_B,SALDO from [VISTA MI-SALDOS] where ID_MI=@ID ORDER BY SALDO DESC"
        End If

        Dim Dbconeccion = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DbComando As New SqlClient.SqlDataAdapter(consulta, Dbconeccion)
        If mbAddNewFlag = False Then DbComando.SelectCommand.Parameters.AddWithValue("@ID", IdRegistroActual)
        Dim DbDataSet As New DataSet("consulta")

        Try
            Try
                Dbconeccion.Open()
            Catch Excepcion As Exception
                PROCESAR_ERROR("CreateDataTableSALDOS", Err.Number, Excepcion.Message, True, False)
            End Try

            'Verifica el estado de la conexión
            If Dbconeccion.State = ConnectionState.Open Then
                Try
                    ' A failed fill shows a message; the grid keeps whatever rows were already
                    ' added.
                    DbComando.Fill(DbDataSet, "consulta")
                    Dbconeccion.Close()

                    'Carga los datos a una DataTable
                    For r As Integer = 0 To DbDataSet.Tables("consulta").Rows.Count - 1
                        ' Rows are added through CreateRow under the "VISTA MI-SALDOS" layout. On
                        ' refresh the earlier rows were already cleared at the top.
                        tblSaldos.Rows.Add(CreateRow("VISTA MI-SALDOS", DbDataSet.Tables("consulta").Rows(r)))
                    Next

                Catch Excepcion As Exception
                    PROCESAR_ERROR("CreateDataTableSALDOS", Err.Number, Excepcion.Message, True, False)
                End Try
            End If

            Dbconeccion.Dispose()
        Catch
            ' Errors outside the inner blocks are reported, and the partly filled tblSaldos is
            ' still returned.
            PROCESAR_ERROR("CreateDataTableSALDOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblSaldos
    End Function

#End Region


#End Region


End Class
