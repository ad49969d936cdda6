''' <summary>
''' Lists the unsettled current-account rows (CTACTE) of the entity chosen on the Recibos form, lets
''' the user tick rows, and passes the ticked rows' balances back to Recibos as receipt items. Load
''' calls CreateDataTable, which queries the rows, builds each grid row through CreateRow and fills
''' the shared tbl; both totals are then computed from tbl. Ticking a row goes first through
''' ControlChequeo, which may cancel the tick or copy it to linked rows through TILDADO_MASIVO, then
''' through ControlSaldos, which recomputes the selected total. One prefix rule decides which rows
''' count in the totals, get highlighted by RowStyle and are sent by GUARDAR: REFERENCIA starts with
''' FCC, NCC, NDC, FCE, NDE, NCE, ACC, ADC or ANC, and an ANC row counts only when its CONTROL
''' starts with none of FCC, NCE, FCE, ACC or NCC. RC and MIC rows are loaded and shown but never
''' counted. The ControlTilde flag and the m_cancelar flag are the state shared across the handlers.
''' </summary>
Public Class SaldosRecibos2

    Private Const NombreTabla As String = "CTACTE"
    ''' <summary>
    ''' Single table shared by every method; the grid is bound to it, so totals and saving read the
    ''' user's ticks from here.
    ''' </summary>
    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Order matters: CreateDataTable adds the columns in this order, and CreateRow reads by index
    ''' (4 DEBE, 5 HABER, 7 CONTROL, 8 ID_ENTIDAD) and returns values in this order.
    ''' </summary>
    Private Campos() As String = {"ID_CTACTE", "FECHA_VENCIMIENTO", "FECHA_COMPROBANTE", "REFERENCIA", _
                "DEBE", "HABER", "SALDADO_B", "CONTROL", "ID_ENTIDAD"}
    ''' <summary>
    ''' Cleared while TILDADO_MASIVO writes ticks to other rows, so ControlSaldos and ControlChequeo
    ''' exit at once if raised during that mass update.
    ''' </summary>
    Private ControlTilde As Boolean = True

    ''' <summary>
    ''' Set only by CERRAR and GUARDAR just before Close; FormClosing reads it.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is cancelled unless CERRAR or GUARDAR has set m_cancelar first, so the title-bar
    ''' close and Alt+F4 do nothing.
    ''' </summary>
    Private Sub SaldosRecibos2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub SaldosRecibos2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F11 and F12 run the same actions as the two BOTONERA buttons.
        Select Case e.KeyCode
            Case Keys.F11

                GUARDAR()

            Case Keys.F12

                CERRAR()

        End Select
    End Sub

    Private Sub SaldosRecibos2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNombreEntidad.Text = "Entidad: " & Recibos.GridLookUpEditENTIDADES.Text
        ' The data source is bound before the check-edit handlers are attached, so filling the
        ' table raises no selection logic, and both totals are computed once the rows exist.
        GridControlSALDOS.DataSource = CreateDataTable()
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlSaldos
        AddHandler RepositoryItemCheckEditSELECCION.EditValueChanging, AddressOf ControlChequeo
        ACTUALIZAR_TOTAL_SALDO()
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
    End Sub

    ''' <summary>
    ''' Builds the values array for one tbl row from a query row; the array must follow tbl's column
    ''' order, and SELECCION_B is left out so every row starts with it as DBNull.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim SALDO As Double
                Dim IMPORTE As Double
                ' IMPORTE takes HABER when DEBE is zero, else DEBE, and its sign flips with the
                ' entity kind: for a customer, DEBE 0 and HABER 150 gives -150; for a supplier,
                ' DEBE 200 gives -200.
                If CDbl(dr.Item(Campos(4))) = 0 Then
                    If USR_VariablesGlobalesProyecto.EsProveedor Then
                        IMPORTE = dr.Item(Campos(5))
                    Else
                        IMPORTE = CDbl(dr.Item(Campos(5))) * -1
                    End If
                Else
                    If USR_VariablesGlobalesProyecto.EsProveedor Then
                        IMPORTE = CDbl(dr.Item(Campos(4))) * -1
                    Else
                        IMPORTE = CType(dr.Item(Campos(4)), Double)
                    End If
                End If
                ' The balance is looked up per row through USR_SQL using the entity and CONTROL
                ' values, so loading makes one such call per row.
                SALDO = USR_SQL.DEVOLVER_SALDO_CTACTE(dr.Item(Campos(8)), dr.Item(Campos(7)), USR_VariablesGlobalesProyecto.EsProveedor)
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1)), _
                                     dr.Item(Campos(2)), dr.Item(Campos(3)), _
                                     dr.Item(Campos(4)), dr.Item(Campos(5)), _
                                     dr.Item(Campos(6)), dr.Item(Campos(7)), dr.Item(Campos(8)), IMPORTE, SALDO}
        End Select
        ' Any table name other than CTACTE yields Nothing.
        Return Nothing
    End Function

    Public Function CreateDataTable() As DataTable
        Dim i As Integer = 0
        ' On a second call the first Add fails on the duplicate column name; the catch swallows
        ' it, so the existing columns are kept and new rows are appended after the old ones.
        Try
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add("IMPORTE", GetType(Double))
            i = i + 1
            tbl.Columns.Add("SALDO", GetType(Double))
            i = i + 1
            tbl.Columns.Add("SELECCION_B", GetType(Boolean))

        Catch
            Err.Clear()
        End Try
        ' Reads the query columns by name in CreateRow, so their order here need not match Campos.
        ' Only unsettled rows of the chosen entity with the listed reference prefixes are
        ' returned, newest reference first.
        Dim Instruccion As String = "Select ID_CTACTE,ID_ENTIDAD,FECHA_VENCIMIENTO,FECHA_COMPROBANTE,REFERENCIA,DEBE,HABER,SALDADO_B,CONTROL" & _
            " from [" & NombreTabla & "] where SALDADO_B <> 1 AND ID_ENTIDAD=@ID_ENTIDAD" & _
            " and ((REFERENCIA LIKE N'RC%') OR (REFERENCIA LIKE N'FCC%') OR (REFERENCIA LIKE N'NCC%') OR (" & _
            "REFERENCIA LIKE N'NDC%') OR (REFERENCIA LIKE N'ANC%') OR (REFERENCIA LIKE N'MIC%') OR (REFERENCIA" & _
            " LIKE N'ACC%') OR (REFERENCIA LIKE N'ADC%') OR (REFERENCIA LIKE N'FCE%') OR (REFERENCIA LIKE N'NCE%') OR (REFERENCIA LIKE N'NDE%'))" & _
            " ORDER BY REFERENCIA DESC"
        Dim CONN As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        '******************************** DA - DS
        Dim DA As New SqlClient.SqlDataAdapter(Instruccion, CONN)
        ' The entity comes from the Recibos form's lookup, the same control whose text Load shows.
        DA.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", Recibos.GridLookUpEditENTIDADES.EditValue)
        Dim DS As New DataSet("consulta")
        '********************************
        Try
            Try
                CONN.Open()
            Catch ex As Exception
                Call PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the error is reported and the grid shows an empty table.
            If CONN.State = ConnectionState.Open Then
                Try
                    DA.Fill(DS, "consulta")
                    ' The connection is closed right after Fill; building rows then works on the
                    ' filled DataSet only.
                    CONN.Close()
                    For i = 0 To DS.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(Me.CreateRow(NombreTabla, DS.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    Call PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If
            CONN.Dispose()
        Catch
            Call PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Sums SALDO over every row that passes the prefix rule, ticked or not, and paints the box
    ''' salmon when the sum is negative, light cyan otherwise.
    ''' </summary>
    Private Sub ACTUALIZAR_TOTAL_SALDO()
        Dim i As Integer
        Dim REFERENCIA As String
        Dim Total As Double = 0
        Dim FlagSaldo As Boolean = False
        For i = 0 To tbl.Rows.Count - 1
            REFERENCIA = tbl.Rows(i)("REFERENCIA").ToString
            'CONTROLA IMPORTES PARA CÓMPUTO EN TOTAL PRECOMPROBANTE
            '******************************************************

            If REFERENCIA.StartsWith("FCC") Or REFERENCIA.StartsWith("NCC") Or REFERENCIA.StartsWith("NDC") Or _
                    REFERENCIA.StartsWith("FCE") Or REFERENCIA.StartsWith("NDE") Or REFERENCIA.StartsWith("NCE") Or REFERENCIA.StartsWith("ACC") Or REFERENCIA.StartsWith("ADC") Or REFERENCIA.StartsWith("ANC") Then
                ' ANC rows count only when their CONTROL does not point at one of the listed
                ' document prefixes; when it does, the row is treated like an RC row and left out.
                If REFERENCIA.StartsWith("ANC") Then
                    If (Not tbl.Rows(i)("CONTROL").ToString.StartsWith("FCC") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("NCE") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("FCE") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("ACC") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("NCC")) Then
                        FlagSaldo = True
                    Else
                        FlagSaldo = False
                    End If
                Else
                    FlagSaldo = True
                End If
            Else
                FlagSaldo = False
            End If

            If FlagSaldo = True Then
                Total += tbl.Rows(i)("SALDO")
            End If
        Next
        If Total < 0 Then
            CType(txtTotalSaldo, DevExpress.XtraEditors.TextEdit).BackColor = Color.LightSalmon
        Else
            CType(txtTotalSaldo, DevExpress.XtraEditors.TextEdit).BackColor = Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        End If

        ' The string conversion follows the current culture, so the decimal separator in the box
        ' depends on it; GUARDAR later reads this text back.
        txtTotalSaldo.Text = CType(Total, String)
        txtTotalSaldo.Refresh()

    End Sub

    Private Sub ControlSaldos(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not ControlTilde Then Exit Sub
        ' A negative handle means no data row is focused, such as a group or new-item row, so
        ' nothing is recomputed.
        If GridView6.FocusedRowHandle < 0 Then Exit Sub
        Dim check As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        ' The tick is posted to tbl first, so the selected total includes it.
        GridView6.PostEditor()
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
    End Sub

    ''' <summary>
    ''' The focused grid row is read through its own DataRow, so a sorted grid checks the right row.
    ''' </summary>
    Private Sub ControlChequeo(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)
        If Not ControlTilde Then Exit Sub
        If GridView6.FocusedRowHandle < 0 Then Exit Sub
        ' Works on the focused row, since the check editor being changed belongs to it.
        Dim fila As DataRow = GridView6.GetDataRow(GridView6.FocusedRowHandle)
        Dim REFERENCIA As String = fila("REFERENCIA").ToString
        If Not REFERENCIA.StartsWith("FCC") And Not REFERENCIA.StartsWith("ANC") And REFERENCIA.StartsWith("NDC") And Not REFERENCIA.StartsWith("FCE") And _
            Not REFERENCIA.StartsWith("NCE") And Not REFERENCIA.StartsWith("NDE") And REFERENCIA.StartsWith("ACC") _
            And REFERENCIA.StartsWith("ADC") And REFERENCIA.StartsWith("NCC") Then
            ControlTilde = True
            CType(e, System.ComponentModel.CancelEventArgs).Cancel = True
            Exit Sub
        ElseIf REFERENCIA.StartsWith("ANC") And Not (fila("CONTROL").ToString.StartsWith("FCC") Or _
        fila("CONTROL").ToString.StartsWith("NCE") Or fila("CONTROL").ToString.StartsWith("FCE") Or _
        fila("CONTROL").ToString.StartsWith("ACC") Or fila("CONTROL").ToString.StartsWith("NCC")) Then
            ' An ANC row not tied to a listed document ticks itself and every row whose CONTROL
            ' equals its reference.
            ControlTilde = False
            TILDADO_MASIVO(e.NewValue)
            ControlTilde = True
        ElseIf REFERENCIA.StartsWith("FCC") Or REFERENCIA.StartsWith("NCC") Or REFERENCIA.StartsWith("FCE") Or REFERENCIA.StartsWith("NCE") _
            Or REFERENCIA.StartsWith("NDE") Or REFERENCIA.StartsWith("ACC") Or REFERENCIA.StartsWith("ADC") Or REFERENCIA.StartsWith("NDC") Then
            ' A document row passes its tick to each row whose CONTROL equals its reference; its
            ' own tick is not cancelled, so the editor applies it normally.
            ControlTilde = False
            TILDADO_MASIVO(e.NewValue)
            ControlTilde = True
        Else
            ControlTilde = True
            CType(e, System.ComponentModel.CancelEventArgs).Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Matches CONTROL to the focused row's REFERENCIA by exact equality, unlike the prefix tests
    ''' elsewhere; GetRowHandle turns each tbl index into the grid handle of that row, so writing by
    ''' handle hits the right row even when the grid is sorted.
    ''' </summary>
    Private Sub TILDADO_MASIVO(ByVal valor As Boolean)
        Dim referencia_ As String = GridView6.GetDataRow(GridView6.FocusedRowHandle)("REFERENCIA").ToString
        Dim i As Integer
        For i = 0 To tbl.Rows.Count - 1
            If referencia_ = tbl.Rows(i)("CONTROL").ToString Then
                GridView6.SetRowCellValue(GridView6.GetRowHandle(i), "SELECCION_B", valor)
            End If
        Next
        ' Only ANC rows are written directly here; for the other kinds ControlChequeo lets the
        ' editor post the focused row's own value.
        If referencia_.StartsWith("ANC") Then
            GridView6.SetRowCellValue(GridView6.FocusedRowHandle, "SELECCION_B", valor)
        End If

    End Sub
    ''' <summary>
    ''' Colours rows by the same prefix rule as the totals: rows that count are RoyalBlue with
    ''' AntiqueWhite text, the rest white with black text.
    ''' </summary>
    Private Sub GridView6_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView6.RowStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If (e.RowHandle >= 0) Then
            ' Uses the cell's display text, so the rule depends on REFERENCIA being shown without
            ' formatting.
            Dim category As String = View.GetRowCellDisplayText(e.RowHandle, View.Columns("REFERENCIA"))
            If category.StartsWith("FCC") Or category.StartsWith("NCC") Or category.StartsWith("NDC") Or category.StartsWith("FCE") _
                        Or category.StartsWith("NCE") Or category.StartsWith("NDE") Or category.StartsWith("ACC") Or category.StartsWith("ADC") Or category.StartsWith("ANC") Then
                If category.StartsWith("ANC") Then
                    Dim controlFila As String = View.GetDataRow(e.RowHandle)("CONTROL").ToString
                    If Not controlFila.StartsWith("FCC") And Not controlFila.StartsWith("ACC") And Not controlFila.StartsWith("FCE") And Not controlFila.StartsWith("NCE") And Not controlFila.StartsWith("NCC") Then
                        e.Appearance.BackColor = Color.RoyalBlue
                        e.Appearance.ForeColor = Color.AntiqueWhite
                    Else
                        e.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml("#ffffff")
                        e.Appearance.ForeColor = Color.Black
                    End If
                Else
                    e.Appearance.BackColor = Color.RoyalBlue
                    e.Appearance.ForeColor = Color.AntiqueWhite
                End If
            Else
                e.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml("#ffffff")
                e.Appearance.ForeColor = Color.Black
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same prefix rule as ACTUALIZAR_TOTAL_SALDO, but only rows whose SELECCION_B is ticked are
    ''' summed.
    ''' </summary>
    Private Sub ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
        Dim i As Integer
        Dim REFERENCIA As String
        Dim FlagSeleccion As Boolean
        Dim Total As Double = 0
        Dim FlagSaldo As Boolean = False
        For i = 0 To tbl.Rows.Count - 1
            ' Untouched rows hold DBNull, whose text is empty, so they are skipped before the
            ' Boolean cast further down, which cannot take DBNull.
            If tbl.Rows(i)("SELECCION_B").ToString = "True" Or tbl.Rows(i)("SELECCION_B").ToString = "Verdadero" Then
                REFERENCIA = tbl.Rows(i)("REFERENCIA").ToString
                'CONTROLA IMPORTES PARA CÓMPUTO EN TOTAL PRECOMPROBANTE
                '******************************************************

                If REFERENCIA.StartsWith("FCC") Or REFERENCIA.StartsWith("NCC") Or REFERENCIA.StartsWith("NDC") Or _
                        REFERENCIA.StartsWith("FCE") Or REFERENCIA.StartsWith("NDE") Or REFERENCIA.StartsWith("NCE") Or REFERENCIA.StartsWith("ACC") Or REFERENCIA.StartsWith("ADC") Or REFERENCIA.StartsWith("ANC") Then
                    If REFERENCIA.StartsWith("ANC") Then
                        If (Not tbl.Rows(i)("CONTROL").ToString.StartsWith("FCC") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("FCE") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("NCE") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("ACC") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("NCC")) Then
                            FlagSaldo = True
                        Else
                            FlagSaldo = False
                        End If
                    Else
                        FlagSaldo = True
                    End If
                Else
                    FlagSaldo = False
                End If
                'CONTROLA SELECCIONADOS PARA CÓMPUTO EN TOTAL PRECOMPROBANTE
                '************************************************************************************************************

                FlagSeleccion = CType(tbl.Rows(i)("SELECCION_B"), Boolean)
                If FlagSeleccion = True And FlagSaldo = True Then
                    Total += tbl.Rows(i)("SALDO")
                End If
            End If
        Next

        If Total < 0 Then
            CType(txtTotalSaldoSelecionado, DevExpress.XtraEditors.TextEdit).BackColor = Color.LightSalmon
        Else
            CType(txtTotalSaldoSelecionado, DevExpress.XtraEditors.TextEdit).BackColor = Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        End If
        ' GUARDAR reads this text back to decide whether anything may be saved.
        txtTotalSaldoSelecionado.Text = CType(Total, String)
        txtTotalSaldoSelecionado.Refresh()

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by caption text, so changing a caption in the designer disconnects
        ' its action.
        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()

        End Select
    End Sub

    ''' <summary>
    ''' Closing through here sets m_cancelar first, so FormClosing lets the close go through.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        Dim i As Integer
        Dim REFERENCIA As String
        Dim FlagSaldo As Boolean = False
        ' Nothing is saved and the form stays open while the selected total shown is zero or
        ' negative.
        If txtTotalSaldoSelecionado.Text <= 0 Then
            'ALGO SALE MAL
            Exit Sub
        End If
        For i = 0 To tbl.Rows.Count - 1
            ' Rows never ticked hold DBNull and are skipped, so the Boolean cast below only sees
            ' set values.
            If tbl.Rows(i)("SELECCION_B").ToString <> "" Then
                REFERENCIA = tbl.Rows(i)("REFERENCIA").ToString
                If REFERENCIA.StartsWith("FCC") Or REFERENCIA.StartsWith("NCC") Or REFERENCIA.StartsWith("NDC") Or _
            REFERENCIA.StartsWith("FCE") Or REFERENCIA.StartsWith("NDE") Or REFERENCIA.StartsWith("NCE") Or REFERENCIA.StartsWith("ACC") Or REFERENCIA.StartsWith("ADC") Or REFERENCIA.StartsWith("ANC") Then
                    If REFERENCIA.StartsWith("ANC") Then
                        If (Not tbl.Rows(i)("CONTROL").ToString.StartsWith("FCC") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("FCE") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("NCE") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("ACC") And Not tbl.Rows(i)("CONTROL").ToString.StartsWith("NCC")) Then
                            FlagSaldo = True
                        Else
                            FlagSaldo = False
                        End If
                    Else
                        FlagSaldo = True
                    End If
                Else
                    FlagSaldo = False
                End If
                If CType(tbl.Rows(i)("SELECCION_B"), Boolean) = True And FlagSaldo = True Then
                    ' Each row that is ticked and passes the prefix rule becomes one saldo item on
                    ' the receipt numbered in Recibos.txtNroRecibo, carrying its ID_CTACTE, SALDO
                    ' and the text "Pago Saldos " plus its reference.
                    Recibos.AgregarItemSaldo(True, CInt(Recibos.txtNroRecibo.Text), CType(tbl.Rows(i)("ID_CTACTE"), Integer), CType(tbl.Rows(i)("SALDO"), Double), "Pago Saldos " + tbl.Rows(i)("REFERENCIA").ToString, "")
                End If
            End If
        Next
        ' Set before Close so FormClosing does not cancel the close after saving.
        m_cancelar = True
        Me.Close()
    End Sub

End Class
