Public Class PresupuestoAvisos
    ''' <summary>
    ''' Shared by every call to CreateDataTableITEMS: its columns are added only when Refrescar is
    ''' False, so that call must happen once (Load does it), and later reloads must pass True or the
    ''' column adds would repeat.
    ''' </summary>
    Dim tblItems As New DataTable("ITEMS")
    ''' <summary>
    ''' Set only by CERRAR, so that FormClosing lets that close through.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    Private Sub PresupuestoAvisos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any user close not started by CERRAR is cancelled, so the title-bar close and Alt+F4 do
        ' nothing.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub PresupuestoAvisos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub PresupuestoAvisos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first load passes False, which builds the columns before filling the rows the grid
        ' binds to.
        GridControlITEMS.DataSource = CreateDataTableITEMS(False)
    End Sub


    ''' <summary>
    ''' Maps one query row into an array in the same column order as tblItems. Mid from position 12
    ''' drops the first 11 characters of CONCEPTO, so "ABCDEFGHIJKTEXT" becomes "TEXT". Any table
    ''' name other than "ITEMS" returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ITEMS"
                Dim aRow As Object() = New Object() {dr("ID_CTACTE"), dr("FECHA_COMPROBANTE"), dr("ENTIDAD"), Mid(dr("CONCEPTO"), 12), dr("DEBE"), dr("REFERENCIA")}
                Return aRow
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' True clears the existing rows and reloads them, keeping the same table object bound to the
    ''' grid.
    ''' </summary>
    Public Function CreateDataTableITEMS(Refrescar As Boolean) As System.Data.DataTable
        If Not Refrescar Then
            tblItems.Columns.Add("ID_CTACTE", GetType(System.Int32))
            tblItems.Columns.Add("FECHA_COMPROBANTE", GetType(System.DateTime))
            tblItems.Columns.Add("ENTIDAD", GetType(System.String))
            tblItems.Columns.Add("CONCEPTO", GetType(System.String))
            tblItems.Columns.Add("DEBE", GetType(System.Double))
            tblItems.Columns.Add("REFERENCIA", GetType(System.String))
        Else
            tblItems.Rows.Clear()
        End If
        Dim G_Sql_Cadena As String = "Select ID_CTACTE,FECHA_COMPROBANTE,ENTIDAD,CONCEPTO,DEBE,REFERENCIA from [VISTA PRE AD] where CONCEPTO LIKE @patron ORDER BY ID_CTACTE"
        Dim G_Sql_conection As New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim G_sql_Adapter As New System.Data.SqlClient.SqlDataAdapter(G_Sql_Cadena, G_Sql_conection)
        ' The number comes from the Presupuestos form's text box, so that form must hold it. For
        ' "15" the pattern is "P-15-%", which matches concepts that start with "P-15-".
        G_sql_Adapter.SelectCommand.Parameters.AddWithValue("@patron", "P-" & Presupuestos.txtNroComprobante.Text & "-%")
        Dim G_sql_Dataset As New DataSet("consulta")
        Try
            Try
                G_Sql_conection.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableITEMS", Err.Number.ToString, ex.Message, True, False)
            End Try
            ' If Open failed, the error is reported, and the table is returned empty or holding
            ' its earlier rows.
            If G_Sql_conection.State = ConnectionState.Open Then
                Dim i As Integer
                Try

                    ' The connection is closed right after Fill, and the rows are then copied from
                    ' the dataset into tblItems.
                    G_sql_Adapter.Fill(G_sql_Dataset, "consulta")
                    G_Sql_conection.Close()
                    For i = 0 To G_sql_Dataset.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("ITEMS", G_sql_Dataset.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableITEMS", Err.Number.ToString, ex.Message, True, False)
                End Try

            End If
            G_Sql_conection.Dispose()
        Catch ex As Exception
            ' Catches errors not handled by the inner blocks, such as a failing Dispose, and
            ' reports them the same way.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableITEMS", Err.Number.ToString, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblItems
    End Function

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' Keeps the grid from showing its own message or blocking the user when a row fails
        ' validation.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are told apart by their caption text, so changing a caption stops its action.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, because FormClosing checks it during the Close call.
        m_cancelar = True
        Me.Close()
    End Sub
End Class
