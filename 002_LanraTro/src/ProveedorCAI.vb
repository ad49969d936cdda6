''' <summary>
''' Loads the CAI rows whose REFERENCIA equals RefCompras into a DevExpress grid, and writes each
''' new or edited row straight to the [ENTIDADES-CAI] table. On load, CreateDataTableCAI builds the
''' schema of the shared tbl, fills it through CreateRow and binds it to the grid. As the user edits
''' a row, ValidatingEditor pads the number cells. When the user leaves the row,
''' GridViewCAI_ValidateRow checks required fields, the range order, expiry against the server date
''' and duplicate CAIs, then inserts or updates. Closing works only through CERRAR, which sets
''' m_cancelar before Close so that FormClosing lets the close go ahead.
''' </summary>
Public Class ProveedorCAI
    'Datos de La Fila Actual
    Dim IdNexoItemLocal As Integer
    ''' <summary>
    ''' One table per form, returned by every call to CreateDataTableCAI. Columns are added only
    ''' when Refrescar is False, so only the first call may pass False. A second False call would
    ''' add columns that already exist, and DataColumnCollection rejects duplicate names.
    ''' </summary>
    Dim tbl As New DataTable("CAI")
    ''' <summary>
    ''' Used only for the server date in the expiry check. It is set to Nothing when the form
    ''' closes.
    ''' </summary>
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Dim m_cancelar As Boolean = False
    Private Sub ProveedorCAI_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.FG = Nothing
    End Sub

    ''' <summary>
    ''' Only CERRAR sets m_cancelar, so the close box and Alt+F4 are ignored. The user closes the
    ''' form only through F12 or the Salir button.
    ''' </summary>
    Private Sub ProveedorCAI_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub
    Private Sub ProveedorCAI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select

    End Sub
    Private Sub ProveedorCAI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GridControlCAI.DataSource = CreateDataTableCAI(False)
    End Sub

    ''' <summary>
    ''' The values are placed by position, so their order must match the column order in
    ''' CreateDataTableCAI, because Rows.Add(Object()) fills columns in that order. DESDE and HASTA
    ''' go through MASCARA_CEROS with width 8 and TALONARIO with width 4, the same widths
    ''' ValidatingEditor uses for typed values. Any table name other than "CAI" returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "CAI"
                'Crear fila.
                Dim values(8) As Object
                values(0) = dr.Item("ID_PC")
                values(1) = dr.Item("CAI")
                values(2) = USR_SQL.MASCARA_CEROS(dr.Item("DESDE"), 8)
                values(3) = USR_SQL.MASCARA_CEROS(dr.Item("HASTA"), 8)
                values(4) = dr.Item("TIPO")
                values(5) = dr.Item("LETRA")
                values(6) = USR_SQL.MASCARA_CEROS(dr.Item("TALONARIO"), 4)
                values(7) = dr.Item("VENCIMIENTO")
                values(8) = dr.Item("REFERENCIA")

                Return values
        End Select
        Return Nothing 'Si La Tabla Especificada no Existe...

    End Function

    ''' <summary>
    ''' Refrescar True keeps the schema and only clears the rows before reloading. Errors go to
    ''' PROCESAR_ERROR and are not rethrown, so the caller always gets tbl back, possibly with no
    ''' rows.
    ''' </summary>
    Public Function CreateDataTableCAI(ByVal Refrescar As Boolean) As DataTable


        'Crear Columnas.. (Schema)
        'Agrega una columna al DataTable indicando el nombre de la misma y nombre del Campo(OPCIONAL)
        ' NUMERO DE CAI
        If Refrescar = False Then
            tbl.Columns.Add("ID_PC", GetType(Integer))
            tbl.Columns.Add("CAI", GetType(String))
            tbl.Columns.Add("DESDE", GetType(String))
            tbl.Columns.Add("HASTA", GetType(String))
            tbl.Columns.Add("TIPO", GetType(String))
            tbl.Columns.Add("LETRA", GetType(String))
            tbl.Columns.Add("TALONARIO", GetType(String))
            tbl.Columns.Add("VENCIMIENTO", GetType(Date))
            tbl.Columns.Add("REFERENCIA", GetType(String))
        Else
            tbl.Rows.Clear()
        End If



        Dim sqlConnection1 As SqlClient.SqlConnection
        Dim sqlDataadapter1 As SqlClient.SqlDataAdapter
        Dim strSelect As String = "Select * from [ENTIDADES-CAI] where REFERENCIA=@REFERENCIA"
        Dim DataSet1 As DataSet
        sqlConnection1 = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        sqlDataadapter1 = New SqlClient.SqlDataAdapter(strSelect, sqlConnection1)
        ' Replaces a Nothing RefCompras with an empty string, so the parameter always carries a
        ' value.
        sqlDataadapter1.SelectCommand.Parameters.AddWithValue("@REFERENCIA", If(RefCompras, ""))
        DataSet1 = New DataSet("consulta")
        Try
            ' A failed open is reported. The state check below then skips the fill, and the table
            ' comes back with no rows.
            Try
                sqlConnection1.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCAI", Err.Number, ex.Message, True, False)
            End Try
            If sqlConnection1.State = ConnectionState.Open Then
                Try
                    'Rellena dataset con los datos de la consulta.
                    sqlDataadapter1.Fill(DataSet1, "consulta")
                    ' The connection is closed once Fill has buffered the results. The copy loop
                    ' below then works only on the in-memory DataSet.
                    sqlConnection1.Close()
                    Dim i As Integer
                    For i = 0 To DataSet1.Tables("consulta").Rows.Count - 1
                        ' Goes through CreateRow instead of importing the row, so the loaded
                        ' numbers get the same padding as the typed ones.
                        tbl.Rows.Add(CreateRow("CAI", DataSet1.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCAI", Err.Number, ex.Message, True, False)
                End Try
            End If
            sqlConnection1.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCAI", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl

    End Function

    Private Sub GridViewCAI_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewCAI.InvalidRowException
        ' Suppresses the grid's own exception dialog. The user sees the ErrorText and column error
        ' that ValidateRow set, and the row stays invalid until it is corrected.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction

    End Sub

    Private Sub GridViewCAI_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewCAI.ValidatingEditor
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Uppercased so the field name matches whatever its case.
        Dim columna As String = view.FocusedColumn.FieldName.ToUpper
        Select Case columna
            Case "TALONARIO"
                ' Pads while the cell is being committed, so ValidateRow and the SQL see the
                ' padded string.
                e.Value = MASCARA_CEROS(e.Value, 4)
            Case "DESDE"
                e.Value = MASCARA_CEROS(e.Value, 8)
            Case "HASTA"
                e.Value = MASCARA_CEROS(e.Value, 8)

        End Select
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which marks only that column. A
    ''' DBNull cell gives "" from ToString, so blank and null cells fail the same way. Only a row
    ''' that passes every check is saved, by an insert for the new-item row or an update by ID_PC
    ''' otherwise.
    ''' </summary>
    Private Sub GridViewCAI_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewCAI.ValidateRow
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        view.ClearColumnErrors()

        If e.Row("CAI").ToString = "" Then
            e.ErrorText = "El CAI está incompleto."
            e.Valid = False
            view.SetColumnError(view.Columns("CAI"), e.ErrorText)
            Exit Sub
        End If
        If e.Row("TIPO").ToString = "" Then
            e.ErrorText = "Ingrese el tipo de comprobante."
            e.Valid = False
            view.SetColumnError(view.Columns("TIPO"), e.ErrorText)
            Exit Sub
        End If
        If e.Row("LETRA").ToString = "" Then
            e.ErrorText = "Ingrese la letra del comprobante."
            e.Valid = False
            view.SetColumnError(view.Columns("LETRA"), e.ErrorText)
            Exit Sub
        End If
        If e.Row("TALONARIO").ToString = "" Then
            e.ErrorText = "Ingrese el número de talonario."
            e.Valid = False
            view.SetColumnError(view.Columns("TALONARIO"), e.ErrorText)
            Exit Sub
        End If
        If e.Row("DESDE").ToString = "" Then
            e.ErrorText = "Ingrese un número válido."
            e.Valid = False
            view.SetColumnError(view.Columns("DESDE"), e.ErrorText)
            Exit Sub
        End If
        If e.Row("HASTA").ToString = "" Then
            e.ErrorText = "Ingrese un número válido."
            e.Valid = False
            view.SetColumnError(view.Columns("HASTA"), e.ErrorText)
            Exit Sub
        End If
        ' CInt turns the padded strings into numbers, so "00000200" to "00000150" compares as 200
        ' to 150 and is rejected.
        If CInt(e.Row("HASTA")) < CInt(e.Row("DESDE")) Then
            e.ErrorText = "El número HASTA es incorrecto."
            e.Valid = False
            view.SetColumnError(view.Columns("HASTA"), e.ErrorText)
            Exit Sub
        End If
        If e.Row("VENCIMIENTO").ToString = "" Then
            e.ErrorText = "Ingrese una fecha de vencimiento."
            e.Valid = False
            view.SetColumnError(view.Columns("VENCIMIENTO"), e.ErrorText)
            Exit Sub

        End If
        ' The comparison is strict, so a date equal to the server date passes and only an earlier
        ' one fails.
        If CDate(e.Row("VENCIMIENTO")) < CDate(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
            e.ErrorText = "La Fecha de Vencimiento ingresada no es válida."
            e.Valid = False
            view.SetColumnError(view.Columns("VENCIMIENTO"), e.ErrorText)
            Exit Sub
        End If
        'Si existe igual numero de cai para el mismo comprobante, tipo y letra..... => Alerta
        Dim excluirFila As String = ""
        ' For an existing row, ID_PC is passed as the parameter @p0 so the row does not count
        ' itself as a duplicate. For the new-item row the parameter is still passed but the SQL
        ' does not use it.
        If Not view.IsNewItemRow(e.RowHandle) Then excluirFila = " and ID_PC<>@p0"
        Dim sql As String = "Select REFERENCIA,CAI from [ENTIDADES-CAI] where REFERENCIA='" & Replace(RefCompras, "'", "''") & "' and CAI='" & Replace(e.Row("CAI").ToString, "'", "''") & "'" & excluirFila
        ' Counts rows with the same CAI under the same REFERENCIA. Yes runs the range checks
        ' below, and No rejects the row on the CAI column.
        If DEVOLUCION_PRIMARIA_PARAMETROS("Select COUNT(*) from (" & sql & ") t", e.Row("ID_PC")) > 0 Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("El Número de C.A.I. se encuentra Repetido. Desea ingresarlo de todas maneras ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                'Si existe igual talonario para el mismo comprobante, tipo y letra y talonario..... hasta 8 digitos => Error
                sql = "Select CAI,TIPO,TALONARIO,DESDE,HASTA from [ENTIDADES-CAI] where CAI='" & Replace(e.Row("CAI").ToString, "'", "''") & _
                    "' and TIPO='" & e.Row("TIPO").ToString & "' and TALONARIO='" & Replace(e.Row("TALONARIO").ToString, "'", "''") & "' and DESDE >=" & CInt(e.Row("DESDE").ToString) & " and HASTA <=" & CInt(e.Row("HASTA").ToString) & excluirFila
                If DEVOLUCION_PRIMARIA_PARAMETROS("Select COUNT(*) from (" & sql & ") t", e.Row("ID_PC")) > 0 Then
                    e.ErrorText = "El Número de Comprobante Hasta ingresado no es Válido."
                    e.Valid = False
                    view.SetColumnError(view.Columns("HASTA"), e.ErrorText)
                    Exit Sub
                End If

                'Si existe igual talonario para el mismo comprobante, tipo y letra y talonario..... hasta 8 digitos => Error
                sql = "Select CAI,TIPO,TALONARIO,DESDE,HASTA from [ENTIDADES-CAI] where CAI='" & Replace(e.Row("CAI").ToString, "'", "''") & _
                    "' and TIPO='" & e.Row("TIPO").ToString & "' and TALONARIO='" & Replace(e.Row("TALONARIO").ToString, "'", "''") & "' and DESDE <=" & CInt(e.Row("HASTA").ToString) & " and HASTA >=" & CInt(e.Row("DESDE").ToString) & excluirFila
                If DEVOLUCION_PRIMARIA_PARAMETROS("Select COUNT(*) from (" & sql & ") t", e.Row("ID_PC")) > 0 Then
                    e.ErrorText = "El Número de Comprobante Desde ingresado no es Válido."
                    e.Valid = False
                    view.SetColumnError(view.Columns("DESDE"), e.ErrorText)
                    Exit Sub
                End If
            Else
                e.ErrorText = "El Número de C.A.I. se encuentra Repetido."
                e.Valid = False
                view.SetColumnError(view.Columns("CAI"), e.ErrorText)
                Exit Sub
            End If
            'Si existe igual talonario para el mismo comprobante, tipo y letra .....hasta 4 digitos
            sql = "Select CAI,TIPO,TALONARIO,LETRA,DESDE,HASTA from [ENTIDADES-CAI] where CAI='" & Replace(e.Row("CAI").ToString, "'", "''") & _
                "' and TIPO='" & e.Row("TIPO").ToString & "' and TALONARIO='" & Replace(e.Row("TALONARIO").ToString, "'", "''") & _
                "' and LETRA='" & e.Row("LETRA").ToString & "' and DESDE >=" & CInt(e.Row("DESDE").ToString) & " and HASTA <=" & CInt(e.Row("HASTA").ToString)
            If CANTIDAD_REGISTROS(sql) > 0 Then
            End If
        End If

        ' The new-item row has no ID_PC yet, so it takes the insert branch. After the insert, the
        ' newest ID_PC with the same REFERENCIA and CAI is read back into the row, so later edits
        ' of that row take the update branch.
        If view.IsNewItemRow(e.RowHandle) Then
            'New Record. Crear CAI.
            Try
                ' EJECUTAR_SQL returning False marks the row invalid and keeps it in the grid. An
                ' exception is instead wrapped with its full text and rethrown.
                If EJECUTAR_SQL("insert into [ENTIDADES-CAI] (CAI,DESDE,HASTA,TIPO,LETRA,TALONARIO,VENCIMIENTO,REFERENCIA) values ('" & Replace(e.Row("CAI").ToString, "'", "''") & "'," & CInt(e.Row("DESDE").ToString) & "," & CInt(e.Row("HASTA").ToString) & ",'" & e.Row("TIPO").ToString & "','" & e.Row("LETRA").ToString & "'," & CInt(e.Row("TALONARIO").ToString) & ",'" & FORMATO_FECHA(e.Row("VENCIMIENTO").ToString) & "','" & Replace(RefCompras, "'", "''") & "')") = False Then
                    e.ErrorText = "No se pudo guardar el C.A.I."
                    e.Valid = False
                    Exit Sub
                End If
                'Actualizar ID
                e.Row("ID_PC") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_PC from [ENTIDADES-CAI] where REFERENCIA=@p0 and CAI=@p1 ORDER BY ID_PC DESC", RefCompras & "", e.Row("CAI").ToString)

            Catch exs As Exception
                Throw New Exception("Insert error: " & exs.ToString)

            End Try

        Else

            Dim strSQL As String = ""
            Try


                ' REFERENCIA is not in the SET list, so a saved row stays with the entity it was
                ' created under. The row is found only by ID_PC.
                strSQL = "update [ENTIDADES-CAI] set CAI='" & Replace(e.Row("CAI").ToString, "'", "''") & "',DESDE=" & CInt(e.Row("DESDE").ToString) & ",HASTA=" & CInt(e.Row("HASTA").ToString) & ",TIPO='" & e.Row("TIPO").ToString & "',LETRA='" & e.Row("LETRA").ToString & "',TALONARIO=" & CInt(e.Row("TALONARIO").ToString) & ",VENCIMIENTO='" & FORMATO_FECHA(e.Row("VENCIMIENTO").ToString) & "' WHERE ID_PC=" & e.Row("ID_PC").ToString

                If EJECUTAR_SQL(strSQL) = False Then
                    e.ErrorText = "No se pudo guardar el C.A.I."
                    e.Valid = False
                    Exit Sub
                End If

            Catch exs As Exception
                Throw New Exception("Update error :" & exs.ToString)

            End Try
        End If
    End Sub


    ''' <summary>
    ''' m_cancelar must be set before Close. FormClosing runs during Close and would otherwise
    ''' cancel a close that the user started.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their caption text, so changing the caption in the designer stops
        ' the button from closing the form.
        Select Case e.Button.Caption
            Case "(F12) Salir" : CERRAR()

        End Select
    End Sub


End Class
