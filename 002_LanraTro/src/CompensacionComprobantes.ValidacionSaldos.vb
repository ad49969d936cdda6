' Validates the balances grid of a compensation voucher form, writes each accepted amount straight
' to [MI-SALDOS], and saves the voucher header to [MI]. Cell edits pass through ShowingEditor,
' which limits the editable columns, then ValidatingEditor, which checks the concept, the dates
' and the amount and calls ModificarItemSaldo, then ValidateRow. Each of these paths ends in
' ACTUALIZAR_SALDO, which refreshes the running total in txtTotalSaldos. Shared form state picks
' the number series (EnNegro), the client or provider side (EsProveedor, set from txtTE), and
' insert or update (mbAddNewFlag), all keyed by the number in txtNroMOV. ACTUALIZAR_REGISTRO reads
' that total and those fields, so the grid must be settled before saving.
Imports KRN_FuncionesGenerales
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Columns
Imports System.ComponentModel

Partial Public Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

    'estructura de la planilla de saldos

#Region "VALIDACIONES"

    ''' <summary>
    ''' Per-cell check, chosen by the focused column's field name. Setting e.Valid = False keeps the
    ''' editor open and shows e.ErrorText. Amount edits that pass are written to the database at
    ''' once, not when the row is saved.
    ''' </summary>
    Private Sub GridViewSaldos_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewSaldos.ValidatingEditor

        ' Anything typed in the new-item row is discarded, so rows can't be added through the grid
        ' here.
        If Me.GridViewSaldos.IsNewItemRow(Me.GridViewSaldos.FocusedRowHandle) Then Me.GridViewSaldos.CancelUpdateCurrentRow() : Exit Sub
        Me.GridViewSaldos.ClearColumnErrors()

        Dim strControl As String
        ' The server date, not the local clock, is the default for empty date cells and for
        ' advance rows.
        Dim FechaSERVER As String = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
        Dim saldoO As Double
        Dim p As Integer
        Dim EstaBien As Boolean

        Dim FF = CType(Me.GridViewSaldos.FocusedColumn.FieldName, String) 'campo en edicion

        ' The field name is upper-cased before matching, so the case labels below must stay upper
        ' case.
        Select Case FF.ToUpper

            Case "CONCEPTO"
                If IsDBNull(e.Value) Or IsNothing(e.Value) Then
                    e.ErrorText = "Debe ingresar al menos un concepto."
                    e.Valid = False
                    Exit Sub
                End If
                If e.Value = "Anticipo Clientes" Then
                    EstaBien = True
                    ' The scan compares display text across every row, so any row already showing
                    ' "Anticipo Clientes" blocks a second one.
                    For p = 0 To CType(GridViewSaldos.RowCount - 1, Integer)
                        If Me.GridViewSaldos.GetRowCellDisplayText(p, "CONCEPTO") = "Anticipo Clientes" Then
                            EstaBien = False
                            Exit For
                        End If
                    Next
                    If EstaBien = False Then
                        e.ErrorText = "Debe ingresar sólo un anticipo a la vez."
                        e.Valid = False
                        Exit Sub
                    End If
                End If
                If e.Value = "Anticipo Clientes" Then
                    ' An advance gets today's server date as both due date and voucher date,
                    ' overwriting anything already entered.
                    Me.GridViewSaldos.SetRowCellValue(Me.GridViewSaldos.FocusedRowHandle, "FECHA_VENCIMIENTO", FechaSERVER)
                    Me.GridViewSaldos.SetRowCellValue(Me.GridViewSaldos.FocusedRowHandle, "FECHA_COMPROBANTE", FechaSERVER)
                End If

            Case "FECHA_VENCIMIENTO"
                ' An empty date is replaced with the server date and accepted.
                If e.Value = Nothing Then
                    e.Value = FechaSERVER
                    Exit Sub
                End If

            Case "FECHA_COMPROBANTE"
                If e.Value = Nothing Then
                    e.Value = FechaSERVER
                    Exit Sub
                End If

            Case "SALDO" 'saldo
                ' strControl takes the last 19 characters of the concept's display text. Its first
                ' two letters pick the balance rule below. A concept shorter than 19 characters
                ' makes Substring throw.
                strControl = Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "CONCEPTO").Substring(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "CONCEPTO").Length - 19, 19)
                Select Case strControl.Substring(0, 2)
                    Case "NC", "CI", "AC"

                        ' The open balance comes from the entity's current account, for this row's
                        ' CONTROL value and the client or provider side.
                        saldoO = DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, CType(GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "CONTROL"), String), EsProveedor)
                        If txtTE.Text = "Cliente" Then
                            ' For NC, CI and AC the amount must lie between saldoO and 0, since
                            ' these balances are negative. With saldoO = -150, an entry of -100
                            ' passes, while -200 and 50 are rejected. Both branches apply the same
                            ' range.
                            If CType(e.Value, Double) > 0 Or CType(e.Value, Double) < saldoO Then
                                e.ErrorText = "El monto incorporado no puede superar el saldo ( $ " & saldoO.ToString & " ) del comprobante seleccionado."
                                e.Valid = False
                            Else
                                ' Only a passing amount is saved, keyed by the row's ID_RS.
                                ModificarItemSaldo(CType(txtNroMOV.Text, Integer), CType(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "ID_RS"), Integer), CType(e.Value, Double))
                            End If
                        Else
                            If CType(e.Value, Double) > 0 Or CType(e.Value, Double) < saldoO Then
                                e.ErrorText = "El monto incorporado no puede superar el saldo ( $ " & saldoO.ToString & " ) del comprobante seleccionado."
                                e.Valid = False
                            Else
                                ModificarItemSaldo(CType(txtNroMOV.Text, Integer), CType(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "ID_RS"), Integer), CType(e.Value, Double))
                            End If
                        End If


                    ' For advances the limit is the single HABER amount on the client side, or the
                    ' DEBE amount on the provider side, of the [CTACTE] row whose REFERENCIA
                    ' equals strControl. That amount is negated.
                    Case "AN" 'anticipos
                        'debe saber el saldo del anticipo..
                        If txtTE.Text = "Cliente" Then
                            'SE COMPENSA UN ANTICIPO PRVEEDOR Debe totalmente en el CLIENTE
                            saldoO = CType(DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,HABER from [CTACTE] where REFERENCIA='" & strControl.Replace("'", "''") & "'", "HABER"), Double) * -1
                            ' With HABER = 300, saldoO = -300, so -250 is accepted and -350 or any
                            ' positive amount is rejected.
                            If CType(e.Value, Double) > 0 Or CType(e.Value, Double) < saldoO Then
                                e.ErrorText = "El monto incorporado no puede superar el saldo ( $ " & saldoO.ToString & " ) del comprobante seleccionado."
                                e.Valid = False
                            Else
                                ModificarItemSaldo(CType(txtNroMOV.Text, Integer), CType(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "ID_RS"), Integer), CType(e.Value, Double))
                            End If
                        Else
                            'SE COMPENSA UN ANTICIPO A CLIENTE : Haber totalmente en el PROVEEDOR
                            saldoO = CType(DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,DEBE from [CTACTE] where REFERENCIA='" & strControl.Replace("'", "''") & "'", "DEBE"), Double) * -1
                            If CType(e.Value, Double) > 0 Or CType(e.Value, Double) < saldoO Then
                                e.ErrorText = "El monto incorporado no puede superar el saldo ( $ " & saldoO.ToString & " ) del comprobante seleccionado."
                                e.Valid = False
                            Else
                                ModificarItemSaldo(CType(txtNroMOV.Text, Integer), CType(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "ID_RS"), Integer), CType(e.Value, Double))
                            End If
                        End If

                    ' Every other prefix is treated as a positive balance taken from the account
                    ' by the row's CONTROL value.
                    Case Else


                        strControl = Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "CONTROL")
                        saldoO = DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, CType(GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "CONTROL"), String), EsProveedor)

                        If txtTE.Text = "Cliente" Then

                            ' The amount must lie between 0 and saldoO. With saldoO = 500, 480
                            ' passes, while 520 and -5 are rejected. The provider branch applies
                            ' the same range.
                            If saldoO < CType(e.Value, Double) Or CType(e.Value, Double) < 0 Then
                                e.ErrorText = "El monto incorporado no puede superar el saldo ( $ " & saldoO.ToString & " ) del comprobante seleccionado."
                                e.Valid = False
                            Else
                                ModificarItemSaldo(CType(txtNroMOV.Text, Integer), CType(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "ID_RS"), Integer), CType(e.Value, Double))
                            End If
                        Else
                            If CType(e.Value, Double) > saldoO Or CType(e.Value, Double) < 0 Then
                                e.ErrorText = "El monto incorporado no puede superar el saldo ( $ " & saldoO.ToString & " ) del comprobante seleccionado."
                                e.Valid = False
                            Else
                                ModificarItemSaldo(CType(txtNroMOV.Text, Integer), CType(Me.GridViewSaldos.GetRowCellDisplayText(Me.GridViewSaldos.FocusedRowHandle, "ID_RS"), Integer), CType(e.Value, Double))
                            End If
                        End If
                End Select
                ' Runs after every SALDO edit, whether or not it was accepted, so the total always
                ' reflects the stored amounts.
                ACTUALIZAR_SALDO()
        End Select


    End Sub

    ''' <summary>
    ''' Writes one amount to [MI-SALDOS]. The row is found by ID_RS and by the number currently in
    ''' txtNroMOV.
    ''' </summary>
    Public Sub ModificarItemSaldo(ByVal NroRec As Integer, ByVal IdItem As Integer, ByVal Saldo As Double)

        Try

            If Not EJECUTAR_SQL("update [MI-SALDOS] set SALDO=" & FORMATO_IMPORTE(Saldo) & " where ID_RS=" & IdItem & " and NRO=" & CInt(txtNroMOV.Text).ToString) Then
                ' A failed update only shows a message. The grid keeps the new value.
                MessageBox.Show("No se pudo actualizar el saldo del comprobante.", "error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            ' An exception ends any pending data update on the grid, then is rethrown with the
            ' full exception text. In that case the total is not refreshed.
            Me.GridViewSaldos.EndDataUpdate()
            Throw New Exception("ModificarItemSaldo error: " & ex.ToString)
        End Try
        ' Refreshes the total after every update that did not throw, including ones the database
        ' refused.
        ACTUALIZAR_SALDO()

    End Sub

    ''' <summary>
    ''' Once RowCount exceeds 1, the entity lookup is disabled so balances of different entities
    ''' can't be mixed. Nothing in this handler enables it again.
    ''' </summary>
    Private Sub GridLookUpEditENTIDADES_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.GotFocus
        If CType(GridViewSaldos.RowCount - 1, Integer) > 0 Then
            GridLookUpEditENTIDADES.Enabled = False
            Exit Sub
        End If
    End Sub

    Private Sub GridViewSaldos_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewSaldos.RowCellStyle

    End Sub

    ''' <summary>
    ''' Outside the new-item row, only the columns captioned "Importe" and "Detalle" can be edited.
    ''' Matching is by caption, so renaming a column's caption changes what is editable.
    ''' </summary>
    Private Sub GridViewSaldos_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewSaldos.ShowingEditor
        'bloquea edicion en los importes de recibo
        If Not Me.GridViewSaldos.IsNewItemRow(Me.GridViewSaldos.FocusedRowHandle) Then
            If Me.GridViewSaldos.FocusedColumn.Caption <> "Importe" And Me.GridViewSaldos.FocusedColumn.Caption <> "Detalle" Then
                e.Cancel = True
            End If
        End If

        If Me.GridViewSaldos.GetFocusedRowCellDisplayText("SALDO") = "" Then Exit Sub

    End Sub

    ''' <summary>
    ''' For a new voucher, first deletes the amounts already stored for this number. It then
    ''' rebuilds the grid's table and refreshes the total so grid and database agree.
    ''' </summary>
    Private Sub BORRAR_GRILLAS()
        'borra las grillas para evitar conflictos
        If mbAddNewFlag = True Then
            If Not EJECUTAR_SQL("Delete from [MI-SALDOS] where NRO=" & txtNroMOV.Text) Then
                Stop
            End If
        End If
        CreateDataTableSALDOS(True)
        ACTUALIZAR_SALDO()
    End Sub

    ''' <summary>
    ''' Right-clicking the letter box switches between the MI and MN number series, and only while a
    ''' new voucher is being added.
    ''' </summary>
    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If mbAddNewFlag = False Then Exit Sub
            ' Clears the local grid table and resets the displayed total.
            tblSaldos.Clear()
            Me.txtTotalSaldos.Text = "0,00"

            ' Releases both locks on the current number before CARGAR_TALONARIO replaces it; doing
            ' this afterwards would release the new number instead.
            BORRAR_BLOQUEO(NombreTabla, MASCARA_CEROS(txtNroMOV.Text, 8))
            BORRAR_BLOQUEO("MN", MASCARA_CEROS(txtNroMOV.Text, 8))

            ' The letter box is red while EnNegro is True and black otherwise.
            If EnNegro = True Then
                EnNegro = False
                Me.txtLETRA.ForeColor = Color.Black
                Me.txtLETRA.BackColor = Color.Transparent
            Else
                EnNegro = True
                Me.txtLETRA.ForeColor = Color.Red
                Me.txtLETRA.BackColor = Color.Transparent
            End If

            CARGAR_TALONARIO()
            ' If the new number can't be locked, the form closes rather than continue with an
            ' unlocked number.
            If BloquearNroMOV() = False Then
                Me.Close()
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the book and next voucher number for the active series: TAL_MI and
    ''' DEVOLUCION_PROXIMO_MI when EnNegro is False, and the MN versions otherwise. Widths 4 and 8
    ''' are passed to MASCARA_CEROS.
    ''' </summary>
    Private Sub CARGAR_TALONARIO()
        If EnNegro = False Then
            txtNroTalonario.Text = MASCARA_CEROS(CType(CONTROL_CLAVE("TAL_MI", "N"), Integer), 4)
            txtNroMOV.Text = MASCARA_CEROS(DEVOLUCION_PROXIMO_MI(), 8)
        Else
            txtNroTalonario.Text = MASCARA_CEROS(CType(CONTROL_CLAVE("TAL_MN", "N"), Integer), 4)
            txtNroMOV.Text = MASCARA_CEROS(DEVOLUCION_PROXIMO_MN(), 8)
        End If

    End Sub

    ''' <summary>
    ''' Row-level check that runs when the user leaves a row. The new-item row is always rejected
    ''' and its edits cancelled.
    ''' </summary>
    Private Sub GridViewSaldos_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewSaldos.ValidateRow

        If Me.GridViewSaldos.IsNewItemRow(e.RowHandle) Then
            e.Valid = False
            Me.GridViewSaldos.CancelUpdateCurrentRow()
            Exit Sub
        End If
        ' A row without an amount can't be committed.
        If e.Row.Item("SALDO").ToString = "" Then
            e.Valid = False
            Exit Sub
        End If
        If e.Row.Item("DETALLE").ToString = "" Then
            ' An empty detail is filled with a fixed placeholder instead of rejecting the row.
            e.Row.Item("DETALLE") = "(Sin Detallar)"
        End If

        ACTUALIZAR_SALDO()
    End Sub

    ''' <summary>
    ''' When the editor closes on the ID_CTACTE column outside the new-item row, the clone field is
    ''' disposed and set to Nothing, so later code can test it for Nothing.
    ''' </summary>
    Private Sub GridViewSaldos_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSaldos.HiddenEditor

        Dim view As GridView = CType(sender, GridView)
        If view.IsNewItemRow(view.FocusedRowHandle) Then Exit Sub

        If view.FocusedColumn.FieldName = "ID_CTACTE" Then 'buscar
            If Not IsNothing(clone) Then
                clone.Dispose()
                clone = Nothing
            End If
        End If

    End Sub

#End Region

#Region "VALIDACIONES"

    ''' <summary>
    ''' Any text other than "Cliente" switches the form to the provider side. The entity list is
    ''' then reloaded with "-1".
    ''' </summary>
    Private Sub txtTE_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTE.EditValueChanged
        If txtTE.Text = "Cliente" Then
            EsProveedor = (False)
        Else
            EsProveedor = (True)
        End If
        CreateDataTableENTIDADES(True, "-1")
    End Sub

#End Region

    ''' <summary>
    ''' Saves the voucher header. Returns False after a warning when a check fails, or after an
    ''' error message when the database call throws. m_guardar is True while saving and is reset to
    ''' False only on a failed check.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try
            m_guardar = True
            Dim strSQL As String

            ' An empty lookup text, or one starting with "[", counts as no entity chosen.
            If GridLookUpEditENTIDADES.Text = "" Or GridLookUpEditENTIDADES.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = DialogResult.OK Then
                    Me.GridLookUpEditENTIDADES.Select()
                    m_guardar = False
                    Return False
                End If

            End If

            ' The net total must lie in [-0.04, 0.04]. So 0.04 and -0.04 are accepted, and
            ' 0.03 passes.
            If CType(Me.txtTotalSaldos.Text, Double) > 0.04 Or CType(Me.txtTotalSaldos.Text, Double) < -0.04 Then
                If XtraMessageBox.Show("La compensación de valores debe ser cero o mas/menos 4 centavos.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = DialogResult.OK Then
                    m_guardar = False
                    Return False
                End If

            End If
            ' RowCount includes the new-item row, so an empty grid or a single balance is
            ' rejected here.
            If Me.GridViewSaldos.RowCount < 3 Then
                If XtraMessageBox.Show("Debe ingresar al menos dos saldos para realizar la compensación.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = DialogResult.OK Then
                    m_guardar = False
                    Return False
                End If
            End If

            ' The reference is built as MN or MI (series), then C or P (side), then "-X-", the
            ' book number, "-" and the voucher number. For example, a client voucher in the MI
            ' series with book "0001" and number "00000025" gives "MIC-X-0001-00000025".
            Dim strREFERENCIA As String
            If txtTE.Text = "Cliente" Then
                If EnNegro = True Then
                    strREFERENCIA = "MNC-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                Else
                    strREFERENCIA = "MIC-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                End If
            Else
                If EnNegro = True Then
                    strREFERENCIA = "MNP-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                Else
                    strREFERENCIA = "MIP-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                End If
            End If

            Dim DBConn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim Command = New SqlClient.SqlCommand
            If mbAddNewFlag = True Then
                'List certain fields to insert, leve the rest to default
                strSQL = "insert into [MI] ("
                ' Campos(1) to Campos(7) must line up in order with the values below: date, book,
                ' number, entity, total, reference and the series flag.
                strSQL &= Me.Campos(1) & ","
                strSQL &= Me.Campos(2) & ","
                strSQL &= Me.Campos(3) & ","
                strSQL &= Me.Campos(4) & ","
                strSQL &= Me.Campos(5) & ","
                strSQL &= Me.Campos(6) & ","
                strSQL &= Me.Campos(7)
                strSQL &= ") values ("
                strSQL &= "'" & FORMATO_FECHA(txtFecha.Text) & "',"
                strSQL &= CType(txtNroTalonario.Text, Integer) & ","   'Control numérico de letras
                strSQL &= CType(txtNroMOV.Text, Integer) & ","   'Control numérico de letras
                ' The entity key is written unquoted, so it must be numeric.
                strSQL = strSQL & GridLookUpEditENTIDADES.EditValue & ","
                strSQL &= FORMATO_IMPORTE(txtTotalSaldos.Text) & ","   'Control numérico de letras
                strSQL &= "'" & strREFERENCIA & "',"
                ' The series flag is stored as 1 for EnNegro and 0 otherwise.
                If EnNegro = True Then
                    strSQL &= "1"
                Else
                    strSQL &= "0"
                End If
                strSQL &= ")"
            Else
                ' An update sets the same seven columns, bracketed, and is limited to the current
                ' record by Campos(0) = IdRegistroActual.
                strSQL = "update [MI] SET "
                strSQL &= "[" & Me.Campos(1) & "]='" & FORMATO_FECHA(txtFecha.Text) & "',"
                strSQL &= "[" & Me.Campos(2) & "]=" & CType(txtNroTalonario.Text, Integer) & ","
                strSQL &= "[" & Me.Campos(3) & "]=" & CType(txtNroMOV.Text, Integer) & ","
                strSQL &= "[" & Me.Campos(4) & "]=" & GridLookUpEditENTIDADES.EditValue & ","
                strSQL &= "[" & Me.Campos(5) & "]=" & FORMATO_IMPORTE(txtTotalSaldos.Text) & ","
                strSQL &= "[" & Me.Campos(6) & "]='" & strREFERENCIA & "',"
                If EnNegro = True Then
                    strSQL &= "[" & Me.Campos(7) & "]=1"
                Else
                    strSQL &= "[" & Me.Campos(7) & "]=0"
                End If

            End If

            If mbAddNewFlag = True Then
            Else
                strSQL &= " WHERE " & Me.Campos(0) & "=" & IdRegistroActual
            End If
            ' The statement runs through ExecuteReader. The Finally block closes the connection
            ' even when execution throws.
            DBConn.Open()
            Try
                Command = New SqlClient.SqlCommand(strSQL, DBConn)
                Dim DR As SqlClient.SqlDataReader

                DR = Command.ExecuteReader()
            Finally
                DBConn.Close()
            End Try
            If mbAddNewFlag = True Then
                ' After an insert, the new record's ID_MI is looked up by its NRO and kept for the
                ' next add-new.
                ValorNuevoSimple = DEVOLUCION_PRIMARIA(NombreTabla, "NRO", "ID_MI", txtNroMOV.Text, False) 'para el proximo addnew
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Return False
        End Try

    End Function

End Class
