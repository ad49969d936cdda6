' Shows, edits and stores the spare-part receipt rows of the [RECEPCION REPUESTOS] table for the
' reference held in USR_VariablesGlobalesProyecto.mRefSuceso, with a provider lookup fed from
' [VISTA ENTIDADES PROVEEDOR]. On load the two form-level DataTables get their columns and rows
' once, and the grid and the lookup editor bind to them. Row edits pass through ValidateRow, which
' checks the row and then inserts or updates it through EjecutarComando. The Delete key removes
' the focused row after a confirmation. The lookup's add button opens AbmEntidades through shared
' globals and then reloads the provider rows in place. Closing works only through CERRAR, which
' sets the flag that FormClosing checks.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms

Public Class GrillaRecRep
    ''' <summary>
    ''' Both tables live as long as the form; their columns are added only on the first fill
    ''' (Refrescar False), so a second False call would try to add columns that already exist.
    ''' </summary>
    Dim tblItems As New DataTable("ITEMS")
    Dim tblProveedores As New DataTable("PROVEEDORES")
    ''' <summary>
    ''' Set only by CERRAR and read by FormClosing to tell a deliberate close from a user close.
    ''' </summary>
    Dim m_cancelar As Boolean = False


    Private Sub GrillaRecRep_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled unless CERRAR set m_cancelar first, so the title-bar close and
        ' Alt+F4 do nothing; only F12 or the Salir button close the form.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' F12 closes the form through CERRAR, the same path as the Salir button.
    ''' </summary>
    Private Sub GrillaRecRep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub GrillaRecRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both tables are built with Refrescar False here, the one call that creates their
        ' columns; later refreshes must pass True.
        GridControlITEMS.DataSource = CreateDataTable_ITEMS(False)

        RepositoryItemGridLookUpEditPROVEEDORES.DataSource = CreateDataTablePROVEEDORES(False)
        RepositoryItemGridLookUpEditPROVEEDORES.ImmediatePopup = True
        GridViewITEMS.Focus()
        ' Focus goes to the last visible row; when a new-item row is shown, the extra step back
        ' moves focus off it onto a data row, e.g. three data rows with the new-item row at the
        ' bottom end with the third data row focused.
        GridViewITEMS.MoveLastVisible()
        If GridViewITEMS.OptionsView.NewItemRowPosition <> DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None Then
            GridViewITEMS.MovePrev()
        End If

    End Sub

    ''' <summary>
    ''' The values must follow the order in which the matching Create* function added its columns,
    ''' because Rows.Add with an object array fills columns by position. An unknown table name
    ''' returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla

            Case "ITEMS"
                Return New Object() _
                    {dr("ID"), dr("FECHA"), dr("ID_ENTIDAD"), dr("CANTIDAD"), dr("DESCRIPCION"), dr("UBIC_FISICA"), dr("USUARIO"), dr("REFERENCIA")}
            Case "PROVEEDORES"
                Return New Object() _
                    {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA")}

        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' With Refrescar False the schema is added; with True the rows are cleared and the schema
    ''' kept. Every failure is reported through PROCESAR_ERROR, and the table comes back with
    ''' whatever rows were loaded.
    ''' </summary>
    Public Function CreateDataTable_ITEMS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblItems.Columns.Add("ID", GetType(System.Int32))
            tblItems.Columns.Add("FECHA", GetType(System.DateTime))
            tblItems.Columns.Add("ID_ENTIDAD", GetType(System.Int32))
            tblItems.Columns.Add("CANTIDAD", GetType(System.Int32))
            tblItems.Columns.Add("DESCRIPCION", GetType(System.String))
            tblItems.Columns.Add("UBIC_FISICA", GetType(System.String))
            tblItems.Columns.Add("USUARIO", GetType(System.String))
            tblItems.Columns.Add("REFERENCIA", GetType(System.String))
        Else
            tblItems.Rows.Clear()
        End If

        Dim sSQL As String = "Select * from [RECEPCION REPUESTOS] WHERE REFERENCIA=@REFERENCIA ORDER BY ID"

        Dim cnEventos As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim daEventos As New SqlClient.SqlDataAdapter(sSQL, cnEventos)
        ' A Nothing reference becomes an empty string, so the parameter always has a value; then
        ' only rows whose REFERENCIA is the empty string match.
        daEventos.SelectCommand.Parameters.AddWithValue("@REFERENCIA", If(USR_VariablesGlobalesProyecto.mRefSuceso, ""))
        Dim dsEventos As New DataSet("consulta")

        Try
            Try
                cnEventos.Open()
            Catch Exc As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, Exc.Message, True, False)
            End Try

            ' If Open failed, the error was reported and the table comes back empty.
            If cnEventos.State = ConnectionState.Open Then
                Try
                    Dim i As Integer
                    ' The result is filled into a separate DataSet and the connection closed
                    ' before the copy, so the connection is not held open while rows are copied.
                    daEventos.Fill(dsEventos, "consulta")
                    cnEventos.Close()
                    ' ACA COMIENZA A INTENTAR CARGAR EL DATAGRID -----------------------------------------

                    For i = 0 To dsEventos.Tables("consulta").Rows.Count - 1
                        ' Copying through CreateRow keeps only the eight columns of the typed
                        ' table, whatever else the SELECT * returns.
                        tblItems.Rows.Add(CreateRow("ITEMS", dsEventos.Tables("consulta").Rows(i)))
                    Next
                Catch Exc As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, Exc.Message, True, False)
                End Try
            End If
            cnEventos.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblItems
    End Function

    ''' <summary>
    ''' Uses the same fill pattern as CreateDataTable_ITEMS. On the first call only, it also builds
    ''' the lookup's popup columns and binds the editor, so a refresh does not add those columns
    ''' twice.
    ''' </summary>
    Public Function CreateDataTablePROVEEDORES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblProveedores.Columns.Add("ID_ENTIDAD", GetType(System.Int32))
            tblProveedores.Columns.Add("ENTIDAD_COMPLETA", GetType(System.String))
        Else
            tblProveedores.Rows.Clear()
        End If
        Dim sSQL As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES PROVEEDOR] ORDER BY ENTIDAD_COMPLETA"

        Dim cnEventos As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim daEventos As New SqlClient.SqlDataAdapter(sSQL, cnEventos)
        Dim dsEventos As New DataSet("consulta")
        Try
            Try
                cnEventos.Open()
            Catch Exc As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, Exc.Message, True, False)
            End Try

            If cnEventos.State = ConnectionState.Open Then
                Try
                    Dim i As Integer
                    daEventos.Fill(dsEventos, "consulta")
                    cnEventos.Close()
                    ' ACA COMIENZA A INTENTAR CARGAR EL DATAGRID -----------------------------------------

                    For i = 0 To dsEventos.Tables("consulta").Rows.Count - 1
                        tblProveedores.Rows.Add(CreateRow("PROVEEDORES", dsEventos.Tables("consulta").Rows(i)))
                    Next
                    ' Only the rows change on a refresh; the popup columns and the binding made on
                    ' the first call stay as they are.
                    If Refrescar = False Then

                        ' The ID column is added so the value member exists in the popup view, and
                        ' it is hidden so only the name shows.
                        Dim column_Id As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditPROVEEDORES.View.Columns.AddField("ID_ENTIDAD")
                        column_Id.VisibleIndex = 0
                        column_Id.Visible = False

                        Dim column_nombre As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditPROVEEDORES.View.Columns.AddField("ENTIDAD_COMPLETA")
                        With column_nombre
                            .VisibleIndex = 1
                            .Caption = "Entidad"
                            .Width = 90
                            .OptionsColumn.AllowSize = False
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False
                        End With

                        With RepositoryItemGridLookUpEditPROVEEDORES
                            .DataSource = tblProveedores
                            .NullText = "[Elija un Proveedor]"
                            ' The cell stores the integer ID_ENTIDAD while the popup and the cell
                            ' display ENTIDAD_COMPLETA.
                            .ValueMember = "ID_ENTIDAD"
                            .DisplayMember = "ENTIDAD_COMPLETA"
                        End With
                    End If
                Catch Exc As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, Exc.Message, True, False)
                End Try
            End If
            cnEventos.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePROVEEDORES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblProveedores
    End Function

    ''' <summary>
    ''' Pre-fills a new row with the date from DEVOLVER_FECHA_SERVER, the active user and the
    ''' current reference. DESCRIPCION starts as an empty string, which ValidateRow still rejects
    ''' until the user types one.
    ''' </summary>
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim _FechaServer As New KRN_FuncionesGenerales.FuncionesGenerales
        view.SetFocusedRowCellValue(view.Columns("FECHA"), _FechaServer.DEVOLVER_FECHA_SERVER(True))
        _FechaServer = Nothing
        view.SetFocusedRowCellValue(view.Columns("USUARIO"), USR_VariablesGlobalesProyecto.msUsuarioActivo)
        view.SetFocusedRowCellValue(view.Columns("REFERENCIA"), USR_VariablesGlobalesProyecto.mRefSuceso)
        view.SetFocusedRowCellValue(view.Columns("DESCRIPCION"), "")

    End Sub
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' Suppress the exception dialog
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    ''' <summary>
    ''' Only the Delete key is handled; every other key passes through to the grid unchanged.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown
        Select Case (e.KeyCode)
            Case (Keys.Delete)
                ELIMINAR_FILA_ACTUAL()
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' Negative handles are not stored rows, and the new-item row has no database ID yet, so both
    ''' are skipped. The database delete runs first, and the grid row is removed only if it
    ''' succeeds, so the grid and the table stay in step.
    ''' </summary>
    Public Sub ELIMINAR_FILA_ACTUAL()
        Dim mGrid As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(GridControlITEMS.FocusedView(), DevExpress.XtraGrid.Views.Grid.GridView)
        If mGrid.FocusedRowHandle < 0 Then Return


        If (mGrid.IsNewItemRow(mGrid.FocusedRowHandle)) Then Return

        If DevExpress.XtraEditors.XtraMessageBox.Show("Desea eliminar el registro [ " & mGrid.GetRowCellValue(mGrid.FocusedRowHandle, "DESCRIPCION") & " ] ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The ID comes either from the initial load or from the lookup ValidateRow does right
        ' after an insert.
        If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [RECEPCION REPUESTOS] where ID=" & mGrid.GetRowCellValue(mGrid.FocusedRowHandle, "ID")) Then
            Exit Sub
        End If

        mGrid.DeleteRow(mGrid.FocusedRowHandle)
        mGrid.LayoutChanged()

    End Sub

    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewITEMS.ShowingEditor

    End Sub


    ''' <summary>
    ''' Runs when the user leaves an edited row. It fills a missing date, requires a provider and a
    ''' description, and trims the description. A negative row handle marks the new-item row, which
    ''' is inserted; a handle of zero or more is an existing row, which is updated. Setting e.Valid
    ''' to False keeps the row in edit mode with the column error shown, and InvalidRowException
    ''' suppresses the dialog.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        view.ClearColumnErrors()

        ' Grabar el ID_ENTIDAD en caso que ingrese uno nuevo...

        If e.Row.Item("FECHA").ToString = vbNullString Then
            Dim _FechaServer As New KRN_FuncionesGenerales.FuncionesGenerales
            e.Row.Item("FECHA") = _FechaServer.DEVOLVER_FECHA_SERVER(True)
            _FechaServer = Nothing

        End If

        If e.Row.Item("ID_ENTIDAD").ToString = vbNullString And e.Row.Item("ID_ENTIDAD").ToString = "" Then
            view.SetColumnError(view.Columns("ID_ENTIDAD"), "Debe ingresar al menos un proveedor.")
            e.Valid = False
            Exit Sub
        End If

        ' An empty or null description fails here for the same reason, including the "" set in
        ' InitNewRow.
        If e.Row.Item("DESCRIPCION").ToString = vbNullString Then
            view.SetColumnError(view.Columns("DESCRIPCION"), "Debe ingresar al menos una descripción.")
            e.Valid = False
            Exit Sub
        End If
        e.Row.Item("DESCRIPCION") = e.Row.Item("DESCRIPCION").ToString.Trim
        ' Only the new-item row has a negative handle at this point, so this branch inserts it as
        ' a new record.
        If e.RowHandle < 0 Then

            Try
                Dim msSQL As String = "insert into [RECEPCION REPUESTOS] (FECHA,ID_ENTIDAD,CANTIDAD,DESCRIPCION,UBIC_FISICA,USUARIO,REFERENCIA) values (@FECHA,@ID_ENTIDAD,@CANTIDAD,@DESCRIPCION,@UBIC_FISICA,@USUARIO,@REFERENCIA)"

                If Not EjecutarComando(msSQL, _
                        New SqlClient.SqlParameter("@FECHA", e.Row.Item("FECHA")), _
                        New SqlClient.SqlParameter("@ID_ENTIDAD", e.Row.Item("ID_ENTIDAD")), _
                        New SqlClient.SqlParameter("@CANTIDAD", e.Row.Item("CANTIDAD")), _
                        New SqlClient.SqlParameter("@DESCRIPCION", CObj(e.Row.Item("DESCRIPCION").ToString)), _
                        New SqlClient.SqlParameter("@UBIC_FISICA", CObj(e.Row.Item("UBIC_FISICA").ToString)), _
                        New SqlClient.SqlParameter("@USUARIO", CObj(e.Row.Item("USUARIO").ToString)), _
                        New SqlClient.SqlParameter("@REFERENCIA", CObj(If(USR_VariablesGlobalesProyecto.mRefSuceso, "")))) Then
                    e.Valid = False
                    Exit Sub
                End If
                ' The new row's ID is read as the highest ID of this reference and user right after
                ' the insert; later updates and the DELETE rely on this ID.
                e.Row.Item("ID") = USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID from [RECEPCION REPUESTOS] where REFERENCIA=@p0 and USUARIO=@p1 ORDER BY ID DESC", If(USR_VariablesGlobalesProyecto.mRefSuceso, ""), e.Row.Item("USUARIO").ToString)
            Catch ex As Exception
                ' Errors here are rethrown wrapped with the full exception text instead of being
                ' reported through PROCESAR_ERROR.
                Throw New System.Exception("system row: " + ex.ToString())
            End Try

        End If

        ' For an existing row only DESCRIPCION is written, and FECHA is set to the database's
        ' GETDATE().
        If e.RowHandle > -1 Then
            Try

                If Not EjecutarComando("update [RECEPCION REPUESTOS] set FECHA=GETDATE(),DESCRIPCION=@DESCRIPCION WHERE ID=@ID", _
                        New SqlClient.SqlParameter("@DESCRIPCION", CObj(e.Row.Item("DESCRIPCION").ToString)), _
                        New SqlClient.SqlParameter("@ID", e.Row.Item("ID"))) Then
                    e.Valid = False
                    Exit Sub
                End If
            Catch ex As Exception
                Throw New System.Exception("Update error :" + ex.ToString())
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Each call opens its own connection, and both Using blocks dispose the command and the
    ''' connection on every path. Any failure is reported and returns False, so callers can mark the
    ''' row invalid instead of handling exceptions.
    ''' </summary>
    Private Function EjecutarComando(ByVal sSQL As String, ByVal ParamArray parametros() As SqlClient.SqlParameter) As Boolean
        Using cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Using cmd As New SqlClient.SqlCommand(sSQL, cn)
                cmd.Parameters.AddRange(parametros)
                Try
                    cn.Open()
                    cmd.ExecuteNonQuery()
                    Return True
                Catch Exc As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("EjecutarComando", Err.Number, Exc.Message, True, False)
                    Return False
                End Try
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The Static count keeps its value between calls and is shared by every editor this handler
    ''' serves. A change in line count posts the value to the grid and reopens the editor, then
    ''' restores the caret and selection that reopening would reset. For example, with 2 lines,
    ''' pressing Enter gives 3, so the refresh runs; typing another character leaves 3, so the
    ''' handler exits.
    ''' </summary>
    Private Sub RepositoryItemMemoEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemMemoEdit1.EditValueChanged
        Dim o As DevExpress.XtraEditors.MemoEdit = CType(sender, DevExpress.XtraEditors.MemoEdit)
        Static nLineCount As Integer

        If nLineCount = o.Lines.Length Then Exit Sub

        nLineCount = o.Lines.Length
        Dim n As Integer = o.SelectionStart
        Dim nl As Integer = o.SelectionLength
        GridViewITEMS.PostEditor()
        GridViewITEMS.ShowEditor()
        o.SelectionStart = n
        o.SelectionLength = nl
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so changing the caption "(F12) Salir" stops this
        ' case from firing.
        Select Case e.Button.Caption

            Case "(F12) Salir"
                CERRAR()

        End Select
    End Sub
    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels the close as a user close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub RepositoryItemGridLookUpEditPROVEEDORES_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditPROVEEDORES.ButtonClick
        ' Index 1 is the second button of the lookup editor, treated as "add".
        If e.Button.Index = 1 Then
            ' accion agregar
            USR_VariablesGlobalesProyecto.AgregaItem = True ' Me sirve para que abm-entidades sepa que se blanqueará el item del autocomplete...
            USR_VariablesGlobalesProyecto.IdNexoItem = 0
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            USR_VariablesGlobalesProyecto.EsProveedor = True
            ' The globals set above are the dialog's inputs, and ValorNuevoSimple is read
            ' afterwards as its result; an empty value means nothing was added.
            AbmEntidades.ShowDialog()
            AbmEntidades.Dispose()
            USR_VariablesGlobalesProyecto.ModoAddSimple = False

            ' VB's = also treats Nothing as equal to "", so a Nothing result leaves here too.
            If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                Exit Sub
            End If
            Application.DoEvents()

            ' Refrescamos el contenido de la grilla, para que tenga los ultimos ingresos...
            PantallaPrincipal.Cursor = Cursors.WaitCursor
            ' Passing True reloads only the provider rows, keeping the columns and the binding
            ' made on the first load.
            CreateDataTablePROVEEDORES(True)
            PantallaPrincipal.Cursor = Cursors.Default
            If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then
                If GridViewITEMS.ActiveEditor IsNot Nothing Then
                    GridViewITEMS.ActiveEditor.EditValue = USR_VariablesGlobalesProyecto.ValorNuevoSimple ' agregamos la estructura al último item agregado.
                    GridViewITEMS.ActiveEditor.Hide()
                End If
            End If

            ' Cleared so the next use of the add dialog starts from an empty value.
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

        End If

    End Sub


End Class
