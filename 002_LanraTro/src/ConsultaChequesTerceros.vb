' Lists rows from [VISTA VDT] with TIPO 'C', FECHA_EGRESO and FECHA_RECHAZO equal to the fixed
' date in the query, and FECHA_VTO on or before the deposit date typed on DepositoBancos. The user
' ticks rows through the SELECCION_B checkbox column. Saving makes [DEPOSITO-ITEMS] match the
' ticks for the active user: ticked rows are inserted and unticked rows are deleted. On load and
' on refresh, rows that already have an item are ticked again. The m_cancelar flag stops the user
' from closing the window until CERRAR or GUARDAR sets it.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class ConsultaChequesTerceros

    Private Sub ConsultaChequesTerceros_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is cancelled, such as the title-bar button or Alt+F4; closes for any
        ' other reason go through while m_cancelar is still False.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ConsultaChequesTerceros_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' These keys run the same routines as the two BOTONERA buttons.
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    Private Sub ConsultaChequesTerceros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Campos must be filled before CreateDataTable, because that function names its columns by
        ' indexing Campos. The False argument adds the columns, which happens only here because
        ' adding a duplicate column name throws.
        Campos = CreateCampos()
        GridControlCHEQUES.DataSource = CreateDataTable(False)

        ' The handler posts the checkbox edit as soon as it is clicked, so SELECCION_B holds the
        ' new value at once and RowCellStyle recolours the row.
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlColor

        'DEFINIR CHEQUES SELECCIONADOS
        MARCAR_SELECCIONADOS()
    End Sub

    Private Sub MARCAR_SELECCIONADOS()

        For INT_FILA As Integer = 0 To GridViewCHEQUES.RowCount - 1 Step 1

            ' A count above zero means this cheque ID already has a [DEPOSITO-ITEMS] row for the
            ' active user; the match uses ID_COMPROBANTE and ID_USUARIO only.
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_COMPROBANTE,ID_USUARIO from [DEPOSITO-ITEMS] where ID_COMPROBANTE=" & GridViewCHEQUES.GetRowCellValue(INT_FILA, "ID") & " and ID_USUARIO=" & IDUsuarioActivo) > 0 Then
                GridViewCHEQUES.SetRowCellValue(INT_FILA, "SELECCION_B", True)
            End If

        Next

    End Sub


    'A PARTIR DE ACA DEJAR SIEMPRE COMO ESTA

    'Creo una public function que definen los datos del datatable
    Public Function CreateCampos() As Object()
        ' CreateRow and CreateDataTable use these names by position, so the order sets both the
        ' column types and which value goes into each column.
        Dim Carga As String() = New String() {"ID", "FECHA_VTO", "BANCO", "NRO_COMPROBANTE", "MONEDA", "IMPORTE", "REFERENCIA", "OBSERVACIONES", "FECHA_EMISION", "FECHA_EGRESO"}
        Return Carga
    End Function

    'La linea de cada dato del datatable
    Public Function CreateRow(ByVal dr As DataRow) As Object()
        ' Ten values fill the first ten columns in Campos order. SELECCION_B, the eleventh column,
        ' is left as DBNull, which RowCellStyle and DEPOSITAR_CHEQUES read as not ticked.
        Dim Carga As Object() = New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9))}
        Return Carga
    End Function

    'Variable que contendra el nombre de los campos de la base de datos
    Private Campos As String()

    ''' <summary>
    ''' The same table object is the grid's data source for the whole life of the form; refreshes
    ''' clear and refill it rather than replacing it.
    ''' </summary>
    Dim tbl As New DataTable("Cheques Terceros")

    ''' <summary>
    ''' While this is False, FormClosing cancels a user close.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    'La funcion principal que crea el DataTable con todos los datos
    Public Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        'PRIMERO VERIFICO SI LAS COLUMNAS YA EXISTEN
        'Si no existe, solo las agrego

        If Not Refrescar = True Then
            ' Types here must match the query results, because CreateRow copies values straight
            ' across; SELECCION_B is the only column not filled from the database.
            tbl.Columns.Add(Campos(0), GetType(Integer))
            tbl.Columns.Add(Campos(1), GetType(Date))
            tbl.Columns.Add(Campos(2), GetType(String))
            tbl.Columns.Add(Campos(3), GetType(String))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(Double))
            tbl.Columns.Add(Campos(6), GetType(String))
            tbl.Columns.Add(Campos(7), GetType(String))
            tbl.Columns.Add(Campos(8), GetType(Date))
            tbl.Columns.Add(Campos(9), GetType(Date))
            tbl.Columns.Add("SELECCION_B", GetType(Boolean))
        Else
            ' Clearing the rows but keeping the columns keeps the grid's column layout bound while
            ' the rows are reloaded.
            tbl.Rows.Clear()
        End If

        Dim SQLstr As String

        ' The deposit date comes from the txtFechaDeposito field on DepositoBancos, so that form
        ' must hold a date when this one loads or refreshes.
        Dim FechaDepositos As String = LanraTro.DepositoBancos.txtFechaDeposito.Text
        SQLstr = "Select ID,FECHA_VTO,BANCO,NRO_COMPROBANTE,MONEDA,IMPORTE,REFERENCIA,OBSERVACIONES,FECHA_EMISION,FECHA_EGRESO,FECHA_RECHAZO from [VISTA VDT] where TIPO='C' and FECHA_EGRESO = '01/01/1900' and FECHA_RECHAZO = '01/01/1900' and FECHA_VTO <='" & FORMATO_FECHA(FechaDepositos) & "'"

        'Filtros personalizados

        Dim Fecha As String = "FECHA_VTO"

        ' The range is added only when both boxes have text; btnAplicar rejects a range where only
        ' one is filled.
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            SQLstr = SQLstr & " and (" & Fecha & " >= @DESDE)" & " AND " & "(" & Fecha & " <= @HASTA)"
        End If

        'Fin filtros personalizados

        SQLstr = SQLstr & " order by FECHA_VTO"

        Dim sqlc As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(SQLstr, sqlc)
        Dim ds As New DataSet("consulta")

        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            ' CDate parses the text using the current culture settings, and the values are then
            ' bound as parameters.
            da.SelectCommand.Parameters.AddWithValue("@DESDE", CDate(txtDesde.Text))
            da.SelectCommand.Parameters.AddWithValue("@HASTA", CDate(txtHasta.Text))
        End If

        Try
            Try
                ' An open failure is reported to the user; Fill is then skipped and the table
                ' comes back empty.
                sqlc.Open()
            Catch oEr As Exception
                ' If the open fails, the error is reported, Fill is skipped and the table comes
                ' back empty.
                PROCESAR_ERROR("CreateDataTable", Err.Number, oEr.Message, True, False)
            End Try
            If sqlc.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    sqlc.Close()
                    ' The rows are copied through CreateRow, so FECHA_RECHAZO, which the query
                    ' also selects, is not kept.
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1 Step 1
                        tbl.Rows.Add(CreateRow(ds.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ds.Dispose()
            da.Dispose()
            sqlc.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' The shared table is returned even after an error, with whatever rows were added before
        ' the failure.
        Return tbl
    End Function

    Private Sub btnAplicar_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicar.Click
        ' Both boxes empty removes the range; one box empty, or Hasta before Desde (for example
        ' Desde day 10 and Hasta day 1), shows the message and does not reload.
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If
        ElseIf txtDesde.Text = "" And txtHasta.Text = "" Then
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDesde.Select()
            Exit Sub
        End If
        ' The refresh clears SELECCION_B on every row, so the ticks are rebuilt from the database.
        ' Unsaved ticks are lost.
        CreateDataTable(True)
        MARCAR_SELECCIONADOS()
    End Sub

    Private Sub ControlColor(sender As Object, e As System.EventArgs)
        ' A negative handle means no data row has focus, so there is no edit to post.
        If GridViewCHEQUES.FocusedRowHandle < 0 Then Return 'To prevent errors, add this
        GridViewCHEQUES.PostEditor()
    End Sub


    Private Sub GridViewCHEQUES_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCHEQUES.RowCellStyle

        Dim GridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        'CHEQUES A VENCER
        If e.Column.FieldName = "FECHA_VTO" Then
            If GridView.GetRowCellValue(e.RowHandle, "FECHA_VTO").ToString <> "" Then
                ' A due date more than 30 days after the server date turns the cell red. For
                ' example, a due date 31 days away turns red, but one 30 days away does not.
                Dim VTO_STR As String = CDate(GridView.GetRowCellDisplayText(e.RowHandle, GridView.Columns("FECHA_VTO")))
                Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
                If VTO_STR > DateAdd(DateInterval.Day, 30, FG.DEVOLVER_FECHA_SERVER(False)) Then
                    e.Appearance.BackColor = Color.Red
                    e.Appearance.ForeColor = Color.White
                End If
                FG = Nothing
            End If
        End If

        ' A DBNull value gives an empty string here, so unticked new rows keep their default
        ' colours.
        If GridView.GetRowCellValue(e.RowHandle, "SELECCION_B").ToString = "" Then
        Else

            ' This runs after the due-date check, so a ticked row shows blue even on a FECHA_VTO
            ' cell that was just set to red.
            If CBool(GridView.GetRowCellValue(e.RowHandle, "SELECCION_B")) = True Then
                e.Appearance.BackColor = Color.DodgerBlue
                e.Appearance.ForeColor = Color.White
            End If

        End If

    End Sub

    ''' <summary>
    ''' Visits every grid row on one shared connection, inserting items for ticked rows and deleting
    ''' items for unticked rows.
    ''' </summary>
    Private Sub DEPOSITAR_CHEQUES()

        Dim SQLstrDETALLE As String
        Dim sqlc As New SqlConnection(CadenaConexionSQLWindows)
        Dim SQLCmd As New SqlCommand
        sqlc.Open()

        For INT_FILA As Integer = 0 To GridViewCHEQUES.RowCount - 1 Step 1
            If ((GridViewCHEQUES.GetRowCellValue(INT_FILA, "SELECCION_B").ToString = "Verdadero") Or (GridViewCHEQUES.GetRowCellValue(INT_FILA, "SELECCION_B").ToString = "True")) Then
                ' The insert runs only when no item exists yet for this cheque and user, so saving
                ' again does not duplicate rows.
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_COMPROBANTE,ID_USUARIO from [DEPOSITO-ITEMS] where ID_COMPROBANTE=" & GridViewCHEQUES.GetRowCellValue(INT_FILA, "ID") & " and ID_USUARIO=" & IDUsuarioActivo) < 1 Then
                    GridViewCHEQUES.SetRowCellValue(INT_FILA, "SELECCION_B", True)

                    Try

                        SQLstrDETALLE = "insert into [DEPOSITO-ITEMS] ("
                        SQLstrDETALLE &= "ID_TD,"
                        SQLstrDETALLE &= "DETALLE,"
                        SQLstrDETALLE &= "IMPORTE,"
                        SQLstrDETALLE &= "ID_USUARIO,"
                        SQLstrDETALLE &= "ID_COMPROBANTE"
                        SQLstrDETALLE &= ") values ("
                        ' IDTD, the amount, the user and the ID are built into the SQL text; only
                        ' DETALLE is passed as a parameter.
                        SQLstrDETALLE &= IDTD & ","
                        SQLstrDETALLE &= "@DETALLE,"
                        SQLstrDETALLE &= FORMATO_IMPORTE(GridViewCHEQUES.GetRowCellValue(INT_FILA, "IMPORTE").ToString) & ","
                        SQLstrDETALLE &= IDUsuarioActivo & ","
                        SQLstrDETALLE &= GridViewCHEQUES.GetRowCellValue(INT_FILA, "ID").ToString
                        SQLstrDETALLE &= ")"
                        SQLCmd = New SqlCommand(SQLstrDETALLE, sqlc)
                        ' DETALLE becomes "BANCO N° NRO_COMPROBANTE Vto. date", with the date
                        ' passed through FORMATO_FECHA.
                        SQLCmd.Parameters.AddWithValue("@DETALLE", GridViewCHEQUES.GetRowCellValue(INT_FILA, "BANCO").ToString & " N° " & GridViewCHEQUES.GetRowCellValue(INT_FILA, "NRO_COMPROBANTE").ToString & " Vto. " & FORMATO_FECHA(GridViewCHEQUES.GetRowCellValue(INT_FILA, "FECHA_VTO").ToString))

                        Dim objRRDETALLE As SqlDataReader

                        objRRDETALLE = SQLCmd.ExecuteReader
                        ' The reader is closed at once so the connection can run the next row's
                        ' command.
                        objRRDETALLE.Close()

                    Catch Err As Exception
                        ' An error on one row is shown to the user and the loop goes on to the
                        ' next row.
                        MessageBox.Show(Err.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Else
                Try
                    ' For an unticked row, any item for this cheque, user and IDTD is removed; if
                    ' there is none, the delete has no effect.
                    SQLCmd = New SqlCommand("delete from [DEPOSITO-ITEMS] where ID_COMPROBANTE=@ID_COMPROBANTE and ID_USUARIO=@ID_USUARIO and ID_TD=@ID_TD", sqlc)
                    SQLCmd.Parameters.AddWithValue("@ID_COMPROBANTE", GridViewCHEQUES.GetRowCellValue(INT_FILA, "ID"))
                    SQLCmd.Parameters.AddWithValue("@ID_USUARIO", IDUsuarioActivo)
                    SQLCmd.Parameters.AddWithValue("@ID_TD", IDTD)
                    SQLCmd.ExecuteNonQuery()
                Catch Err As Exception
                    MessageBox.Show(Err.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Next

        sqlc.Close()

    End Sub

    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        'ESTO SE DEBE MANTENER ASI SI O SI PARA SEGURIDAD Y UN CODIGO MAS LIMPIO
        Dim strCaptionBoton As String = e.Button.Caption

        ' The action is chosen by the button's caption text, so changing a caption in the designer
        ' breaks the match.
        Select Case strCaptionBoton

            Case "(F11) Ingresar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Setting the flag before Close lets FormClosing allow the close without saving anything.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' The form closes after saving even if some rows failed, because errors are only shown per
        ' row.
        DEPOSITAR_CHEQUES()
        m_cancelar = True
        Me.Close()
    End Sub
End Class
