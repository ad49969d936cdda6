' Shows the rows of the [LISTA PRECIOS] table in a grid and writes each edited row back to the
' database. CreateDataTableTABLA fills the form's one shared DataTable, using CreateRow to map
' each query row to the four grid columns. ValidateRow checks LP and DESCUENTO, then sends an
' UPDATE keyed by ID_LP. A failed check or save leaves the row invalid and shows no dialog.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Public Class ListaDePrecios
    ''' <summary>
    ''' The same table is reused on every call. Its columns are added only when Refrescar is False,
    ''' and adding them a second time would raise a duplicate-name error.
    ''' </summary>
    Private tbl As DataTable = New DataTable("LISTAS PRECIOS")
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is cancelled unless CERRAR set m_cancelar first, so the title-bar button and Alt+F4
    ''' do nothing; only F12 or the exit button close the form.
    ''' </summary>
    Private Sub ListaDePrecios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ListaDePrecios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub ListaDePrecios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first call must pass False so that the column schema exists before any rows are
        ' added; the grid binds to tbl itself.
        GridControlPARAMETROS.DataSource = CreateDataTableTABLA(False)
        ' Passing True clears and reloads the same tbl object, so the bound grid sees the new
        ' rows.
        Dim TMP As DataTable = CreateDataTableTABLA(True)
    End Sub

    ''' <summary>
    ''' The values come back in the column order of tbl, so Rows.Add can take the array directly.
    ''' Any Tabla other than "LISTAS" yields Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "LISTAS"
                Return New Object() {dr("ID_LP"), dr("NRO"), dr("LP"), dr("DESCUENTO")}
            Case Else
                Return Nothing
        End Select
    End Function

    Public Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tbl.Columns.Add("ID_LP", GetType(Integer))
            tbl.Columns.Add("NRO", GetType(String))
            tbl.Columns.Add("LP", GetType(String))
            tbl.Columns.Add("DESCUENTO", GetType(Double))
        Else
            tbl.Rows.Clear()
        End If

        Dim SQL As String = "Select * from [LISTA PRECIOS] ORDER BY NRO"
        Dim objCon As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim objAdapter As New SqlClient.SqlDataAdapter(SQL, objCon)

        Dim objDs As New DataSet("consulta")
        Try

            Try
                objCon.Open()
            Catch ex As Exception
                Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the error is reported and tbl comes back with no rows added.
            If objCon.State = ConnectionState.Open Then
                Try
                    objAdapter.Fill(objDs, "consulta")
                    ' The connection is closed right after Fill; the loop below reads only the
                    ' in-memory DataSet.
                    objCon.Close()

                    ' Rows keep the NRO order set by the query, and only the four mapped columns
                    ' reach tbl.
                    For i As Integer = 0 To objDs.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("LISTAS", objDs.Tables("consulta").Rows(i)))
                    Next

                Catch ex As Exception
                    Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
                End Try
            End If

            objCon.Dispose()

        Catch ex As Exception
            Call KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    Private Sub GridViewLISTAS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewLISTAS.InvalidRowException
        ' NoAction suppresses the grid's default error dialog, so the column error set in
        ' ValidateRow is the only feedback.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    Private Sub GridViewLISTAS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewLISTAS.ValidateRow
        Dim View As GridView = sender
        ' Errors from the previous attempt are cleared first, so a corrected row does not keep an
        ' old marker.
        View.ClearColumnErrors()

        ' ToString on DBNull gives an empty string, and VB treats that as equal to Nothing, so
        ' blank cells fail here.
        If e.Row.Item("LP").ToString = Nothing Then
            View.SetColumnError(View.Columns("LP"), "Debe ingresar al menos un valor.")
            e.Valid = False
            Exit Sub
        End If

        If e.Row.Item("DESCUENTO").ToString = Nothing Then
            View.SetColumnError(View.Columns("DESCUENTO"), "Debe ingresar al menos un valor.")
            e.Valid = False
            Exit Sub
        End If

        ' Checks stop at the first failure. For example, DESCUENTO -5 fails here, while 0 passes.
        If CDbl(e.Row.Item("DESCUENTO").ToString) < 0 Then
            View.SetColumnError(View.Columns("DESCUENTO"), "Debe ingresar al menos un valor positivo.")
            e.Valid = False
            Exit Sub
        End If

        With e
            ' Negative handles, such as the new-item row, are skipped, so no row is inserted from
            ' here.
            If .RowHandle > -1 Then
                Try
                    ' Single quotes in LP are doubled so the text stays inside the SQL literal. A
                    ' False result from EJECUTAR_SQL marks the row invalid.
                    If Not USR_SQL.EJECUTAR_SQL("update [LISTA PRECIOS] set LP='" & Replace(e.Row.Item("LP").ToString, "'", "''") & "',DESCUENTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(e.Row.Item("DESCUENTO").ToString) & " WHERE ID_LP=" & e.Row.Item("ID_LP").ToString) Then
                        View.SetColumnError(View.Columns("LP"), "No se pudo guardar el registro.")
                        e.Valid = False
                    End If

                Catch ex As Exception
                    Throw New Exception("Update error :" & ex.ToString)
                End Try
            End If
        End With
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so changing the caption stops the exit from
        ' working.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                Call CERRAR()
            Case Else
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close so that FormClosing lets the close through.
        m_cancelar = True
        Me.Close()
    End Sub

End Class
