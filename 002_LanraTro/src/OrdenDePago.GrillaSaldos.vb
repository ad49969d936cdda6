' Handles the pending-balances grid (GridViewSaldos) and the payment-values grid (GridViewValores)
' of a payment order form, and writes current-account entries for balance rows. Each cell edit in
' the balances grid first goes through ValidatingEditor, which rejects empty concepts, a second
' advance, or an amount above the voucher's balance. When the row is committed, ValidateRow stores
' it in OP-SALDOS, either as a new item or as an updated amount, and then refreshes the totals.
' The ShownEditor and HiddenEditor pair share the form field clone, which holds a filtered view of
' the voucher lookup while its editor is open. AgregarComprobanteCtaCte turns one balance row into
' a single CTACTE insert.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls


Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Saldos Pendientes - Cta Cte"

    ''' <summary>
    ''' Inserts one CTACTE entry for the balance row at FilaSaldos. REFERENCIA gets this order's
    ''' number, CONTROL gets the linked voucher's reference, and the row's absolute SALDO goes into
    ''' either DEBE or HABER. All three dates use the server date. Any failure, including
    ''' EJECUTAR_SQL returning False, is rethrown with the method name and the full inner exception
    ''' text.
    ''' </summary>
    Public Sub AgregarComprobanteCtaCte(ByVal FilaSaldos As Integer, ByVal NroOP As Integer, ByVal IdCtaCte As Integer)
        Try
            Dim CampoDebe As String
            Dim CampoHaber As String
            Dim CampoReferencia As String
            Dim CampoReferencia2 As String = ""
            Dim IdProveedor As String = ""
            Dim NroControl As String = ""
            IdProveedor = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditENTIDADES.EditValue, False)
            CampoReferencia = ""
            ' For an advance, the reference and the control both become "ANP-X-talonario-order".
            ' Both branches of the REFERENCIA null check assign the same values.
            If GridViewSaldos.GetRowCellValue(FilaSaldos, "CONCEPTO").ToString = "Anticipo a Proveedores" Then
                CampoReferencia2 = "ANP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim
                If IsDBNull(GridViewSaldos.GetRowCellValue(FilaSaldos, "REFERENCIA")) Then
                    CampoReferencia = CampoReferencia2
                    NroControl = CampoReferencia
                Else
                    CampoReferencia = CampoReferencia2
                    NroControl = CampoReferencia2
                End If

            Else
                CampoReferencia2 = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim
                ' For a linked voucher, CONTROL keeps the voucher's own REFERENCIA read from
                ' CTACTE, while REF_CTACTE gets the "OP-X-" order number.
                CampoReferencia = DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REFERENCIA", IdCtaCte, False)
                NroControl = CampoReferencia2
            End If

            ' In VB, And binds tighter than Or, so this reads as NCP, or ACP, or (ANP and not an
            ' advance being paid). A voucher starting "NCP-..." therefore goes to HABER. An
            ' advance row has both strings starting with "ANP", so it falls to DEBE.
            If CampoReferencia.StartsWith("NCP") Or CampoReferencia.StartsWith("ACP") Or CampoReferencia.StartsWith("ANP") And CampoReferencia2.StartsWith("ANP") = False Then
                ' The amount is always positive. For example, a SALDO of -1234.567 becomes 1234.57
                ' before FORMATO_IMPORTE formats it.
                CampoHaber = FORMATO_IMPORTE(Math.Round(Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")), 2))
                CampoDebe = 0
            Else
                CampoHaber = 0
                CampoDebe = FORMATO_IMPORTE(Math.Round(Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")), 2))
            End If
            '----------------------------
            Dim TipoReferencia As String = ""
            ' Rows whose displayed concept starts with "Anticipo " also get the "OP-X-" number in
            ' REF_CTACTE2. Unlike the number built above, this one does not trim txtNroOP.
            If GridViewSaldos.GetRowCellDisplayText(FilaSaldos, "CONCEPTO").StartsWith("Anticipo ") Then
                TipoReferencia = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text
            End If

            ' String values pass through TextoSql. CampoDebe, CampoHaber and the entity's
            ' EditValue are concatenated without quotes, so they must already be numeric text.
            Dim sql As String = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE,REF_CTACTE2) " & _
            "values ('" & TextoSql(IdProveedor) & "'," & _
            "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "'," & _
            "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "'," & _
            "'" & TextoSql(GridViewSaldos.GetRowCellValue(FilaSaldos, "DETALLE")) & "'," & _
            "" & CampoDebe & "," & _
            "" & CampoHaber & "," & _
            "'" & TextoSql(CampoReferencia2) & "'," & _
            "'" & TextoSql(CampoReferencia) & "'," & _
            "1," & _
            "" & GridLookUpEditENTIDADES.EditValue & "," & _
            "0," & _
            "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "'," & _
            "'" & TextoSql(NroControl) & "'," & _
            "'" & TextoSql(TipoReferencia) & "'" & _
            ")"

            '----------------------------
            If EJECUTAR_SQL(sql) = False Then
                Throw New Exception("EJECUTAR_SQL returned False")
            End If
        Catch ex As Exception
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns Nothing or DBNull into an empty string. Otherwise it doubles every single quote so the
    ''' text can sit inside a quoted SQL literal, so it's becomes it''s.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return valor.ToString().Replace("'", "''")
    End Function
#End Region


    ''' <summary>
    ''' A double-click works only in add mode and only on a real row, because negative handles are
    ''' group or new-item rows. The payment-type text decides which modal dialog opens.
    ''' </summary>
    Private Sub GridControlVALORES_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControlVALORES.DoubleClick
        If Not mbAddNewFlag Then Exit Sub
        If Me.GridViewValores.FocusedRowHandle < 0 Then Exit Sub

        ModoAddSimple = False 'para que no joda cada vez que cierro
        ' The focused row's ID_RV is kept in IdRegistroActual before any dialog opens.
        IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")

        'mandar el selected value de acuerdo al pk de la fila cliqueada
        Dim pp = GridViewValores.GetFocusedRowCellDisplayText("ID_TPE")
        ' Only Efectivo, Retención IVA and Retención Ganancias open a dialog, which is disposed
        ' once it closes. The other listed types have empty branches and fall straight through to
        ' the refresh.
        If pp = "Efectivo" Then
            OrdenPagoEfectivo.ShowDialog()
            OrdenPagoEfectivo.Dispose()
        End If
        If pp = "Retención" Then
        End If
        If pp = "Retención IVA" Then
            OrdenPagoRetencionIva.ShowDialog()
            OrdenPagoRetencionIva.Dispose()
        End If
        If pp = "Retención Ganancias" Then
            OrdenPagoRetencionGanancias.ShowDialog()
            OrdenPagoRetencionGanancias.Dispose()
        End If

        If pp = "Transferencia" Then
        End If
        If pp = "Cheque" Then
        End If
        If pp = "Cheque Propio" Then
        End If
        If pp = "" Then
        End If

        ' The values table is rebuilt and the balance recalculated after every double-click, even
        ' when no dialog was opened.
        CreateDataTableVALORES(True)
        ACTUALIZAR_SALDO_VALORES()

    End Sub

    Private Sub RepositoryItemGridLookUpEditCTACTE_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEditCTACTE.Popup

        ' The lookup's list is rebuilt each time it drops down, so it shows the current CTACTE
        ' rows rather than a copy loaded earlier.
        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True)

    End Sub

    Private Sub GridViewValores_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewValores.InvalidRowException
        ' NoAction stops DevExpress from showing its own invalid-row message box. The row stays
        ' invalid and keeps focus until it is fixed or cancelled.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridControlSALDOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlSALDOS.KeyDown

    End Sub

    Private Sub GridViewSaldos_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridViewSaldos.FocusedColumnChanged
        Dim Columna As String = (e.FocusedColumn.ToString)
        Select Case Columna
            ' The ComboConceptos editor is attached only when the focused column reads "Concepto".
            ' CellValueChanged detaches it again after a concept is changed.
            Case "Concepto"
                GridViewSaldos.Columns("CONCEPTO").ColumnEdit = ComboConceptos
            Case Else
        End Select
    End Sub

    'Inicio - Configuracion automatica de la combo del campo ID_CTACTE (BUG DEVEXPRESS)**********************
    Private Sub GridViewSaldos_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSaldos.HiddenEditor
        Dim view As GridView = CType(sender, GridView)
        ' Disposes the filtered view created in ShownEditor when the ID_CTACTE editor closes, so a
        ' new one is built the next time it opens.
        If view.FocusedColumn.FieldName = "ID_CTACTE" Then
            If Not clone Is Nothing Then
                clone.Dispose()
                clone = Nothing
            End If
        End If
    End Sub

    Private Sub GridViewSaldos_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSaldos.ShownEditor
        Dim view As GridView = CType(sender, GridView)
        If view.FocusedColumn.FieldName = "ID_CTACTE" Then
            If TypeOf view.ActiveEditor Is GridLookUpEdit Then
                Dim combo As GridLookUpEdit = CType(view.ActiveEditor, GridLookUpEdit)
                ' The active editor's DataSource must be a DataTable here, or CType throws. The
                ' filter applies only to this editor instance and leaves the repository item
                ' unchanged.
                Dim dt As DataTable = CType(combo.Properties.DataSource, DataTable)
                clone = New DataView(dt)
                Dim row As DataRow = view.GetDataRow(view.FocusedRowHandle)
                ' The filter shows only the chosen entity's rows whose REFERENCIA equals CONTROL,
                ' which are the vouchers themselves. If no numeric entity is selected, "1=0"
                ' leaves the list empty.
                clone.RowFilter = If(IsNumeric(GridLookUpEditENTIDADES.EditValue), "ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA=CONTROL", "1=0")
                clone.Sort = "REFERENCIA ASC"
                combo.Properties.DataSource = clone
            End If
        End If
    End Sub
    'Fin - Configuracion automatica de la combo del campo ID_CTACTE (BUG DEVEXPRESS)**********************

    Private Sub GridViewSaldos_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSaldos.CellValueChanged

        ' The column is matched by caption, not by field name.
        Dim Columna As String = e.Column.Caption
        Select Case Columna

            Case "Saldo"
                If Not IsDBNull(e.Value) And Not IsNothing(e.Value) Then
                    ' A negative Saldo only sets a column error. The value stays in the cell until
                    ' ValidatingEditor clears the errors on the next edit.
                    If e.Value < 0 Then
                        Me.GridViewSaldos.SetColumnError(Me.GridViewSaldos.FocusedColumn, "No se puede modificar este item.")
                        Exit Sub
                    End If
                End If
            Case "Concepto"
                GridViewSaldos.Columns("CONCEPTO").ColumnEdit = Nothing
        End Select

    End Sub

    Private Sub GridViewSaldos_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewSaldos.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewSaldos_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewSaldos.ValidatingEditor
        '---------------------------
        GridViewSaldos.ClearColumnErrors()
        ' Today's server date is used to fill in cleared dates and the dates of an advance.
        Dim FechaDelDia As String = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
        '---------------------------
        Dim i As Integer
        Dim existe As Boolean
        Dim AnticipoReferencia As String
        Dim ImporteMaximoValido As Double
        '---------------------------
        Dim Columna As String = GridViewSaldos.FocusedColumn.FieldName.ToUpper
        Select Case Columna
            Case "CONCEPTO"
                If IsDBNull(e.Value) Or IsNothing(e.Value) Then
                    e.ErrorText = "Debe ingresar al menos un concepto."
                    e.Valid = False
                    Exit Sub
                End If
                If e.Value = "Anticipo a Proveedores" Then
                    ' existe stays True when no row already shows the advance concept. It turns
                    ' False as soon as one row does, and the edit is then rejected.
                    existe = True
                    For i = 0 To GridViewSaldos.RowCount - 1
                        If GridViewSaldos.GetRowCellDisplayText(i, "CONCEPTO") = "Anticipo a Proveedores" Then
                            'el concepto anticipo ya existe
                            existe = False
                            Exit For
                        End If
                    Next
                    If existe = False Then
                        e.ErrorText = "Debe ingresar sólo un anticipo a la vez."
                        e.Valid = False
                        Exit Sub
                    End If

                End If
                If e.Value = "Anticipo a Proveedores" Then
                    ' Choosing an advance sets both of the row's dates to today.
                    GridViewSaldos.SetRowCellValue(GridViewSaldos.FocusedRowHandle, "FECHA_VENCIMIENTO", FechaDelDia)
                    GridViewSaldos.SetRowCellValue(GridViewSaldos.FocusedRowHandle, "FECHA_COMPROBANTE", FechaDelDia)
                End If

            Case "FECHA_VENCIMIENTO"
                'si fue borrado cargo la fecha de hoy
                If e.Value = Nothing Then
                    e.Value = FechaDelDia
                End If

            Case "FECHA_COMPROBANTE"
                'si fue borrado cargo la fecha de hoy
                If e.Value = Nothing Then
                    e.Value = FechaDelDia
                End If

            Case "SALDO"

                ' A new row has no CONTROL yet, so its amount is not checked against a voucher
                ' balance.
                Dim AgregandoAnticipo As Boolean = GridViewSaldos.IsNewItemRow(GridViewSaldos.FocusedRowHandle)

                If AgregandoAnticipo Then
                    AnticipoReferencia = ""
                Else
                    AnticipoReferencia = GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "CONTROL")
                End If

                AnticipoReferencia = AnticipoReferencia.ToString.ToUpper

                ' The reference is cut to its first two letters. Only the empty case skips the
                ' check, so any non-empty reference is compared with its voucher balance.
                If Len(AnticipoReferencia) > 1 Then
                    AnticipoReferencia = AnticipoReferencia.ToString.Substring(0, 2)
                End If
                Select Case AnticipoReferencia
                    Case Is = ""
                    Case Else
                        ' The ceiling is the absolute balance of the CONTROL voucher. For example,
                        ' a balance of -500 allows up to 500, and 600 is rejected.
                        ImporteMaximoValido = Math.Abs(DEVOLVER_SALDO_ID_ENTIDAD_COMPROBANTE(GridLookUpEditENTIDADES.EditValue, GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "CONTROL"), USR_VariablesGlobalesProyecto.EsProveedor))
                        If ImporteMaximoValido < e.Value Then
                            e.ErrorText = "El importe ingresado no puede superar el saldo ( $ " & ImporteMaximoValido & " ) del comprobante."
                            e.Valid = False
                            Exit Sub
                        End If
                End Select
            Case "TOTAL"
                Exit Sub
        End Select


    End Sub

    ''' <summary>
    ''' Updates the SALDO of item IdItem in OP-SALDOS. The order number is read from txtNroOP, and
    ''' CInt throws if it is not numeric.
    ''' </summary>
    Sub ModificarItemSaldo(ByVal NroOP As Integer, ByVal IdItem As Integer, ByVal Saldo As Double)

        Try
            If EJECUTAR_SQL("update [OP-SALDOS] set SALDO=" & FORMATO_IMPORTE(Saldo) & " where ID_RS=" & IdItem & " and NRO_OP=" & CInt(txtNroOP.Text).ToString) = False Then
                Throw New Exception("EJECUTAR_SQL returned False")
            End If

        Catch ex As Exception
            ' On failure, ends the grid's data-update batch before rethrowing, so the totals
            ' refresh below runs only after a successful update.
            GridViewSaldos.EndDataUpdate()
            Throw New Exception("ModificarItemSaldo error: " & ex.ToString)
        End Try

        ACTUALIZAR_SALDO()
    End Sub

    Private Sub GridViewSaldos_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewSaldos.ValidateRow

        ' A row needs a concept and an amount. Every row except an advance also needs a linked
        ' ID_CTACTE.
        If e.Row.Item("CONCEPTO").ToString = "" Then e.Valid = False : Exit Sub
        If e.Row.Item("SALDO").ToString = "" Then e.Valid = False : Exit Sub
        If e.Row.Item("CONCEPTO").ToString <> "Anticipo a Proveedores" Then
            If e.Row.Item("ID_CTACTE").ToString = "" Then e.Valid = False : Exit Sub
        End If
        If e.Row.Item("DETALLE").ToString = "" Then
            e.Row.Item("DETALLE") = "(Sin Detallar)"
        End If

        If Me.GridViewSaldos.IsNewItemRow(e.RowHandle) Then
            If e.Row.Item("CONCEPTO").ToString = "Anticipo a Proveedores" Then
                ' An advance is stored with item id 0 and the amount typed in. Income-tax
                ' withholding is recalculated only when RetieneGanancias is "S".
                Me.AgregarItemSaldo(False, txtNroOP.Text, 0, e.Row.Item("SALDO").ToString, e.Row.Item("CONCEPTO").ToString, "")

                If RetieneGanancias = "S" Then CALCULA_RETENCION_GANANCIAS()
            Else
                ' For a linked voucher, the stored amount comes from DEVOLVER_SALDO_CTACTE for the
                ' row's CONTROL, not from the typed SALDO.
                Me.AgregarItemSaldo(False, txtNroOP.Text, e.Row.Item("ID_CTACTE").ToString, DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, e.Row.Item("CONTROL").ToString, False), e.Row.Item("CONCEPTO").ToString, "")
            End If
            ' The table is reloaded after an insert so the new row receives its database key
            ' (ID_RS), which later edits use.
            CreateDataTableSALDOS(True)
        Else

            Me.ModificarItemSaldo(txtNroOP.Text, e.Row.Item("ID_RS"), e.Row.Item("SALDO"))
        End If
        ACTUALIZAR_SALDO()

    End Sub


End Class
