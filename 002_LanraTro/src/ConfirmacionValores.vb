' Lists third-party checks that were deposited on or before the server date but are not yet
' rejected or credited, optionally narrowed to a maturity date range, and lets the user tick rows
' and confirm them as credited. Load builds the column name list, the check table and the own-bank
' lookup; Aplicar validates the range and refills the same table in place. Confirming walks the
' grid rows, records a bank movement for each ticked check and stamps its crediting date. The form
' closes only after every ticked row succeeds, or through the exit button, because both paths set
' m_cancelar before calling Close.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraGrid.Views.Grid
Public Class ConfirmacionValores
    ''' <summary>
    ''' Column names in a fixed order, shared by CreateDataTable (column creation) and CreateRow
    ''' (value copying), so both must agree index by index.
    ''' </summary>
    Dim Campos() As String
    ''' <summary>
    ''' Grid data source; refreshes clear and refill this same instance, so the grid binding never
    ''' has to be replaced.
    ''' </summary>
    Dim tbl As New DataTable("Cheques Terceros")
    ''' <summary>
    ''' Backing table for the own-bank-account lookup, filled through CARGAR_COMBOBOX.
    ''' </summary>
    Dim tblBP As New DataTable("BANCOS PROPIOS")
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' A user close is refused unless m_cancelar is set, so the title-bar close does nothing and the
    ''' user can only close the form through CERRAR or GUARDAR.
    ''' </summary>
    Private Sub ConfirmacionValores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Private Sub ConfirmacionValores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    Private Sub ConfirmacionValores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Campos must be filled first, because CreateDataTable and CreateRow index into it.
        Campos = CreateCampos()
        ' False adds the columns; calling it again with False would try to add duplicate column
        ' names.
        GridControlCHEQUES.DataSource = CreateDataTable(False)
        Call CreateDataTableBP(False)
        ' Posting the checkbox edit at once lets RowCellStyle recolor the row as soon as it is
        ' ticked.
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlColor
    End Sub
    ''' <summary>
    ''' Eleven names, indices 0 to 10, matching the eleven values that CreateRow copies.
    ''' </summary>
    Function CreateCampos() As Object()
        Dim arReturn(10) As String
        arReturn(0) = "ID"
        arReturn(1) = "FECHA_VTO"
        arReturn(2) = "BANCO"
        arReturn(3) = "NRO_COMPROBANTE"
        arReturn(4) = "MONEDA"
        arReturn(5) = "IMPORTE"
        arReturn(6) = "FECHA_INGRESO"
        arReturn(7) = "FECHA_EMISION"
        arReturn(8) = "FECHA_EGRESO"
        arReturn(9) = "ID_BC"
        arReturn(10) = "BC"
        Return arReturn
    End Function
    ''' <summary>
    ''' FECHA_RECHAZO is selected by the query but not copied. The twelfth column, SELECCION_B, gets
    ''' no value, so new rows start as DBNull there.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()
        Dim arReturn(10) As Object
        arReturn(0) = dr.Item(Campos(0))
        arReturn(1) = dr.Item(Campos(1))
        arReturn(2) = dr.Item(Campos(2))
        arReturn(3) = dr.Item(Campos(3))
        arReturn(4) = dr.Item(Campos(4))
        arReturn(5) = dr.Item(Campos(5))
        arReturn(6) = dr.Item(Campos(6))
        arReturn(7) = dr.Item(Campos(7))
        arReturn(8) = dr.Item(Campos(8))
        arReturn(9) = dr.Item(Campos(9))
        arReturn(10) = dr.Item(Campos(10))
        Return arReturn
    End Function
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tbl.Columns.Add(Campos(0), GetType(Integer))
            tbl.Columns.Add(Campos(1), GetType(DateTime))
            tbl.Columns.Add(Campos(2), GetType(String))
            tbl.Columns.Add(Campos(3), GetType(String))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(Double))
            tbl.Columns.Add(Campos(6), GetType(DateTime))
            tbl.Columns.Add(Campos(7), GetType(DateTime))
            tbl.Columns.Add(Campos(8), GetType(DateTime))
            tbl.Columns.Add(Campos(9), GetType(Integer))
            tbl.Columns.Add(Campos(10), GetType(String))
            ' Extra column not read from the database; it holds the user's tick for each check.
            tbl.Columns.Add("SELECCION_B", GetType(Boolean))
        Else
            tbl.Rows.Clear()
        End If
        Dim varDate As New KRN_FuncionesGenerales.FuncionesGenerales
        ' Compares against 01/01/1900 to mean an unset date: a deposit date must be set, while
        ' rejection and crediting dates must still be unset.
        Dim consulta As String = "Select ID,FECHA_VTO,BANCO,NRO_COMPROBANTE,MONEDA,IMPORTE,FECHA_INGRESO,FECHA_EMISION,FECHA_EGRESO,ID_BC,BC,FECHA_RECHAZO from [VISTA VDT] where TIPO='C' and FECHA_DEPOSITO <> '01/01/1900' and FECHA_RECHAZO = '01/01/1900' and FECHA_DEPOSITO <= '" & varDate.DEVOLVER_FECHA_SERVER(False) & "' and FECHA_ACREDITACION = '01/01/1900'"
        varDate = Nothing
        ' The maturity range is applied only when both boxes are filled; the texts are passed as
        ' parameters rather than joined into the SQL.
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            consulta = consulta & " and (FECHA_VTO >= @desde) AND (FECHA_VTO <= @hasta)"
        End If
        consulta = consulta & " order by FECHA_INGRESO"
        Dim conexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim adaptador As New SqlDataAdapter(consulta, conexion)
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            adaptador.SelectCommand.Parameters.AddWithValue("@desde", txtDesde.Text)
            adaptador.SelectCommand.Parameters.AddWithValue("@hasta", txtHasta.Text)
        End If
        Dim ds As New DataSet("consulta")
        Try
            ' An open failure is reported; the state check below then skips the fill, leaving an
            ' empty table.
            Try
                conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' Skips the fill when the open failed, leaving the table empty after a refresh.
            If conexion.State = ConnectionState.Open Then
                Try
                    adaptador.Fill(ds, "consulta")
                    conexion.Close()
                    ' Rows are copied into tbl rather than exposing ds, which is disposed just
                    ' below.
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(ds.Tables("consulta").Rows.Item(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            ds.Dispose()
            adaptador.Dispose()
            conexion.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function
    Function CreateDataTableBP(ByVal Refrescar As Boolean) As DataTable
        ' Delegates to CARGAR_COMBOBOX with the bank-account view, key ID_BC and display column
        ' BANCO_COMPLETO.
        Return CARGAR_COMBOBOX(tblBP, GridLookUpEditBP, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", True, Refrescar)
    End Function
    Private Sub btnAplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        ' Both filled: the order is checked, so Desde 10/05 with Hasta 01/05 is refused. Both
        ' empty: no range filter. Only one filled: refused.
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
        ' True only clears the rows, then reruns the query with the current range.
        CreateDataTable(True)
    End Sub
    Private Sub ControlColor(ByVal sender As Object, ByVal e As EventArgs)
        ' A negative handle means no data row has focus, so there is no editor value to post.
        If GridViewCHEQUES.FocusedRowHandle < 0 Then
            Exit Sub
        Else
            GridViewCHEQUES.PostEditor()
        End If
    End Sub
    Private Sub GridViewCHEQUES_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCHEQUES.RowCellStyle
        Dim view As GridView = TryCast(sender, GridView)
        ' A DBNull tick gives "" here and exits before CBool, which cannot convert DBNull.
        If view.GetRowCellValue(e.RowHandle, "SELECCION_B").ToString = "" Then
            Exit Sub
        Else
            If CBool(view.GetRowCellValue(e.RowHandle, "SELECCION_B")) Then
                e.Appearance.BackColor = Color.DodgerBlue
                e.Appearance.ForeColor = Color.White
            End If
        End If
    End Sub
    Private Function CONFIRMAR_CHEQUES() As Boolean
        Dim i As Integer
        For i = 0 To Me.GridViewCHEQUES.RowCount - 1 Step 1
            ' A row counts as ticked when its value's text is "Verdadero" or "True"; an untouched
            ' row gives "" and is skipped.
            If Me.GridViewCHEQUES.GetRowCellValue(i, "SELECCION_B").ToString = "Verdadero" Or Me.GridViewCHEQUES.GetRowCellValue(i, "SELECCION_B").ToString = "True" Then
                Dim varDate As New KRN_FuncionesGenerales.FuncionesGenerales
                ' The account's CBU and type are looked up in BANCO-CUENTA by the check's ID_BC,
                ' the account it was deposited to.
                Dim cuentaBanco As String = DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "NRO_CBU", Me.GridViewCHEQUES.GetRowCellValue(i, "ID_BC").ToString, False)
                Dim ID_TIPO_C_BANCO As String = DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "ID_TCB", Me.GridViewCHEQUES.GetRowCellValue(i, "ID_BC").ToString, False)
                ' The movement is dated on the server date and described with the check number and
                ' bank. The currency id is looked up by the name "1-Pesos", and the amount is
                ' IMPORTE.
                If INGRESAR_MOVIMIENTO_BANCOS(FORMATO_FECHA(varDate.DEVOLVER_FECHA_SERVER(False)), Me.GridViewCHEQUES.GetRowCellValue(i, "ID_BC").ToString, ID_TIPO_C_BANCO, cuentaBanco,
                     "Acreditación Ch N°: " & Me.GridViewCHEQUES.GetRowCellValue(i, "NRO_COMPROBANTE").ToString & " - " & Me.GridViewCHEQUES.GetRowCellValue(i, "BANCO").ToString, True,
                     CInt(CDbl(DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True))), 1, Me.GridViewCHEQUES.GetRowCellValue(i, "IMPORTE"), "(Sin Detallar)") = False Then Return False
                ' Stamping FECHA_ACREDITACION makes the row fail the FECHA_ACREDITACION filter, so
                ' a refresh no longer lists it.
                If EJECUTAR_SQL("update [VDT] set FECHA_ACREDITACION='" & varDate.DEVOLVER_FECHA_SERVER(False) & "' where ID=" & Me.GridViewCHEQUES.GetRowCellValue(i, "ID").ToString) = False Then Return False
                varDate = Nothing
            End If
        Next
        ' A failed movement or stamp (already reported) returns False above, so GUARDAR keeps the
        ' form open; rows confirmed before it keep their movement and stamp.
        Return True
    End Function
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            ' Matched on the exact caption text, so renaming a button caption would silently
            ' disable it.
            Case "(F11) Confirmar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        ' The flag is set before Close so FormClosing lets this close through.
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        ' On failure the form stays open, and rows already confirmed keep their movement and
        ' stamp.
        If CONFIRMAR_CHEQUES() Then
            m_cancelar = True
            Me.Close()
        End If
    End Sub
End Class
