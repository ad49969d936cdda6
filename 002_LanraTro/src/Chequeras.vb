' A DevExpress grid form for listing, adding, editing and deleting checkbooks stored in the
' CHEQUERAS table, each tied to one of the user's own bank accounts. On load, a lookup DataTable
' of bank accounts and a grid DataTable of checkbooks are filled from SQL Server through
' CreateRow, which copies each query row into the form's own column layout. Nothing is saved
' through the DataTables: ValidateRow checks a finished row and sends its own INSERT or UPDATE,
' and the Delete key checks for issued cheques before sending a DELETE. ValidatingEditor blocks
' edits to key columns of saved rows and suggests DESDE and PROXIMO for new ones. Closing goes
' through CERRAR, which sets m_cancelar so FormClosing lets the close through.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System
Imports System.Data.SqlClient

Public Class Chequeras

    ''' <summary>
    ''' The grid's data source. Its columns are created only by the first call of
    ''' CreateDataTableTABLA with Refrescar False, and later calls just clear and refill its rows.
    ''' Its column order must match the array that CreateRow builds for "CHEQUERAS".
    ''' </summary>
    Private tbl As DataTable = New DataTable("CHEQUERAS")
    ''' <summary>
    ''' The bank-account lookup's data source, built the same way by CreateDataTableBP. Its column
    ''' order matches CreateRow's "BANCO-CUENTA" array.
    ''' </summary>
    Private tblBP As DataTable = New DataTable("BANCO-CUENTA")
    ''' <summary>
    ''' Only CERRAR sets this. Once it is True, FormClosing no longer cancels a user close.
    ''' </summary>
    Private m_cancelar As Boolean = False

    Private Sub Chequeras_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any user close that does not go through CERRAR, such as the title-bar button or Alt+F4, is
        ' cancelled.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : Exit Sub
    End Sub

    Private Sub Chequeras_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 goes through CERRAR, the same path as the "(F12) Salir" button, so the close is not
        ' cancelled.
        If e.KeyCode = Keys.F12 Then Me.CERRAR()
    End Sub

    Private Sub Chequeras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lookup is filled first so the bank column can show names as soon as the grid gets
        ' its rows.
        Me.RepositoryItemGridLookUpEditBP.DataSource = Me.CreateDataTableBP(False)
        Me.GridControlCHEQUERAS.DataSource = Me.CreateDataTableTABLA(False)
        ' Clears the rows just loaded and refills them from a second query. The grid stays bound
        ' because the same tbl instance is returned each time.
        Me.CreateDataTableTABLA(True)
    End Sub

    ''' <summary>
    ''' Returns the row's values in the column order of the named local table, because Rows.Add maps
    ''' an object array by position. A column added to either table must be added here at the same
    ''' index. An unknown table name returns Nothing. A field missing from dr throws, and the
    ''' caller's inner Catch handles it.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "CHEQUERAS"
                ' New Object(8) has nine slots, indices 0 to 8, one for each CHEQUERAS column.
                Dim values As Object() = New Object(8) _
               {dr("ID_CH"), _
                dr("ID_BC"), _
                dr("DESDE"), _
                dr("HASTA"), _
                dr("TIPO"), _
                dr("PROXIMO"), _
                dr("DESCRIPCION"), _
                dr("NUM_AUT"), _
                dr("USADA_B")}
                Return values
            Case "BANCO-CUENTA"
                ' New Object(2) has three slots, for the three BANCO-CUENTA columns.
                Dim values As Object() = New Object(2) _
               {dr("ID_BC"), _
                dr("BANCO_COMPLETO"), _
                dr("NRO_CBU")}
                Return values

        End Select
        Return Nothing
    End Function


    Function CreateDataTableBP(ByVal Refrescar As Boolean) As DataTable
        ' Refrescar False adds the three columns and must happen only once per form. A second
        ' False call would try to add existing column names and throw, outside any Try.
        If Refrescar Then Me.tblBP.Rows.Clear() Else Me.tblBP.Columns.Add("ID_BC", GetType(Integer)) : Me.tblBP.Columns.Add("BANCO_COMPLETO", GetType(String)) : Me.tblBP.Columns.Add("NRO_CBU", GetType(String))

        Dim DbConn As SqlConnection
        Dim DbData As SqlDataAdapter
        Dim DbDS As DataSet
        Dim contador As Integer


        Dim CadenaSQL As String = "Select ID_BC,BANCO_COMPLETO,NRO_CBU from [VISTA BANCO-CUENTA-PROPIAS]"
        DbConn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        DbData = New SqlDataAdapter(CadenaSQL, DbConn)
        DbDS = New DataSet("consulta")
        Try
            Try
                DbConn.Open()
            Catch exConexion As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableBP", Err.Number, exConexion.Message, True, False)
            End Try
            ' A failed Open is reported through PROCESAR_ERROR. The fill is then skipped, and the
            ' table comes back with no rows.
            If DbConn.State = ConnectionState.Open Then
                Try
                    DbData.Fill(DbDS, "consulta")
                    ' The connection is closed as soon as the adapter has filled the DataSet. The
                    ' copy below works on the DataSet only.
                    DbConn.Close()

                    For contador = 0 To DbDS.Tables("consulta").Rows.Count - 1
                        tblBP.Rows.Add(Me.CreateRow("BANCO-CUENTA", DbDS.Tables("consulta").Rows(contador)))
                    Next
                    ' Lookup view columns are added only on the first build, so a refresh does not
                    ' add them twice. ID_BC stays as a hidden field because it is the editor's
                    ' value member.
                    If Not Refrescar Then
                        Dim bid_bc As DevExpress.XtraGrid.Columns.GridColumn = DirectCast(Me.RepositoryItemGridLookUpEditBP.View, DevExpress.XtraGrid.Views.Base.ColumnView).Columns.AddField("ID_BC")
                        bid_bc.VisibleIndex = 0
                        bid_bc.Caption = "?"
                        bid_bc.Visible = False

                        Dim bbanco_completo As DevExpress.XtraGrid.Columns.GridColumn = DirectCast(Me.RepositoryItemGridLookUpEditBP.View, DevExpress.XtraGrid.Views.Base.ColumnView).Columns.AddField("BANCO_COMPLETO")
                        bbanco_completo.VisibleIndex = 1
                        bbanco_completo.Caption = "Banco Propio"

                        Dim bnro_cbu As DevExpress.XtraGrid.Columns.GridColumn = DirectCast(Me.RepositoryItemGridLookUpEditBP.View, DevExpress.XtraGrid.Views.Base.ColumnView).Columns.AddField("NRO_CBU")
                        bnro_cbu.VisibleIndex = 2
                        bnro_cbu.Caption = "CBU"
                    End If

                    ' Reassigned on every call. The grid cell stores ID_BC, and the editor shows
                    ' BANCO_COMPLETO, or NullText when the cell has no value.
                    With Me.RepositoryItemGridLookUpEditBP
                        .DataSource = tblBP
                        .NullText = "[Elija un Banco]"
                        .ValueMember = "ID_BC"
                        .DisplayMember = "BANCO_COMPLETO"
                    End With
                Catch excepcionError As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableBP", Err.Number, excepcionError.Message, True, False)
                End Try
            End If
            ' Reached only when no exception escapes the inner blocks. An exception outside them
            ' goes to the outer Catch, which reports it through the VB Err object and then clears
            ' it.
            DbConn.Dispose()
        Catch ExConnection As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableBP", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Always returns the same tblBP instance. After a failed open or fill it may have no rows,
        ' or only the rows copied before the error.
        Return tblBP


    End Function

    Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As DataTable
        If Refrescar Then Me.tbl.Rows.Clear() Else Me.tbl.Columns.Add("ID_CH", GetType(Integer)) : Me.tbl.Columns.Add("ID_BC", GetType(Integer)) : Me.tbl.Columns.Add("DESDE", GetType(Double)) : Me.tbl.Columns.Add("HASTA", GetType(Double)) : Me.tbl.Columns.Add("TIPO", GetType(String)) : Me.tbl.Columns.Add("PROXIMO", GetType(Double)) : Me.tbl.Columns.Add("DESCRIPCION", GetType(String)) : Me.tbl.Columns.Add("NUM_AUT", GetType(Boolean)) : Me.tbl.Columns.Add("USADA_B", GetType(Boolean))

        Dim DbConn As SqlConnection
        Dim DbData As SqlDataAdapter
        Dim DbDS As DataSet
        Dim contador As Integer

        ' All columns are read, but CreateRow picks fields by name, so extra table columns are
        ' ignored.
        Dim CadenaSQL As String = "Select * from [CHEQUERAS]"

        DbConn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        DbData = New SqlDataAdapter(CadenaSQL, DbConn)
        DbDS = New DataSet("consulta")
        Try
            Try
                DbConn.Open()
            Catch exConexion As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, exConexion.Message, True, False)
            End Try
            If DbConn.State = ConnectionState.Open Then
                Try
                    ' If the copy fails partway, the rows already added stay in tbl, and the error
                    ' is reported at the Catch below.
                    DbData.Fill(DbDS, "consulta")
                    DbConn.Close()
                    For contador = 0 To DbDS.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(Me.CreateRow("CHEQUERAS", DbDS.Tables("consulta").Rows(contador)))
                    Next

                Catch excepcionError As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, excepcionError.Message, True, False)
                End Try
            End If
            DbConn.Dispose()
        Catch ExConnection As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    Private Sub GridViewCHEQUERAS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewCHEQUERAS.InitNewRow
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Seeds USADA_B so a new row is not left empty. ValidateRow maps an empty USADA_B text to
        ' 1, since unlike NUM_AUT it has no empty-text test.
        view.SetFocusedRowCellValue(view.Columns("USADA_B"), 0)
    End Sub

    Private Sub GridViewCHEQUERAS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewCHEQUERAS.InvalidRowException
        ' Suppresses the grid's own dialog when ValidateRow marks a row invalid. The column error
        ' set there becomes the user's only feedback, and the row stays in edit.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewCHEQUERAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCHEQUERAS.KeyDown
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Negative handles, such as the new-item row, are never deleted from here.
        If view.FocusedRowHandle < 0 Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            ' The "0" prefix makes an empty or null ID read as 0. For example, ID 15 becomes "015"
            ' and then 15.
            Dim vid_ch As Integer = CInt("0" & view.GetRowCellValue(view.FocusedRowHandle, "ID_CH")).ToString
            Try
                ' Any reference to this checkbook in OP-VALORES blocks the delete.
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_CH from [OP-VALORES] where ID_CH=" & vid_ch) > 0 Then
                    XtraMessageBox.Show("La chequera no se puede eliminar, ya se emitieron cheques con la misma.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Also blocks the delete when VP has any voucher for the same bank account
                ' numbered at or above DESDE. The count has no upper bound at HASTA. For example,
                ' with DESDE 1001 and a VP row of 1500 for that account, the count is 1 and the
                ' message at the Else is shown.
                If USR_SQL.CANTIDAD_REGISTROS("Select NRO_COMPROBANTE,ID_BP from [VP] where NRO_COMPROBANTE >= " & view.GetRowCellValue(view.FocusedRowHandle, "DESDE").ToString & " AND ID_BP=" & view.GetRowCellValue(view.FocusedRowHandle, "ID_BC").ToString) < 1 Then
                    If XtraMessageBox.Show("Desea borrar la chequera ( " & view.GetRowCellValue(view.FocusedRowHandle, "DESCRIPCION") & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The database row is deleted first. The grid row is removed only if that
                        ' succeeds, so the grid and the table stay in step.
                        If Not USR_SQL.EJECUTAR_SQL("delete from [CHEQUERAS] where ID_CH=" & vid_ch) Then
                            XtraMessageBox.Show("No se pudo eliminar la chequera.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        view.DeleteRow(view.FocusedRowHandle)
                    End If
                Else
                    XtraMessageBox.Show("La chequera no se puede eliminar, ya se emitieron cheques con la misma.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                ' Wraps the error and rethrows it, so the exception leaves the key handler.
                Throw New Exception("Delete error: " & ex.ToString())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure sets one column error, marks the row invalid
    ''' and exits, so only one problem shows at a time. A row that passes every check is written to
    ''' the database here.
    ''' </summary>
    Private Sub GridViewCHEQUERAS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewCHEQUERAS.ValidateRow
        Dim sSQL As String
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        view.ClearColumnErrors()

        ' In VB, a String compared with = to Nothing is compared to an empty string, so a DBNull
        ' cell, whose text is empty, fails here. Text starting with "[" is also rejected.
        If e.Row().Item("ID_BC").ToString = Nothing Or e.Row().Item("ID_BC").ToString.StartsWith("[") Then
            view.SetColumnError(view.Columns("ID_BC"), "Debe ingresar al menos un banco.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row().Item("DESDE").ToString = Nothing Then
            view.SetColumnError(view.Columns("DESDE"), "Debe ingresar un número válido.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row().Item("HASTA").ToString = Nothing Then
            view.SetColumnError(view.Columns("HASTA"), "Debe ingresar un número válido.")
            e.Valid = False
            Exit Sub
        End If

        ' For example, DESDE 1001 and HASTA 1050 pass, but DESDE 1051 with HASTA 1050 fails.
        If CInt(e.Row().Item("DESDE").ToString) > CInt(e.Row().Item("HASTA").ToString) Then
            view.SetColumnError(view.Columns("DESDE"), "El rango de números de la chequera es inválido, verifique la información.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row().Item("TIPO").ToString = Nothing Then
            view.SetColumnError(view.Columns("TIPO"), "Debe ingresar el tipo de cheques a utilizar en la chequera.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row().Item("PROXIMO").ToString = Nothing Then
            view.SetColumnError(view.Columns("PROXIMO"), "Debe ingresar número válido de cheque a emitir.")
            e.Valid = False
            Exit Sub
        End If

        ' PROXIMO must lie within DESDE..HASTA inclusive. With 1001..1050, both 1000 and 1051
        ' fail, and the error is shown on the DESDE column.
        If CInt(e.Row().Item("PROXIMO").ToString) > CInt(e.Row().Item("HASTA").ToString) Or CInt(e.Row().Item("PROXIMO").ToString) < CInt(e.Row().Item("DESDE").ToString) Then
            view.SetColumnError(view.Columns("DESDE"), "El próximo número disponible de la chequera es inválido, verifique la información.")
            e.Valid = False
            Exit Sub
        End If

        Dim vDESCRIPCION As String
        ' Fetches the description of the newest checkbook with the same name. Quotes in the name
        ' are doubled to keep the SQL literal intact.
        vDESCRIPCION = USR_SQL.DEVOLUCION_PRIMARIA_SQL("SELECT top 1 ID_CH,DESCRIPCION FROM [CHEQUERAS] WHERE DESCRIPCION='" & e.Row().Item("DESCRIPCION").ToString.Replace("'", "''") & "' ORDER BY ID_CH DESC", "DESCRIPCION")

        ' The duplicate-name check applies only to rows not yet saved, those with a null ID_CH, so
        ' a saved row may keep its own name.
        If vDESCRIPCION = e.Row().Item("DESCRIPCION").ToString And IsDBNull(e.Row().Item("ID_CH")) Then
            XtraMessageBox.Show("El nombre de la chequera ya se encuentra ingresada, ingrese la misma con otro nombre.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            view.SetColumnError(view.Columns("DESCRIPCION"), "El nombre de la chequera ya se encuentra ingresada, ingrese la misma con otro nombre.")
            e.Valid = False
            Exit Sub
        End If

        ' Rejects a new row when any checkbook for the same bank and type already overlaps the
        ' entered range.
        If view.IsNewItemRow(e.RowHandle) Then
            ' Two ranges overlap when each starts no later than the other ends. For example, an
            ' existing 1001–1050 and a new 1040–1100 give 1001 <= 1100 and 1050 >= 1040, so the
            ' count is 1 and the row is rejected.
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_BC,DESDE,HASTA,TIPO from [CHEQUERAS] where ID_BC=" & e.Row().Item("ID_BC").ToString & " and DESDE <= " & e.Row().Item("HASTA").ToString & " and HASTA >= " & e.Row().Item("DESDE").ToString & " and TIPO='" & e.Row().Item("TIPO").ToString.Replace("'", "''") & "'") > 0 Then
                view.SetColumnError(view.Columns("DESDE"), "El rango de valores ya fué utilizado para esta cuenta bancaria.")
                e.Valid = False
                Exit Sub
            End If
        End If

        Dim NumeroHASTA As String
        Dim ProximoNumero As Integer
        If view.IsNewItemRow(e.RowHandle) Then
            ' Reads HASTA of the newest checkbook with the same bank, type and name. The code
            ' treats the text "..." as no such row.
            NumeroHASTA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("SELECT top 1 ID_CH,ID_BC,HASTA,TIPO FROM [CHEQUERAS] WHERE ID_BC=" & e.Row().Item("ID_BC").ToString & " and TIPO='" & e.Row().Item("TIPO").ToString.Replace("'", "''") & "' and DESCRIPCION='" & e.Row().Item("DESCRIPCION").ToString.Replace("'", "''") & "' ORDER BY ID_CH DESC", "HASTA")

            If NumeroHASTA <> "..." Then
                ' For example, a previous HASTA of 1050 requires the new DESDE to be exactly 1051.
                ProximoNumero = CInt(NumeroHASTA) + 1
                If CInt(e.Row().Item("DESDE").ToString) <> ProximoNumero Then
                    view.SetColumnError(view.Columns("DESDE"), "El número ingresado no es concecutivo con respecto a la última chequera ingresada.")
                    e.Valid = False
                    Exit Sub
                End If
            End If

        End If

        ' Only the texts False and Falso give 0, as does an empty NUM_AUT. Every other value gives 1.
        Dim numautolocal As Integer = If(e.Row().Item("NUM_AUT").ToString = "False" Or e.Row().Item("NUM_AUT").ToString = "Falso" Or e.Row().Item("NUM_AUT").ToString = "", 0, 1)
        ' Note that an empty USADA_B text yields 1 here, which is why InitNewRow seeds the column.
        Dim USADA_Blocal As Integer = If(e.Row().Item("USADA_B").ToString = "False" Or e.Row().Item("USADA_B").ToString = "Falso", 0, 1)

        If view.IsNewItemRow(e.RowHandle) Then

            Try
                ' DESDE and HASTA go through CInt before use, and text values have their single
                ' quotes doubled. PROXIMO is inserted as a quoted literal, which SQL Server has to
                ' convert to the column's type.
                sSQL = "insert into [CHEQUERAS] (ID_BC,DESDE,HASTA,TIPO,PROXIMO,DESCRIPCION,NUM_AUT,USADA_B) values (" & _
                        e.Row().Item("ID_BC").ToString & "," & _
                        CInt(e.Row().Item("DESDE").ToString) & "," & _
                        CInt(e.Row().Item("HASTA").ToString) & ",'" & _
                        e.Row().Item("TIPO").ToString.Replace("'", "''") & "','" & _
                        e.Row().Item("PROXIMO").ToString & "','" & _
                        e.Row().Item("DESCRIPCION").ToString.Replace("'", "''") & "'," & _
                        numautolocal & "," & USADA_Blocal & ")"

                If Not USR_SQL.EJECUTAR_SQL(sSQL) Then
                    Stop
                End If

                ' Reads back the ID_CH of the row just inserted, found by its bank and unique
                ' description, and stores it in the grid row, so later edits of this row take the
                ' update branch keyed on ID_CH.
                e.Row().Item("ID_CH") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_CH from [CHEQUERAS] where ID_BC=@p0 and DESCRIPCION=@p1 ORDER BY ID_CH DESC", e.Row().Item("ID_BC"), e.Row().Item("DESCRIPCION").ToString)
            Catch ex As Exception
                ' Any failure in the insert or read-back is wrapped and rethrown out of the grid
                ' event.
                Throw New Exception("Insert error: " & ex.ToString())
            End Try

        Else

            Try
                ' Keyed on ID_CH and rewrites every column from the row. ValidatingEditor cancels
                ' edits to ID_BC, DESCRIPCION, DESDE, HASTA and TIPO on saved rows, so through the
                ' editors only PROXIMO, NUM_AUT and USADA_B can change.
                sSQL = "update [CHEQUERAS] set ID_BC=" & e.Row().Item("ID_BC").ToString & _
                    ",DESDE=" & e.Row().Item("DESDE").ToString & _
                    ",HASTA=" & e.Row().Item("HASTA").ToString & _
                    ",TIPO='" & e.Row().Item("TIPO").ToString.Replace("'", "''") & _
                    "',PROXIMO=" & e.Row().Item("PROXIMO").ToString & _
                    ",DESCRIPCION='" & e.Row().Item("DESCRIPCION").ToString.Replace("'", "''") & _
                    "',NUM_AUT=" & numautolocal & _
                    ",USADA_B=" & USADA_Blocal & _
                    " WHERE ID_CH=" & e.Row().Item("ID_CH").ToString
                If Not USR_SQL.EJECUTAR_SQL(sSQL) Then
                    Stop
                End If

            Catch ex As Exception
                ' Update failures are wrapped and rethrown, as for the insert.
                Throw New Exception("Update error :" & ex.ToString())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs per cell before the edited value is committed. On a saved row, CancelUpdateCurrentRow
    ''' throws away all of that row's pending edits, not just this cell, and HideEditor closes the
    ''' editor.
    ''' </summary>
    Private Sub GridViewCHEQUERAS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewCHEQUERAS.ValidatingEditor
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Dim PROXIMO As Integer
        Dim RESULTADO As String

        Select Case view.FocusedColumn.FieldName.ToUpper
            Case "ID_BC"
                If Not view.IsNewItemRow(view.FocusedRowHandle) Then
                    XtraMessageBox.Show("Una vez ingresada la chequera no se puede modificar, elimine la misma e ingresela nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    view.CancelUpdateCurrentRow()
                    view.HideEditor()
                    Exit Sub
                Else
                    If e.Value <> Nothing Then
                        ' Takes HASTA of the newest checkbook for the chosen bank, of any type, to
                        ' suggest the next DESDE.
                        RESULTADO = USR_SQL.DEVOLUCION_PRIMARIA_SQL("SELECT top 1 ID_CH,ID_BC,HASTA,DESCRIPCION FROM [CHEQUERAS] WHERE ID_BC=" & e.Value & " ORDER BY ID_CH DESC", "HASTA")
                        ' When the bank has no checkbook yet, "..." becomes 0, so the suggestion
                        ' is 1. Otherwise, a last HASTA of 1050 gives 1051.
                        If RESULTADO = "..." Then RESULTADO = 0
                        PROXIMO = CInt(RESULTADO) + 1
                        view.SetRowCellValue(view.FocusedRowHandle, "DESDE", PROXIMO)
                    End If
                End If
            Case "DESCRIPCION"
                If Not view.IsNewItemRow(view.FocusedRowHandle) Then
                    XtraMessageBox.Show("Una vez ingresada la chequera no se puede modificar, elimine la misma e ingresela nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    view.CancelUpdateCurrentRow()
                    view.HideEditor()
                    Exit Sub
                End If
            Case "DESDE"
                If Not view.IsNewItemRow(view.FocusedRowHandle) Then
                    XtraMessageBox.Show("Una vez ingresada la chequera no se puede eliminar, elimine la misma e ingresela nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    view.CancelUpdateCurrentRow()
                    view.HideEditor()
                    Exit Sub
                Else
                    ' The first number of a new checkbook also becomes its next cheque to issue,
                    ' which always passes the PROXIMO range check in ValidateRow.
                    view.SetRowCellValue(view.FocusedRowHandle, "PROXIMO", e.Value)
                End If
            Case "HASTA"
                If Not view.IsNewItemRow(view.FocusedRowHandle) Then
                    XtraMessageBox.Show("Una vez ingresada la chequera no se puede eliminar, elimine la misma e ingresela nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    view.CancelUpdateCurrentRow()
                    view.HideEditor()
                    Exit Sub
                End If
            Case "TIPO"
                If Not view.IsNewItemRow(view.FocusedRowHandle) Then
                    XtraMessageBox.Show("Una vez ingresada la chequera no se puede modificar, elimine la misma e ingresela nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    view.CancelUpdateCurrentRow()
                    view.HideEditor()
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so renaming the button would break this match.
        Select Case e.Button.Caption
            Case "(F12) Salir" : Me.CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Set before Close, because Close raises FormClosing, which checks this flag before
        ' allowing the close.
        m_cancelar = True
        Me.Close()
    End Sub

End Class
