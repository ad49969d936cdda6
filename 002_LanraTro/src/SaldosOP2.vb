' Lists the open current-account entries for the entity chosen on the OrdenDePago form and lets
' the user pick which balances go into the payment order. On load, CreateDataTable queries CTACTE
' and uses CreateRow to add a signed amount and a balance to each row. The grid is then bound to
' the shared table tbl, which every later method reads and writes. Ticking a row runs
' ControlChequeo first, which may tick linked rows through TILDADO_MASIVO, and then ControlSaldos,
' which posts the edit and refreshes the selected total. GUARDAR sends each ticked, countable row
' to OrdenDePago.AgregarItemSaldo and closes the form; CERRAR closes it without sending anything.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Public Class SaldosOP2

    ''' <summary>
    ''' Names tbl and is also the only key CreateRow accepts; for any other table name CreateRow
    ''' returns Nothing.
    ''' </summary>
    Private Const NombreTabla As String = "CTACTE"
    Private tbl As New DataTable(NombreTabla)

    ''' <summary>
    ''' CreateRow and CreateDataTable index this array by position (4 is DEBE, 5 HABER, 7 CONTROL, 8
    ''' ID_ENTIDAD), so reordering it changes which columns are read and how they are typed.
    ''' </summary>
    Private Campos() As String = {"ID_CTACTE", "FECHA_VENCIMIENTO", "FECHA_COMPROBANTE", "REFERENCIA", "DEBE", "HABER", "SALDADO_B", "CONTROL", "ID_ENTIDAD"}

    ''' <summary>
    ''' Re-entry guard for both check-box handlers. It is cleared while TILDADO_MASIVO writes cells,
    ''' so those writes do not start another mass tick, and it is set back to True afterwards.
    ''' </summary>
    Private ControlTilde As Boolean = True
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is cancelled unless m_cancelar is set, which only CERRAR and GUARDAR do, so the
    ''' window's own close box does not close the dialog.
    ''' </summary>
    Private Sub SaldosOP2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then

            e.Cancel = True

        End If
    End Sub

    Private Sub SaldosOP2_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F11 and F12 run the same actions as the two BOTONERA buttons.
        Select Case e.KeyCode

            Case Keys.F11
                GUARDAR()

            Case Keys.F12
                CERRAR()

        End Select
    End Sub

    Private Sub SaldosOP2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The entity name shown here and the query parameter in CreateDataTable are both read from
        ' OrdenDePago's entity lookup.
        Me.txtNombreEntidad.Text = "Entidad: " + OrdenDePago.GridLookUpEditENTIDADES.Text
        Me.GridControlSALDOS.DataSource = CreateDataTable()
        ' The handlers are attached to the repository item, so they run for the SELECCION_B editor
        ' of every row. EditValueChanging fires before the value changes and can cancel it;
        ' CheckStateChanged fires after the change.
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf Me.ControlSaldos
        AddHandler RepositoryItemCheckEditSELECCION.EditValueChanging, AddressOf Me.ControlChequeo
        ' Both totals are computed only after binding, because they read the rows that
        ' CreateDataTable put into tbl.
        ACTUALIZAR_TOTAL_SALDO()
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()
    End Sub

    ''' <summary>
    ''' Returns one row's values in tbl's column order: the nine queried fields, then IMPORTE (SGN)
    ''' and SALDO. SELECCION_B is not supplied, so every row starts with it as DBNull, which the
    ''' selected total and GUARDAR treat as unticked.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim SGN As Double
        Select Case Tabla
            Case NombreTabla

                ' IMPORTE uses HABER when DEBE is zero and DEBE otherwise, signed by EsProveedor.
                ' For a supplier, DEBE 0 and HABER 150 give 150, and DEBE 200 gives -200. For a
                ' non-supplier the same rows give -150 and 200.
                If CDbl(dr(Campos(4))) = 0 Then
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        SGN = CDbl(dr(Campos(5)))
                    Else
                        SGN = CDbl(dr(Campos(5))) * (-1)
                    End If
                Else
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        SGN = CDbl(dr(Campos(4))) * (-1)
                    Else
                        SGN = CDbl(dr(Campos(4)))
                    End If
                End If

                ' The balance comes from a separate lookup made per row, keyed by ID_ENTIDAD and
                ' CONTROL as strings plus the supplier flag. This means one extra query for each
                ' loaded entry.
                Dim SALDO As Double = USR_SQL.DEVOLVER_SALDO_CTACTE(CStr(dr(Campos(8))), CStr(dr(Campos(7))), USR_VariablesGlobalesProyecto.EsProveedor)

                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), SGN, SALDO}

            Case Else
                Return Nothing
        End Select
    End Function

    Public Function CreateDataTable() As DataTable
        Dim i As Integer = 0

        ' The columns are added only the first time. On any later call the first Add fails on a
        ' duplicate name, and the Catch skips the remaining columns without reporting anything.
        Try 'INTENTO
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1 'aumenta en 1 el valor
            tbl.Columns.Add(Campos(i), GetType(Date))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            ' These three columns have no CTACTE field: IMPORTE takes SGN, SALDO takes the
            ' looked-up balance, and SELECCION_B holds the user's tick.
            tbl.Columns.Add("IMPORTE", GetType(Double))
            i += 1
            tbl.Columns.Add("SALDO", GetType(Double))
            i += 1
            tbl.Columns.Add("SELECCION_B", GetType(Boolean))
        Catch
            'Si hay error, lo limpia y lo ignora
            Err.Clear()
        End Try

        ' Loads only unsettled rows of the selected entity with one of the listed reference
        ' prefixes. OP rows are loaded and shown, but they are not counted in totals, not
        ' coloured, and cannot be ticked.
        Dim SQL As String = "Select ID_CTACTE,ID_ENTIDAD,FECHA_VENCIMIENTO,FECHA_COMPROBANTE,REFERENCIA,DEBE,HABER,SALDADO_B,CONTROL" & _
                            " from [CTACTE] " & _
                            "where SALDADO_B <> 1 " & _
                            "AND ID_ENTIDAD=@ID_ENTIDAD" & _
                            " and ((REFERENCIA LIKE N'OP%') OR (REFERENCIA LIKE N'FCP%')" & _
                            " OR (REFERENCIA LIKE N'NCP%')" & _
                            " OR (REFERENCIA LIKE N'NDP%')" & _
                            " OR (REFERENCIA LIKE N'ANP%')" & _
                            " OR (REFERENCIA LIKE N'ADP%')" & _
                            " OR (REFERENCIA LIKE N'ACP%')) ORDER BY REFERENCIA DESC"

        Dim cnn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(SQL, cnn)
        ' The lookup's EditValue is passed as is, so the parameter's SQL type follows whatever
        ' that value is.
        da.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", OrdenDePago.GridLookUpEditENTIDADES.EditValue)
        Dim ds As New DataSet("consulta")

        ' If the connection cannot open, the error is reported and the table is returned without
        ' new rows.
        Try
            Try
                cnn.Open()
            Catch sqlex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, sqlex.Message, True, False)
            End Try

            If cnn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed straight after Fill, and tbl is built from the
                    ' filled DataSet, although each CreateRow still runs its own balance lookup.
                    cnn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
                    Next

                Catch sqlex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, sqlex.Message, True, False)

                End Try
            End If
            ' This runs after both branches, so a failed Fill, which skips the Close above, still
            ' gets its connection released here.
            cnn.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    ''' <summary>
    ''' Sums SALDO over the rows that count toward a payment and shows the result, shaded salmon
    ''' when negative and light cyan otherwise.
    ''' </summary>
    Private Sub ACTUALIZAR_TOTAL_SALDO()

        Dim TOTAL As Double = 0
        Dim SUMA As Boolean = False
        Dim LETRAS As String
        For CONTADOR = 0 To (tbl.Rows.Count - 1)

            LETRAS = (tbl.Rows(CONTADOR).Item("REFERENCIA")).ToString

            ' A row counts if REFERENCIA starts with FCP, NCP, NDP, ACP, ADP or ANP. An ANP row is
            ' excluded when its CONTROL starts with FCP, ACP or NCP. For example, FCP with 100,
            ' NCP with -30 and OP with 50 give a total of 70.
            If LETRAS.StartsWith("FCP") Or LETRAS.StartsWith("NCP") Or LETRAS.StartsWith("NDP") Or LETRAS.StartsWith("ACP") Or LETRAS.StartsWith("ADP") Or LETRAS.StartsWith("ANP") Then
                If LETRAS.StartsWith("ANP") Then

                    If (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("FCP") = False And (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("ACP") = False And (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("NCP") = False Then
                        SUMA = True
                    Else
                        SUMA = False
                    End If

                Else
                    SUMA = True
                End If
            Else
                SUMA = False
            End If

            If SUMA = True Then
                TOTAL = TOTAL + CDbl(tbl.Rows(CONTADOR).Item("SALDO"))
            End If
        Next

        If TOTAL < 0 Then
            txtTotalSaldo.BackColor = Color.LightSalmon
        Else
            txtTotalSaldo.BackColor = Color.FromArgb(128, 255, 255)

        End If

        ' Relies on implicit conversion of the Double to text. GUARDAR later parses the
        ' selected-total box back with CDbl.
        txtTotalSaldo.Text = TOTAL
        txtTotalSaldo.Refresh()

    End Sub

    ''' <summary>
    ''' Runs after the tick changes. Rows written by TILDADO_MASIVO are already in tbl, so one
    ''' recalculation here covers the whole mass tick.
    ''' </summary>
    Private Sub ControlSaldos(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If ControlTilde = False Then Exit Sub

        ' A negative handle means no data row has focus, for example a group row, so there is no
        ' row to update.
        If (GridView6.FocusedRowHandle) < 0 Then Exit Sub

        Dim actualidad As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)

        ' The tick is posted to tbl first, so the selected total includes it.
        GridView6.PostEditor()
        ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()

    End Sub

    ''' <summary>
    ''' Decides whether a tick may change. Linked ANP rows and rows with FCP, NCP, ACP, ADP or NDP
    ''' references spread the new value to related rows. Every other row has the change cancelled.
    ''' </summary>
    Private Sub ControlChequeo(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)

        If ControlTilde = False Then Exit Sub

        If (GridView6.FocusedRowHandle) < 0 Then Exit Sub

        Dim fila As DataRow = GridView6.GetDataRow(GridView6.FocusedRowHandle)
        Dim letras = (fila.Item("REFERENCIA")).ToString
        If letras.StartsWith("FCP") = False And letras.StartsWith("ANP") = False And letras.StartsWith("NDP") And letras.StartsWith("ACP") And letras.StartsWith("ADP") And letras.StartsWith("NCP") Then

            ControlTilde = True
            e.Cancel = True
            Exit Sub
        End If
        'Antes de entrar a la opción anulación, controla ...
        If (letras.StartsWith("ANP")) And ((fila.Item("CONTROL")).ToString.StartsWith("FCP") = False And (fila.Item("CONTROL")).ToString.StartsWith("ACP") = False And (fila.Item("CONTROL")).ToString.StartsWith("NCP") = False) Then

            ' This ANP test checks CONTROL against FCP, ACP and NCP, the same list the totals use.
            ' ControlTilde is cleared so the cells set by TILDADO_MASIVO do not re-enter these
            ' handlers.
            ControlTilde = False
            TILDADO_MASIVO(CBool(e.NewValue))
            ControlTilde = True
            Exit Sub
        End If

        ' For these prefixes, every row whose CONTROL equals this REFERENCIA gets the same tick.
        ' The focused cell itself changes through the editor because the event is not cancelled.
        If letras.StartsWith("FCP") Or letras.StartsWith("NCP") Or letras.StartsWith("ACP") Or letras.StartsWith("ADP") Or letras.StartsWith("NDP") Then

            ControlTilde = False
            TILDADO_MASIVO(CBool(e.NewValue))
            ControlTilde = True
            Exit Sub

        End If

        ' Reached for OP rows and for ANP rows whose CONTROL starts with FCP, ACP or NCP.
        ' Cancelling leaves their tick as it was, which matches their exclusion from the totals.
        ControlTilde = True
        e.Cancel = True


    End Sub

    ''' <summary>
    ''' Ticks every row whose CONTROL equals the focused row's REFERENCIA exactly. Each tbl row is
    ''' set through its own grid row handle, whatever the grid's sort.
    ''' </summary>
    Private Sub TILDADO_MASIVO(ByVal valor As Boolean)
        ' PASO 1 BUSCO LA COLUMNA ctacte
        Dim letras = (GridView6.GetDataRow(GridView6.FocusedRowHandle).Item("REFERENCIA")).ToString
        ' Compares the whole CONTROL value with the whole REFERENCIA, not just the prefix, so only
        ' entries that carry this exact reference follow the tick.
        For contador = 0 To (tbl.Rows.Count - 1)

            Dim idC As String

            idC = tbl.Rows(contador).Item("CONTROL").ToString

            If letras = idC Then
                GridView6.SetRowCellValue(GridView6.GetRowHandle(contador), "SELECCION_B", valor)
            End If
        Next

        ' An ANP row also has its own cell written directly through the grid, in addition to the
        ' change made by the editor.
        If letras.StartsWith("ANP") Then
            GridView6.SetRowCellValue(GridView6.FocusedRowHandle, "SELECCION_B", valor)
        End If

    End Sub

    ''' <summary>
    ''' Highlights the rows that count toward the totals in royal blue and paints all others white
    ''' on black, using the same prefix and ANP/CONTROL rule as ACTUALIZAR_TOTAL_SALDO.
    ''' </summary>
    Private Sub GridView6_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView6.RowStyle
        Dim view As GridView = DirectCast(sender, GridView)
        If (e.RowHandle >= 0) Then
            Dim categoryID As String = view.GetRowCellDisplayText(e.RowHandle, view.Columns("REFERENCIA"))
            If categoryID.StartsWith("FCP") Or categoryID.StartsWith("NCP") Or categoryID.StartsWith("NDP") Or categoryID.StartsWith("ACP") Or categoryID.StartsWith("ADP") Or categoryID.StartsWith("ANP") Then

                If categoryID.StartsWith("ANP") Then

                    Dim controlFila As String = view.GetDataRow(e.RowHandle).Item("CONTROL").ToString
                    If controlFila.StartsWith("FCP") = False And controlFila.StartsWith("ACP") = False And controlFila.StartsWith("NCP") = False Then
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
    ''' Same rule as ACTUALIZAR_TOTAL_SALDO, but only over ticked rows. GUARDAR reads its result box
    ''' to decide whether to proceed.
    ''' </summary>
    Private Sub ACTUALIZAR_TOTAL_SALDO_SELECCIONADO()

        Dim TOTAL As Double = 0
        Dim SUMA As Boolean = False
        Dim LETRAS As String
        For CONTADOR = 0 To (tbl.Rows.Count - 1)


            Dim seleccion As String
            seleccion = tbl.Rows(CONTADOR).Item("SELECCION_B").ToString

            ' SELECCION_B is compared as text. A row that has never been ticked is DBNull, which
            ' turns into an empty string and is skipped before CBool could fail on it.
            If (seleccion = "True" Or seleccion = "Verdadero") Then

                LETRAS = (tbl.Rows(CONTADOR).Item("REFERENCIA")).ToString

                If LETRAS.StartsWith("FCP") Or LETRAS.StartsWith("NCP") Or LETRAS.StartsWith("NDP") Or LETRAS.StartsWith("ACP") Or LETRAS.StartsWith("ADP") Or LETRAS.StartsWith("ANP") Then
                    If LETRAS.StartsWith("ANP") Then

                        If (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("FCP") = False And (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("ACP") = False And (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("NCP") = False Then
                            SUMA = True
                        Else
                            SUMA = False
                        End If

                    Else
                        SUMA = True
                    End If
                Else
                    SUMA = False
                End If


                If CBool(tbl.Rows(CONTADOR).Item("SELECCION_B")) And SUMA = True Then
                    TOTAL = TOTAL + CDbl(tbl.Rows(CONTADOR).Item("SALDO"))
                End If
            End If
        Next
        If TOTAL < 0 Then
            txtTotalSaldoSelecionado.BackColor = Color.LightSalmon
        Else
            txtTotalSaldoSelecionado.BackColor = Color.FromArgb(128, 255, 255)

        End If

        txtTotalSaldoSelecionado.Text = TOTAL
        txtTotalSaldoSelecionado.Refresh()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch depends on the exact button caption text, so renaming a button in the designer
        ' means changing these strings too.
        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Setting m_cancelar first is what allows FormClosing to let this close through.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()

        Dim SUMA As Boolean = False
        Dim LETRAS As String


        ' Nothing is saved, and the form stays open, unless the selected total is positive. For
        ' example, ticking FCP 100 and NCP -120 gives -20, so F11 does nothing.
        If CDbl(txtTotalSaldoSelecionado.Text) <= 0 Then

            Exit Sub

        End If

        For CONTADOR = 0 To (tbl.Rows.Count - 1)

            Dim SELECCIONADO As String = tbl.Rows(CONTADOR).Item("SELECCION_B").ToString

            ' Skips DBNull (never ticked) rows. The CBool test below then drops rows that were
            ' ticked and later unticked.
            If SELECCIONADO <> "" Then

                LETRAS = (tbl.Rows(CONTADOR).Item("REFERENCIA")).ToString

                If LETRAS.StartsWith("FCP") Or LETRAS.StartsWith("NCP") Or LETRAS.StartsWith("NDP") Or LETRAS.StartsWith("ACP") Or LETRAS.StartsWith("ADP") Or LETRAS.StartsWith("ANP") Then
                    If LETRAS.StartsWith("ANP") Then

                        If (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("FCP") = False And (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("ACP") = False And (tbl.Rows(CONTADOR).Item("CONTROL")).ToString.StartsWith("NCP") = False Then
                            SUMA = True
                        Else
                            SUMA = False
                        End If

                    Else
                        SUMA = True
                    End If
                Else
                    SUMA = False
                End If

                If CBool(tbl.Rows(CONTADOR).Item("SELECCION_B")) And SUMA = True Then
                    ' Sends one item per countable ticked row. It passes the order number parsed
                    ' from OrdenDePago.txtNroOP, the CTACTE id, the row's SALDO, and a description
                    ' built from the reference.
                    OrdenDePago.AgregarItemSaldo(True, _
                                                      CInt(OrdenDePago.txtNroOP.Text), _
                                                      CInt(tbl.Rows(CONTADOR).Item("ID_CTACTE")), _
                                                      CDbl(tbl.Rows(CONTADOR).Item("SALDO")), _
                                                 "Pago Saldos " & (tbl.Rows(CONTADOR).Item("REFERENCIA")).ToString, _
                                                 "")
                End If
            End If
        Next

        ' Like CERRAR, this sets m_cancelar so FormClosing allows the close after the items have
        ' been sent.
        m_cancelar = True
        Me.Close()

    End Sub


End Class
