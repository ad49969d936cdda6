''' <summary>
''' Shows the event records stored in SUCESOS for the reference in mRefSuceso, and lets permitted
''' users append new records or delete the focused one. On load, CreateDataTable_ITEMS fills the
''' shared tblItems from the database and binds it to the grid. InitNewRow pre-fills each new row,
''' and ValidateRow writes every committed row back with an INSERT for new rows and an UPDATE for
''' existing ones. AUTORIZAR_PERMISO checks decide, by the reference's "PR" or "OT" prefix, whether
''' rows can be added or edited. The window closes only through CERRAR, which sets m_cancelar so
''' that FormClosing stops blocking.
''' </summary>
Public Class Sucesos
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' The one table bound to the grid; its columns are created on the first fill and only its rows
    ''' change afterwards.
    ''' </summary>
    Dim tblItems As New Data.DataTable("ITEMS")
    ''' <summary>
    ''' Set only by CERRAR and never reset, so once it is True every later close goes through.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub Sucesos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every user close is cancelled unless CERRAR set m_cancelar first, so the title-bar close
        ' button and Alt+F4 do nothing; only F12 or the Salir button close the window.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub Sucesos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Call CERRAR()
        End Select
    End Sub

    Private Sub Sucesos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Passing False adds the five columns to tblItems, so this must be the first fill; a
        ' second call with False would add columns that already exist.
        GridControlITEMS.DataSource = CreateDataTable_ITEMS(False)

        ' References starting with "PR" or "OT" need the matching add permission, and without it
        ' the new-item row is hidden; references with any other prefix are not restricted here.
        If mRefSuceso.StartsWith("PR") Then
            If Not AUTORIZAR_PERMISO("ADD_SUC_PRE") Then
                GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
                GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            End If
        End If
        If mRefSuceso.StartsWith("OT") Then
            If Not AUTORIZAR_PERMISO("ADD_SUC_OT") Then
                GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
                GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            End If
        End If

        ' Focuses the last visible row, then steps back one row when the new-item row is shown, so
        ' that a new-item row placed at the bottom does not take focus from the last stored
        ' record.
        GridViewITEMS.Focus()
        GridViewITEMS.MoveLastVisible()
        If GridViewITEMS.OptionsView.NewItemRowPosition <> DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None Then
            GridViewITEMS.MovePrev()
        End If

    End Sub
    ''' <summary>
    ''' Copies a result row into an array ordered like tblItems' columns, ready for Rows.Add; any
    ''' table name other than "ITEMS" returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()
        Select Case Tabla
            Case "ITEMS"
                Return New Object() {dr("ID"), dr("FECHA"), dr("USUARIO"), dr("REFERENCIA"), dr("DESCRIPCION")}
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' With Refrescar False the columns are defined; with True the existing rows are cleared, and
    ''' the rows are then reloaded from SUCESOS in ID order.
    ''' </summary>
    Public Function CreateDataTable_ITEMS(ByVal Refrescar As Boolean) As System.Data.DataTable
        If Not Refrescar Then
            tblItems.Columns.Add("ID", GetType(Integer))
            tblItems.Columns.Add("FECHA", GetType(Date))
            tblItems.Columns.Add("USUARIO", GetType(String))
            tblItems.Columns.Add("REFERENCIA", GetType(String))
            tblItems.Columns.Add("DESCRIPCION", GetType(String))
        Else
            tblItems.Rows.Clear()
        End If
        Dim strSql As String
        strSql = "Select * from [SUCESOS] WHERE REFERENCIA=@REFERENCIA ORDER BY ID"
        Dim CnSQL As New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim da As New Data.SqlClient.SqlDataAdapter(strSql, CnSQL)
        ' A Nothing reference is sent as an empty string, so the parameter always has a value to
        ' bind.
        da.SelectCommand.Parameters.AddWithValue("@REFERENCIA", If(mRefSuceso, ""))
        Dim ds As New Data.DataSet("consulta")
        Try
            Try
                CnSQL.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, ex.Message, True, False)
            End Try
            ' If Open failed, the error is reported and the returned table has no rows.
            If CnSQL.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed as soon as the adapter has filled the dataset,
                    ' because the copy loop below reads only the in-memory result.
                    CnSQL.Close()
                    For i As Integer = 0 To (ds.Tables("consulta").Rows.Count - 1)
                        tblItems.Rows.Add(CreateRow("ITEMS", ds.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, ex.Message, True, False)
                End Try
            End If
            CnSQL.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblItems
    End Function
    ''' <summary>
    ''' Puts the server date, the active user and the current reference into the new row, so the
    ''' user types only the description.
    ''' </summary>
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow
        Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        gridView.SetFocusedRowCellValue(gridView.Columns("FECHA"), FG.DEVOLVER_FECHA_SERVER(True))
        FG = Nothing

        gridView.SetFocusedRowCellValue(gridView.Columns("USUARIO"), msUsuarioActivo)
        gridView.SetFocusedRowCellValue(gridView.Columns("REFERENCIA"), mRefSuceso)
    End Sub
    ''' <summary>
    ''' Stops the grid's default error dialog when a row fails validation, leaving the column error
    ''' set in ValidateRow as the visible message.
    ''' </summary>
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                Call ELIMINAR_FILA_ACTUAL()
        End Select
    End Sub
    ''' <summary>
    ''' The permission is checked before anything else, and it is DEL_SUC_PRE whatever the reference
    ''' prefix.
    ''' </summary>
    Public Sub ELIMINAR_FILA_ACTUAL()
        If Not AUTORIZAR_PERMISO("DEL_SUC_PRE") Then
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = GridControlITEMS.FocusedView
        ' Negative handles, which include the new-item row, are not stored records, so there is
        ' nothing to delete for them.
        If gridView.FocusedRowHandle < 0 Then Exit Sub
        If gridView.IsNewItemRow(gridView.FocusedRowHandle) Then Exit Sub

        If DevExpress.XtraEditors.XtraMessageBox.Show("Desea eliminar el registro [ " & gridView.GetRowCellValue(gridView.FocusedRowHandle, "DESCRIPCION") & " ] ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The database row is deleted first, and the grid row is removed only when
        ' ELIMINAR_REGISTRO_GENERAL returns True, so a failed delete leaves the row visible.
        If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [SUCESOS] where ID=" & gridView.GetRowCellValue(gridView.FocusedRowHandle, "ID")) Then
            Exit Sub
        End If

        gridView.DeleteRow(gridView.FocusedRowHandle)

        gridView.LayoutChanged()
    End Sub
    ''' <summary>
    ''' Editors open only on the new-item row, and for "PR" and "OT" references they also need the
    ''' matching modify permission; for example, reference "PR15" without MOD_SUC_PRE leaves even
    ''' the new row read-only.
    ''' </summary>
    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewITEMS.ShowingEditor
        If Not GridViewITEMS.IsNewItemRow(GridViewITEMS.FocusedRowHandle) Then e.Cancel = True

        If mRefSuceso.StartsWith("PR") Then
            If Not AUTORIZAR_PERMISO("MOD_SUC_PRE") Then e.Cancel = True : Exit Sub
        End If
        If mRefSuceso.StartsWith("OT") Then
            If Not AUTORIZAR_PERMISO("MOD_SUC_OT") Then e.Cancel = True : Exit Sub
        End If

    End Sub
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow

        Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        gridView.ClearColumnErrors()

        Dim row As Object = e.Row

        ' In VB a string compared to Nothing is also equal to "", so an empty, blank or DBNull
        ' description is rejected here. The stored value is trimmed after this check.
        If row.Item("DESCRIPCION").ToString.Trim = Nothing Then
            gridView.SetColumnError(gridView.Columns("DESCRIPCION"), "Debe ingresar al menos una descripción.")
            e.Valid = False
            Exit Sub
        End If

        row.Item("DESCRIPCION") = row.Item("DESCRIPCION").ToString.Trim

        ' A negative handle means the row is still being added, so it is inserted; stored rows
        ' have handles of zero or more and take the update branch below.
        If e.RowHandle < 0 Then
            Dim strSql As String
            Try
                ' FECHA is stored from the server's GETDATE(), not from the value InitNewRow put
                ' in the cell.
                ' The new row's ID is the identity value generated by this same insert.
                strSql = "insert into [SUCESOS] (FECHA,USUARIO,REFERENCIA,DESCRIPCION) values ( GETDATE(),@p0,@p1,@p2); SELECT CAST(SCOPE_IDENTITY() AS INT)"
                ' The user stored is msUsuarioActivo, not the cell value, and the returned ID is
                ' written into the row so that a later update or delete can find it.
                row.Item("ID") = DEVOLUCION_PRIMARIA_PARAMETROS(strSql, If(msUsuarioActivo, ""), row.Item("REFERENCIA").ToString, row.Item("DESCRIPCION").ToString)
            Catch ex As Exception
                PROCESAR_ERROR("GridViewITEMS_ValidateRow", Err.Number, ex.Message, True, False)
                ' Marking the row invalid keeps it open in the grid instead of committing a row
                ' that has no database record.
                e.Valid = False
            End Try
        End If

        ' The update also resets FECHA to the server time and changes only the description; a
        ' False result marks the row invalid.
        If e.RowHandle > -1 Then
            Dim strSql As String
            Try
                strSql = "update [SUCESOS] set FECHA=GETDATE(),DESCRIPCION=@DESCRIPCION WHERE ID=@ID"
                If Not EJECUTAR_SQL_PARAMETROS(strSql, _
                    New Data.SqlClient.SqlParameter("@DESCRIPCION", CObj(row.Item("DESCRIPCION").ToString)), _
                    New Data.SqlClient.SqlParameter("@ID", CObj(row.Item("ID")))) Then e.Valid = False : Exit Sub
            Catch ex As Exception
                ' Unlike an insert failure, an update exception is rethrown wrapped rather than
                ' turned into an invalid row.
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opens a fresh connection for each call, and the Using blocks dispose the command and
    ''' connection even when execution fails; errors are reported and turned into False so the
    ''' caller can decide what to do.
    ''' </summary>
    Private Function EJECUTAR_SQL_PARAMETROS(ByVal strSql As String, ByVal ParamArray parametros() As Data.SqlClient.SqlParameter) As Boolean
        Try
            Using CnSQL As New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
                Using cmd As New Data.SqlClient.SqlCommand(strSql, CnSQL)
                    cmd.Parameters.AddRange(parametros)
                    CnSQL.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("EJECUTAR_SQL_PARAMETROS", Err.Number, ex.Message, True, False)
            Return False
        End Try
    End Function
    Private Sub RepositoryItemMemoEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemMemoEdit1.EditValueChanged
        Dim memo As DevExpress.XtraEditors.MemoEdit = DirectCast(sender, DevExpress.XtraEditors.MemoEdit)

        ' A Static local keeps its value between calls for this form instance, starting at 0, so
        ' the first change that yields one or more lines triggers the block.
        Static cantLineas As New Integer

        ' Runs only when the line count changes; for example, pressing Enter to go from 1 to 2
        ' lines triggers it, while typing within a line does not.
        If cantLineas <> memo.Lines.Length Then
            cantLineas = memo.Lines.Length
            Dim ss_ As Integer = memo.SelectionStart
            Dim sL As Integer = memo.SelectionLength
            ' Commits the text to the row and reopens the editor, then restores the caret and
            ' selection, which reopening the editor would otherwise lose.
            GridViewITEMS.PostEditor()
            GridViewITEMS.ShowEditor()
            memo.SelectionStart = ss_
            memo.SelectionLength = sL
        End If
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so changing the caption in the designer stops this
        ' case from matching.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                Call CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        ' The flag must be set before Close, because FormClosing reads it to decide whether to
        ' cancel.
        m_cancelar = True
        Me.Close()
    End Sub
End Class
