''' <summary>
''' Shows a searchable grid of articles whose ARTICULO value starts with "C-", taken from the [VISTA
''' ARTICULOS] view, so the user can pick one. Load fills the grid through CreateDataTable, which
''' uses CreateRow to copy each fetched row into the tbl field. Enter or a double-click writes the
''' focused row's ID_ARTICULO to IdRepuestoBusqueda, and F12 writes -1. Every close must go through
''' CERRAR, because FormClosing rejects user closes until CERRAR sets m_cancelar. The grid layout is
''' restored from regKeysBusquedaRepuestos when the form is shown and saved there when it closes.
''' </summary>
Public Class BusquedaRepuesto
    Private Const NombreTabla As String = "ARTICULOS"
    Dim tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Column names in this order fix both the column order of tbl and the value order in
    ''' CreateRow.
    ''' </summary>
    Dim Campos As String() = {"ID_ARTICULO", "ARTICULO", "CODIGO", "DESCRIPCION", "PRECIO_VENTA", "ULT_FECHA_VENTA", "EXISTENCIA_REAL"}
    Private m_cancelar As Boolean = False
    Private Sub BusquedaRepuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is refused unless CERRAR has set m_cancelar, so the window's close box does
        ' nothing; the layout below is still saved on every attempt.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        GridViewARTICULOS.SaveLayoutToRegistry(regKeysBusquedaRepuestos)
    End Sub
    Private Sub BusquedaRepuesto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim kkey As Int32 = e.KeyValue
        ' KeyValue is compared with Keys members, so only Enter and F12 do anything here.
        Select Case kkey
            Case Keys.Enter
                ' With no focused row, Enter does nothing and the form stays open.
                If GridViewARTICULOS.GetFocusedRowCellValue("ID_ARTICULO") Is Nothing Then Exit Sub
                IdRepuestoBusqueda = GridViewARTICULOS.GetFocusedRowCellValue("ID_ARTICULO").ToString
                CERRAR()
            Case Keys.F12
                ' -1 replaces an article ID when the user leaves with F12.
                IdRepuestoBusqueda = -1
                CERRAR()
        End Select
    End Sub
    Private Sub BusquedaRepuesto_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GridControlARTICULOS.DataSource = CreateDataTable()
    End Sub
    ''' <summary>
    ''' Returns the seven Campos values in column order for "ARTICULOS", and Nothing for any other
    ''' table name.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim row As Object() = {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2)), _
                                       dr.Item(Campos(3)), dr.Item(Campos(4)), dr.Item(Campos(5)), dr.Item(Campos(6))}
                Return row
        End Select
        Return Nothing
    End Function
    Public Function CreateDataTable() As DataTable
        Dim i As Integer = 0
        ' If tbl already has these columns, Add throws. The Catch discards that error, and the
        ' columns after the failing one are not added.
        Try
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(Date)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
        Catch
            Err.Clear()
        End Try

        Dim sql As String = "Select ID_ARTICULO,ARTICULO,CODIGO,DESCRIPCION,PRECIO_VENTA,ULT_FECHA_VENTA,EXISTENCIA_REAL from [VISTA ARTICULOS] where ARTICULO LIKE 'C-%'"
        Dim sqlConn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(sql, sqlConn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                sqlConn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' If opening failed, the message was reported and the grid gets an empty
            ' table.
            If sqlConn.State = ConnectionState.Open Then
                Try
                    ' Fill loads every matching row at once, so the connection can be closed
                    ' before the rows are copied.
                    da.Fill(ds, "consulta")
                    sqlConn.Close()
                    For record As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Each source row is appended to tbl through CreateRow, so the values keep
                        ' the order set in Campos.
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(record)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Dispose runs whether or not the open succeeded, unless an error escapes the inner
            ' handlers.
            sqlConn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    Private Sub BusquedaRepuesto_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        GridViewARTICULOS.ShowFindPanel()
        GridViewARTICULOS.OptionsFind.ShowCloseButton = False
        ' The find panel stays visible and cannot be closed, so the search box is always
        ' available.
        GridViewARTICULOS.OptionsFind.AlwaysVisible = True
        GridViewARTICULOS.RestoreLayoutFromRegistry(regKeysBusquedaRepuestos)
    End Sub

    Private Sub GridControlARTICULOS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlARTICULOS.DoubleClick
        ' Matches the Enter key path: a double-click with no focused row is ignored.
        If GridViewARTICULOS.GetFocusedRowCellValue("ID_ARTICULO") Is Nothing Then Exit Sub
        IdRepuestoBusqueda = GridViewARTICULOS.GetFocusedRowCellValue("ID_ARTICULO").ToString
        CERRAR()
    End Sub
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            ' This button closes the form without setting IdRepuestoBusqueda.
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
End Class
