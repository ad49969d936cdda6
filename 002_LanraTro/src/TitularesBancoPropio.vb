' Shows the rows of the EMPRESAS table in an editable grid and writes changes straight to the
' database. A row that passes validation is inserted or updated when the user leaves it. Delete
' removes the focused row after confirmation, and F11 opens the bank accounts dialog for it. The
' class-level table tbl is both the grid's data source and the target of every reload, so the
' first load must add its columns before any refresh clears its rows. Closing goes through CERRAR.
Imports DevExpress.XtraEditors

Public Class TitularesBancoPropio
    ''' <summary>
    ''' Lives as long as the form. It is bound to the grid in Load and indexed by the focused row
    ''' handle in CUENTAS_BANCARIAS.
    ''' </summary>
    Dim tbl As New Data.DataTable("EMPRESAS")
    ''' <summary>
    ''' Set only by CERRAR, which lets FormClosing accept the next user close.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' The form refuses a user close unless m_cancelar is set, so the title-bar close button does
    ''' nothing. Only CERRAR, reached through F12 or the Salir button, can close it.
    ''' </summary>
    Private Sub TitularesBancoPropio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub TitularesBancoPropio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first call adds the two columns and fills the rows. The second clears those rows and
        ' loads them again into the same table object, so the grid stays bound to it.
        GridControlTITULARES.DataSource = CreateDataTableTABLA(False)
        CreateDataTableTABLA(True)
    End Sub


    ''' <summary>
    ''' Returns the values in tbl's column order. Any table name other than EMPRESAS gets Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As Data.DataRow) As Object()
        Select Case Tabla
            Case "EMPRESAS"
                Return New Object() {dr("ID_EMPRESA"), dr("EMPRESA")}

        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Call with False only once per instance, because adding the same column names again throws.
    ''' True keeps the columns and replaces the rows.
    ''' </summary>
    Public Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As Data.DataTable
        If Not Refrescar Then
            tbl.Columns.Add("ID_EMPRESA", GetType(Integer))
            tbl.Columns.Add("EMPRESA", GetType(String))

        Else
            tbl.Rows.Clear()

        End If

        ' All columns are fetched, but CreateRow copies only ID_EMPRESA and EMPRESA.
        Dim sql As String = "Select * from [EMPRESAS]"
        Dim cnx As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(sql, cnx)
        Dim ds As New DataSet("consulta")
        Try
            Try
                cnx.Open()

            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)

            End Try
            ' If the connection cannot be opened, the error is reported and the table is returned
            ' empty.
            If cnx.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cnx.Close()

                    ' Rows are copied into tbl rather than binding ds, so a refresh never swaps
                    ' the grid's data source.
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("EMPRESAS", ds.Tables("consulta").Rows(i)))
                    Next

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnx.Dispose()


        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returned even after an error, in which case it may hold no rows.
        Return tbl

    End Function


    Private Sub GridViewTITULARES_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) _
    Handles GridViewTITULARES.InvalidRowException
        ' Suppresses the grid's own error dialog when ValidateRow sets Valid to False. The user
        ' sees only the column error or message box, and the row stays in edit mode.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Sub ELIMINAR_FILA_ACTUAL()
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GridControlTITULARES.FocusedView
        ' Negative handles, such as the new-item row, have no stored record to delete.
        If View.FocusedRowHandle < 0 Then Exit Sub
        If View.IsNewItemRow(View.FocusedRowHandle) Then Exit Sub


        'HACER QUE ELIMINE DE LA BASE EL REGISTRO
        If XtraMessageBox.Show("Desea eliminar el registro [ " & View.GetRowCellValue(View.FocusedRowHandle, "EMPRESA") & " ] ?", _
        "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The grid row is removed only when the database delete reports success, so a failed
        ' delete leaves the grid and tbl unchanged.
        If ELIMINAR_REGISTRO_GENERAL("DELETE from [EMPRESAS] where ID_EMPRESA=" & View.GetRowCellValue(View.FocusedRowHandle, "ID_EMPRESA")) = False Then
            Exit Sub
        Else
            View.DeleteRow(View.FocusedRowHandle)
            View.LayoutChanged()

        End If

    End Sub

    Private Sub GridViewTITULARES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewTITULARES.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                ELIMINAR_FILA_ACTUAL()


        End Select

    End Sub

 
    Private Sub GridViewTITULARES_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) _
       Handles GridViewTITULARES.ValidateRow

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        View.ClearColumnErrors()

        ' ToString of a DBNull gives an empty string, and VB treats an empty string as equal to
        ' Nothing, so both null and empty names are rejected.
        If e.Row.Item("EMPRESA").ToString = Nothing Then
            View.SetColumnError(View.Columns("EMPRESA"), "Debe ingresar al menos un titular.")
            e.Valid = False
            Exit Sub
        End If

        ' No other row may have the same name. A saved row leaves its own stored record out of
        ' the count; a new row has no ID_EMPRESA yet, and 0 leaves none out.
        Dim idPropio As Object = 0
        If Not View.IsNewItemRow(View.FocusedRowHandle) Then idPropio = e.Row.Item("ID_EMPRESA")

        ' The name and idPropio fill @p0 and @p1 in that order.
        If DEVOLUCION_PRIMARIA_PARAMETROS("Select COUNT(*) from [EMPRESAS] WHERE EMPRESA=@p0 AND ID_EMPRESA<>@p1", e.Row.Item("EMPRESA").ToString, idPropio) > 0 Then
            XtraMessageBox.Show("El registro ya se encuentra ingresado, debe verificar dicha información.", _
                                      "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Valid = False
            Exit Sub
        End If

        'INGRESO
        If e.RowHandle < 0 Then
            ' A negative handle is the new-item row, so it is inserted. This block and the update
            ' below never both run, since no handle is both below 0 and above -1.
            Try
                ' The new row's ID is the identity value generated by this same insert.
                e.Row.Item("ID_EMPRESA") = DEVOLUCION_PRIMARIA_PARAMETROS("insert into [EMPRESAS] (EMPRESA) values (@p0); SELECT CAST(SCOPE_IDENTITY() AS INT)", e.Row.Item("EMPRESA").ToString)

            Catch ex As Exception
                PROCESAR_ERROR("GridViewTITULARES_ValidateRow", Err.Number, ex.Message, True, False)
                ' On failure the row stays invalid and remains in edit mode.
                e.Valid = False
            End Try

        End If

        'MODIFICACION
        If e.RowHandle > -1 Then
            Try
                ' Single quotes are doubled so that a name containing an apostrophe is stored as
                ' typed and does not end the SQL string early.
                If EJECUTAR_SQL("update [EMPRESAS] set EMPRESA='" & Replace(e.Row.Item("EMPRESA").ToString, "'", "''") & "' WHERE ID_EMPRESA=" & e.Row.Item("ID_EMPRESA").ToString) = False Then
                    e.Valid = False
                End If

            Catch ex As Exception
                ' Unlike the insert path, this path does not report through PROCESAR_ERROR. It
                ' rethrows with the full exception text.
                Throw New Exception("Update error :" + ex.ToString)
            End Try
        End If

    End Sub

    Private Sub CERRAR()
        ' Must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matching is by caption text, so renaming a button's caption stops its action.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()

            Case "(F11) Cuentas Bancarias"
                CUENTAS_BANCARIAS()
        End Select
    End Sub

    Private Sub TitularesBancoPropio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()

            Case Keys.F11
                CUENTAS_BANCARIAS()

        End Select
    End Sub

    Private Sub CUENTAS_BANCARIAS()
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GridControlTITULARES.FocusedView
        ' Without a saved row there is no ID_EMPRESA to pass on.
        If View.FocusedRowHandle < 0 Then Exit Sub

        TipoTitular = "U" 'USUARIO DEL SISTEMAO LA EMPRESA PROPIETARIA
        ' TipoTitular, IdRegistroActual and ModoAddSimple are set before the dialog opens. The ID
        ' is passed as text.
        IdRegistroActual = tbl.Rows(View.FocusedRowHandle).Item("ID_EMPRESA").ToString
        ModoAddSimple = False
        BancosCuentas.ShowDialog()
        ' ShowDialog blocks until the dialog closes. Disposing it afterwards means the next call
        ' shows a new default instance.
        BancosCuentas.Dispose()
    End Sub
End Class
