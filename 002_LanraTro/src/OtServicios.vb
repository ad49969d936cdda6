Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient

Public Class OtServicios

    Dim tbl As New DataTable("Servicios")
    Dim tblOperarios As New DataTable("OPERARIOS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Dim tblUT As New DataTable("UNIDADES TIEMPO")
    Dim m_cancelar As Boolean = False

#Region "Configuraciones Form"

    ''' <summary>
    ''' The form closes only through CERRAR, which sets m_cancelar first. ALT+F4, the close box and
    ''' any other Close call are cancelled while the flag is still False.
    ''' </summary>
    Private Sub OtServicios_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Esto sirve para que el formulario no pueda ser cerrado por el usuario usando ALT+F4
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' F12 closes the form, which works because KeyPreview is on in the designer.
    ''' </summary>
    Private Sub OtServicios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub OtServicios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This reads OrdenTrabajo's controls, so that form must be open with the order loaded.
        Me.Text = "Tabla de Servicios aplicado a la Orden " + OrdenTrabajo.txtNroTalonario.Text + "-" + OrdenTrabajo.txtNroComprobante.Text
        'Creo los objetos de los Combos del grid
        Me.GridControlITEMS.DataSource = Me.CreateDataTable(False)
        ' The primary key needs the columns that CreateDataTable(False) adds, so it is set after
        ' that call. Row keys come from ID_OS.
        tbl.PrimaryKey = New DataColumn() {tbl.Columns("ID_OS")}

        Me.CreateDataTableOPERARIOS(False)
        Me.CreateDataTableARTICULOS(False)
        Me.CreateDataTableUT(False)
        'Verificación D DERECHO de ESCRITURA y si está CERRADO o ANULADO no permite AGREGAR y BORRAR REGISTROS

        If OrdenTrabajo.txtCerrada.Visible = True Or OrdenTrabajo.txtAnulada.Visible = True Then
            With GridViewITEMS
                .OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                .OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
                .OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
                .OptionsBehavior.Editable = False
            End With
        End If
    End Sub

#End Region

#Region "Funciones Create DataTable"
    ''' <summary>
    ''' This fills the time-unit list behind the ID_UT column. With Refrescar False it also adds the
    ''' table columns and builds the lookup view's columns, so that call must happen only once.
    ''' </summary>
    Function CreateDataTableUT(ByVal Refrescar As Boolean) As DataTable

        Dim Sql As String
        'Se configura la siguiente SQL de acuerdo a lo que requiero 
        'que te traiga la consulta
        If Refrescar = False Then
            tblUT.Columns.Add("ID_UT", GetType(String))
            tblUT.Columns.Add("UT", GetType(String))
        Else
            tblUT.Rows.Clear()
        End If
        Sql = "Select ID_UT,UT from [UNIDADES TIEMPO] ORDER BY UT"

        'Se crea la nueva conexion
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        'Se crea el adapter y se le pasan los parámetros
        'SQL = SELECT que ejecutará, cn = conexión con la base
        Dim da As New SqlClient.SqlDataAdapter(Sql, cn)
        'Creo el dataset que me trae la consulta
        Dim ds As New DataSet("consulta")

        Try
            'abre la conexion
            Try
                ' A failed open is reported. The method then skips loading and returns the table
                ' with no new rows.
                cn.Open()
            Catch ex As Exception
                Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableUT", Err.Number, ex.Message, True, False)
            End Try

            'si la conexion esta abierta
            If cn.State = ConnectionState.Open Then
                Try
                    'Le pasamos el dataset, y como el Adaptador conoce
                    'la conexion (cn) y la Sql (SELECT...) carga el 
                    'dataset con la consulta definida
                    da.Fill(ds, "consulta")
                    'cierra la conexion
                    cn.Close()

                    'En este punto, en ds.Tables("CONSULTA") tenemos 
                    'los datos cargados de la consulta
                    'ahora cargamos las columnas, desde las tablas del origen
                    Dim i As Integer

                    'ahora recorremos los datos para ir completando la tabla
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        'agregamos un row completo desde CreateRow
                        tblUT.Rows.Add(CreateRow("UT", ds.Tables("consulta").Rows(i)))
                    Next

                    If Refrescar = False Then
                        ' Create columns for the view.
                        Dim colID_UT As GridColumn = Me.RepositoryItemGridLookUpEditUT.View.Columns.AddField("ID_UT")
                        colID_UT.VisibleIndex = 0
                        colID_UT.Visible = False

                        Dim colUT As GridColumn = Me.RepositoryItemGridLookUpEditUT.View.Columns.AddField("UT")
                        colUT.VisibleIndex = 1
                        colUT.Caption = "Operario"

                        With RepositoryItemGridLookUpEditUT
                            .DataSource = tblUT
                            .NullText = "[Unidad Tiempo]"
                            .ValueMember = "ID_UT"
                            .DisplayMember = "UT"
                            .View.BestFitColumns()
                        End With
                    End If

                Catch exs As System.Exception
                    'Mensaje en caso de error
                    Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableUT", Err.Number, exs.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As System.Exception
            'Mensaje en caso de error
            Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableUT", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblUT
    End Function
    ''' <summary>
    ''' Same pattern as CreateDataTableUT, but for the worker list behind ID_OPERARIO.
    ''' </summary>
    Function CreateDataTableOPERARIOS(ByVal Refrescar As Boolean) As DataTable

        Dim Sql As String
        'Se configura la siguiente SQL de acuerdo a lo que requiero 
        'que te traiga la consulta
        If Refrescar = False Then
            tblOperarios.Columns.Add("ID_OPERARIO", GetType(String))
            tblOperarios.Columns.Add("OPERARIO_COMPLETO", GetType(String))
        Else
            tblOperarios.Rows.Clear()
        End If
        ' Only operators with VIGENTE_B = 1 are offered in the worker list.
        Sql = "Select ID_OPERARIO,OPERARIO_COMPLETO,VIGENTE_B from [VISTA OPERARIOS] WHERE VIGENTE_B = 1 ORDER BY OPERARIO_COMPLETO"

        'Se crea la nueva conexion
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        'Se crea el adapter y se le pasan los parámetros
        'SQL = SELECT que ejecutará, cn = conexión con la base
        Dim da As New SqlClient.SqlDataAdapter(Sql, cn)
        'Creo el dataset que me trae la consulta
        Dim ds As New DataSet("consulta")

        Try
            'abre la conexion
            Try
                cn.Open()
            Catch ex As Exception
                Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableOPERARIOS", Err.Number, ex.Message, True, False)
            End Try

            'si la conexion esta abierta
            If cn.State = ConnectionState.Open Then
                Try
                    'Le pasamos el dataset, y como el Adaptador conoce
                    'la conexion (cn) y la Sql (SELECT...) carga el 
                    'dataset con la consulta definida
                    da.Fill(ds, "consulta")
                    'cierra la conexion
                    cn.Close()

                    'En este punto, en ds.Tables("CONSULTA") tenemos 
                    'los datos cargados de la consulta
                    'ahora cargamos las columnas, desde las tablas del origen
                    Dim i As Integer

                    'ahora recorremos los datos para ir completando la tabla
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        'agregamos un row completo desde CreateRow
                        tblOperarios.Rows.Add(CreateRow("OPERARIOS", ds.Tables("consulta").Rows(i)))
                    Next

                    If Refrescar = False Then
                        ' Create columns for the view.
                        Dim colIdOperario As GridColumn = Me.RepositoryItemGridLookUpEditOPERARIOS.View.Columns.AddField("ID_OPERARIO")
                        colIdOperario.VisibleIndex = 0
                        colIdOperario.Visible = False

                        Dim colOperarioCompleto As GridColumn = Me.RepositoryItemGridLookUpEditOPERARIOS.View.Columns.AddField("OPERARIO_COMPLETO")
                        colOperarioCompleto.VisibleIndex = 1
                        colOperarioCompleto.Caption = "Operario"

                        With RepositoryItemGridLookUpEditOPERARIOS
                            .DataSource = tblOperarios
                            .NullText = "[Elija un Operario]"
                            .ValueMember = "ID_OPERARIO"
                            .DisplayMember = "OPERARIO_COMPLETO"
                            .View.BestFitColumns()
                        End With
                    End If

                Catch exs As System.Exception
                    'Mensaje en caso de error
                    Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableOPERARIOS", Err.Number, exs.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As System.Exception
            'Mensaje en caso de error
            Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableOPERARIOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblOperarios
    End Function
    ''' <summary>
    ''' Same pattern as CreateDataTableUT, but for the service list behind ID_ARTICULO.
    ''' </summary>
    Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(String))
            tblArticulos.Columns.Add("ARTICULO", GetType(String))
        Else
            tblArticulos.Rows.Clear()
        End If

        Dim Sql As String
        'Se configura la siguiente SQL de acuerdo a lo que requiero 
        'que te traiga la consulta
        Sql = "Select * from [VISTA COMBOBOX ARTICULOS] where ARTICULO LIKE 'S-%' ORDER BY ARTICULO"

        'Se crea la nueva conexion
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        'Se crea el adapter y se le pasan los parámetros
        'SQL = SELECT que ejecutará, cn = conexión con la base
        Dim da As New SqlClient.SqlDataAdapter(Sql, cn)
        'Creo el dataset que me trae la consulta
        Dim ds As New DataSet("consulta")

        Try
            'abre la conexion
            Try
                cn.Open()
            Catch ex As Exception
                Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            End Try

            'si la conexion esta abierta
            If cn.State = ConnectionState.Open Then
                Try
                    'Le pasamos el dataset, y como el Adaptador conoce
                    'la conexion (cn) y la Sql (SELECT...) carga el 
                    'dataset con la consulta definida
                    da.Fill(ds, "consulta")
                    'cierra la conexion
                    cn.Close()

                    'En este punto, en ds.Tables("CONSULTA") tenemos 
                    'los datos cargados de la consulta
                    'ahora cargamos las columnas, desde las tablas del origen
                    Dim i As Integer

                    'ahora recorremos los datos para ir completando la tabla
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        'agregamos un row completo desde CreateRow
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", ds.Tables("consulta").Rows(i)))
                    Next

                    If Refrescar = False Then
                        ' Create columns for the view.
                        Dim colID_ARTICULO As GridColumn = Me.RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                        colID_ARTICULO.VisibleIndex = 0
                        colID_ARTICULO.Visible = False
                        Dim colARTICULO As GridColumn = Me.RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                        colARTICULO.VisibleIndex = 1
                        colARTICULO.Caption = "Items"

                        With RepositoryItemGridLookUpEditARTICULOS
                            .DataSource = tblArticulos
                            .NullText = "[Elija un Servicio]"
                            .ValueMember = "ID_ARTICULO"

                            .DisplayMember = "ARTICULO"
                            .View.BestFitColumns()
                        End With

                    End If

                Catch exs As System.Exception
                    'Mensaje en caso de error
                    Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, exs.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As System.Exception
            'Mensaje en caso de error
            Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblArticulos
    End Function
    ''' <summary>
    ''' Each array must list values in the same order as the columns added to its target table,
    ''' because Rows.Add fills columns by position.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla

            Case "ITEMS"
                Return New Object() {dr("ID_OS"), dr("ID_OT"), dr("ID_OPERARIO"), dr("ID_ARTICULO"), _
                                       dr("DESCRIPCION"), dr("ID_UT"), dr("UNI_STD"), dr("UNI_REAL"), dr("DIF_UNI"), dr("EFICIENCIA"), dr("CANT_UNI"), dr("VALOR_UNI"), dr("IMPORTE")}
            Case "OPERARIOS"
                Return New Object() {dr("ID_OPERARIO"), dr("OPERARIO_COMPLETO")}

            Case "ARTICULOS"
                Return New Object() {dr("ID_ARTICULO"), dr("ARTICULO")}
            Case "UT"
                Return New Object() {dr("ID_UT"), dr("UT")}

            ' For an unknown table name, no row values are returned.
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' This loads the lines of order IdOTablaServicios into tbl, the table bound to the grid.
    ''' Called with False, it first adds the columns, so it must run only once that way; later
    ''' refreshes pass True. Adding the same column name twice throws.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable

        Dim Sql As String

        If Refrescar = False Then

            tbl.Columns.Add("ID_OS", GetType(Integer))
            tbl.Columns.Add("ID_OT", GetType(Integer))
            tbl.Columns.Add("ID_OPERARIO", GetType(Integer))
            tbl.Columns.Add("ID_ARTICULO", GetType(Integer))
            tbl.Columns.Add("DESCRIPCION", GetType(String))
            tbl.Columns.Add("ID_UT", GetType(Integer))
            tbl.Columns.Add("UNI_STD", GetType(Double))
            tbl.Columns.Add("UNI_REAL", GetType(Double))
            tbl.Columns.Add("DIF_UNI", GetType(Double))
            tbl.Columns.Add("EFICIENCIA", GetType(Double))
            tbl.Columns.Add("CANT_UNI", GetType(Double))
            tbl.Columns.Add("VALOR_UNI", GetType(Double))
            tbl.Columns.Add("IMPORTE", GetType(Double))

        Else
            tbl.Rows.Clear()
        End If

        'Se configura la siguiente SQL de acuerdo a lo que requiero 
        'que te traiga la consulta
        Sql = "Select * from [VISTA OT SERVICIOS] where ID_OT=" & IdOTablaServicios

        'Se crea la nueva conexion
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        'Se crea el adapter y se le pasan los parámetros
        'SQL = SELECT que ejecutará, cn = conexión con la base
        Dim da As New SqlClient.SqlDataAdapter(Sql, cn)
        'Creo el dataset que me trae la consulta
        Dim ds As New DataSet("consulta")

        Try
            'abre la conexion
            Try
                cn.Open()
            Catch ex As Exception
                Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            'si la conexion esta abierta
            If cn.State = ConnectionState.Open Then
                Try
                    'Le pasamos el dataset, y como el Adaptador conoce
                    'la conexion (cn) y la Sql (SELECT...) carga el 
                    'dataset con la consulta definida
                    da.Fill(ds, "consulta")
                    'cierra la conexion
                    cn.Close()

                    'En este punto, en ds.Tables("CONSULTA") tenemos 
                    'los datos cargados de la consulta
                    'ahora cargamos las columnas, desde las tablas del origen
                    Dim i As Integer

                    'ahora recorremos los datos para ir completando la tabla
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        'agregamos un row completo desde CreateRow
                        tbl.Rows.Add(CreateRow("ITEMS", ds.Tables("consulta").Rows(i)))
                    Next
                Catch exs As System.Exception
                    'Mensaje en caso de error
                    Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, exs.Message, True, False)
                End Try
            End If
            ds.Dispose()
            da.Dispose()
            cn.Dispose()
        Catch ex As System.Exception
            'Mensaje en caso de error
            Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function
#End Region

#Region "Funciones Grid"

    ''' <summary>
    ''' NoAction keeps the invalid row in edit without the grid's own message. The user sees only
    ''' the errors set by SetColumnError.
    ''' </summary>
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' New rows start with zeros so that the insert has a value for each numeric column. The
    ''' strings are converted to Double by the column types.
    ''' </summary>
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow
        Dim view As GridView = CType(sender, GridView)
        view.SetRowCellValue(view.FocusedRowHandle, "UNI_REAL", "0")
        view.SetRowCellValue(view.FocusedRowHandle, "DIF_UNI", "0")
        view.SetRowCellValue(view.FocusedRowHandle, "EFICIENCIA", "0")

        'Si no se carga el campo se lo setea en cero
        view.SetRowCellValue(view.FocusedRowHandle, "CANT_UNI", "0")

        view.SetRowCellValue(view.FocusedRowHandle, "VALOR_UNI", "0")

        view.SetRowCellValue(view.FocusedRowHandle, "IMPORTE", "0")


    End Sub
    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor
        Dim view As GridView = CType(sender, GridView)
        ' A null value leaves without clearing column errors, so errors set by ValidateRow stay
        ' visible.
        If IsDBNull(e.Value) Or IsNothing(e.Value) = True Then Return
        view.ClearColumnErrors()

        Select Case view.FocusedColumn.FieldName.ToUpper
            Case "ID_ARTICULO"

                If e.Value = Nothing Then
                    e.Value = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "N/A", True)
                End If
                ' Service details are copied only into the new-item row. Changing the service on
                ' an existing line leaves its description, time unit, standard time and price as
                ' they were.
                If view.IsNewItemRow(view.FocusedRowHandle) Then
                    'DEVUELVE LOS DATOS BASICOS PARA EL ARTICULOS SELECCIONADO
                    'SIEMPRE Y CUANDO SEA UNA NUEVA LINEA
                    DEVOLUCION_DETALLE_ITEM_COMPROBANTES(OrdenTrabajo.GridLookUpEditEntidades.EditValue, e.Value, False)
                    view.SetRowCellValue(view.FocusedRowHandle, "ID_ARTICULO", e.Value)
                    view.SetRowCellValue(view.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion)
                    view.SetRowCellValue(view.FocusedRowHandle, "ID_UT", mItemVenta.IdUT)

                    ' These switches act on the whole UNI_STD column, not just the current row.
                    ' The last service chosen decides whether standard time can be typed for every
                    ' row.
                    If mItemVenta.CantUnidades <= 0 Then
                        view.Columns("UNI_STD").OptionsColumn.AllowEdit = True
                        view.Columns("UNI_STD").OptionsColumn.AllowFocus = True
                    Else
                        view.Columns("UNI_STD").OptionsColumn.AllowEdit = False
                        ' Standard time is locked when the service has a preset number of units,
                        ' and that preset is loaded below.
                        view.Columns("UNI_STD").OptionsColumn.AllowFocus = False
                    End If
                    'SE CARGA LA CANTIDAD DE UNIDADES SI ESTA PARAMETRIZADO EN EL ARTICULO
                    view.SetRowCellValue(view.FocusedRowHandle, "UNI_STD", mItemVenta.CantUnidades)

                    'Si el precio es cero entonces lo busca por el costo por hora del operario sino utiliza el item ingresado
                    If mItemVenta.PUnitario = 0 Then
                        If DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", e.Value, False) = "SV" Then
                            view.SetRowCellValue(view.FocusedRowHandle, "VALOR_UNI", mItemVenta.PUnitario)
                        Else
                            If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "ID_OPERARIO")) = False Then
                                view.SetRowCellValue(view.FocusedRowHandle, "VALOR_UNI", DEVOLUCION_PRIMARIA("OPERARIOS", "ID_OPERARIO", "VALOR_UNIDAD", view.GetRowCellValue(view.FocusedRowHandle, "ID_OPERARIO"), False))
                            End If
                        End If
                    Else
                        ' A stored unit price is multiplied by 1.21 before it goes into VALOR_UNI,
                        ' which the caption marks as a value with VAT. For example, 100 becomes
                        ' 121.
                        view.SetRowCellValue(view.FocusedRowHandle, "VALOR_UNI", mItemVenta.PUnitario * 1.21)
                    End If
                End If

        End Select
    End Sub
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim view As GridView = CType(sender, GridView)
        Dim bndValido As Integer
        Dim Sql As String

        ' The row is tied to the current order before any check, so inserts and updates always use
        ' IdOTablaServicios.
        e.Row.Item("ID_OT") = IdOTablaServicios

        ' A DBNull cell turns into an empty string through ToString, so a missing worker is
        ' rejected here.
        If ("" & e.Row.Item("ID_OPERARIO").ToString() & "") = "" Then
            e.ErrorText = "Debe ingresar un operario."
            view.SetColumnError(view.Columns("ID_OPERARIO"), "Debe ingresar un operario.")
            e.Valid = False
            Exit Sub
        End If
        If ("" & e.Row.Item("ID_ARTICULO").ToString() & "") = "" Then
            e.ErrorText = "Debe ingresar un servicio."
            view.SetColumnError(view.Columns("ID_ARTICULO"), "Debe ingresar un servicio.")
            e.Valid = False
            Exit Sub
        End If

        view.ClearColumnErrors()

        ' In Visual Basic an empty string equals Nothing. An empty description is therefore stored
        ' as "s/d".
        If e.Row.Item("DESCRIPCION").ToString() = Nothing Then e.Row.Item("DESCRIPCION") = "s/d"

        ' A worker may have each service only once per order. The query counts stored rows with
        ' the same order, worker and service. It runs before the new-row and edited-row branches,
        ' because both branches need the count.
        bndValido = CANTIDAD_REGISTROS("Select ID_OT,ID_OPERARIO,ID_ARTICULO from [OT SERVICIOS] where ID_OT=" & IdOTablaServicios & " and ID_OPERARIO=" & e.Row.Item("ID_OPERARIO") & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"))
        'Controle si el servicio ya fue ingresado.
        If view.IsNewItemRow(e.RowHandle) Then
            If bndValido > 0 Then
                e.ErrorText = "El servicio asociado al operario actual ya fué ingresado en la orden actual."
                view.SetColumnError(view.Columns("ID_ARTICULO"), "El servicio asociado al operario actual ya fué ingresado en la orden actual.")
                e.Valid = False
                Exit Sub
            End If
        Else
            ' For an edited row, a stored match is allowed only when it is this same row. So
            ' keeping the same worker and service passes, but switching to a pair held by another
            ' line is rejected.
            If bndValido > 0 Then
                If e.Row.Item("ID_OS").ToString() & "" <> DEVOLUCION_PRIMARIA_SQL("Select ID_OS,ID_OT,ID_OPERARIO,ID_ARTICULO from [OT SERVICIOS] where ID_OT=" & IdOTablaServicios & " and ID_OPERARIO=" & e.Row.Item("ID_OPERARIO") & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"), "ID_OS") Then
                    e.ErrorText = "El servicio asociado al operario actual ya fué ingresado en la orden actual."
                    view.SetColumnError(view.Columns("ID_ARTICULO"), "El servicio asociado al operario actual ya fué ingresado en la orden actual.")
                    e.Valid = False
                    Exit Sub
                End If
            End If
        End If

        If view.IsNewItemRow(e.RowHandle) Then
            'Si es una nueva fila //////////////////////////////////////////////////////////////////////////////////////////////////

            Try

                Sql = "insert into [OT SERVICIOS] (ID_OT,ID_OPERARIO,ID_ARTICULO,DESCRIPCION,ID_UT,UNI_STD,UNI_REAL,DIF_UNI,EFICIENCIA,CANT_UNI,VALOR_UNI,IMPORTE) values ("
                Sql = Sql & e.Row.Item("ID_OT") & ","
                Sql = Sql & e.Row.Item("ID_OPERARIO") & ","
                Sql = Sql & e.Row.Item("ID_ARTICULO") & ",'"
                ' Single quotes are doubled so the description fits inside the SQL string literal.
                Sql = Sql & Replace(e.Row.Item("DESCRIPCION").ToString, "'", "''") & "',"
                Sql = Sql & e.Row.Item("ID_UT") & ","

                Sql = Sql + FORMATO_IMPORTE(e.Row.Item("UNI_STD").ToString) & ","
                Sql = Sql + FORMATO_IMPORTE(e.Row.Item("UNI_REAL").ToString) & ","
                Sql = Sql + FORMATO_IMPORTE(e.Row.Item("DIF_UNI").ToString) & ","
                Sql = Sql + FORMATO_IMPORTE(e.Row.Item("EFICIENCIA").ToString) & ","
                Sql = Sql + FORMATO_IMPORTE(e.Row.Item("CANT_UNI").ToString) & ","
                Sql = Sql + FORMATO_IMPORTE(e.Row.Item("VALOR_UNI").ToString) & ","
                Sql = Sql + FORMATO_IMPORTE(CStr(CDbl(e.Row.Item("IMPORTE").ToString))) & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    e.ErrorText = "No se pudo grabar el servicio."
                    view.SetColumnError(view.Columns("ID_ARTICULO"), "No se pudo grabar el servicio.")
                    e.Valid = False
                    Exit Sub
                End If
                ' After the insert, the ID_OS of the row stored for this order, worker and service
                ' is written back into the grid row. Later updates and Delete-key removals use this
                ' ID_OS as their key.
                e.Row.Item("ID_OS") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_OS from [OT SERVICIOS] where ID_OT=@p0 and ID_OPERARIO=@p1 and ID_ARTICULO=@p2 ORDER BY ID_OS DESC", IdOTablaServicios, e.Row.Item("ID_OPERARIO"), e.Row.Item("ID_ARTICULO"))
            Catch ex As System.Exception
                Throw New System.Exception("system row: " & ex.ToString)
            End Try

        Else
            'Si no es una nueva fila //////////////////////////////////////////////////////////////////////////////////////////////////
            Sql = "update [OT SERVICIOS] set ID_OPERARIO=" & e.Row.Item("ID_OPERARIO").ToString
            Sql = Sql + ",ID_ARTICULO=" & e.Row.Item("ID_ARTICULO").ToString
            Sql = Sql + ",DESCRIPCION='" & Replace(e.Row.Item("DESCRIPCION").ToString, "'", "''") & "',ID_UT=" & e.Row.Item("ID_UT").ToString
            Sql = Sql + ",UNI_STD=" & FORMATO_IMPORTE(e.Row.Item("UNI_STD").ToString)
            Sql = Sql + ",UNI_REAL=" & FORMATO_IMPORTE(e.Row.Item("UNI_REAL").ToString)
            Sql = Sql + ",DIF_UNI=" & FORMATO_IMPORTE(e.Row.Item("DIF_UNI").ToString)
            Sql = Sql + ",EFICIENCIA=" & FORMATO_IMPORTE(e.Row.Item("EFICIENCIA").ToString)
            Sql = Sql + ",CANT_UNI=" & FORMATO_IMPORTE(e.Row.Item("CANT_UNI").ToString)
            Sql = Sql + ",VALOR_UNI=" & FORMATO_IMPORTE(e.Row.Item("VALOR_UNI").ToString)
            Sql = Sql + ",IMPORTE=" & FORMATO_IMPORTE(e.Row.Item("IMPORTE").ToString)
            ' The update matches on both ID_OS and the current order.
            Sql = Sql + " WHERE ID_OS=" & e.Row.Item("ID_OS").ToString
            Sql = Sql + " and ID_OT=" & IdOTablaServicios
            Try
                If EJECUTAR_SQL(Sql) = False Then
                    e.ErrorText = "No se pudo grabar el servicio."
                    view.SetColumnError(view.Columns("ID_ARTICULO"), "No se pudo grabar el servicio.")
                    e.Valid = False
                End If
            Catch ex As System.Exception
                Throw New System.Exception("Update error :" & ex.ToString)
            End Try

        End If
    End Sub
    Private Sub GridControlITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlITEMS.KeyDown
        Dim iClave As Integer

        ' Negative handles include the new-item row, which is not yet stored, so there is nothing
        ' to delete.
        If Me.GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        ' The view is not editable when the order is closed or cancelled, and the Delete key is
        ' then ignored.
        If Me.GridViewITEMS.Editable = False Then Exit Sub

        If e.KeyCode = Keys.Delete Then
            'Aqui en la variable se carga el valor del codigo del registro a eliminar
            iClave = CInt("0" & Me.GridViewITEMS.GetRowCellValue(Me.GridViewITEMS.FocusedRowHandle, "ID_OS")).ToString
            If XtraMessageBox.Show("Desea borrar el servicio ( " & Me.GridViewITEMS.GetRowCellValue(Me.GridViewITEMS.FocusedRowHandle, "DESCRIPCION") & " ) ?",
                "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try
                    ' The database row is deleted first. If that fails, the grid row stays in
                    ' place.
                    If EJECUTAR_SQL("delete from [OT SERVICIOS] where ID_OS=" & iClave) = False Then Exit Sub
                    Me.GridViewITEMS.DeleteRow(Me.GridViewITEMS.FocusedRowHandle)
                Catch ex As System.Exception
                    Throw New System.Exception("Delete error: " & ex.ToString)
                End Try
            End If
        End If
    End Sub
    Private Sub GridViewITEMS_CustomDrawCell(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewITEMS.CustomDrawCell
        Dim dif_uni As Double
        ' Negative handles, such as the new-item row, keep the default look.
        If e.RowHandle < 0 Then Exit Sub
        Select Case e.Column.FieldName
            Case "UNI_REAL", "VALOR_UNI"
                e.Appearance.BackColor = Color.FromArgb(20, 165, 250)
                e.Appearance.ForeColor = Color.White

            Case "DIF_UNI"
                ' The value comes from the display text of the n2 format. A positive difference is
                ' shown in green, a negative one in red, and zero is left unstyled.
                dif_uni = GridViewITEMS.GetRowCellDisplayText(e.RowHandle, "DIF_UNI")
                If dif_uni > 0 Then
                    e.Appearance.BackColor = Color.FromArgb(0, 89, 45)
                    e.Appearance.ForeColor = Color.White
                ElseIf dif_uni < 0 Then
                    e.Appearance.BackColor = Color.FromArgb(204, 0, 0)
                    e.Appearance.ForeColor = Color.White
                End If

            Case "IMPORTE"
                e.Appearance.BackColor = Color.FromArgb(7, 95, 180)
                e.Appearance.ForeColor = Color.White


            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Derived values are recalculated each time a cell editor closes. For example, UNI_STD 2 and
    ''' UNI_REAL 4 give DIF_UNI -2 and EFICIENCIA 50. With VALOR_UNI 100 they give IMPORTE 400.
    ''' </summary>
    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor
        Dim view As GridView = CType(sender, GridView)

        Dim unistd, unireal As Double

        ' If either time is DBNull, nothing is recalculated and the previous derived values stay.
        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "UNI_REAL")) = True Then
            'UNI REAL vacio
            Exit Sub
        End If
        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "UNI_STD")) = True Then
            Exit Sub
        End If

        unistd = view.GetRowCellValue(view.FocusedRowHandle, "UNI_STD")
        unireal = view.GetRowCellValue(view.FocusedRowHandle, "UNI_REAL")

        view.SetRowCellValue(view.FocusedRowHandle, "DIF_UNI", unistd - unireal)

        ' A zero UNI_REAL sets both EFICIENCIA and IMPORTE to 0. Dividing a Double by zero would
        ' otherwise give an infinite efficiency.
        If unireal = 0 Then
            view.SetRowCellValue(view.FocusedRowHandle, "EFICIENCIA", 0)
        Else
            view.SetRowCellValue(view.FocusedRowHandle, "EFICIENCIA", (unistd / unireal) * 100)
        End If

        'CALCULO EL IMPORTE
        If unireal = 0 Then
            view.SetRowCellValue(view.FocusedRowHandle, "IMPORTE", 0)
        Else
            view.SetRowCellValue(view.FocusedRowHandle, "IMPORTE", CDbl(view.GetRowCellValue(view.FocusedRowHandle, "VALOR_UNI")) * unireal)
        End If

    End Sub

#End Region

#Region "Botonera de control Form"

    ''' <summary>
    ''' The button is matched by its caption, so changing the caption text in the designer breaks
    ''' the exit button.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels this close as well.
        m_cancelar = True
        Me.Close()
    End Sub

#End Region


End Class
