' Lists the vouchers linked to one budget, whose id is read from IdPreFacturas. On load,
' CreateDataTable builds the columns of a form-level DataTable, queries the budget's vouchers and
' binds the table to the grid. For each row, CreateRow makes two more queries to build the
' matching credit-note label. Double-clicking a row opens ComprobantesItem for that voucher, then
' restores the shared IdRegistroActual. The form closes only through CERRAR, from F12 or the Salir
' button.
Imports DevExpress.XtraEditors.Controls
Imports System.Data
Imports System.Data.SqlClient
Public Class PresupuestoFacturas

    Private Const NombreTabla As String = "COMPROBANTES"
    ''' <summary>
    ''' Kept for the form's lifetime. Columns are added once and rows are appended on each call to
    ''' CreateDataTable, never cleared.
    ''' </summary>
    Private tbl As New DataTable(NombreTabla)
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Order matters: CreateRow and CreateDataTable address these names by index, so indexes 8, 9
    ''' and 10 must stay LETRA, TALONARIO and NRO.
    ''' </summary>
    Private Campos() As String = New String() {"ID_CP", "FECHA", "CP", "TOTAL", "DESTINO", "ENTIDAD", "TAL_REFNC", "NRO_REFNC", "LETRA", "TALONARIO", "NRO"}

    Private Sub PresupuestoFacturas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only CERRAR sets m_cancelar, so closing from the title bar or Alt+F4 is cancelled. F12
        ' and the Salir button are the user's only ways out.
        If (m_cancelar = False) AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub PresupuestoFacturas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Else
        End Select
    End Sub

    Private Sub PresupuestoFacturas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the entity name from the Presupuestos form's lookup editor, so that form's
        ' instance must hold the selected entity before this one loads.
        txtNombreEntidad.Text = Presupuestos.GridLookUpEditEntidades.Text
        GridControlCOMPROBANTES.DataSource = CreateDataTable()
    End Sub

    ''' <summary>
    ''' Returns 12 values in the column order of tbl, with the credit-note label last, or Nothing
    ''' for any other table name.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                ' Quotes are doubled so the letter can sit inside the quoted SQL literal;
                ' TALONARIO and NRO are joined in as raw numbers.
                Dim _Letra As String = Replace(dr.Item(Campos(8)).ToString, "'", "''")
                Dim _TalRefNc As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select TC,PROVEEDOR_B,TALONARIO,NRO,TAL_REFNC,LETRA,TALONARIO,NRO from [VISTA CP] where TC='NC' AND PROVEEDOR_B=0 AND LETRA='" & _Letra & "' and TAL_REFNC=" & dr.Item(Campos(9)) & " and NRO_REFNC=" & dr.Item(Campos(10)), "TALONARIO")
                Dim _NroRefNc As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select TC,PROVEEDOR_B,TALONARIO,NRO,NRO_REFNC,LETRA,TALONARIO,NRO from [VISTA CP] where TC='NC' AND PROVEEDOR_B=0 AND LETRA='" & _Letra & "' and TAL_REFNC=" & dr.Item(Campos(9)) & " and NRO_REFNC=" & dr.Item(Campos(10)), "NRO")
                ' The code treats "..." as the lookup's no-match result and turns it into "0" so
                ' the masking below still gets a number.
                If _TalRefNc = "..." Then _TalRefNc = "0"
                If _NroRefNc = "..." Then _NroRefNc = "0"
                Dim _NumRefNc As String = USR_SQL.MASCARA_CEROS(_TalRefNc, 4) & "-" & USR_SQL.MASCARA_CEROS(_NroRefNc, 8)
                ' With no credit note both parts are "0", which is tested against the all-zero
                ' mask and leaves the cell blank; otherwise the label is "NC" plus the letter, a
                ' dash and the masked pair.
                If _NumRefNc = "0000-00000000" Then _NumRefNc = "" Else _NumRefNc = "NC" & dr.Item(Campos(8)) & "-" & _NumRefNc
                Dim NuevaFila(11) As Object
                NuevaFila(0) = dr.Item(Campos(0)) 'ID
                NuevaFila(1) = dr.Item(Campos(1)) 'FECHA
                NuevaFila(2) = dr.Item(Campos(2)) 'CP
                NuevaFila(3) = dr.Item(Campos(3)) 'TOTAL
                NuevaFila(4) = dr.Item(Campos(4)) 'DESTINO
                NuevaFila(5) = dr.Item(Campos(5)) 'ENTIDAD
                NuevaFila(6) = dr.Item(Campos(6)) 'TAL_REFNC
                NuevaFila(7) = dr.Item(Campos(7)) 'NRO_REFNC
                NuevaFila(8) = dr.Item(Campos(8)) 'LETRA
                NuevaFila(9) = dr.Item(Campos(9)) 'TALONARIO
                NuevaFila(10) = dr.Item(Campos(10)) 'NRO
                NuevaFila(11) = _NumRefNc 'NC
                Return NuevaFila
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Columns are typed by position: Integer, Date, String, Double, five Strings, two Integers,
    ''' then NC as String.
    ''' </summary>
    Function CreateDataTable() As DataTable
        Dim intColumn As Integer = 0
        Try
            tbl.Columns.Add(Campos(intColumn), GetType(Integer))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(Date))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(String))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(Double))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(String))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(String))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(String))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(String))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(String))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(Integer))
            intColumn = intColumn + 1
            tbl.Columns.Add(Campos(intColumn), GetType(Integer))
            intColumn = intColumn + 1
            tbl.Columns.Add("NC", GetType(String))
        Catch
            Err.Clear()
        End Try
        ' ID_PRE is selected but not copied, because CreateRow reads only the names in Campos.
        Dim strSQL = "Select ID_CP,FECHA,CP,TOTAL,DESTINO,ID_PRE,ENTIDAD,TAL_REFNC,NRO_REFNC,LETRA,TALONARIO,NRO from [VISTA PRE-CP] WHERE ID_PRE=@ID_PRE ORDER BY ID_CP"
        Dim Conexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim Comando As New SqlDataAdapter(strSQL, Conexion)
        Comando.SelectCommand.Parameters.AddWithValue("@ID_PRE", IdPreFacturas)
        Dim Data As New DataSet("consulta")
        Try
            Try
                Conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' If opening fails, the error is reported and the table comes back without new rows.
            If Conexion.State = ConnectionState.Open Then
                Try
                    Comando.Fill(Data, "consulta")
                    ' If Fill or a row lookup throws, this Close is skipped, but Dispose below
                    ' still runs because it follows the inner handler.
                    Conexion.Close()
                    For I = 0 To Data.Tables("consulta").Rows.Count() - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, Data.Tables("consulta").Rows(I)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message(), True, False)
                End Try
            End If
            Conexion.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    Private Sub GridControlCOMPROBANTES_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlCOMPROBANTES.DoubleClick
        ' This is Nothing when no row has focus, and DBNull for an empty cell; either case ends
        ' the handler.
        Dim IdCp As Object = GridViewCOMPROBANTES.GetFocusedRowCellValue("ID_CP")
        If IdCp Is Nothing OrElse IsDBNull(IdCp) Then Exit Sub
        ' Shared flags are reset before the dialog opens so values left by another caller don't
        ' carry over.
        ModoAddSimple = False
        Dim viejoId As Integer = IdRegistroActual
        IdRegistroActual = IdCp.ToString
        mbViaOT = False
        ComprobantesItem.ShowDialog()
        ' Disposing the default instance means the next double-click gets a fresh dialog.
        ComprobantesItem.Dispose()
        ' Restores the caller's record id, which was replaced only for the dialog.
        IdRegistroActual = viejoId
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' The match is on the caption text, so renaming the button breaks this case.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

End Class
