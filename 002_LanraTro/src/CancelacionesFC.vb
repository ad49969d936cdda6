' Lists one entity's electronic invoices, credit notes and debit notes in a grid, read from the
' open voucher form ComprobantesItem. On load it takes the entity name and letter from that form,
' fills the grid through CreateDataTable, and CreateRow copies each query row. Closing is routed
' through CERRAR, which sets m_cancelar so the FormClosing guard lets it through.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns

Public Class CancelacionesFC
    ''' <summary>
    ''' Column names in table order; CreateDataTable's column types and CreateRow's indices both
    ''' follow this order, so all three must change together.
    ''' </summary>
    Dim Campos() As String = New String() {"ID_CP", "FECHA", "REFERENCIA", "TOTAL", "TAL_REFNC", "NRO_REFNC"}
    Const NombreTabla As String = "CANCELACIONES"
    ''' <summary>
    ''' Kept for the form's lifetime, so every call of CreateDataTable adds to the same table.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)

    Dim m_cancelar As Boolean = False
    Dim FacturaREF As String


    ''' <summary>
    ''' A user close is blocked unless m_cancelar is set, so the title-bar close button and Alt+F4 do
    ''' nothing; only CERRAR can close the form.
    ''' </summary>
    Private Sub CancelacionesFC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub CancelacionesFC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11

            Case Keys.F12 ' Salir
                CERRAR()

        End Select
    End Sub

    Private Sub CancelacionesFC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNombreEntidad.Text = ComprobantesItem.GridLookUpEditEntidades.Text

        ' The comparison is exact: only the type text "FCE Factura" uses this voucher's own
        ' number; any other type uses the referenced one. Letter A, talonario 3, number 15 gives
        ' "FCE-A-3-15".
        If ComprobantesItem.txtTC.Text = "FCE Factura" Then
            FacturaREF = "FCE-" & ComprobantesItem.txtLETRA.Text & "-" & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text
        Else
            FacturaREF = "FCE-" & ComprobantesItem.txtLETRA.Text & "-" & ComprobantesItem.txtTalonarioRef.Text & "-" & ComprobantesItem.txtNumeroRef.Text
        End If

        GridControlCOMPROBANTES.DataSource = CreateDataTable()
        GridControlCOMPROBANTES.RefreshDataSource()

    End Sub

    ''' <summary>
    ''' Returns values in Campos order for Tabla equal to NombreTabla; any other name leaves the
    ''' result Nothing. The row must hold all six columns or Item throws.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim resp As Object()
        Select Case Tabla
            Case NombreTabla
                resp = New Object() {dr.Item(Campos(0)), _
                                     dr.Item(Campos(1)), _
                                     dr.Item(Campos(2)), _
                                     dr.Item(Campos(3)), _
                                     dr.Item(Campos(4)), _
                                     dr.Item(Campos(5))}
        End Select
        Return resp
    End Function

    Public Function CreateDataTable() As DataTable
        Dim IC As Integer = 0
        ' On a second call the first Add throws a duplicate-name error, which skips the other adds
        ' and is cleared, so the existing schema is kept.
        Try

            tbl.Columns.Add(Campos(IC), System.Type.GetType("System.Int32"))
            IC += 1
            tbl.Columns.Add(Campos(IC), System.Type.GetType("System.DateTime"))
            IC += 1
            tbl.Columns.Add(Campos(IC), System.Type.GetType("System.String"))
            IC += 1
            tbl.Columns.Add(Campos(IC), System.Type.GetType("System.Double"))
            IC += 1
            tbl.Columns.Add(Campos(IC), System.Type.GetType("System.Int32"))
            IC += 1
            tbl.Columns.Add(Campos(IC), System.Type.GetType("System.Int32"))

        Catch

            Err.Clear()
        End Try

        ' Restricts to the entity and letter and to references starting FCE-, NCE- or NDE-,
        ' ordered by ID_CP; both values are sent as parameters.
        Dim RTA As String = "Select * from [VISTA CP] WHERE ID_ENTIDAD=@ID_ENTIDAD AND (REFERENCIA LIKE'FCE-%' OR REFERENCIA LIKE'NCE-%' OR REFERENCIA LIKE'NDE-%') AND LETRA=@LETRA" & " ORDER BY ID_CP"
        Dim ConexionSQL As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DataAdapterSQL As New SqlClient.SqlDataAdapter(RTA, ConexionSQL)
        DataAdapterSQL.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", msIdCP)
        DataAdapterSQL.SelectCommand.Parameters.AddWithValue("@LETRA", ComprobantesItem.txtLETRA.Text)
        Dim DataSetSQL As New DataSet("consulta")

        Try
            Try
                ' A failed open is reported through PROCESAR_ERROR. The state check below then skips
                ' the query, and an empty table is returned.
                ConexionSQL.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try

            If ConexionSQL.State = ConnectionState.Open Then
                Try
                    DataAdapterSQL.Fill(DataSetSQL, "consulta")
                    ' The connection is closed once the data is in the DataSet; the copy loop then
                    ' works only on memory.
                    ConexionSQL.Close()

                    ' Rows are appended, not replaced, so a repeated call keeps the earlier rows
                    ' too.
                    For i As Integer = 0 To DataSetSQL.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, DataSetSQL.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
                End Try
            End If
            ConexionSQL.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)

            Err.Clear()
        End Try

        Return tbl
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matches on the exact caption text, so renaming a button stops its action.
        Select Case e.Button.Caption
            Case "(F11) Confirmar"
                ASIGNAR()
            Case "(F12) Cancelar"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Must be set before Close, or FormClosing would cancel this close as a user close.
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirm currently ends the same way as cancel, by closing through CERRAR.
    ''' </summary>
    Private Sub ASIGNAR()

        CERRAR()
    End Sub


End Class
