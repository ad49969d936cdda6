' Shows third-party cheques that are still on hand, lets the user tick some of them, and records
' the ticked ones as [MOVIMIENTOS-VALORES] rows when the form is saved. On load, Campos is filled
' first, then CreateDataTable builds the single shared table tbl, binds it to the grid, and ticks
' cheques that already have a [DEPOSITO-ITEMS] row for the active user. btnAplicar reloads tbl in
' place with an optional due-date range. GUARDAR runs INGRESAR_CHEQUES and then closes, and CERRAR
' closes without saving. Both set m_cancelar before Close so that FormClosing lets the close
' through.
Imports System.Data.SqlClient
Public Class MovChequesTerceros

    REM TABLA
    dim Campos                 As String()                      
    ''' <summary>
    ''' One table instance kept for the form's lifetime. Its columns are added once, and later
    ''' refreshes only clear and refill its rows, so the grid binding stays valid.
    ''' </summary>
    Dim tbl As New System.Data.DataTable("Cheques Terceros")
    ''' <summary>
    ''' INGRESAR_CHEQUES builds an insert only while this is True, and only Load sets it, from
    ''' ModoAddSimple.
    ''' </summary>
    Dim mbAddNewFlag As Boolean


    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is cancelled unless m_cancelar was set first, so only CERRAR and GUARDAR can close
    ''' the form; the title-bar close button does nothing.
    ''' </summary>
    Private Sub MovChequesTerceros_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' F11 and F12 give the same actions as the "(F11)" and "(F12)" toolbar buttons.
    ''' </summary>
    Private Sub MovChequesTerceros_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select

    End Sub

    Private Sub MovChequesTerceros_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' Must run before CreateDataTable, which indexes CAMPOS to name columns and read rows.
        CAMPOS = CreateCampos()

        Me.GridControlCHEQUES.DataSource = CreateDataTable(False)

        REM SELECCIONA CHEQUES SI FUERON INGRESADOS EN COMPROBANTE RELACIONADO!
        AddHandler Me.RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlColor
        Dim I As Integer
        For I = 0 To GridViewCHEQUES.RowCount - 1
            REM EN EL COMPROBANTE
            Dim Count As Integer = CANTIDAD_REGISTROS("Select ID_COMPROBANTE,ID_USUARIO from [DEPOSITO-ITEMS] where ID_COMPROBANTE=" & Me.GridViewCHEQUES.GetRowCellValue(I, "ID") & " and ID_USUARIO=" & IdUsuarioActivo)
            If Count > 0 Then
                Me.GridViewCHEQUES.SetRowCellValue(I, "SELECCION_B", True)
            End If
        Next

    End Sub

    Public Function CreateCampos() As Object()
        Dim valores(9) As String
        valores(0) = "ID"
        valores(1) = "FECHA_VTO"
        valores(2) = "BANCO"
        valores(3) = "NRO_COMPROBANTE"
        valores(4) = "MONEDA"
        valores(5) = "IMPORTE"
        valores(6) = "REFERENCIA"
        valores(7) = "OBSERVACIONES"
        valores(8) = "FECHA_EMISION"
        valores(9) = "FECHA_EGRESO"
        Return valores
    End Function

    ''' <summary>
    ''' Reads the ten CAMPOS fields in the same order CreateDataTable adds the columns, so Rows.Add
    ''' fills them by position. The extra FECHA_RECHAZO column in the query is not copied, and
    ''' SELECCION_B is left as DBNull.
    ''' </summary>
    Public Function CreateRow(ByVal dr As System.Data.DataRow) As Object()
        Dim valores(9) As Object
        valores(0) = dr(CAMPOS(0))
        valores(1) = dr(CAMPOS(1))
        valores(2) = dr(CAMPOS(2))
        valores(3) = dr(CAMPOS(3))
        valores(4) = dr(CAMPOS(4))
        valores(5) = dr(CAMPOS(5))
        valores(6) = dr(CAMPOS(6))
        valores(7) = dr(CAMPOS(7))
        valores(8) = dr(CAMPOS(8))
        valores(9) = dr(CAMPOS(9))
        Return valores
    End Function

    Public Function CreateDataTable(ByVal Refrescar As Boolean) As System.Data.DataTable

        ' Passing False adds the columns and is meant for the first call only. Passing True keeps
        ' the columns and just empties the rows before refilling.
        If Refrescar = False Then
            tbl.Columns.Add(CAMPOS(0), GetType(System.Int32))
            tbl.Columns.Add(CAMPOS(1), GetType(System.DateTime))
            tbl.Columns.Add(CAMPOS(2), GetType(System.String))
            tbl.Columns.Add(CAMPOS(3), GetType(System.String))
            tbl.Columns.Add(CAMPOS(4), GetType(System.String))
            tbl.Columns.Add(CAMPOS(5), GetType(System.Double))
            tbl.Columns.Add(CAMPOS(6), GetType(System.String))
            tbl.Columns.Add(CAMPOS(7), GetType(System.String))
            tbl.Columns.Add(CAMPOS(8), GetType(System.DateTime))
            tbl.Columns.Add(CAMPOS(9), GetType(System.DateTime))
            tbl.Columns.Add("SELECCION_B", GetType(System.Boolean))
        Else
            tbl.Rows.Clear()
        End If


        'Establece la consulta a la BBDD
        Dim FechaDeposito As String = DepositoBancos.txtFechaDeposito.Text
        ' Only cheques (TIPO 'C') whose FECHA_EGRESO and FECHA_RECHAZO both equal the literal in
        ' the query are listed.
        Dim sqlCad As String = "Select ID,FECHA_VTO,BANCO,NRO_COMPROBANTE,MONEDA,IMPORTE,REFERENCIA,OBSERVACIONES,FECHA_EMISION,FECHA_EGRESO,FECHA_RECHAZO from [VISTA VDT] where TIPO='C' and FECHA_EGRESO = '01/01/1900' and FECHA_RECHAZO = '01/01/1900'"

        REM APPLY FILTER
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            ' This range filter and the parameters at the next If share the same condition, so the
            ' two checks must change together. If only one of the boxes is filled, no filter is
            ' applied.
            sqlCad = sqlCad & " and (FECHA_VTO >= @DESDE) AND (FECHA_VTO <= @HASTA)"
        End If
        sqlCad = sqlCad & " order by FECHA_VTO"


        Dim sqlConn As New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim adapter As New SqlDataAdapter(sqlCad, sqlConn)
        Dim DS As New DataSet("consulta")

        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            adapter.SelectCommand.Parameters.AddWithValue("@DESDE", txtDesde.Text)
            adapter.SelectCommand.Parameters.AddWithValue("@HASTA", txtHasta.Text)
        End If

        Try
            Try
                sqlConn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try

            ' When Open failed, the error has already been reported, so the fill is skipped and
            ' tbl is returned with no rows after a refresh.
            If sqlConn.State = ConnectionState.Open Then

                Try
                    adapter.Fill(DS, "consulta")
                    sqlConn.Close()
                    Dim I As Integer
                    For I = 0 To (DS.Tables("consulta").Rows.Count - 1)
                        tbl.Rows.Add(CreateRow(DS.Tables("consulta").Rows(I)))
                    Next

                Catch exc As Exception
                    PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), exc.Message, True, False)
                End Try

            End If

            DS.Dispose()
            adapter.Dispose()
            sqlConn.Dispose()

        Catch excSQL As Exception

            PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()

        End Try

        Return tbl

    End Function

    ''' <summary>
    ''' Both dates filled must form an ascending range. Both empty reloads with no filter. Exactly
    ''' one filled is rejected, and focus returns to txtDesde.
    ''' </summary>
    Private Sub btnAplicar_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicar.Click

        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Return
            End If
        Else
            If txtDesde.Text = "" And txtHasta.Text = "" Then
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Return
            End If
        End If

        Me.CreateDataTable(True)


    End Sub

    Private Sub ControlColor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A negative handle means no data row has focus, so there is no edit to commit.
        If GridViewCHEQUES.FocusedRowHandle < 0 Then
            Exit Sub
        Else
            Me.GridViewCHEQUES.PostEditor()
        End If
    End Sub

    Private Sub GridViewCHEQUES_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCHEQUES.RowCellStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Colours the due-date cell red when the date is more than 30 days past what
        ' DEVOLVER_FECHA_SERVER(False) returns. For example, if that returns day D, a cheque due
        ' D+31 turns red and one due D+30 does not.
        If (e.Column.FieldName = "FECHA_VTO") Then
            If Not View.GetRowCellValue(e.RowHandle, "FECHA_VTO").ToString = "" Then
                Dim FECHA_VTO As String = CDate(View.GetRowCellDisplayText(e.RowHandle, View.Columns("FECHA_VTO")))
                Dim Fn As New FuncionesGenerales
                If CDate(FECHA_VTO) > DateAdd(DateInterval.Day, 30, Fn.DEVOLVER_FECHA_SERVER(False)) Then
                    e.Appearance.BackColor = Color.Red
                    e.Appearance.ForeColor = Color.White
                End If
                Fn = Nothing
            End If
        End If


        ' Rows loaded by CreateRow hold DBNull here, whose text is empty, so they are never
        ' coloured. Only a ticked (True) row turns blue.
        If View.GetRowCellValue(e.RowHandle, "SELECCION_B").ToString = "" Then
        Else
            If View.GetRowCellValue(e.RowHandle, "SELECCION_B") Then
                e.Appearance.BackColor = Color.DodgerBlue
                e.Appearance.ForeColor = Color.White
            End If
        End If


    End Sub

    ''' <summary>
    ''' Inserts one [MOVIMIENTOS-VALORES] row for each ticked cheque whose ID is not already stored
    ''' as a CHQ_ID there, so saving twice does not duplicate cheques. All rows share one open
    ''' connection. Any exception stops the loop and is shown in a message box.
    ''' </summary>
    Private Sub INGRESAR_CHEQUES()
        Dim cnUpd As New SqlConnection(CadenaConexionSQLWindows)
        Dim cmdInsert As New SqlCommand()

        cnUpd.Open()

        Dim Proceso As String = "?"
        Dim Descripcion As String = ""

        Try
            Dim I As Integer
            For I = 0 To GridViewCHEQUES.RowCount - 1
                ' A row counts as ticked only when its SELECCION_B text is "Verdadero" or "True".
                ' False and DBNull rows are skipped.
                If Me.GridViewCHEQUES.GetRowCellValue(I, "SELECCION_B").ToString() = "Verdadero" Or _
                   Me.GridViewCHEQUES.GetRowCellValue(I, "SELECCION_B").ToString() = "True" Then

                    ' Resetting to "?" for each row means a cheque that is already stored leaves
                    ' Proceso at "?", and no command runs for it.
                    Proceso = "?"

                    REM ESTABLECE SI EXISTE EL CHEQUE EN MOVIMIENTOS-VALORES ENTONCES SALTEA EL INGRESO
                    If CANTIDAD_REGISTROS("Select CHQ_ID from [MOVIMIENTOS-VALORES] where CHQ_ID=" & Me.GridViewCHEQUES.GetRowCellValue(I, "ID")) < 1 Then
                        Me.GridViewCHEQUES.SetRowCellValue(I, "SELECCION_B", True)
                        If mbAddNewFlag = True Then
                            Proceso = "insert into [MOVIMIENTOS-VALORES] ("
                            Proceso = Proceso & "NRO_MOV,"
                            Proceso = Proceso & "ID_TC,"
                            Proceso = Proceso & "DESCRIPCION,"
                            Proceso = Proceso & "CANTIDAD,"
                            Proceso = Proceso & "IMPORTE,"
                            Proceso = Proceso & "ID_MONEDA,"
                            Proceso = Proceso & "COTIZACION,"
                            Proceso = Proceso & "FECHA,"
                            Proceso = Proceso & "ID_BC,"
                            Proceso = Proceso & "TITULAR,"
                            Proceso = Proceso & "NRO_TRAN,"
                            Proceso = Proceso & "CHQ_ID,"
                            Proceso = Proceso & "INGRESO_B"
                            Proceso = Proceso & ") values ("
                            Proceso = Proceso & "@NRO_MOV,"
                            ' ID_TC takes IdTipoIngreso when it is set, and otherwise
                            ' IdTipoEgreso. INGRESO_B below follows the same test: 1 for ingreso
                            ' and 0 for egreso.
                            If IdTipoIngreso = "" Then
                                Proceso = Proceso & IdTipoEgreso & ","
                            Else
                                Proceso = Proceso & IdTipoIngreso & ","
                            End If
                            ' For example, bank "X" and number "123" give "X N° 123 Vto. "
                            ' followed by the FORMATO_FECHA text of the due date.
                            Descripcion = Me.GridViewCHEQUES.GetRowCellValue(I, "BANCO").ToString() & " N° " & Me.GridViewCHEQUES.GetRowCellValue(I, "NRO_COMPROBANTE").ToString() & " Vto. " & FORMATO_FECHA(Me.GridViewCHEQUES.GetRowCellValue(I, "FECHA_VTO").ToString())
                            Proceso = Proceso & "@DESCRIPCION,"
                            ' The cheque amount fills both CANTIDAD and IMPORTE. ID_MONEDA and
                            ' COTIZACION are fixed at 1, and ID_BC, TITULAR and NRO_TRAN are left
                            ' as 0, empty and 0.
                            Proceso = Proceso & FORMATO_IMPORTE(Me.GridViewCHEQUES.GetRowCellValue(I, "IMPORTE").ToString()) & ","
                            Proceso = Proceso & FORMATO_IMPORTE(Me.GridViewCHEQUES.GetRowCellValue(I, "IMPORTE").ToString()) & ","
                            Proceso = Proceso & "1,"
                            Proceso = Proceso & "1,"
                            Proceso = Proceso & "@FECHA,"
                            Proceso = Proceso & "0,"
                            Proceso = Proceso & "'',"
                            Proceso = Proceso & "0,"
                            Proceso = Proceso & Me.GridViewCHEQUES.GetRowCellValue(I, "ID").ToString() & ","
                            If IdTipoIngreso = "" Then
                                Proceso = Proceso & "0"
                            Else
                                Proceso = Proceso & "1"
                            End If
                            Proceso = Proceso & ")"
                        End If

                        If mbAddNewFlag Then
                            REM NADA
                        ElseIf Proceso <> "?" Then
                            Proceso = Proceso & " WHERE ID_RV=" & IdRegistroActual
                        End If

                    End If

                    If Proceso <> "?" Then
                        cmdInsert = New SqlCommand(Proceso, cnUpd)
                        ' The movement number and date come from the text boxes on the
                        ' CanjeValores form, so that form must be loaded with them filled.
                        cmdInsert.Parameters.AddWithValue("@NRO_MOV", CanjeValores.txtNroMovimiento.Text)
                        cmdInsert.Parameters.AddWithValue("@DESCRIPCION", Descripcion)
                        cmdInsert.Parameters.AddWithValue("@FECHA", CanjeValores.txtFechaMovimiento.Text)
                        Dim reader As SqlDataReader = cmdInsert.ExecuteReader()
                        reader.Close()
                    End If

                End If

            Next

            cnUpd.Close()

        Catch excSQL As Exception

            MessageBox.Show(excSQL.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cnUpd.Close()
            Err.Clear()

        End Try


    End Sub

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Dim NombreBOTONERA As String

        NombreBOTONERA = e.Button.Caption

        ' Dispatch goes by caption text, so renaming a button caption without changing the
        ' matching Case disables that button.
        Select Case NombreBOTONERA

            Case "(F11) Ingresar y Cerrar"

                'GUARDAR Y CERRAR
                Me.GUARDAR()

            Case "(F12) Salir"

                Me.CERRAR()

        End Select

    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The close happens even when INGRESAR_CHEQUES hits an error, because that method catches and
    ''' shows its own exceptions.
    ''' </summary>
    Private Sub GUARDAR()
        'GUARDAR Y CERRAR
        Me.INGRESAR_CHEQUES()
        m_cancelar = True
        Me.Close()
    End Sub

End Class
