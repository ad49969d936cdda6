' Lists the vouchers that still carry a balance, for customers or suppliers depending on the
' global EsProveedor flag. The rows come from the pending-balances view and go into one DataTable
' bound to a grid, whose entity group rows drive the rest of the form. CreateDataTable builds the
' columns once and refills the rows on each refresh, querying each entity's and each voucher's
' balance and keeping only non-zero ones. CreateRow turns a query row plus the SaldoActual field
' into a table row. Double-clicking a row acts on the voucher according to its reference prefix,
' while F11 on a focused group opens a new payment order or receipt, then reloads the rows and
' refocuses the group.
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.USR_SQL
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports DevExpress.XtraEditors.Controls

Public Class SaldosPendientes

    Private Const NombreTabla As String = "COMPROBANTES"
    ''' <summary>
    ''' tbl lives as long as the form and every CreateDataTable call returns this same instance, so
    ''' the grid bound to it at load sees each refresh without rebinding.
    ''' </summary>
    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' The order matters: CreateDataTable adds columns in this order and CreateRow reads by index,
    ''' so Campos(6) is DEBE and Campos(7) is HABER.
    ''' </summary>
    Private Campos() As String = New String() {"ID_CTACTE", "ENTIDAD", "REF_CTACTE", "FECHA_VENCIMIENTO", "CONCEPTO", "ID_ENTIDAD", "DEBE", "HABER", "NRO_SINIESTRO", "CONTROL"}
    ''' <summary>
    ''' Holds the balance of the voucher about to be added; CreateDataTable sets it right before
    ''' each CreateRow call, which copies it into SALDO.
    ''' </summary>
    Private SaldoActual As Double
    Private FilaActual As Integer
    ''' <summary>
    ''' Handle of the first child row of the group that was focused, which RESTABLECE_FILA_ACTUAL
    ''' compares against after a reload.
    ''' </summary>
    Private EntidadActual As Integer
    Private m_cancelar As Boolean = False


    ''' <summary>
    ''' A user close is cancelled unless CERRAR set m_cancelar first, so the title-bar close button and
    ''' Alt+F4 do nothing. Only F12 or the Salir button close the form, and the flag is never
    ''' cleared once set.
    ''' </summary>
    Private Sub SaldosPendientes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not (m_cancelar) AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F11 calls GUARDAR even when the F11 button is hidden; GUARDAR opens a dialog only when a
    ''' group row is focused.
    ''' </summary>
    Private Sub SaldosPendientes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub SaldosPendientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' First load: CreateDataTable(False) adds the columns, then fills rows for whatever index
        ' the radio group holds at this point.
        Me.GridControlCOMPROBANTES.DataSource = Me.CreateDataTable(False)
        Application.DoEvents()
        Me.Cursor = Cursors.Default

        ' BOTONERA_ButtonClick and GUARDAR pick their action by comparing these exact caption
        ' strings, so a caption changed here must change there too.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            Me.Text = "Saldos Pendientes ( PROVEEDORES )"
            BOTONERA.Properties.Buttons.Item(0).Caption = "(F11) Generar Orden de Pago"
        Else
            Me.Text = "Saldos Pendientes ( CLIENTES )"
            BOTONERA.Properties.Buttons.Item(0).Caption = "(F11) Generar Recibo"
        End If

        ' Setting an index different from the current one raises SelectedIndexChanged, whose
        ' handler reloads the rows through CreateDataTable(True).
        Me.RadioGroupFECHA.SelectedIndex = 0

        ' With the entity form open, index 1 drops the due-date limit; with at least two visible
        ' rows, focus goes to handle -1, which in a grouped view is the first group row.
        If SIS_FuncionesGenerales.EstaAbierto(AbmEntidades) Then
            Me.RadioGroupFECHA.SelectedIndex = 1
            If Me.GridViewCOMPROBANTES.RowCount - 1 > 0 Then
                Me.GridViewCOMPROBANTES.FocusedRowHandle = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only NombreTabla is handled; any other table name yields Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()

        Select Case Tabla

            Case NombreTabla

                Dim importe As Double

                ' IMPORTE takes whichever side is non-zero: DEBE 150 and HABER 0 gives 150, DEBE 0
                ' and HABER 80 gives 80, and both 0 gives 0.
                If dr.Item(Campos(6)) <> 0 Then
                    importe = dr.Item(Campos(6))
                Else
                    importe = dr.Item(Campos(7))
                End If

                ' The values follow the column order built in CreateDataTable, ten query fields
                ' then SALDO and IMPORTE, with SALDO taken from SaldoActual rather than from dr.
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2)), dr.Item(Campos(3)), dr.Item(Campos(4)), dr.Item(Campos(5)), dr.Item(Campos(6)), dr.Item(Campos(7)), _
                                     dr.Item(Campos(8)), dr.Item(Campos(9)), SaldoActual, importe}
        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Refrescar False builds the schema and adds rows without clearing; True clears the rows and
    ''' keeps the columns. Refreshing callers ignore the return value because tbl is already the
    ''' grid's data source.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable

        Dim X As Integer = 0

        Dim fun As New KRN_FuncionesGenerales.FuncionesGenerales

        If Refrescar = False Then
            Try

                ' On a repeated call with Refrescar False, the first Add throws for the duplicate
                ' column name and the Catch swallows it, leaving the schema unchanged.
                tbl.Columns.Add(Campos(X), GetType(Integer)) 'ID_CTACTE
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(String)) 'ENTIDAD
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(String)) 'REF_CTACTE
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(Date)) 'FECHA_VENCIMIENTO
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(String)) 'CONCEPTO
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(Integer)) 'ID_ENTIDAD
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(Double)) 'DEBE
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(Double)) 'HABER
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(String)) 'NRO_SINIESTRO
                X = X + 1
                tbl.Columns.Add(Campos(X), GetType(String)) 'CONTROL

                'Columnas NO existentes en la Tabla física.

                tbl.Columns.Add("SALDO", GetType(Double))
                ' SALDO and IMPORTE are filled by CreateRow and must stay after the ten query
                ' columns.
                tbl.Columns.Add("IMPORTE", GetType(Double))

            Catch

                Err.Clear()

            End Try
        Else
            tbl.Rows.Clear()
        End If

        Dim strSQL As String = ""

        ' Only indexes 0 and 1 build a query: index 0 keeps vouchers due on or before the server's
        ' date, index 1 keeps them regardless of due date.
        Select Case Me.RadioGroupFECHA.SelectedIndex
            Case 0

                ' The date comes from the server rather than the client clock and is embedded as a
                ' quoted literal.
                strSQL = "Select ID_CTACTE,ENTIDAD,REF_CTACTE,FECHA_VENCIMIENTO,CONCEPTO,ID_ENTIDAD,DEBE,HABER,NRO_SINIESTRO,CONTROL from [" & _
                         "VISTA SALDOS PENDIENTES] WHERE FECHA_VENCIMIENTO <='" & FORMATO_FECHA(fun.DEVOLVER_FECHA_SERVER(False)) & "'"

            Case 1

                ' This condition also supplies the WHERE that the entity filter's AND below
                ' extends.
                strSQL = "Select ID_CTACTE,ENTIDAD,REF_CTACTE,FECHA_VENCIMIENTO,CONCEPTO,ID_ENTIDAD,DEBE,HABER,NRO_SINIESTRO,CONTROL from [" & _
                         "VISTA SALDOS PENDIENTES] WHERE ID_CTACTE <> -45 "
        End Select

        Dim entidadFiltro As String = Nothing

        ' The entity filter uses the name typed in the entity form and is sent as a parameter.
        If SIS_FuncionesGenerales.EstaAbierto(AbmEntidades) Then
            entidadFiltro = AbmEntidades.txtEntidad.Text
            strSQL = strSQL & " AND ENTIDAD=@ENTIDAD"
        End If

        ' Ordering by ENTIDAD is what lets the loop below detect each entity's first row with a
        ' single comparison against ante.
        strSQL = strSQL & " order by ENTIDAD,ID_CTACTE"

        Dim cnADO As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim dpADO As New SqlClient.SqlDataAdapter(strSQL, cnADO)
        If entidadFiltro IsNot Nothing Then
            dpADO.SelectCommand.Parameters.AddWithValue("@ENTIDAD", entidadFiltro)
        End If
        Dim dsADO = New DataSet("consulta")
        ' Sentinel so the first row starts a new entity, unless an entity is literally named "?".
        Dim ante As String = "?"
        Dim saltarEntidad As Boolean = False

        Try

            ' A failed Open is reported. The method then returns tbl with no rows added, and on a
            ' refresh its old rows are already cleared.
            Try
                cnADO.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If cnADO.State = ConnectionState.Open Then
                Try
                    dpADO.Fill(dsADO, "consulta")
                    ' The connection is closed right after Fill, so it is not held open during the
                    ' per-row balance queries.
                    cnADO.Close()
                    For i = 0 To dsADO.Tables("consulta").Rows.Count - 1
                        ' Rows arrive ordered by ENTIDAD, so ante changes once per entity and the
                        ' entity total is queried only on that entity's first row; an entity with
                        ' a zero total has all its rows skipped.
                        If ante <> dsADO.Tables(0).Rows(i).Item("ENTIDAD") Then
                            ante = dsADO.Tables(0).Rows(i).Item("ENTIDAD")
                            saltarEntidad = (DEVOLVER_SALDO_ENTIDAD(dsADO.Tables(0).Rows(i).Item("ENTIDAD"), USR_VariablesGlobalesProyecto.EsProveedor) = 0)
                        End If
                        If saltarEntidad Then Continue For
                        ' Per-voucher balance, left in SaldoActual for CreateRow to read.
                        SaldoActual = DEVOLVER_SALDO_ENTIDAD_COMPROBANTE(dsADO.Tables(0).Rows(i).Item("ENTIDAD"), dsADO.Tables(0).Rows(i).Item("REF_CTACTE"), USR_VariablesGlobalesProyecto.EsProveedor)

                        ' The row is kept only if its balance is non-zero at two decimals: 0.004
                        ' rounds to 0 and is dropped, 0.01 is kept.
                        If Not SaldoActual = 0 And Not Math.Round(SaldoActual, 2) = 0 Then
                            tbl.Rows.Add(CreateRow(NombreTabla, dsADO.Tables("consulta").Rows(i)))
                        End If
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Reached whether Open or Fill failed or not, since each inner Try handles its own
            ' exception.
            cnADO.Dispose()
            fun = Nothing
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Always the same tbl instance, possibly with no rows after a failure.
        Return tbl

    End Function

    Private Sub GridControlCOMPROBANTES_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlCOMPROBANTES.DoubleClick

        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo

        info = GridViewCOMPROBANTES.CalcHitInfo(Me.GridControlCOMPROBANTES.PointToClient(Control.MousePosition))

        ' The hit test uses the mouse position, so a double-click on blank space or on a group row
        ' (negative handles) does nothing; the checks below then apply to the focused row, which
        ' is the one read.
        If info.RowHandle < 0 Then
            Exit Sub
        End If

        If GridViewCOMPROBANTES.IsGroupRow(GridViewCOMPROBANTES.FocusedRowHandle) Then
            Exit Sub
        End If

        If Me.GridViewCOMPROBANTES.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' The reference prefix decides what happens; a prefix not tested below leaves the
        ' double-click with no effect beyond resetting mbModoConsulta.
        Dim Referencia As String = Convert.ToString(GridViewCOMPROBANTES.GetRowCellValue(Me.GridViewCOMPROBANTES.FocusedRowHandle, "REF_CTACTE"))
        Dim Tabla As String

        USR_VariablesGlobalesProyecto.mbModoConsulta = False

        ' ATC references only set consult mode and look up ID_CP in CC by reference; no form is
        ' opened for them.
        If Referencia.StartsWith("ATC") Then

            USR_VariablesGlobalesProyecto.mbModoConsulta = True
            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            USR_VariablesGlobalesProyecto.IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("CC", "REFERENCIA", "ID_CP", Referencia, True)

            Exit Sub

        End If

        ' For these prefixes the voucher is looked up in CP by both ID_ENTIDAD and REFERENCIA,
        ' with single quotes in the reference doubled.
        If Referencia.StartsWith("FCP") Or Referencia.StartsWith("NCP") Or Referencia.StartsWith("NDP") Or Referencia.StartsWith("NIC") Or Referencia.StartsWith("NIP") Or Referencia.StartsWith("SC") Or Referencia.StartsWith("CIP") _
        Or Referencia.StartsWith("DIP") Or Referencia.StartsWith("FCC") Or Referencia.StartsWith("NCC") Or Referencia.StartsWith("NDC") Or Referencia.StartsWith("FCE") Or Referencia.StartsWith("NCE") Or Referencia.StartsWith("NDE") Or Referencia.StartsWith("CIC") Or Referencia.StartsWith("DIC") Then

            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            USR_VariablesGlobalesProyecto.IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ID_ENTIDAD,REFERENCIA from [CP] where ID_ENTIDAD=" & Me.GridViewCOMPROBANTES.GetRowCellValue(Me.GridViewCOMPROBANTES.FocusedRowHandle, "ID_ENTIDAD") & " and REFERENCIA='" & Referencia.Replace("'", "''") & "'", "ID_CP")

            ' A result of "..." is treated as an inconsistent voucher, and the user is warned
            ' instead of a form opening.
            If USR_VariablesGlobalesProyecto.IdRegistroActual = "..." Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Se encontró una incoherencia en el comprobante, compruebe que el mismo en la ctacte de la entidad.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' CONCEPTO_B is compared upper-cased, so "False" or "Falso" opens the item form and
            ' any other value opens the concept form.
            Tabla = USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "CONCEPTO_B", USR_VariablesGlobalesProyecto.IdRegistroActual, False).ToUpper

            If Tabla = "FALSE" Or Tabla = "FALSO" Then
                USR_VariablesGlobalesProyecto.mbViaOT = False
                ComprobantesItem.ShowDialog()
                ' Disposing the default form instance means the next access to it builds a fresh
                ' one.
                ComprobantesItem.Dispose()
            Else
                ComprobantesConcepto.ShowDialog()
                ComprobantesConcepto.Dispose()
            End If

            Exit Sub

        End If

        ' RC and SP references are looked up in RECIBOS, and OP and NP in OP, each opening its own
        ' form the same way.
        If Referencia.StartsWith("RC") Or Referencia.StartsWith("SP") Then

            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            USR_VariablesGlobalesProyecto.IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", Referencia, True)

            Recibos.ShowDialog()
            Recibos.Dispose()

            Exit Sub

        End If

        If Referencia.StartsWith("OP") Or Referencia.StartsWith("NP") Then

            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            USR_VariablesGlobalesProyecto.IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("OP", "REFERENCIA", "ID_OP", Referencia, True)

            OrdenDePago.ShowDialog()
            OrdenDePago.Dispose()

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The focused handle is kept in a global that GUARDAR and GUARDAR_FILA_ACTUAL read, and the
    ''' F11 button shows only while a group row is focused.
    ''' </summary>
    Private Sub GridViewCOMPROBANTES_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewCOMPROBANTES.FocusedRowChanged
        USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos = Me.GridViewCOMPROBANTES.FocusedRowHandle
        BOTONERA.Properties.Buttons(0).Visible = Me.GridViewCOMPROBANTES.IsGroupRow(USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos)
    End Sub

    ''' <summary>
    ''' Must run before the grid reloads, so the first child handle of the focused group is recorded
    ''' while it still refers to the old rows.
    ''' </summary>
    Private Sub GUARDAR_FILA_ACTUAL()
        FilaActual = Me.GridViewCOMPROBANTES.FocusedRowHandle
        EntidadActual = GridViewCOMPROBANTES.GetChildRowHandle(USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos, 0)
    End Sub

    ''' <summary>
    ''' Scans group handles -1, -2, … and focuses the group whose first child has the saved handle.
    ''' Handles are view positions, so the match is by position after the reload; if none matches,
    ''' focus stays where it was.
    ''' </summary>
    Private Sub RESTABLECE_FILA_ACTUAL()

        Dim Entidades As Integer = GetGroupRowCount(Me.GridViewCOMPROBANTES)

        For Entidad As Integer = -1 To -Entidades Step -1
            If Me.GridViewCOMPROBANTES.GetChildRowHandle(Entidad, 0) = EntidadActual Then
                Me.GridViewCOMPROBANTES.FocusedRowHandle = Entidad
            End If
        Next

    End Sub

    ''' <summary>
    ''' Group rows have handles -1, -2, …, and the walk stops at the first invalid one: with -1 to
    ''' -3 valid it stops at -4 and returns -(-4 + 1) = 3, and with no groups it returns 0.
    ''' </summary>
    Private Function GetGroupRowCount(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView) As Integer

        Dim rhandle As Integer = -1

        Do
            If Not view.IsValidRowHandle(rhandle) Then
                Return -(rhandle + 1)
            End If
            rhandle = rhandle - 1
        Loop While (rhandle >= Integer.MinValue)

        Return 0

    End Function

    ''' <summary>
    ''' Saves the focused group, reloads the rows for the new date option, then refocuses the group.
    ''' </summary>
    Private Sub RadioGroupFECHA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupFECHA.SelectedIndexChanged

        GUARDAR_FILA_ACTUAL()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Me.CreateDataTable(True)
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        RESTABLECE_FILA_ACTUAL()

    End Sub

    Private Sub ExportarAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        ' Cancelling the dialog writes nothing.
        If Me.SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            GridControlCOMPROBANTES.ExportToXls(Me.SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub ExportarAPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarAPDFToolStripMenuItem.Click
        If Me.SaveFileDialog2.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            GridControlCOMPROBANTES.ExportToPdf(Me.SaveFileDialog2.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch is by caption text, so it relies on the captions set in Load.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Select Case e.Button.Caption

            Case "(F12) Salir"
                CERRAR()

            Case "(F11) Generar Orden de Pago", "(F11) Generar Recibo"
                GUARDAR()

        End Select

    End Sub

    Private Sub CERRAR()
        ' m_cancelar must be set before Close so FormClosing lets the close through.
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' With a group row focused, opens a new payment order or receipt, then reloads the rows and
    ''' refocuses the group. With a data row focused, no dialog opens but the rows still reload and
    ''' FilaGuardada stays 0; with no row focused it returns at once.
    ''' </summary>
    Private Sub GUARDAR()

        Dim Fun As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim FilaGuardada As Integer

        Select Case BOTONERA.Properties.Buttons(0).Caption

            Case "(F11) Generar Orden de Pago"

                If Me.GridViewCOMPROBANTES.IsGroupRow(USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos) Then
                    FilaGuardada = USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                    USR_VariablesGlobalesProyecto.IdRegistroActual = -4
                    Threading.Thread.Sleep(1500)
                    ' Recorded before the dialog opens so the group can be found again after the
                    ' reload below.
                    GUARDAR_FILA_ACTUAL()
                    OrdenDePago.ShowDialog()
                    OrdenDePago.Dispose()
                    Fun = Nothing
                Else
                    If USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos < 0 Then
                        Exit Sub
                    End If
                End If

                Me.CreateDataTable(True)
                RESTABLECE_FILA_ACTUAL()

                ' This replaces whatever RESTABLECE_FILA_ACTUAL focused, so the final focus is the
                ' saved group handle, the group at the same position.
                Me.GridViewCOMPROBANTES.FocusedRowHandle = FilaGuardada
                Me.GridViewCOMPROBANTES.MakeRowVisible(FilaGuardada)

            ' Same flow as the payment-order branch, but it opens the receipt form.
            Case "(F11) Generar Recibo"

                If Me.GridViewCOMPROBANTES.IsGroupRow(USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos) Then
                    FilaGuardada = USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                    USR_VariablesGlobalesProyecto.IdRegistroActual = -4
                    Threading.Thread.Sleep(1500)
                    GUARDAR_FILA_ACTUAL()
                    Recibos.ShowDialog()
                    Recibos.Dispose()
                    Fun = Nothing
                Else
                    If USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos < 0 Then
                        Exit Sub
                    End If
                End If

                Me.CreateDataTable(True)
                RESTABLECE_FILA_ACTUAL()

                Me.GridViewCOMPROBANTES.FocusedRowHandle = FilaGuardada
                Me.GridViewCOMPROBANTES.MakeRowVisible(FilaGuardada)

        End Select


    End Sub

End Class
