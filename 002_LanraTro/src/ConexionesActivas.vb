' Lists the current user's rows from the CONEXIONES table in a DevExpress grid, marks each as
' active or not by comparing its entry time with the server clock, and deletes a connection from
' the database on double-click. Load must build Campos first, because CreateRow, CreateDataTable
' and the grid handlers all look up columns through it. The form closes only through CERRAR, which
' sets m_cancelar before calling Close so that FormClosing lets it through.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls

Public Class ConexionesActivas
    ''' <summary>
    ''' Field names in query order, filled on Load; index 0 is ID_CONEXION and index 1 is
    ''' FECHA_INGRESO.
    ''' </summary>
    Dim Campos As String()
    ''' <summary>
    ''' The one table the grid is bound to. CreateDataTable adds its columns, so it may run only
    ''' once per form, since adding the same column names again throws.
    ''' </summary>
    Dim tbl As New DataTable("Conexiones")
    Dim m_cancelar As Boolean = False

    Function CreateCampos() As Object()
        Dim arrCampos As New List(Of String)
        arrCampos.Add("ID_CONEXION")
        arrCampos.Add("FECHA_INGRESO")
        arrCampos.Add("USUARIO")
        arrCampos.Add("PUESTO")
        arrCampos.Add("APPN")
        arrCampos.Add("TIPO")

        Return arrCampos.ToArray
    End Function

    ''' <summary>
    ''' Copies the six queried fields in Campos order. ICONO gets no value here and stays empty
    ''' until CustomDrawCell sets it.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()
        Dim arrObjects As New List(Of Object)
        arrObjects.Add(dr(Campos(0)))
        arrObjects.Add(dr(Campos(1)))
        arrObjects.Add(dr(Campos(2)))
        arrObjects.Add(dr(Campos(3)))
        arrObjects.Add(dr(Campos(4)))
        arrObjects.Add(dr(Campos(5)))

        Return arrObjects.ToArray
    End Function

    Function CreateDataTable() As DataTable

        tbl.Columns.Add(Campos(0), GetType(Integer))
        tbl.Columns.Add(Campos(1), GetType(String))
        tbl.Columns.Add(Campos(2), GetType(String))
        tbl.Columns.Add(Campos(3), GetType(String))
        tbl.Columns.Add(Campos(4), GetType(String))
        tbl.Columns.Add(Campos(5), GetType(String))
        ' ICONO is not read from the database. It holds "ACTIVO" or "UNCHECK" and is written while
        ' the grid draws the cell.
        tbl.Columns.Add("ICONO", GetType(String))

        Dim m_cadenasql As String = ""
        m_cadenasql = "SELECT ID_CONEXION,FECHA_INGRESO,USUARIO,PUESTO,APPN,TIPO FROM [CONEXIONES] WHERE USUARIO=@USUARIO ORDER BY ID_CONEXION"


        Dim m_cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim m_dta As New SqlClient.SqlDataAdapter(m_cadenasql, m_cnn)
        m_dta.SelectCommand.Parameters.AddWithValue("@USUARIO", If(msUsuarioActivo, ""))
        Dim m_dts As New DataSet("consulta")

        Try
            Try
                m_cnn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' If the connection fails to open, the error is reported through PROCESAR_ERROR, and the table
            ' comes back with columns but no rows.
            If m_cnn.State = ConnectionState.Open Then
                Try
                    m_dta.Fill(m_dts, "consulta")
                    m_cnn.Close()

                    ' Nothing for an Integer is 0, so the loop copies every row from the first to
                    ' the last, and it does not run when the query returns no rows.
                    Dim CantRows As Integer = Nothing
                    Dim Iteracion As Integer
                    For Iteracion = CantRows To m_dts.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(m_dts.Tables("consulta").Rows(Iteracion)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            m_dts.Dispose()
            m_dta.Dispose()
            m_cnn.Dispose()

        Catch

            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tbl
    End Function


    Private Sub ConexionesActivas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form closes only through CERRAR, from F12 or the Salir button. Any other user close, such
        ' as the title-bar button, is cancelled while m_cancelar is False.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ConexionesActivas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub ConexionesActivas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Campos = CreateCampos()

        GridControl1.DataSource = CreateDataTable()

    End Sub

    Private Sub GridView1_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView1.CustomDrawCell

        Dim FUNCIONES_GENERALES As New KRN_FuncionesGenerales.FuncionesGenerales

        ' Cells of rows without an entry date are left as drawn, with no ICONO value.
        Dim FechaIngresoString As String = Convert.ToString(Me.GridView1.GetRowCellValue(e.RowHandle, Campos(1)))

        If FechaIngresoString = "" Then Exit Sub

        If e.Column.FieldName = "ICONO" Then

            ' DateDiff counts whole minutes between server time and the entry time, and the sign
            ' is dropped. For example, with MinutosTAS at 30, an entry 45 minutes before server
            ' time gives 45 > 30 and UNCHECK, while 20 minutes gives ACTIVO.
            Dim IsActivo As Boolean = Not (Math.Abs(DateDiff("n", FUNCIONES_GENERALES.DEVOLVER_FECHA_SERVER(True), CDate(FechaIngresoString))) > MinutosTAS)
            Dim Estado As String = "ACTIVO"
            If Not IsActivo Then
                Estado = "UNCHECK"
            End If
            Dim Fila As DataRow = Me.GridView1.GetDataRow(e.RowHandle)
            ' The field is written only when the state changes, so redrawing a cell with the same
            ' state leaves the row unmodified.
            If Fila IsNot Nothing AndAlso Not Estado.Equals(Fila("ICONO").ToString) Then
                Fila("ICONO") = Estado
            End If
        End If

    End Sub

    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        If Me.GridView1.RowCount < 1 Then Exit Sub
        ' The database delete runs first. The grid row is removed only when it succeeds, so a
        ' failed delete leaves the grid as it was.
        If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CONEXIONES] where [ID_CONEXION]=" & Me.GridView1.GetRowCellValue(Me.GridView1.FocusedRowHandle, Campos(0))) Then
            MsgBox("No se pudo eliminar la conexión.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.GridView1.DeleteRow(Me.GridView1.FocusedRowHandle)
        Me.GridView1.LayoutChanged()
    End Sub

    Private Sub CERRAR()
        ' This must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Boton As String = e.Button.Caption
        Select Case Boton
            ' The match is on the caption text, so changing the button's caption stops this case
            ' from being reached.
            Case "(F12) Salir"
                Me.CERRAR()
        End Select
    End Sub


End Class
