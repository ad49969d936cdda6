''' <summary>
''' Shows the FCE, NCE and NDE records of the current entity and letter that relate to the one
''' credit invoice open in ComprobantesItem. On load it builds that invoice's reference from
''' ComprobantesItem fields. It then fills the shared table from [VISTA CP] and deletes every row
''' that points to a different invoice. A user-initiated close is blocked unless CERRAR sets
''' m_cancelar first, so F12 and the Salir button are the exits. Double-clicking a row opens
''' ComprobantesItem on that record and restores the global current-record id afterwards.
''' </summary>
Public Class CancelacionesFCE
    Private Const NombreTabla As String = "CANCELACIONES"

    ''' <summary>
    ''' Filled by CreateDataTable and trimmed by EXCLUIR_COMPROBANTES, which uses grid row index K
    ''' as the table row index, so the grid must list rows in table order.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' The order must match the column types added in CreateDataTable and the value order in
    ''' CreateRow.
    ''' </summary>
    Private Campos() As String = {"ID_CP", "FECHA", "REFERENCIA", "TOTAL", "TAL_REFNC", "NRO_REFNC"}
    Private FacturaREF As String


    Private Sub CancelacionesFCE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes started by the user are cancelled; closes from code or the system pass
        ' through.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub CancelacionesFCE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    Private Sub CancelacionesFCE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtNombreEntidad.Text = ComprobantesItem.GridLookUpEditEntidades.Text
        ' An invoice uses its own booklet and number, while other documents use their reference
        ' fields; letter A, booklet 0001 and number 00000012 give "FCE-A-0001-00000012".
        If ComprobantesItem.txtTC.Text = "FCE Factura" Then 'SI ES UNA FCTA
            FacturaREF = "FCE-" & ComprobantesItem.txtLETRA.Text & "-" & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text
        Else
            FacturaREF = "FCE-" & ComprobantesItem.txtLETRA.Text & "-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
        End If
        GridControlCOMPROBANTES.DataSource = CreateDataTable()
        EXCLUIR_COMPROBANTES()
        GridControlCOMPROBANTES.RefreshDataSource()
    End Sub

    Private Sub EXCLUIR_COMPROBANTES()
compruebo:
        ' After each deletion the scan jumps back to row 0, because removing a row shifts the
        ' later indexes; it ends only after a full pass deletes nothing.
        For K As Integer = 0 To GridViewCOMPROBANTES.RowCount - 1
            ' TAL_REFNC 0 marks a row that is itself an FCE, so it is compared by its own
            ' REFERENCIA.
            If CInt(GridViewCOMPROBANTES.GetRowCellValue(K, "TAL_REFNC")) = 0 Then 'CORRESPONDE A UNA FCE
                If FacturaREF <> GridViewCOMPROBANTES.GetRowCellDisplayText(K, "REFERENCIA") Then 'DIFERENTE CANCELADO POR
                    tbl.Rows(K).Delete()
                    GoTo compruebo
                End If
            Else
                ' Otherwise the referenced invoice is rebuilt with MASCARA_CEROS at widths 4 and 8
                ' so it compares in the same format as FacturaREF.
                If "FCE-" & ComprobantesItem.txtLETRA.Text & "-" & MASCARA_CEROS(GridViewCOMPROBANTES.GetRowCellValue(K, "TAL_REFNC"), 4) & "-" & MASCARA_CEROS(GridViewCOMPROBANTES.GetRowCellValue(K, "NRO_REFNC"), 8) <> FacturaREF Then
                    tbl.Rows(K).Delete()
                    GoTo compruebo
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the row's values in Campos order for NombreTabla; any other table name gives
    ''' Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() _
                    {dr(Campos(0)), dr(Campos(1)), _
                    dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), _
                    dr(Campos(5))}
        End Select
        Return Nothing
    End Function


    Function CreateDataTable() As DataTable
        Dim Sql As String

        Dim i As Int32 = 0
        ' If the columns already exist, Add throws and the error is swallowed.
        Try
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Date)) : i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String)) : i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double)) : i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Int32))
        Catch : Err.Clear()
        End Try

        ' The entity id comes from the global msIdCP, and ORDER BY ID_CP keeps the rows in id
        ' order.
        Sql = "Select * from [VISTA CP] WHERE ID_ENTIDAD=@ID_ENTIDAD AND (REFERENCIA LIKE'FCE-%' OR REFERENCIA LIKE'NCE-%' OR REFERENCIA LIKE'NDE-%') AND LETRA=@LETRA ORDER BY ID_CP"
        Dim cnn As SqlClient.SqlConnection
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        cnn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        da = New SqlClient.SqlDataAdapter(Sql, cnn)
        da.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", USR_VariablesGlobalesProyecto.msIdCP)
        da.SelectCommand.Parameters.AddWithValue("@LETRA", ComprobantesItem.txtLETRA.Text)
        ds = New DataSet("consulta")
        Try
            Try
                ' A failed open is reported to the user, and the table comes back empty.
                cnn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' The fill runs only after a successful open; the connection closes right after Fill,
            ' before the rows are copied.
            If cnn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cnn.Close()
                    For j As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, _
                                                ds.Tables("consulta").Rows(j)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    Private Sub GridControlCOMPROBANTES_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlCOMPROBANTES.DoubleClick
        If EstaAbierto(ComprobantesItem) Then Exit Sub
        If GridViewCOMPROBANTES.GetFocusedRowCellValue("ID_CP") Is Nothing Then Exit Sub
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        ' The global id is saved here because the dialog reads it, and it is restored once the
        ' dialog closes.
        Dim AUX As Integer = USR_VariablesGlobalesProyecto.IdRegistroActual
        USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewCOMPROBANTES.GetFocusedRowCellValue("ID_CP").ToString
        USR_VariablesGlobalesProyecto.mbViaOT = False
        ComprobantesItem.ShowDialog()
        ComprobantesItem.Dispose()
        USR_VariablesGlobalesProyecto.IdRegistroActual = AUX
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so renaming a caption disables its action.
        Select Case e.Button.Caption
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub
End Class
