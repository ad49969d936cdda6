' Lists every article's stock, cost, sale price, last cost date and margin in an editable grid,
' and writes each committed row straight back to the ARTICULOS table. On load, a module-level
' table is given its columns, filled and bound to the grid. While a price cell is edited, the
' server date is stamped into ULT_FECHA_COSTO, and a sale-price edit also recalculates the margin.
' ValidateRow then sends one UPDATE per committed row. InvalidRowException stops the grid from
' showing its own message, so the column error set during validation is the only feedback.
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports KRN_BaseDeDatosBasica.Capa_De_Accesos_a_Datos
Imports KRN_BaseDeDatosBasica.Capa_de_Negocios
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Public Class AjusteStockLista
    ''' <summary>
    ''' One table is shared by load and refresh and stays bound to the grid. Its columns must be
    ''' added exactly once, so CreateDataTableTABLA adds them only when Refrescar is False.
    ''' </summary>
    Dim tbl As New Data.DataTable("ARTICULOS")

    Private Sub AjusteStockLista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The call with False must come first, because only it defines the columns. The following
        ' call with True clears the rows just loaded and reads them again into the same bound
        ' table.
        GridControlPARAMETROS.DataSource = CreateDataTableTABLA(False)
        CreateDataTableTABLA(True)
    End Sub

    ''' <summary>
    ''' Values are returned in the same order as the columns defined in CreateDataTableTABLA,
    ''' because Rows.Add with an object array matches values by position. Any table name other than
    ''' ARTICULOS gives Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As Data.DataRow) As Object()
        Select Case Tabla
            Case "ARTICULOS"
                Dim values() As Object = {dr("ID_ARTICULO"), dr("CODIGO"), dr("ARTICULO"), dr("DESCRIPCION"), dr("EXISTENCIA_REAL"), dr("PRECIO_COSTO"), dr("PRECIO_VENTA"), dr("ULT_FECHA_COSTO"), dr("MARGEN_UTILIDAD")}
                Return values
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Always returns the same tbl instance. On a failure the error goes to PROCESAR_ERROR, and the
    ''' table keeps whatever rows were added before it. After a refresh that means none, since the
    ''' rows are cleared first.
    ''' </summary>
    Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As Data.DataTable
        If Refrescar = False Then
            tbl.Columns.Add("ID_ARTICULO", GetType(Int32))
            tbl.Columns.Add("CODIGO", GetType(String))
            tbl.Columns.Add("ARTICULO", GetType(String))
            tbl.Columns.Add("DESCRIPCION", GetType(String))
            tbl.Columns.Add("EXISTENCIA_REAL", GetType(Double))
            tbl.Columns.Add("PRECIO_COSTO", GetType(Double))
            tbl.Columns.Add("PRECIO_VENTA", GetType(Double))
            tbl.Columns.Add("ULT_FECHA_COSTO", GetType(Date))
            tbl.Columns.Add("MARGEN_UTILIDAD", GetType(Double))
        Else
            tbl.Rows.Clear()
        End If
        Const Consulta As String = _
            "Select ID_ARTICULO,CODIGO,ARTICULO,DESCRIPCION,EXISTENCIA_REAL,PRECIO_COSTO,PRECIO_VENTA,ULT_FECHA_COSTO,MARGEN_UTILIDAD from [ARTICULOS] ORDER BY ARTICULO"
        Dim sqlConnection1 As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim cmd As New SqlClient.SqlDataAdapter(Consulta, sqlConnection1)
        Dim DS As New Data.DataSet("consulta")
        Try
            Try
                sqlConnection1.Open()
            Catch myerror As Exception
                PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, myerror.Message, True, False)
            End Try
            ' If the connection could not open, the error is reported and the table comes back
            ' without rows.
            If sqlConnection1.State = Data.ConnectionState.Open Then
                Try
                    ' The query fills a separate DataSet, and its rows are then copied through
                    ' CreateRow. This way tbl keeps its own column types and its binding to the
                    ' grid.
                    cmd.Fill(DS, "consulta")
                    sqlConnection1.Close()
                    For a As Integer = 0 To DS.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("ARTICULOS", DS.Tables("consulta").Rows(a)))
                    Next
                Catch esql As Exception
                    PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, esql.Message, True, False)
                End Try
            End If
            sqlConnection1.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    Private Sub GridViewPARAMETROS_InvalidRowException(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewPARAMETROS.InvalidRowException
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    Private Sub GridViewPARAMETROS_ValidateRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewPARAMETROS.ValidateRow
        Dim View As GridView = sender
        View.ClearColumnErrors()
        ' An empty stock cell gives an empty string from ToString, which rejects the row before
        ' anything is written.
        If e.Row.Item("EXISTENCIA_REAL").ToString = vbNullString Then
            View.SetColumnError(View.Columns("EXISTENCIA_REAL"), "Debe ingresar al menos un valor.")
            e.Valid = False
            Exit Sub
        End If
        ' Rows with a negative handle are validated but never saved. The UPDATE only changes an
        ' existing article, matched by ID_ARTICULO.
        If e.RowHandle > -1 Then
            Dim strSQL As String
            Try
                ' Amounts go through FORMATO_IMPORTE, and the date goes through FORMATO_FECHA
                ' inside quotes. Together they build one UPDATE covering all five editable columns
                ' of this article.
                strSQL = "update" & " " & "[ARTICULOS]" & " " & _
               "set" & " " & "EXISTENCIA_REAL" & _
               "=" & _
               FORMATO_IMPORTE(e.Row.Item("EXISTENCIA_REAL").ToString) & "," & _
               "PRECIO_COSTO" & _
               "=" & _
                   FORMATO_IMPORTE(e.Row.Item("PRECIO_COSTO").ToString) & "," & _
               "PRECIO_VENTA" & _
               "=" & _
                   FORMATO_IMPORTE(e.Row.Item("PRECIO_VENTA").ToString) & "," & _
               "ULT_FECHA_COSTO" & _
               "=" & _
               "'" & FORMATO_FECHA(e.Row.Item("ULT_FECHA_COSTO").ToString) & "'" & "," &
                "MARGEN_UTILIDAD" & _
               "=" & _
                   FORMATO_IMPORTE(e.Row.Item("MARGEN_UTILIDAD").ToString) & _
               " WHERE ID_ARTICULO=" & e.Row.Item("ID_ARTICULO").ToString
                ' A failed write marks the stock column and leaves the row invalid, so the edit is
                ' not accepted.
                If EJECUTAR_SQL(strSQL) = False Then View.SetColumnError(View.Columns("EXISTENCIA_REAL"), "No se pudo guardar el registro.") : e.Valid = False
            Catch ex As Exception
                ' Any other exception is rethrown with the full original exception text in its
                ' message.
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
    End Sub

    Private Sub GridViewPARAMETROS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewPARAMETROS.ValidatingEditor
        Dim View As GridView = sender
        If IsDBNull(e.Value) Then Exit Sub 'SI ES NOTHING <= GRIDLOOKUP SINO SPIN

        View.ClearColumnErrors()
        ' Only the focused column is checked. Both price columns refresh the cost date to the
        ' server's current date.
        Select Case View.FocusedColumn.FieldName.ToUpper
            ' Changing the cost alone leaves the margin as it was; only a sale-price edit
            ' recalculates it.
            Case "PRECIO_COSTO"
                If e.Value = Nothing Then e.Value = 0
                Dim FC As New KRN_FuncionesGenerales.FuncionesGenerales
                View.SetRowCellValue(View.FocusedRowHandle, "ULT_FECHA_COSTO", FORMATO_FECHA(FC.DEVOLVER_FECHA_SERVER(False)))
                FC = Nothing
            Case "PRECIO_VENTA"
                If e.Value = Nothing Then e.Value = 0
                Dim FC As New KRN_FuncionesGenerales.FuncionesGenerales
                View.SetRowCellValue(View.FocusedRowHandle, "ULT_FECHA_COSTO", FORMATO_FECHA(FC.DEVOLVER_FECHA_SERVER(False)))
                FC = Nothing
                ' Cost and margin are read from the row's cells, but the new sale price comes from
                ' the editor value, because the edited cell is not committed yet.
                Dim PCOSTO As Double = View.GetRowCellValue(View.FocusedRowHandle, "PRECIO_COSTO")
                Dim PVENTA As Double = e.Value
                Dim MargenUtilidad As Double = View.GetRowCellValue(View.FocusedRowHandle, "MARGEN_UTILIDAD")
                ' Margin is a markup on cost: cost 80 and sale 100 give (100 - 80) / 80 * 100 =
                ' 25.00. A cost of zero has no markup (the division would give Infinity or NaN),
                ' so the margin is left as it was, as the item screens do.
                If PCOSTO = 0 Then Exit Sub
                MargenUtilidad = Math.Round(((PVENTA - PCOSTO) / PCOSTO) * 100, 2)
                View.SetRowCellValue(View.FocusedRowHandle, "MARGEN_UTILIDAD", MargenUtilidad)
            Case "ULT_FECHA_COSTO"
                ' An empty date or margin value becomes 0, and nothing else in the row is changed.
                If e.Value = Nothing Then e.Value = 0 : Exit Sub
            Case "MARGEN_UTILIDAD"
                If e.Value = Nothing Then e.Value = 0 : Exit Sub
        End Select
    End Sub

End Class
