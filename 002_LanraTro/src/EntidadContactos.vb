''' <summary>
''' Shows and edits, in a DevExpress grid, the contacts (name and email) linked to the entity whose
''' id is held in USR_VariablesGlobalesProyecto.IdRegistroActual. On load, the form-level table tbl
''' gets its columns and is filled from [ENTIDADES-CONTACTOS] row by row through CreateRow, then
''' bound to the grid. Each edited row is saved as it is validated: a new row is inserted and takes
''' back its identity ID, and an existing row is updated. Pressing Delete in the grid removes the
''' focused contact after a confirmation. The exit button and F12 both go through CERRAR, which sets
''' the flag that the FormClosing handler checks.
''' </summary>
Public Class EntidadContactos

    Private tbl As New DataTable("CONTACTOS")

    ''' <summary>
    ''' Stays False until CERRAR runs, so user close attempts are refused until then.
    ''' </summary>
    Private m_cancelar As Boolean = False

    Private Sub EntidadContactos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Every user close attempt, including the title bar and Alt+F4, is cancelled unless CERRAR set
        ' the flag first. This is what limits closing to the exit button and F12.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub EntidadContactos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F12

                Call CERRAR()

        End Select

    End Sub

    Private Sub EntidadContactos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The first call adds the four columns and fills tbl. The second clears the rows and fills
        ' tbl again. The grid stays bound to the same tbl instance throughout.
        GridControlITEMS.DataSource = CreateDataTableTABLA(False)
        Call CreateDataTableTABLA(True)

    End Sub

    ''' <summary>
    ''' Crea la fila correspondiente, de la tabla pasada como parámetro, en el data table correspondiente
    ''' </summary>
    ''' <param name="Tabla">Tabla</param>
    ''' <param name="dr">dr</param>
    ''' <returns>Object</returns>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        ' Only "CONTACTOS" is mapped. Any other name returns Nothing. The array order must match
        ' the column order added in CreateDataTableTABLA.
        Select Case Tabla

            Case "CONTACTOS"

                Dim newrow(3) As Object
                newrow(0) = dr("ID")
                newrow(1) = dr("ID_ENTIDAD")
                newrow(2) = dr("CONTACTO")
                newrow(3) = dr("EMAIL")

                Return newrow

        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Crea data table y devuelve resultado
    ''' </summary>
    ''' <param name="Refrescar">Refrescar</param>
    ''' <returns>System.Data.DataTable</returns>
    Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As System.Data.DataTable

        ' Columns are added only on the False path, so that call must come before any refresh.
        If Refrescar = False Then
            tbl.Columns.Add("ID", GetType(Integer))
            tbl.Columns.Add("ID_ENTIDAD", GetType(Integer))
            tbl.Columns.Add("CONTACTO", GetType(String))
            tbl.Columns.Add("EMAIL", GetType(String))
        Else
            tbl.Rows.Clear()
        End If

        Dim strSQL As String = "Select * from [ENTIDADES-CONTACTOS] where ID_ENTIDAD=@ID_ENTIDAD order by CONTACTO"

        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(strSQL, cn)
        ' Filters by the current entity id from the global variables, sent as a parameter rather
        ' than joined into the SQL text.
        da.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", USR_VariablesGlobalesProyecto.IdRegistroActual)
        Dim ds As New DataSet("consulta")

        Try

            Try
                cn.Open()
            Catch ex As Exception
                Call PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the error has already been reported and tbl comes back with no rows.
            If cn.State = ConnectionState.Open Then

                Try

                    da.Fill(ds, "consulta")

                    ' The connection is closed once the adapter has filled ds, before the rows are
                    ' copied into tbl.
                    cn.Close()

                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("CONTACTOS", ds.Tables("consulta").Rows(i)))
                    Next

                Catch ex As Exception

                    Call PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)

                End Try

            End If

            cn.Dispose()

        Catch ex As Exception

            Call PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        ' Returns the same field instance on every call, whether the fill succeeded or not.
        Return tbl

    End Function

    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor

    End Sub

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' Suppresses the grid's own error dialog, so the user sees only the column error set in
        ' ValidateRow and the row stays in edit.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        view.ClearColumnErrors()

        ' In VB a string compared with Nothing is compared as an empty string, so a blank name
        ' fails here. A blank email fails the same way in the next check.
        If e.Row.Item("CONTACTO").ToString = Nothing Then
            view.SetColumnError(view.Columns("CONTACTO"), "Debe ingresar al menos un nombre.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row.Item("EMAIL").ToString = Nothing Then
            view.SetColumnError(view.Columns("EMAIL"), "Debe ingresar al menos una direción.")
            e.Valid = False
            Exit Sub
        End If

        ' A negative handle is treated as a new row. The insert returns SCOPE_IDENTITY, and that
        ' value is written into the row's ID so later updates and deletes can target it.
        If e.RowHandle < 0 Then
            Try
                e.Row.Item("ID") = DEVOLUCION_PRIMARIA_PARAMETROS("insert into [ENTIDADES-CONTACTOS] (ID_ENTIDAD,CONTACTO,EMAIL) values (@p0,@p1,@p2); SELECT CAST(SCOPE_IDENTITY() AS INT)", USR_VariablesGlobalesProyecto.IdRegistroActual, e.Row.Item("CONTACTO").ToString, e.Row.Item("EMAIL").ToString.ToLower)
            Catch ex As Exception
                Call PROCESAR_ERROR("GridViewITEMS_ValidateRow", Err.Number, ex.Message, True, False)
                e.Valid = False
            End Try
        End If

        ' An existing row is rewritten in full by its ID. Single quotes are doubled, and the email
        ' is lowercased, as on insert.
        If e.RowHandle > -1 Then
            Try
                If EJECUTAR_SQL("update [ENTIDADES-CONTACTOS] set ID_ENTIDAD=" & USR_VariablesGlobalesProyecto.IdRegistroActual & ",CONTACTO='" & e.Row.Item("CONTACTO").ToString.Replace("'", "''") & "',EMAIL='" & e.Row.Item("EMAIL").ToString.ToLower.Replace("'", "''") & "' WHERE ID=" & e.Row.Item("ID").ToString) = False Then
                    e.Valid = False
                End If
            Catch ex As Exception
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If

    End Sub

    Private Sub CERRAR()

        ' Must be set before Close, or FormClosing would cancel the close.
        m_cancelar = True
        Me.Close()

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Select Case e.Button.Caption

            Case "(F12) Salir"
                Call CERRAR()

        End Select

    End Sub

    Private Sub GridControlITEMS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlITEMS.KeyDown

        ' A negative focused handle, such as the new-item row, has no database record to delete.
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        If GridViewITEMS.Editable = False Then Exit Sub

        If e.KeyCode = Keys.Delete Then

            ' Prefixing "0" turns an empty ID into 0. For example, ID 15 becomes "015", which
            ' converts to 15.
            Dim IDACTUAL As Integer = CInt(CStr("0" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID"))).ToString

            If DevExpress.XtraEditors.XtraMessageBox.Show("Desea borrar el contacto ( " & CStr(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONTACTO")) & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            Try
                If EJECUTAR_SQL("delete from [ENTIDADES-CONTACTOS] where ID=" & IDACTUAL) = False Then
                    Exit Sub
                End If
                ' The grid row is removed only after the delete reports success, so the grid keeps
                ' the row if the database delete fails.
                GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
            Catch ex As Exception
                Throw New Exception("Delete error: " & ex.ToString)
            End Try

        End If

    End Sub

End Class
