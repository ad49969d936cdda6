' Lets the user pick own cheques from [VISTA VP] (TIPO 'C', FECHA_RECHAZO of 01/01/1900) for the
' ID_BP chosen on the DepositoBancos form, and records the picks in [DEPOSITO-ITEMS] for the
' active user. On load the grid is bound once to the shared tbl, which CreateDataTable fills, and
' MARCAR_SELECCIONADOS ticks the rows already stored. The Aplicar button refills the same table
' with an optional due-date range. ControlColor checks each tick against the deposit date, and
' RowCellStyle colours cells by due date and selection. F11 or the save button runs
' INGRESAR_CHEQUES and then closes. A close by the user is blocked unless it goes through CERRAR
' or GUARDAR.
Imports DevExpress.XtraEditors

Public Class ConsultaChequesPropios
    ''' <summary>
    ''' Column names in the order CreateRow copies them. CreateDataTable indexes this array, so it
    ''' must be set before the first fill.
    ''' </summary>
    Private Campos() As String
    ''' <summary>
    ''' The only table bound to the grid. A refresh clears and refills it in place, so the grid
    ''' keeps its binding.
    ''' </summary>
    Dim tbl As DataTable = New DataTable("Cheques Propios")
    ''' <summary>
    ''' Set just before a close started by code, so FormClosing lets that close through.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub ConsultaChequesPropios_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes (title bar button, Alt+F4) are cancelled while the flag is False.
        ' Closes for other reasons pass through.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub ConsultaChequesPropios_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    Private Sub ConsultaChequesPropios_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The order matters: CreateDataTable reads Campos, and MARCAR_SELECCIONADOS needs the grid
        ' rows to exist.
        Campos = CreateCampos()
        Me.GridControlCHEQUES.DataSource = CreateDataTable(False)
        AddHandler Me.RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlColor
        MARCAR_SELECCIONADOS()
    End Sub

    ''' <summary>
    ''' Runs one count query per grid row, keyed on the row's ID and the active user. It sets
    ''' SELECCION_B to True where a [DEPOSITO-ITEMS] record already exists. It never clears a tick.
    ''' </summary>
    Private Sub MARCAR_SELECCIONADOS()
        Dim r As Integer
        For r = 0 To Me.GridViewCHEQUES.RowCount - 1
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_COMPROBANTE,ID_USUARIO from [DEPOSITO-ITEMS] where ID_COMPROBANTE=" & Me.GridViewCHEQUES.GetRowCellValue(r, "ID") & " and ID_USUARIO=" & USR_VariablesGlobalesProyecto.IdUsuarioActivo) > 0 Then

                Me.GridViewCHEQUES.SetRowCellValue(r, "SELECCION_B", True)

            End If
        Next
        
    End Sub
#Region " Funciones  "
    Function CreateCampos() As Object()
        'CREA LOS NOMBRES DE LAS COLUMNAS DEL DATAGRID
        ' USADO EN CreateDataTable

        Dim Campo(8) As String
        Campo(0) = "ID"
        Campo(1) = "FECHA_VTO"
        Campo(2) = "BANCO"
        Campo(3) = "NRO_COMPROBANTE"
        Campo(4) = "MONEDA"
        Campo(5) = "IMPORTE"
        Campo(6) = "REFERENCIA"
        Campo(7) = "OBSERVACIONES"
        Campo(8) = "FECHA_EMISION"

        Return Campo
    End Function
    ''' <summary>
    ''' Copies the nine named fields into an array in column order, for tbl.Rows.Add. SELECCION_B is
    ''' not supplied, so new rows hold DBNull in it until ticked.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()
        'CREA LAS FILAS DEL DATAGRID, LAS CELDAS
        'USADO EN CreateDataTable

        Dim Campo(8) As Object
        Campo(0) = dr.Item(Campos(0))
        Campo(1) = dr.Item(Campos(1))
        Campo(2) = dr.Item(Campos(2))
        Campo(3) = dr.Item(Campos(3))
        Campo(4) = dr.Item(Campos(4))
        Campo(5) = dr.Item(Campos(5))
        Campo(6) = dr.Item(Campos(6))
        Campo(7) = dr.Item(Campos(7))
        Campo(8) = dr.Item(Campos(8))

        Return Campo
    End Function
    ''' <summary>
    ''' With Refrescar False it adds the ten columns. That may happen only once, because a second
    ''' call would add duplicate column names. With True it clears the rows and keeps the schema.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        'Crea el DataTable que se asigna al DataGrid
        If Not Refrescar Then
            tbl.Columns.Add(Campos(0), GetType(System.Int32))
            tbl.Columns.Add(Campos(1), GetType(System.DateTime))
            tbl.Columns.Add(Campos(2), GetType(System.String))
            tbl.Columns.Add(Campos(3), GetType(System.String))
            tbl.Columns.Add(Campos(4), GetType(System.String))
            tbl.Columns.Add(Campos(5), GetType(System.Double))
            tbl.Columns.Add(Campos(6), GetType(System.String))
            tbl.Columns.Add(Campos(7), GetType(System.String))
            tbl.Columns.Add(Campos(8), GetType(System.DateTime))
            tbl.Columns.Add("SELECCION_B", GetType(System.Boolean))
        Else
            tbl.Rows.Clear()
        End If

        Dim Conexion As System.Data.SqlClient.SqlConnection
        Dim Adaptador As System.Data.SqlClient.SqlDataAdapter
        Dim DS As DataSet
        Dim Sql As String

        Dim banco As String = DepositoBancos.txtFechaDeposito.Text

        ' FECHA_RECHAZO is selected but CreateRow does not copy it, so it never reaches the grid.
        Sql = "Select ID,FECHA_VTO,BANCO,NRO_COMPROBANTE,MONEDA,IMPORTE,REFERENCIA,OBSERVACIONES,FECHA_EMISION,FECHA_RECHAZO from [VISTA VP] where TIPO='C' and FECHA_RECHAZO='01/01/1900' and ID_BP=@ID_BP"

        ' The date filter is added only when both boxes have text. The Aplicar button rejects a
        ' half-filled range before refreshing.
        If Me.txtDesde.Text <> "" And Me.txtHasta.Text <> "" Then
            Sql = Sql & " and (FECHA_VTO >= @DESDE) AND (FECHA_VTO <= @HASTA)"
        End If
        Sql = Sql & " order by FECHA_VTO"

        Conexion = New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Adaptador = New System.Data.SqlClient.SqlDataAdapter(Sql, Conexion)
        ' With nothing chosen in the lookup, ID_BP is sent as NULL. Under default SQL Server
        ' settings the comparison then matches no row, and the grid comes up empty.
        Adaptador.SelectCommand.Parameters.AddWithValue("@ID_BP", If(DepositoBancos.GridLookUpEditBP.EditValue, DBNull.Value))
        ' Both date parameters are always added. When the range clause is not appended, the query
        ' text simply does not use them.
        Adaptador.SelectCommand.Parameters.AddWithValue("@DESDE", Me.txtDesde.Text)
        Adaptador.SelectCommand.Parameters.AddWithValue("@HASTA", Me.txtHasta.Text)
        DS = New System.Data.DataSet("consulta")

        Try
            Try
                ' A failed Open is reported. The fill is skipped, and an empty or just-cleared tbl
                ' is returned.
                Conexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the state stays closed, so the fill and copy are skipped.
            If Conexion.State = ConnectionState.Open Then
                Try
                    ' Rows are copied one by one after the connection is closed. An error partway
                    ' leaves the rows added so far in tbl.
                    Adaptador.Fill(DS, "consulta")
                    Conexion.Close()
                    Dim a As Integer
                    For a = 0 To DS.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(DS.Tables("consulta").Rows(a)))
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            DS.Dispose()
            Adaptador.Dispose()
            Conexion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
       
        Return tbl
    End Function

#End Region

#Region " Botones "

    Private Sub btnAplicar_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicar.Click
        ' Both boxes filled requires Hasta on or after Desde. For example, Desde 10/05 with Hasta
        ' 01/05 is rejected. Text CDate cannot parse throws here, because this handler has no Try.
        If Me.txtDesde.Text <> "" And Me.txtHasta.Text <> "" Then
            If CDate(Me.txtHasta.Text) >= CDate(Me.txtDesde.Text) Then
            Else
                XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.txtDesde.Select()
                Exit Sub
            End If
        Else
            ' Both empty means no date filter. Exactly one filled is treated as a bad range.
            If Me.txtDesde.Text = "" And Me.txtHasta.Text = "" Then
            Else
                XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.txtDesde.Select()
                Exit Sub
            End If
        End If
        ' A refresh clears every row, so ticks made on screen are lost, and the DEPOSITO-ITEMS
        ' ticks are applied again. The grid stays bound to the same tbl, which
        ' is why the return value is not needed here.
        CreateDataTable(True)
        MARCAR_SELECCIONADOS()
    End Sub
#End Region

#Region " GRID CONSULTA "

    ''' <summary>
    ''' Only FECHA_VTO cells get due-date colours. The selection colour is applied afterwards to
    ''' every cell, so a ticked row shows blue over red or green.
    ''' </summary>
    Private Sub GridViewCHEQUES_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCHEQUES.RowCellStyle
        Dim vview As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Select Case e.Column.FieldName
            Case "FECHA_VTO"
                ' DBNull gives an empty string here, so rows without a due date are skipped.
                If vview.GetRowCellValue(e.RowHandle, "FECHA_VTO").ToString <> "" Then
                    Dim Fecha As String = CDate(vview.GetRowCellDisplayText(e.RowHandle, vview.Columns("FECHA_VTO")))
                    Dim F As New KRN_FuncionesGenerales.FuncionesGenerales
                    ' A due date more than 30 days past the server date turns red. A due date on
                    ' or before the deposit date then overrides it to dark green. For example, due
                    ' in 40 days and deposit date after that gives green.
                    If CDate(Fecha) > DateAdd(DateInterval.Day, 30, F.DEVOLVER_FECHA_SERVER(False)) Then
                        e.Appearance.BackColor = System.Drawing.Color.Red
                        e.Appearance.ForeColor = System.Drawing.Color.White
                    End If
                    If CDate(Fecha) <= CDate(DepositoBancos.txtFechaDeposito.EditValue) Then
                        e.Appearance.BackColor = System.Drawing.Color.DarkGreen
                        e.Appearance.ForeColor = System.Drawing.Color.White
                    End If
                    F = Nothing
                End If

        End Select

        ' New rows hold DBNull in SELECCION_B, whose text is empty. Testing the text first avoids
        ' converting DBNull to Boolean.
        If Not vview.GetRowCellValue(e.RowHandle, "SELECCION_B").ToString = "" Then
            If vview.GetRowCellValue(e.RowHandle, "SELECCION_B") Then
                e.Appearance.BackColor = System.Drawing.Color.DodgerBlue
                e.Appearance.ForeColor = System.Drawing.Color.White
            End If
        End If

    End Sub
    ''' <summary>
    ''' Syncs every grid row with [DEPOSITO-ITEMS]. Ticked rows are inserted only when no record
    ''' exists for that ID and user. Every unticked row issues a delete scoped by ID, user and IdTD.
    ''' </summary>
    Private Sub INGRESAR_CHEQUES()
        Dim r As Integer
        For r = 0 To Me.GridViewCHEQUES.RowCount - 1
            ' A row counts as ticked when its text is "Verdadero" or "True". DBNull gives an empty
            ' string and falls to the delete branch.
            If Me.GridViewCHEQUES.GetRowCellValue(r, "SELECCION_B").ToString = "Verdadero" Or Me.GridViewCHEQUES.GetRowCellValue(r, "SELECCION_B").ToString = "True" Then
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_COMPROBANTE,ID_USUARIO from [DEPOSITO-ITEMS] where ID_COMPROBANTE=" & Me.GridViewCHEQUES.GetRowCellValue(r, "ID") & " and ID_USUARIO=" & USR_VariablesGlobalesProyecto.IdUsuarioActivo) < 1 Then

                    Me.GridViewCHEQUES.SetRowCellValue(r, "SELECCION_B", True)
                    Dim cnn As New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                    Try
                        Dim Comando As New SqlClient.SqlCommand
                        Dim SSQL As String

                        SSQL = "insert into [DEPOSITO-ITEMS] ("

                        SSQL = SSQL & "ID_TD,"
                        SSQL = SSQL & "DETALLE,"
                        SSQL = SSQL & "IMPORTE,"
                        SSQL = SSQL & "ID_USUARIO,"
                        SSQL = SSQL & "ID_COMPROBANTE"

                        SSQL = SSQL & ") values ("

                        SSQL = SSQL & "@ID_TD,"
                        SSQL = SSQL & "@DETALLE,"
                        SSQL = SSQL & "@IMPORTE,"
                        SSQL = SSQL & "@ID_USUARIO,"
                        SSQL = SSQL & "@ID_COMPROBANTE"

                        SSQL = SSQL & ")"

                        cnn.Open()
                        Comando = New SqlClient.SqlCommand(SSQL, cnn)
                        Comando.Parameters.AddWithValue("@ID_TD", USR_VariablesGlobalesProyecto.IdTD)
                        ' DETALLE is built as bank, " N° ", cheque number, " Vto. " and the
                        ' formatted due date.
                        Comando.Parameters.AddWithValue("@DETALLE", Me.GridViewCHEQUES.GetRowCellValue(r, "BANCO").ToString & " N° " & Me.GridViewCHEQUES.GetRowCellValue(r, "NRO_COMPROBANTE").ToString & " Vto. " & SIS_FuncionesGenerales.FORMATO_FECHA(Me.GridViewCHEQUES.GetRowCellValue(r, "FECHA_VTO").ToString))
                        Comando.Parameters.AddWithValue("@IMPORTE", SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.GridViewCHEQUES.GetRowCellValue(r, "IMPORTE").ToString))
                        Comando.Parameters.AddWithValue("@ID_USUARIO", USR_VariablesGlobalesProyecto.IdUsuarioActivo)
                        Comando.Parameters.AddWithValue("@ID_COMPROBANTE", Me.GridViewCHEQUES.GetRowCellValue(r, "ID").ToString)
                        Dim Registro As SqlClient.SqlDataReader
                        ' An error in one row is shown in a message box, and the loop goes on with
                        ' the next row.
                        Registro = Comando.ExecuteReader
                        cnn.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        cnn.Dispose()
                    End Try

                End If
            Else
                ' Using disposes the connection even when the delete fails.
                Using cnn As New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                    Try
                        Dim Comando As New SqlClient.SqlCommand("delete from [DEPOSITO-ITEMS] where ID_COMPROBANTE=@ID_COMPROBANTE and ID_USUARIO=@ID_USUARIO and ID_TD=@ID_TD", cnn)
                        Comando.Parameters.AddWithValue("@ID_COMPROBANTE", Me.GridViewCHEQUES.GetRowCellValue(r, "ID"))
                        Comando.Parameters.AddWithValue("@ID_USUARIO", USR_VariablesGlobalesProyecto.IdUsuarioActivo)
                        Comando.Parameters.AddWithValue("@ID_TD", USR_VariablesGlobalesProyecto.IdTD)
                        cnn.Open()
                        Comando.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End Using
            End If

        Next
    End Sub

#End Region

    ''' <summary>
    ''' Handles each tick change of the selection checkbox on the focused row. A negative handle
    ''' means no data row is focused.
    ''' </summary>
    Private Sub ControlColor(sender As System.Object, e As System.EventArgs)
        If Me.GridViewCHEQUES.FocusedRowHandle < 0 Then Exit Sub
        Dim Fecha As String = CDate(Me.GridViewCHEQUES.GetRowCellDisplayText(Me.GridViewCHEQUES.FocusedRowHandle, "FECHA_VTO"))
        ' A cheque due after the deposit date cannot stay ticked, so the tick is forced back to
        ' False. For example, a due date of 15/06 with a deposit date of 10/06 is unticked.
        If CDate(Fecha) > CDate(DepositoBancos.txtFechaDeposito.EditValue) Then ' >FechaDeposito
            Me.GridViewCHEQUES.SetRowCellValue(Me.GridViewCHEQUES.FocusedRowHandle, "SELECCION_B", False)
        Else
            ' Posts the editor so SELECCION_B holds the new value at once, which the row colour
            ' and INGRESAR_CHEQUES both read.
            Me.GridViewCHEQUES.PostEditor()
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim button As DevExpress.XtraEditors.Controls.EditorButton = e.Button
        ' Dispatches on the exact caption text, so a changed caption stops the button from acting.
        Select Case button.Caption
            Case "(F11) Ingresar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        INGRESAR_CHEQUES()
        ' The close follows the save even if some rows failed; those failures were already shown
        ' per row.
        m_cancelar = True
        Me.Close()
    End Sub
End Class
