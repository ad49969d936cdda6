' Lists the pending order-note lines (rows of [VISTA NPD] with PEDIR_B=0) in a grid, filtered by
' entity and, while the OrdenTrabajo form is open, by that order's reference. On load it fills the
' two entity lookup tables, builds the grid table, preselects the "N/A" entity and then reloads.
' Cargado keeps the entity lookup's change event from reloading the grid before loading ends.
' Ticking a row's PEDIR check runs ControlPedir, which locks the NPD row, confirms the quantity,
' flags the line as ordered, writes a MET entry and updates the OT item quantity, then unlocks and
' reloads. Each reload goes through CreateDataTable(True), which clears and refills the one tbl
' instance the grid is bound to.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Public Class NotaPedidoDiario

#Region "MIEMBROS"

    ''' <summary>
    ''' Stays False until Load has finished its own reload; GridLookUpEditEntidades_EditValueChanged
    ''' checks it so that setting the lookup during load does not trigger extra queries.
    ''' </summary>
    Dim Cargado As Boolean = False
    ''' <summary>
    ''' Column names from CreateCampos. CreateDataTable and CreateRow both index this array by
    ''' position, so the order 0..9 (ID_NPD through REFERENCIA) must stay the same in all three
    ''' places.
    ''' </summary>
    Dim Campos() As String
    ''' <summary>
    ''' The grid stays bound to this one instance; refreshes clear and refill its rows instead of
    ''' replacing it.
    ''' </summary>
    Dim tbl As New DataTable("npd")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Dim tblProveedores As New DataTable("PROVEEDORES")
    ''' <summary>
    ''' ID_NPD of the focused grid row, captured on each focus change and used by
    ''' GridViewITEMS_ValidatingEditor as the target of the entity update.
    ''' </summary>
    Dim IdLocal As String

#End Region

#Region "EVENTOS"

    Private Sub NotaPedidoDiario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Me.Close()
        End Select
    End Sub

    Private Sub NotaPedidoDiario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The entity tables and lookups are built before the grid, because CreateDataTable reads
        ' GridLookUpEditEntidades to choose its filter.
        CreateDataTablePROVEEDORES(False)
        CreateDataTableENTIDADES(False)
        Campos = CreateCampos()
        ' The first call, with False, defines tbl's columns; any later call with False would try
        ' to add the same column names again.
        GridControlITEMS.DataSource = CreateDataTable(False)
        AddHandler RepositoryItemCheckEditPEDIR.CheckStateChanged, AddressOf Me.ControlPedir
        Cargado = False
        ' Setting EditValue raises EditValueChanged, but Cargado is still False here, so the
        ' explicit reload on the next line is the one that applies the N/A selection.
        GridLookUpEditEntidades.EditValue = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES PROVEEDOR] where ENTIDAD_COMPLETA='N/A (00-00000000-0)'", "ID_ENTIDAD")
        CreateDataTable(True)
        Cargado = True

        ' With a work order open, the grid is already limited to that order's reference by
        ' CreateDataTable, and this panel is hidden.
        If EstaAbierto(OrdenTrabajo) Then Me.PanelControl1.Visible = False

    End Sub

#Region "INICIO"

    ''' <summary>
    ''' Returns the ten grid column names in the positional order that CreateDataTable and CreateRow
    ''' rely on.
    ''' </summary>
    Function CreateCampos() As Object()
        Dim id_npd, fecha_npd, codigo, articulo, entidad, Vendido, Existencia, Pto_pedido, id_entidad, refOT As String
        id_npd = "ID_NPD"
        fecha_npd = "FECHA_NPD"
        codigo = "CODIGO"
        articulo = "ARTICULO"
        entidad = "ENTIDAD"
        Vendido = "VENDIDO"
        Existencia = "EXISTENCIA_REAL"
        Pto_pedido = "PUNTO_PEDIDO"
        id_entidad = "ID_ENTIDAD"
        refOT = "REFERENCIA"
        Return New String() {id_npd, fecha_npd, codigo, articulo, entidad, Vendido, Existencia, Pto_pedido, id_entidad, refOT}
    End Function

    ''' <summary>
    ''' Builds the value array for DataRowCollection.Add in the target table's column order. ITEMS
    ''' reads source fields by name through Campos, so the column order of the query does not
    ''' matter; PEDIR_B, the eleventh column, gets no value from the array. An unknown table name
    ''' yields Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ITEMS"
                Return {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9))}
            Case "ENTIDADES"
                Return {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA")}
            Case "PROVEEDORES"
                Return {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA")}
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' With Refrescar False it defines the eleven columns; with True it only clears rows. In both
    ''' cases it then queries and refills tbl and returns the same instance, which stays empty if
    ''' the connection or fill fails.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tbl.Columns.Add(Campos(0), GetType(Integer))
            tbl.Columns.Add(Campos(1), GetType(Date))
            tbl.Columns.Add(Campos(2), GetType(String))
            tbl.Columns.Add(Campos(3), GetType(String))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(Integer))
            tbl.Columns.Add(Campos(6), GetType(Integer))
            tbl.Columns.Add(Campos(7), GetType(Integer))
            tbl.Columns.Add(Campos(8), GetType(Integer))
            tbl.Columns.Add(Campos(9), GetType(String))
            tbl.Columns.Add("PEDIR_B", GetType(Boolean))
        Else
            tbl.Rows.Clear()
        End If

        Dim fc As String = DepositoBancos.txtFechaDeposito.Text
        Dim sSQL As String
        Dim sReferencia As String = Nothing
        ' The entity filter is used only when the lookup does not show the N/A entity and its
        ' value does not begin with "["; otherwise all pending lines are listed. This reads the
        ' lookup's value even while RadioGroupPROVEEDORES hides it.
        If Not ((Me.GridLookUpEditEntidades.Text = "N/A (00-00000000-0)") Or (Me.GridLookUpEditEntidades.EditValue.ToString.StartsWith("["))) Then
            sSQL = "Select ID_NPD,ENTIDAD,FECHA_NPD,CODIGO,ARTICULO,VENDIDO,EXISTENCIA_REAL,PUNTO_PEDIDO,ID_ENTIDAD,REFERENCIA from [VISTA NPD] where PEDIR_B=0 and ID_ENTIDAD =@ID_ENTIDAD"
        Else
            sSQL = "Select ID_NPD,ENTIDAD,FECHA_NPD,CODIGO,ARTICULO,ENTIDAD,VENDIDO,EXISTENCIA_REAL,PUNTO_PEDIDO,ID_ENTIDAD,REFERENCIA from [VISTA NPD] where PEDIR_B=0"
        End If

        ' Any radio option other than index 0 appends a second ID_ENTIDAD condition. Both
        ' occurrences are bound to the same single parameter below.
        If Me.RadioGroupPROVEEDORES.SelectedIndex <> 0 Then
            sSQL = sSQL + " AND ID_ENTIDAD=@ID_ENTIDAD"
        End If

        ' Example: talonario 1 and comprobante 25 on the open work order give the reference
        ' "OTC-X-1-25", so only that order's lines are shown.
        If EstaAbierto(OrdenTrabajo) Then
            sReferencia = "OTC-X-" & OrdenTrabajo.txtNroTalonario.Text & "-" & OrdenTrabajo.txtNroComprobante.Text
            sSQL = sSQL & " AND REFERENCIA=@REFERENCIA"
        End If
        sSQL = sSQL & " order by ID_NPD"

        Dim oConexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
        Dim oDataSet As New DataSet("consulta")

        ' The parameter is added once whenever the text contains it, whether it appears once or
        ' twice, and always takes the lookup's EditValue, which is the ID_ENTIDAD value member.
        If sSQL.Contains("@ID_ENTIDAD") Then oDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", Me.GridLookUpEditEntidades.EditValue)
        If sReferencia IsNot Nothing Then oDataAdapter.SelectCommand.Parameters.AddWithValue("@REFERENCIA", sReferencia)

        Try
            Try
                ' A failed open is reported. The State check below then skips filling, and the
                ' table is returned as it is.
                oConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If oConexion.State = ConnectionState.Open Then
                Try
                    ' The connection is closed right after Fill, and the result is copied row by
                    ' row into tbl through CreateRow so that tbl's typed columns and its binding
                    ' are kept.
                    oDataAdapter.Fill(oDataSet, "consulta")
                    oConexion.Close()
                    Dim i As Integer
                    For i = 0 To oDataSet.Tables("consulta").Rows.Count - 1

                        tbl.Rows.Add(CreateRow("ITEMS", oDataSet.Tables("consulta").Rows(i)))

                    Next

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            oDataSet.Dispose()
            oDataAdapter.Dispose()
            oConexion.Dispose()

        Catch ex As Exception
            ' Any error outside the two inner blocks is reported here too, and the method still
            ' returns tbl.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Loads only active entities (ACTIVO_B = 1), ordered by name, for the filter lookup. Its
    ''' columns are configured only on the first call, while the data binding is reapplied on every
    ''' successful load.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(String))

        Else
            tblENTIDADES.Rows.Clear()
        End If

        Dim sSQL As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES PROVEEDOR] where ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"

        Dim oConexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
        Dim oDataSet As New DataSet("consulta")

        Try
            Try
                oConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try

            If oConexion.State = ConnectionState.Open Then
                Try
                    oDataAdapter.Fill(oDataSet, "consulta")
                    oConexion.Close()
                    Dim i As Integer
                    For i = 0 To oDataSet.Tables("consulta").Rows.Count - 1

                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", oDataSet.Tables("consulta").Rows(i)))

                    Next

                    'ORDEN DE COLUMNAS en controles
                    If Not Refrescar Then
                        ' AddField runs only on the first load, so refreshing does not add
                        ' duplicate lookup columns. The ID column is kept but hidden.
                        Dim colId As DevExpress.XtraGrid.Columns.GridColumn
                        colId = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        colId.VisibleIndex = 0
                        colId.Caption = "?"
                        colId.Visible = False

                        Dim colCodigo As DevExpress.XtraGrid.Columns.GridColumn
                        colCodigo = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        colCodigo.VisibleIndex = 1
                        colCodigo.Caption = "Entidad"
                        colCodigo.Width = 250

                    End If

                    ' ValueMember is ID_ENTIDAD, so the lookup's EditValue is the entity id that
                    ' CreateDataTable passes as @ID_ENTIDAD.
                    With Me.GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            oConexion.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblENTIDADES
    End Function

    ''' <summary>
    ''' Fills the in-grid repository lookup with every entity in the view, inactive ones included.
    ''' Unlike CreateDataTableENTIDADES, the binding is set only on the first call; a refresh just
    ''' refills the rows of the already bound table.
    ''' </summary>
    Function CreateDataTablePROVEEDORES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblProveedores.Columns.Add("ID_ENTIDAD", GetType(String))
            tblProveedores.Columns.Add("ENTIDAD_COMPLETA", GetType(String))

        Else
            tblProveedores.Rows.Clear()
        End If

        ' All columns are selected, but CreateRow copies only ID_ENTIDAD and ENTIDAD_COMPLETA.
        Dim sSQL As String = "Select * from [VISTA ENTIDADES PROVEEDOR] ORDER BY ENTIDAD_COMPLETA"

        Dim oConexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
        Dim oDataSet As New DataSet("consulta")

        Try
            Try
                oConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, ex.Message, True, False)
            End Try

            If oConexion.State = ConnectionState.Open Then
                Try
                    oDataAdapter.Fill(oDataSet, "consulta")
                    oConexion.Close()
                    Dim i As Integer
                    For i = 0 To oDataSet.Tables("consulta").Rows.Count - 1

                        tblProveedores.Rows.Add(CreateRow("PROVEEDORES", oDataSet.Tables("consulta").Rows(i)))

                    Next

                    'ORDEN DE COLUMNAS en controles
                    If Not Refrescar Then
                        Dim colId As DevExpress.XtraGrid.Columns.GridColumn
                        colId = Me.RepositoryItemGridLookUpEditProveedores.View.Columns.AddField("ID_ENTIDAD")
                        colId.VisibleIndex = 0
                        colId.Visible = False

                        Dim colCodigo As DevExpress.XtraGrid.Columns.GridColumn
                        colCodigo = Me.RepositoryItemGridLookUpEditProveedores.View.Columns.AddField("ENTIDAD_COMPLETA")
                        colCodigo.VisibleIndex = 1
                        colCodigo.Caption = "Proveedores"

                        'cargo los items del tab proveedores

                        With Me.RepositoryItemGridLookUpEditProveedores
                            .DataSource = tblProveedores
                            .NullText = "[Elija un Proveedor]"
                            .ValueMember = "ID_ENTIDAD"
                            .DisplayMember = "ENTIDAD_COMPLETA"
                            .View.BestFitColumns()
                        End With
                    End If
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, ex.Message, True, False)
                End Try
            End If
            oConexion.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblProveedores
    End Function

#End Region

    Private Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        ' Reruns the query with the current lookup, radio and work-order filters.
        CreateDataTable(True)
    End Sub

    Private Sub GridControlITEMS_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControlITEMS.DoubleClick

        ' The hit test at the mouse position makes sure the double-click landed on a data row, not
        ' on empty space or a header; group rows and a missing focus are rejected next.
        Dim hInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridViewITEMS.CalcHitInfo(Me.GridControlITEMS.PointToClient(Control.MousePosition))

        If hInfo.RowHandle < 0 Then Exit Sub
        If GridViewITEMS.IsGroupRow(GridViewITEMS.FocusedRowHandle) Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        ' The work order is found by matching the row's REFERENCIA against OT.REFERENCIA.
        Dim IdOT As String = DEVOLUCION_PRIMARIA("OT", "REFERENCIA", "ID_OT", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA"), True)

        ' Opens the work order only when the form is not already open. The OT record is locked for
        ' the time the dialog is shown and unlocked after it closes.
        If Not CBool(EstaAbierto(OrdenTrabajo)) Then
            INGRESAR_BLOQUEO("OT", IdOT)

            ' Shared flags and IdRegistroActual are set before ShowDialog so the work order form
            ' opens on this OT record.
            mbModoConsulta = False
            EsProveedor = False
            ModoAddSimple = False

            IdRegistroActual = IdOT

            ' The list is dimmed while the modal work order is shown, restored afterwards, and
            ' then reloaded to reflect any changes made there.
            Me.Opacity = 0.5
            OrdenTrabajo.Dispose()
            OrdenTrabajo.ShowDialog()
            OrdenTrabajo.Dispose()
            BORRAR_BLOQUEO("OT", IdOT)
            Me.Opacity = 1
            CreateDataTable(True)
        End If

    End Sub

    ''' <summary>
    ''' Runs when the PEDIR check of a row changes. Every normal exit goes through end_, which
    ''' unticks the row, releases the NPD lock and reloads. The two Catch blocks instead release the
    ''' lock themselves and rethrow, skipping end_.
    ''' </summary>
    Private Sub ControlPedir(ByVal sender As System.Object, ByVal e As EventArgs)

        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        ' PostEditor commits the check box value to the row before the row's cells are read.
        GridViewITEMS.PostEditor()

        If REGISTRO_BLOQUEADO("NPD", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD")) Then
            XtraMessageBox.Show("La nota de pedido está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo end_
        Else
            INGRESAR_BLOQUEO("NPD", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD"))
        End If

        ' Counts rows in [VISTA MET] for this article code with CUMPLIDO_B other than 1; any such
        ' row triggers a confirmation, and answering No exits.
        Dim historial As Integer = CANTIDAD_REGISTROS("Select ID_ARTICULO,CUMPLIDO_B FROM [VISTA MET] WHERE CODIGO=" & TextoSQL(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CODIGO")) & " AND CUMPLIDO_B <> 1")
        If historial > 0 Then
            If XtraMessageBox.Show("Hay ( " & historial.ToString & " unidad/es ) del artículo " & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CODIGO") & " , en Mercadería en Tránsito, ¿Desea pedir igualmente?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then GoTo end_
        End If

        ' The prompt is prefilled with the row's VENDIDO quantity. Input that is not numeric,
        ' including a cancelled prompt, leads straight to end_.
        Dim num As String = InputBox("Ingrese la cantidad a pedir", "Pedido de Mercadería", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "VENDIDO"))

        If Not IsNumeric(num) Then GoTo end_
        ' Example: with VENDIDO 3, entering 3 skips the next confirmation; entering 5 asks first,
        ' and declining exits without changes.
        Dim CantidadEnOt As Integer = CInt(CDbl(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "VENDIDO")))

        ' Zero or negative quantities only show a warning and change nothing.
        If CDbl(num) > 0 Then

            If CantidadEnOt <> CDbl(num) Then
                If XtraMessageBox.Show("La cantidad ingresada para pedir ( " & num & " ) es distinta que la que solicitada la orden de trabajo ( " & CantidadEnOt & " ) , desea solicitar los repuestos de todas maneras? (esta acción modifica la cantidad en la orden de reparación)", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then GoTo end_
            End If

            Dim idarticulo As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO from [ARTICULOS] where CODIGO=" & TextoSQL(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CODIGO")), "ID_ARTICULO")

            Try

                ' The line is flagged as ordered before the MET entry is written. If this update
                ' reports failure, nothing else is written.
                If Not EJECUTAR_SQL("update [NPD] set PEDIR_B=1 where ID_NPD=" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD")) Then GoTo end_
            Catch ex As Exception
                GridViewITEMS.EndDataUpdate() 'end LOADING DATA
                BORRAR_BLOQUEO("NPD", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD"))
                Throw New Exception("ControlPedir error: " & ex.ToString)
            End Try

            ' The quantity goes through CInt, which rounds halves to even: "2.5" is recorded as 2,
            ' "3.5" as 4.
            If Not INGRESAR_MET(idarticulo, CInt(num), 10, GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA")) Then
                ' With no MET entry the line is not ordered, so its flag goes back and it stays listed.
                EJECUTAR_SQL("update [NPD] set PEDIR_B=0 where ID_NPD=" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD"))
                XtraMessageBox.Show("Hubo un error en ingreso marca MET, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                Try
                    System.Threading.Thread.Sleep(50)
                    ' Sets the work order item's quantity to the entered amount for this article,
                    ' for the OT whose REFERENCIA matches the row. This runs even when the two
                    ' quantities are equal.
                    EJECUTAR_SQL("update [OT ITEMS] set CANTIDAD=" & CInt(num).ToString() & " where ID_ARTICULO=" & idarticulo & " and ID_OT=" & DEVOLUCION_PRIMARIA("OT", "REFERENCIA", "ID_OT", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA"), True))
                    ' When the work order form is open, its item grid is reloaded, with
                    ' mbRefrescarItemsOt set to True only during that call.
                    If EstaAbierto(OrdenTrabajo) Then
                        mbRefrescarItemsOt = True
                        OrdenTrabajo.CreateDataTableCC_ITEMS(True)
                        mbRefrescarItemsOt = False
                    End If
                Catch ex As Exception
                    GridViewITEMS.EndDataUpdate() 'end LOADING DATA
                    BORRAR_BLOQUEO("NPD", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD"))
                    Throw New Exception("ControlPedir error: " & ex.ToString)
                End Try

                ' Logs the original and new quantity against the row's reference; this also
                ' happens when the two are equal.
                INGRESAR_SUCESO(msUsuarioActivo, GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "REFERENCIA"), "Se modificó la cantidad original solicitada (" & CantidadEnOt & ") del artículo [" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CODIGO") & "] por la cantidad de ( " & num & " )")
            End If
        Else
            XtraMessageBox.Show("La cantidad ingresada es <= 0, no se aplica ninguna acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

end_:
        ' After a successful order the reload drops the row, because the query lists only lines
        ' with PEDIR_B=0; on every other path the row stays listed and unticked.
        GridViewITEMS.SetFocusedRowCellValue("PEDIR_B", 0)
        BORRAR_BLOQUEO("NPD", GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD"))
        CreateDataTable(True)

    End Sub

    ''' <summary>
    ''' Quotes a value as an SQL string literal, doubling embedded single quotes, for example A'B
    ''' becomes 'A''B'.
    ''' </summary>
    Private Function TextoSQL(ByVal valor As Object) As String
        Return "'" & Convert.ToString(valor).Replace("'", "''") & "'"
    End Function

    Private Sub GridLookUpEditEntidades_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged
        ' Ignores changes made during form load; after that, each new entity choice reloads the
        ' grid.
        If Not Cargado Then Exit Sub
        CreateDataTable(True)
    End Sub

    Private Sub RadioGroupPROVEEDORES_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupPROVEEDORES.SelectedIndexChanged

        ' Index 0 hides the entity lookup, and any other option shows it and gives it focus. The
        ' grid is reloaded either way.
        If Me.RadioGroupPROVEEDORES.SelectedIndex = 0 Then
            GridLookUpEditEntidades.Visible = False
        Else
            Me.GridLookUpEditEntidades.Visible = True
            Me.GridLookUpEditEntidades.Select()
        End If
        CreateDataTable(True)

    End Sub

#Region "GRILLA"
    Private Sub GridViewITEMS_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewITEMS.FocusedRowChanged
        ''cargo el NPD INGRESADO con el proveedor anterior para updatearlo sólo si se cambió el proveedor
        IdLocal = GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_NPD")
    End Sub

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' Suppresses the grid's own error prompt when a row fails validation.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Editing a row's ID_ENTIDAD cell writes the new entity straight to [NPD] for the row stored
    ''' in IdLocal, then reloads the grid. A DBNull value is ignored, and other columns are not
    ''' handled here.
    ''' </summary>
    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor
        Dim ViewWhere As GridView = CType(sender, GridView)
        If IsDBNull(e.Value) Then Exit Sub

        ViewWhere.ClearColumnErrors()
        Select Case ViewWhere.FocusedColumn.FieldName.ToUpper

            Case "ID_ENTIDAD"
                Try
                    Dim sSQL As String = "update [NPD] set ID_ENTIDAD=" & CInt(e.Value).ToString() & " WHERE ID_NPD=" & CInt(IdLocal).ToString()
                    EJECUTAR_SQL(sSQL)

                    ' Clearing DataSource before assigning the same tbl forces the grid to rebind
                    ' to the refreshed rows.
                    GridControlITEMS.DataSource = Nothing
                    GridControlITEMS.DataSource = CreateDataTable(True)
                Catch ex As Exception
                    Throw New Exception("Update error :" & ex.ToString)
                End Try
        End Select
    End Sub
#End Region

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are identified by their caption, so the "(F12) Salir" and "Reclamos" captions
        ' must match these strings exactly. ReclamarArticulo is shown modally and disposed after
        ' it closes.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                Me.Close()
            Case "Reclamos"
                ReclamarArticulo.ShowDialog()
                ReclamarArticulo.Dispose()
        End Select
    End Sub

#End Region

End Class
