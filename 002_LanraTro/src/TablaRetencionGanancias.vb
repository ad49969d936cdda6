' Edits two SQL Server tables through two linked DevExpress grids: [RET GAN] holds the types and
' [RET GAN ITEMS] holds the detail rows, keyed by ID_RG. Load builds the shared DataTables tbl and
' tblDetalle once, and later calls refill those same instances in place. Focusing a type reloads
' its details. The ValidateRow handlers write each committed grid row straight to the database:
' inserts take back the identity key and edits issue UPDATEs. The Delete key removes records after
' confirmation, with a type's items removed before the type itself, and closing goes through
' CERRAR.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class TablaRetencionGanancias
    ''' <summary>
    ''' The types grid uses this table as its data source. CreateDataTableTABLA_RG refills this same
    ''' instance, so the grid needs no rebinding after a refresh.
    ''' </summary>
    Dim tbl As New DataTable("RG")
    ''' <summary>
    ''' The details grid uses this table as its data source. CreateDataTableTABLA_DETALLE clears and
    ''' refills it in place each time the focused type changes.
    ''' </summary>
    Dim tblDetalle As New DataTable("DETALLE")
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' A user close is blocked unless CERRAR set m_cancelar first, so the title-bar close box and Alt+F4
    ''' do nothing; only F12 or the Salir button close the form.
    ''' </summary>
    Private Sub TablaRetencionGanancias_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Private Sub TablaRetencionGanancias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()

        End Select
    End Sub
    ''' <summary>
    ''' Order matters here. The False calls add the columns and must run exactly once each before
    ''' any refresh, because adding a column name twice throws. The detail table is first built
    ''' before the types grid has any rows, so the final refresh reloads the details for the type
    ''' that is focused once the types are loaded.
    ''' </summary>
    Private Sub TablaRetencionGanancias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridControlDETALLE.DataSource = CreateDataTableTABLA_DETALLE(False)
        GridControlTIPOSRETENCION.DataSource = CreateDataTableTABLA_RG(False)
        CreateDataTableTABLA_RG(True)
        CreateDataTableTABLA_DETALLE(True)
    End Sub
    ''' <summary>
    ''' Copies a query row into an array whose order matches the columns added by the matching
    ''' CreateDataTable function. A column added there must be added here in the same position, or
    ''' values land in the wrong columns.
    ''' </summary>
    Public Function CreateRow(Tabla As String, dr As DataRow) As Object()
        Select Case Tabla
            Case "RG"
                Return New Object() {dr("ID_RG"), dr("RG")}
            Case "DETALLE"
                Return New Object() {dr("ID"), dr("ID_RG"), dr("IMPONIBLE"), dr("MINIMO"), dr("MAXIMO"), dr("TASA"), dr("EXCEDENTE"), dr("PISO")}
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' With Refrescar False it adds the columns and loads; with True it clears the rows and
    ''' reloads. Any failure is reported through PROCESAR_ERROR, and the table is returned as far as
    ''' it was filled, possibly empty.
    ''' </summary>
    Function CreateDataTableTABLA_RG(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tbl.Columns.Add("ID_RG", GetType(Int32))
            tbl.Columns.Add("RG", GetType(String))
        Else
            tbl.Rows.Clear()
        End If
        ' The reserved 'SIN RETENC' type is left out of the grid, so it never appears here for
        ' editing or deleting.
        Dim sql As String = "Select * from [RET GAN] where RG <> 'SIN RETENC'"
        Dim sqlCon As New SqlConnection(CadenaConexionSQLWindows)
        Dim sqlDA As New SqlDataAdapter(sql, sqlCon)
        Dim dsVendedores As New DataSet("consulta")
        Try
            Try
                ' If the connection fails, the error is reported and the table stays empty.
                sqlCon.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTABLA_RG", Err.Number, ex.Message, True, False)
            End Try
            ' This is reached even when Open failed; the state check then skips the query.
            If sqlCon.State = ConnectionState.Open Then
                Try
                    sqlDA.Fill(dsVendedores, "consulta")
                    sqlCon.Close()
                    ' Rows are copied one by one through CreateRow rather than binding the query's
                    ' table, so the bound table keeps its own typed columns and its instance.
                    For i As Integer = 0 To dsVendedores.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("RG", dsVendedores.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableTABLA_RG", Err.Number, ex.Message, True, False)
                End Try
            End If

            sqlCon.Dispose()
        Catch e As Exception
            PROCESAR_ERROR("CreateDataTableTABLA_RG", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function
    Function CreateDataTableTABLA_DETALLE(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblDetalle.Columns.Add("ID", GetType(Int32))
            tblDetalle.Columns.Add("ID_RG", GetType(Int32))
            tblDetalle.Columns.Add("IMPONIBLE", GetType(Double))
            tblDetalle.Columns.Add("MINIMO", GetType(Double))
            tblDetalle.Columns.Add("MAXIMO", GetType(Double))
            tblDetalle.Columns.Add("TASA", GetType(Double))
            tblDetalle.Columns.Add("EXCEDENTE", GetType(Double))
            tblDetalle.Columns.Add("PISO", GetType(Double))

        Else
            tblDetalle.Rows.Clear()
        End If
        ' Details are selected by the ID_RG of the row focused in the types grid. CInt turns that
        ' value into a plain integer before it is joined into the SQL text.
        Dim sql As String = "Select * from [RET GAN ITEMS] WHERE ID_RG=" & CInt(GridViewTIPOSRETENCION.GetFocusedRowCellValue("ID_RG"))
        Dim sqlCon As New SqlConnection(CadenaConexionSQLWindows)
        Dim sqlDA As New SqlDataAdapter(sql, sqlCon)
        Dim dsVendedores As New DataSet("DETALLE")
        Try
            Try
                sqlCon.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTABLA_DETALLE", Err.Number, ex.Message, True, False)
            End Try
            If sqlCon.State = ConnectionState.Open Then
                Try
                    sqlDA.Fill(dsVendedores, "DETALLE")
                    sqlCon.Close()
                    For i As Integer = 0 To dsVendedores.Tables("DETALLE").Rows.Count - 1
                        tblDetalle.Rows.Add(CreateRow("DETALLE", dsVendedores.Tables("DETALLE").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableTABLA_DETALLE", Err.Number, ex.Message, True, False)
                End Try
            End If
            sqlCon.Dispose()
        Catch e As Exception
            PROCESAR_ERROR("CreateDataTableTABLA_DETALLE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblDetalle
    End Function
#Region "RG"
    '-----------------------------TIPOS DE RG------------------------------
    Private Sub GridViewTIPOSRETENCION_InvalidRowException(sender As Object, e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewTIPOSRETENCION.InvalidRowException
        ' NoAction stops the grid from showing its own error dialog when ValidateRow marks a row
        ' invalid. The column error or message box set in ValidateRow is what the user sees
        ' instead.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    Private Sub GridViewTIPOSRETENCION_KeyDown(sender As Object, e As KeyEventArgs) Handles GridViewTIPOSRETENCION.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ELIMINAR_FILA_ACTUAL_RG()
        End Select
    End Sub
    Private Sub GridViewTIPOSRETENCION_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewTIPOSRETENCION.ValidateRow
        Dim _view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        _view.ClearColumnErrors()

        ' In VB, comparing a string with Nothing tests for an empty string, so a DBNull or a blank
        ' description both fail here.
        If e.Row.Item("RG").ToString = Nothing Then
            _view.SetColumnError(_view.Columns("RG"), "Debe ingresar al menos una descripción.")
            e.Valid = False
            Exit Sub
        End If

        ' No other row may have the same description. An edited row leaves its own stored record
        ' out of the count; a new row has no ID_RG yet, and 0 leaves none out.
        Dim idPropio As Object = 0
        If Not _view.IsNewItemRow(_view.FocusedRowHandle) Then idPropio = e.Row.Item("ID_RG")

        ' si ya existe ...
        If DEVOLUCION_PRIMARIA_PARAMETROS("Select COUNT(*) from [RET GAN] WHERE RG=@p0 AND ID_RG<>@p1", e.Row.Item("RG").ToString, idPropio) > 0 Then
            XtraMessageBox.Show("El registro ya se encuentra ingresado, debe verificar dicha información.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Valid = False
            Exit Sub
        End If

        'Validate Data Table
        If e.RowHandle < 0 Then
            ' row has been added
            Try
                ' The key generated by this same insert is taken as the key of the row.
                e.Row.Item("ID_RG") = DEVOLUCION_PRIMARIA_PARAMETROS("insert into [RET GAN] (RG) values (@p0); SELECT CAST(SCOPE_IDENTITY() AS INT)", e.Row.Item("RG").ToString)
            Catch ex As Exception
                PROCESAR_ERROR("GridViewTIPOSRETENCION_ValidateRow", Err.Number, ex.Message, True, False)
                ' The new row stays invalid and without a key, so it is not committed to the table
                ' until the insert succeeds.
                e.Valid = False
            End Try

        End If
        ' A non-negative handle is an existing row. The description is joined into the SQL with
        ' each single quote doubled, so O'BRIEN becomes 'O''BRIEN'. A False from EJECUTAR_SQL
        ' keeps the row in edit, and an exception is wrapped and rethrown.
        If e.RowHandle > -1 Then
            ' row has been edited 
            Try
                If EJECUTAR_SQL("update [RET GAN] set RG='" & e.Row.Item("RG").ToString.Replace("'", "''") & "' WHERE ID_RG=" & e.Row.Item("ID_RG").ToString) = False Then e.Valid = False : Exit Sub
            Catch ex As Exception
                Throw New Exception("Update error :" + ex.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Only a real data row reloads the details. The new-item row, or no focus at all, has a
    ''' negative handle.
    ''' </summary>
    Private Sub GridViewTIPOSRETENCION_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewTIPOSRETENCION.FocusedRowChanged
        If GridViewTIPOSRETENCION.FocusedRowHandle >= 0 Then
            CreateDataTableTABLA_DETALLE(True)
        End If
    End Sub
    Private Sub GridViewDETALLE_InvalidRowException(sender As Object, e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewDETALLE.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    Private Sub GridViewDETALLE_KeyDown(sender As Object, e As KeyEventArgs) Handles GridViewDETALLE.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ELIMINAR_FILA_ACTUAL_DETALLE()
        End Select
    End Sub
    Private Sub GridViewDETALLE_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewDETALLE.ValidateRow
        Dim _view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        _view.ClearColumnErrors()

        ' Blank amount cells become 0 before saving, so both the insert and the update send a
        ' number for each of the six amounts.
        If e.Row.Item("IMPONIBLE").ToString = Nothing Then
            e.Row.Item("IMPONIBLE") = 0
        End If
        If e.Row.Item("MINIMO").ToString = Nothing Then
            e.Row.Item("MINIMO") = 0
        End If
        If e.Row.Item("MAXIMO").ToString = Nothing Then
            e.Row.Item("MAXIMO") = 0
        End If
        If e.Row.Item("TASA").ToString = Nothing Then
            e.Row.Item("TASA") = 0
        End If
        If e.Row.Item("EXCEDENTE").ToString = Nothing Then
            e.Row.Item("EXCEDENTE") = 0
        End If
        If e.Row.Item("PISO").ToString = Nothing Then
            e.Row.Item("PISO") = 0
        End If
        'Validate Data Table
        If e.RowHandle < 0 Then
            ' row has been added
            Try
                ' The parent key comes from the row focused in the types grid, so a detail is
                ' attached to whichever type is selected above. The identity produced by this same
                ' insert becomes the row's ID.
                e.Row.Item("ID") = DEVOLUCION_PRIMARIA_PARAMETROS("insert into [RET GAN ITEMS] (ID_RG,IMPONIBLE,MINIMO,MAXIMO,TASA,EXCEDENTE,PISO) values (@p0,@p1,@p2,@p3,@p4,@p5,@p6); SELECT CAST(SCOPE_IDENTITY() AS INT)", CInt(GridViewTIPOSRETENCION.GetFocusedRowCellValue("ID_RG")), GridViewDETALLE.GetFocusedRowCellValue("IMPONIBLE"), GridViewDETALLE.GetFocusedRowCellValue("MINIMO"), GridViewDETALLE.GetFocusedRowCellValue("MAXIMO"), GridViewDETALLE.GetFocusedRowCellValue("TASA"), GridViewDETALLE.GetFocusedRowCellValue("EXCEDENTE"), GridViewDETALLE.GetFocusedRowCellValue("PISO"))
            Catch ex As Exception
                PROCESAR_ERROR("GridViewDETALLE_ValidateRow", Err.Number, ex.Message, True, False)
                e.Valid = False
            End Try

        End If
        ' Edits are saved by ID, with each amount passed through FORMATO_IMPORTE before it is
        ' joined into the SQL text. Failure handling matches the types grid.
        If e.RowHandle > -1 Then
            ' row has been edited
            Try
                If EJECUTAR_SQL("update [RET GAN ITEMS] set IMPONIBLE=" & FORMATO_IMPORTE(e.Row.Item("IMPONIBLE").ToString) & ",MINIMO=" & FORMATO_IMPORTE(e.Row.Item("MINIMO").ToString) & ",MAXIMO=" & FORMATO_IMPORTE(e.Row.Item("MAXIMO").ToString) & ",TASA=" & FORMATO_IMPORTE(e.Row.Item("TASA").ToString) & ",EXCEDENTE=" & FORMATO_IMPORTE(e.Row.Item("EXCEDENTE").ToString) & ",PISO=" & FORMATO_IMPORTE(e.Row.Item("PISO").ToString) & " WHERE ID=" & e.Row.Item("ID").ToString) = False Then e.Valid = False : Exit Sub
            Catch ex As Exception
                Throw New Exception("Update error :" + ex.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Deletes the focused type and its detail records after confirmation. It exits when nothing is
    ''' focused, on the new-item row, and on the reserved 'SIN RETENC' type.
    ''' </summary>
    Sub ELIMINAR_FILA_ACTUAL_RG()
        Dim _view As DevExpress.XtraGrid.Views.Grid.GridView
        Dim _viewDET As DevExpress.XtraGrid.Views.Grid.GridView
        _view = GridControlTIPOSRETENCION.FocusedView
        _viewDET = GridControlDETALLE.FocusedView
        If _view.FocusedRowHandle < 0 Then Exit Sub
        If _view.IsNewItemRow(_view.FocusedRowHandle) Then Exit Sub

        If _view.GetRowCellValue(_view.FocusedRowHandle, "RG") = "SIN RETENC" Then
            XtraMessageBox.Show("El registro no se puede modificar, se encuentra reservado por el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If XtraMessageBox.Show("Desea eliminar el registro [ " & _view.GetRowCellValue(_view.FocusedRowHandle, "RG") & " ] ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Detail records go before the type, and the type is kept if that delete fails. The check
        ' only asks whether the details grid has a focused row; when it has none, no detail DELETE
        ' is sent.
        If _viewDET.FocusedRowHandle >= 0 Then
            ' Only the focused detail row leaves the grid here. The refresh at the end reloads the
            ' details for whichever type is focused after the delete.
            If ELIMINAR_REGISTRO_GENERAL("DELETE from [RET GAN ITEMS] where ID_RG=" & _view.GetRowCellValue(_view.FocusedRowHandle, "ID_RG")) = False Then Exit Sub Else _viewDET.DeleteRow(_viewDET.FocusedRowHandle) : _viewDET.LayoutChanged()
        End If
        If ELIMINAR_REGISTRO_GENERAL("DELETE from [RET GAN] where ID_RG=" & _view.GetRowCellValue(_view.FocusedRowHandle, "ID_RG")) = False Then Exit Sub Else _view.DeleteRow(_view.FocusedRowHandle) : _view.LayoutChanged()

        CreateDataTableTABLA_DETALLE(True)
    End Sub
    ''' <summary>
    ''' Deletes the focused detail row by ID after confirmation. Details of the reserved type are
    ''' refused by checking the type focused in the upper grid.
    ''' </summary>
    Sub ELIMINAR_FILA_ACTUAL_DETALLE()
        Dim _view As DevExpress.XtraGrid.Views.Grid.GridView
        _view = GridControlDETALLE.FocusedView
        If _view.FocusedRowHandle < 0 Then Exit Sub
        If _view.IsNewItemRow(_view.FocusedRowHandle) Then Exit Sub

        If GridViewTIPOSRETENCION.GetRowCellValue(GridViewTIPOSRETENCION.FocusedRowHandle, "RG") = "SIN RETENC" Then
            XtraMessageBox.Show("El registro no se puede modificar, se encuentra reservado por el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If ELIMINAR_REGISTRO_GENERAL("DELETE from [RET GAN ITEMS] where ID=" & _view.GetRowCellValue(_view.FocusedRowHandle, "ID")) = False Then Exit Sub Else _view.DeleteRow(_view.FocusedRowHandle) : _view.LayoutChanged()
    End Sub
#End Region
#Region "BOTONES COMUNES DE TODOS LOS FORMULARIOS"
    ''' <summary>
    ''' m_cancelar is never reset, so once it is set, any later close of this form goes through.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Buttons are told apart by their caption text, so renaming the caption stops this match.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
#End Region
End Class
