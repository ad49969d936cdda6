' Lists cheques from [VISTA VDT] with TIPO 'C' in a grid where each row has a checkbox, and can
' narrow the list to a due-date range. On save, it inserts each checked cheque into [OP-VALORES]
' under the number shown in OrdenDePago. A cheque already held by a non-annulled OP-VALORES entry
' is skipped. Load must fill Campos before the first CreateDataTable call, and tbl stays bound to
' the grid across refreshes. GUARDAR and CERRAR are the only paths that set m_cancelar, which
' FormClosing checks before letting a user close through.
Imports System.Data.SqlClient

Public Class ChequesDisponiblesOP
    ''' <summary>
    ''' Column names shared by CreateDataTable and CreateRow, which both index it 0 to 9.
    ''' </summary>
    Dim Campos As String()
    ''' <summary>
    ''' The one table bound to the grid; refreshes clear and refill it rather than replace it, so
    ''' the grid's DataSource never changes.
    ''' </summary>
    Dim tbl As DataTable = New DataTable("Cheques Terceros")
    ''' <summary>
    ''' Only Load sets it, and only to True when ModoAddSimple is on; while it is False,
    ''' INGRESAR_CHEQUES builds no insert and runs nothing.
    ''' </summary>
    Dim mbAddNewFlag As Boolean           'True if adding record to FROM
    Private m_cancelar As Boolean = False

    Private Sub ChequesDisponiblesOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub


    Private Sub ChequesDisponiblesOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then mbAddNewFlag = True
        ' Campos must exist before CreateDataTable(False) adds the columns and copies rows through
        ' CreateRow.
        Campos = CreateCampos()
        GridControlCHEQUES.DataSource = CreateDataTable(False)

        Dim handler As System.EventHandler = AddressOf ControlColor
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, handler

        Dim li_i As Integer
        ' Pre-checks a row when DEPOSITO-ITEMS already has an entry whose ID_COMPROBANTE is that
        ' row's ID for the active user; this runs one count query per row.
        For li_i = 0 To GridViewCHEQUES.RowCount - 1
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_COMPROBANTE,ID_USUARIO from [DEPOSITO-ITEMS] where ID_COMPROBANTE=" & GridViewCHEQUES.GetRowCellValue(li_i, "ID") & " and ID_USUARIO=" & USR_VariablesGlobalesProyecto.IdUsuarioActivo) > 0 Then
                GridViewCHEQUES.SetRowCellValue(li_i, "SELECCION_B", True)
            End If
        Next
    End Sub
    Private Sub ChequesDisponiblesOP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A user close is refused unless CERRAR set the flag first, so the title-bar close button does
        ' nothing and F12 or the Salir button is the way out.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Ten names, in the order CreateRow copies them and CreateDataTable types them; SELECCION_B is
    ''' not among them.
    ''' </summary>
    Function CreateCampos() As Object()
        Dim Campos(9) As String
        Campos(0) = "ID"
        Campos(1) = "FECHA_VTO"
        Campos(2) = "BANCO"
        Campos(3) = "NRO_COMPROBANTE"
        Campos(4) = "MONEDA"
        Campos(5) = "IMPORTE"
        Campos(6) = "REFERENCIA"
        Campos(7) = "OBSERVACIONES"
        Campos(8) = "FECHA_EMISION"
        Campos(9) = "FECHA_EGRESO"
        Return Campos
    End Function

    ''' <summary>
    ''' The array lines up with tbl's first ten columns, so Rows.Add leaves SELECCION_B as DBNull,
    ''' which shows as unchecked.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()
        Dim Row(9) As Object
        Row(0) = dr(Campos(0))
        Row(1) = dr(Campos(1))
        Row(2) = dr(Campos(2))
        Row(3) = dr(Campos(3))
        Row(4) = dr(Campos(4))
        Row(5) = dr(Campos(5))
        Row(6) = dr(Campos(6))
        Row(7) = dr(Campos(7))
        Row(8) = dr(Campos(8))
        Row(9) = dr(Campos(9))
        Return Row
    End Function

    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        ' Columns are added only on the False path; a second False call would raise a duplicate
        ' column name, so refreshes pass True and only clear the rows.
        If Refrescar = False Then
            tbl.Columns.Add(Campos(0), GetType(System.Int32))
            tbl.Columns.Add(Campos(1), GetType(System.DateTime))
            tbl.Columns.Add(Campos(2), GetType(System.String))
            tbl.Columns.Add(Campos(3), GetType(System.String))
            tbl.Columns.Add(Campos(4), GetType(System.String))
            tbl.Columns.Add(Campos(5), GetType(System.Double))
            tbl.Columns.Add(Campos(6), GetType(System.String))
            tbl.Columns.Add(Campos(7), GetType(System.String))
            tbl.Columns.Add(Campos(8), GetType(System.DateTime))
            tbl.Columns.Add(Campos(9), GetType(System.DateTime))
            tbl.Columns.Add("SELECCION_B", GetType(System.Boolean))
        Else
            tbl.Rows.Clear()
        End If
        Dim VinFecha As String = DepositoBancos.txtFechaDeposito.Text
        ' Only rows whose FECHA_EGRESO and FECHA_RECHAZO both equal the literal in the query are
        ' listed; FECHA_RECHAZO is read but CreateRow does not copy it.
        Dim sSQL As String = "Select ID,FECHA_VTO,BANCO,NRO_COMPROBANTE,MONEDA,IMPORTE,REFERENCIA,OBSERVACIONES,FECHA_EMISION,FECHA_EGRESO,FECHA_RECHAZO" _
            & " from [VISTA VDT] where TIPO='C' and FECHA_EGRESO = '01/01/1900' and FECHA_RECHAZO = '01/01/1900'"

        ' The range applies only when both boxes have text; btnAplicar refuses a single filled box
        ' before getting here.
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            sSQL = sSQL & " and (FECHA_VTO >= @Desde) AND (FECHA_VTO <= @Hasta)"
        End If
        sSQL = sSQL & " order by FECHA_VTO"


        Dim objConexSQL As SqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim objadapter As New SqlDataAdapter(sSQL, objConexSQL)
        Dim myDataSet As New DataSet("consulta")

        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            ' Date drops the time of day and both bounds are inclusive, so a cheque due on the
            ' Hasta day is still listed.
            objadapter.SelectCommand.Parameters.AddWithValue("@Desde", txtDesde.DateTime.Date)
            objadapter.SelectCommand.Parameters.AddWithValue("@Hasta", txtHasta.DateTime.Date)
        End If

        Try
            Try
                objConexSQL.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try
            ' When the connection does not open, the error is reported and the grid stays empty.
            If objConexSQL.State = ConnectionState.Open Then
                Try
                    objadapter.Fill(myDataSet, "consulta")
                    objConexSQL.Close()
                    Dim i As Int32
                    For i = 0 To myDataSet.Tables("consulta").Rows.Count - 1
                        ' Copies row by row into tbl instead of binding the query table, keeping
                        ' the grid on the same object.
                        tbl.Rows.Add(CreateRow(myDataSet.Tables("consulta").Rows(i)))
                    Next
                Catch ex1 As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex1.Message, True, False)
                End Try
            End If

            myDataSet.Dispose()
            objadapter.Dispose()
            objConexSQL.Dispose()

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        ' tbl comes back even after a failure; after a refresh it is then empty.
        Return tbl
    End Function

    ''' <summary>
    ''' Both boxes empty reloads without a filter; exactly one filled, or Hasta earlier than Desde,
    ''' shows a warning and keeps the current list.
    ''' </summary>
    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Return
            End If
        ElseIf Not (txtDesde.Text = "" And txtHasta.Text = "") Then
            DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDesde.Select()
            Return
        End If
        ' The return value is not needed, since the grid is already bound to tbl.
        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' Wired in Load to the checkbox; PostEditor writes the check into SELECCION_B at once, so the
    ''' row repaints blue without leaving the cell; a negative handle means no data row is focused.
    ''' </summary>
    Private Sub ControlColor(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.GridViewCHEQUES.FocusedRowHandle < 0 Then
            Return
        End If
        Me.GridViewCHEQUES.PostEditor()
    End Sub

    Private Sub GridViewCHEQUES_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCHEQUES.RowCellStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If (e.Column.FieldName = "FECHA_VTO") Then


            ' A blank due date skips the red check and goes straight to the selection colours.
            If View.GetRowCellValue(e.RowHandle, "FECHA_VTO").ToString = "" Then GoTo L1
            Dim fecha As String = CStr(CDate(View.GetRowCellDisplayText(e.RowHandle, View.Columns("FECHA_VTO"))))
            Dim objFG As New KRN_FuncionesGenerales.FuncionesGenerales
            ' Red means due more than 30 days after the server date: with server day D, a cheque
            ' due D+31 turns red, one due D+30 does not; the server date is fetched on every paint
            ' of this cell.
            If CDate(fecha) > DateAdd(DateInterval.Day, 30, objFG.DEVOLVER_FECHA_SERVER(False)) Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            End If
            objFG = Nothing
        End If
L1:

        ' Runs for every column after the due-date check, so a checked row's FECHA_VTO cell ends
        ' blue even when it was set red.
        If View.GetRowCellValue(e.RowHandle, "SELECCION_B").ToString = "" Then Exit Sub
        If CBool(View.GetRowCellValue(e.RowHandle, "SELECCION_B")) Then
            e.Appearance.BackColor = Color.DodgerBlue
            e.Appearance.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Walks the grid rows and, for each checked cheque not yet in a non-annulled OP-VALORES entry,
    ''' inserts one [OP-VALORES] row on a single open connection.
    ''' </summary>
    Private Sub INGRESAR_CHEQUES()
        Dim Sql As String
        Dim objConexSQL As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim mySqlCmd As New SqlCommand()
        objConexSQL.Open()
        Sql = "?"

        Dim li_i As Integer
        Dim Descripcion As String = ""
        Try
            For li_i = 0 To GridViewCHEQUES.RowCount - 1
                ' A row counts as checked when the text is "Verdadero" or "True"; DBNull gives
                ' empty text and the row is skipped.
                If GridViewCHEQUES.GetRowCellValue(li_i, "SELECCION_B").ToString = "Verdadero" Or GridViewCHEQUES.GetRowCellValue(li_i, "SELECCION_B").ToString = "True" Then
                    ' "?" marks that there is nothing to run; resetting it per row keeps one row's
                    ' insert from running again for the next.
                    Sql = "?"

                    ' A count of one or more means the cheque is already in use, so no insert is
                    ' built and it is not added twice.
                    If USR_SQL.CANTIDAD_REGISTROS("Select CHQ_ID,ANULADO_B from [VISTA OP-VALORES] where CHQ_ID=" & GridViewCHEQUES.GetRowCellValue(li_i, "ID") & " and ANULADO_B <> 1") < 1 Then

                        Me.GridViewCHEQUES.SetRowCellValue(li_i, "SELECCION_B", True)

                        If mbAddNewFlag = True Then
                            Sql = "insert into [OP-VALORES] ("
                            Sql = Sql & "NRO_OP,"
                            Sql = Sql & "ID_TPE,"
                            Sql = Sql & "DESCRIPCION,"
                            Sql = Sql & "CANTIDAD,"
                            Sql = Sql & "IMPORTE,"
                            Sql = Sql & "ID_MONEDA,"
                            Sql = Sql & "COTIZACION,"
                            Sql = Sql & "FECHA,"
                            Sql = Sql & "ID_BC,"
                            Sql = Sql & "TITULAR,"
                            Sql = Sql & "NRO_TRAN,"
                            Sql = Sql & "CHQ_ID"
                            Sql = Sql & ") values ("
                            Sql = Sql & "@NRO_OP,"
                            Sql = Sql & USR_VariablesGlobalesProyecto.IdTPE & ","
                            ' Built as BANCO, then N° and the number, then Vto. and the formatted
                            ' due date, and passed as a parameter.
                            Descripcion = GridViewCHEQUES.GetRowCellValue(li_i, "BANCO").ToString & " N° " & GridViewCHEQUES.GetRowCellValue(li_i, "NRO_COMPROBANTE").ToString & " Vto. " & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewCHEQUES.GetRowCellValue(li_i, "FECHA_VTO").ToString)
                            Sql = Sql & "@DESCRIPCION,"
                            ' CANTIDAD and IMPORTE both get the amount; ID_MONEDA and COTIZACION
                            ' are 1, ID_BC and NRO_TRAN 0, TITULAR empty.
                            Sql = Sql & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewCHEQUES.GetRowCellValue(li_i, "IMPORTE").ToString) & ","
                            Sql = Sql & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewCHEQUES.GetRowCellValue(li_i, "IMPORTE").ToString) & ","
                            Sql = Sql & "1,"
                            Sql = Sql & "1,"
                            Sql = Sql & "@FECHA,"
                            Sql = Sql & "0,"
                            Sql = Sql & "'',"
                            Sql = Sql & "0,"
                            Sql = Sql & GridViewCHEQUES.GetRowCellValue(li_i, "ID").ToString
                            Sql = Sql & ")"
                        End If
                        If mbAddNewFlag = False And Sql <> "?" Then
                            Sql = Sql & " WHERE ID_RV=" & USR_VariablesGlobalesProyecto.IdRegistroActual
                        End If

                    End If

                    If Sql <> "?" Then
                        mySqlCmd = New SqlCommand(Sql, objConexSQL)
                        ' The order number and date come as text from OrdenDePago, the same for
                        ' every inserted cheque.
                        mySqlCmd.Parameters.AddWithValue("@NRO_OP", OrdenDePago.txtNroOP.Text)
                        mySqlCmd.Parameters.AddWithValue("@DESCRIPCION", Descripcion)
                        mySqlCmd.Parameters.AddWithValue("@FECHA", OrdenDePago.txtFecha.Text)
                        ' Each insert runs on its own, so rows inserted before a failing one stay
                        ' in the table.
                        Dim myDataReader As SqlDataReader = mySqlCmd.ExecuteReader
                        myDataReader.Close()
                    End If
                End If
            Next
            objConexSQL.Close()
        Catch ex As Exception
            ' An exception ends the loop: later checked rows are not inserted and the user sees
            ' only the message.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        Finally
            objConexSQL.Dispose()
        End Try
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matched on the exact caption text, so renaming a button breaks this dispatch.
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Set before Close so FormClosing does not cancel this close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Closes even after an error, because INGRESAR_CHEQUES handles its own exceptions.
        INGRESAR_CHEQUES()
        CERRAR()
    End Sub
End Class
