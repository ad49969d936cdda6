' Drives the voucher form's item grid, header fields and currency display, and writes the
' voucher's current-account entry. Most edit, focus and grid events set ActualizarImportes and
' call ACTUALIZAR_IMPORTES, so totals are recomputed after any change to an amount, row, entity,
' letter or discount. Leaving the talonario, number, type or letter fields calls CONTROL_CAI,
' which fills txtNroCAI from a CAI table once the header is complete. mbAddNewFlag gates row
' deletion, and EsProveedor selects the provider or customer path in the CAI lookup, due-date
' calculation, IVA enabling and account entry. SQL text is built by concatenation, with TextoSql
' doubling quotes and ValorIdSql formatting ids.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only button index 1 opens the add dialog, configured through mRegistroSimple for the
    ''' CONCEPTOS COMPRA table. ValorNuevoSimple is cleared before the dialog, so an empty value
    ''' afterwards means nothing was added. ModoAddSimple is true only while the dialog is open.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditCONCEPTOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditCONCEPTOS.ButtonClick
        If e.Button.Index <> 1 Then Exit Sub
        mRegistroSimple.frmCaption = "Conceptos Compra"
        mRegistroSimple.frmLabel = "Concepto"
        mRegistroSimple.frmNombreTabla = "CONCEPTOS COMPRA"
        mRegistroSimple.frmNombreIdRegistro = "ID_CC"
        mRegistroSimple.frmNombreRegistro = "CC"
        AgregaItem = True
        IdNexoItem = 0
        ValorNuevoSimple = ""
        ModoAddSimple = True
        RegistroSimple.ShowDialog()
        RegistroSimple.Dispose()
        ModoAddSimple = False
        If ValorNuevoSimple = "" Then Exit Sub

        ' The concept list is rebuilt before the new id is assigned, so the lookup can hold the
        ' record that was just added.
        CreateDataTableCONCEPTOS(True)
        If Not ValorNuevoSimple Is Nothing Then
            If GridViewITEMS.ActiveEditor Is Nothing = False Then
                ' Finds the new record's ID_CC by matching its CC text and puts it into the open
                ' grid editor, selecting it in the current row.
                GridViewITEMS.ActiveEditor.EditValue = DEVOLUCION_PRIMARIA("CONCEPTOS COMPRA", "CC", "ID_CC", ValorNuevoSimple, True)
            End If
        End If
        ValorNuevoSimple = ""
    End Sub

    Private Sub RepositoryItemGridLookUpEditCONCEPTOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditCONCEPTOS.KeyDown
        CONTROL_TECLADO(sender, e)
    End Sub

    ''' <summary>
    ''' Only Delete is acted on; every other key passes through untouched.
    ''' </summary>
    Private Sub CONTROL_TECLADO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case (Keys.Delete)
                DEL_ROW()
        End Select
    End Sub

    ''' <summary>
    ''' Removes the focused row from the grid alone, issuing no SQL, and only in add mode. Any
    ''' answer other than Cancel deletes the row.
    ''' </summary>
    Private Sub DEL_ROW()
        If Not mbAddNewFlag Then
            Exit Sub
        End If

        If GridViewITEMS.RowCount < 1 Then
            Exit Sub
        Else
            If GridViewITEMS.FocusedRowHandle < 0 Then
                Exit Sub
            Else
                If XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Cancel Then
                    GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
                    GridViewITEMS.LayoutChanged()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds TOTAL over row handles 0 to RowCount-1, so rows of 100.5 and 20 give 120.5 and an empty
    ''' grid gives 0. CDbl throws if a TOTAL cell is null or not numeric.
    ''' </summary>
    Private Function CALCULO_SUBTOTAL() As Double
        Dim dblTOTAL_VENDIDO As Double = 0
        Dim i As Integer
        For i = 0 To GridViewITEMS.RowCount - 1
            dblTOTAL_VENDIDO = dblTOTAL_VENDIDO + CDbl((Me.GridViewITEMS.GetRowCellValue(i, "TOTAL")))
        Next i
        Return dblTOTAL_VENDIDO
    End Function

    Private Sub txtNroTalonario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        ' The padded text is written back before CONTROL_CAI runs, so the lookup reads the
        ' reformatted value; txtNroComprobante below does the same with 8.
        txtNroTalonario.Text = MASCARA_CEROS(txtNroTalonario.Text, 4)
        CONTROL_CAI()
    End Sub

    Private Sub txtNroComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        txtNroComprobante.Text = MASCARA_CEROS(txtNroComprobante.Text, 8)
        CONTROL_CAI()
    End Sub

    Private Sub txtCotMoneda_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCotMoneda.GotFocus
        txtCotMoneda.SelectAll()
    End Sub

    ''' <summary>
    ''' Both branches fill the rate and rate-date fields and differ only in visibility and the total
    ''' caption, so hidden fields still hold the latest dollar rate.
    ''' </summary>
    Private Sub MOSTRAR_DOLARES(ByVal Mostrar As Boolean)
        ' Both branches read cdValorDolar and cdFecha (the voucher keeps COT_FECHA in pesos too).
        LEER_COT_DOLAR()
        If Mostrar Then
            LabelControl14.Visible = True
            txtCotMoneda.Text = Format(cdValorDolar, "#.00")
            txtCotMoneda.Visible = True
            LabelControl21.Visible = True
            txtFechaCot.Text = cdFecha
            txtFechaCot.Visible = True
            lblTotal.Text = "TOTAL U$S"
        Else
            LabelControl14.Visible = False
            txtCotMoneda.Text = Format(cdValorDolar, "#.00")
            txtCotMoneda.Visible = False
            LabelControl21.Visible = False
            txtFechaCot.Text = cdFecha
            txtFechaCot.Visible = False
            lblTotal.Text = "TOTAL $"
        End If

    End Sub

    ''' <summary>
    ''' Branches on the displayed text, not the key value, so renaming a currency row changes which
    ''' branch runs.
    ''' </summary>
    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged
        Dim strValor As String = GridLookUpEditMONEDAS.Text
        Select Case strValor
            Case "1-Pesos"
                MOSTRAR_DOLARES(False)
                ' Runs after MOSTRAR_DOLARES has written the dollar rate, replacing it with a unit
                ' rate in comma-decimal format; reversing the two calls would leave the dollar
                ' rate in place for pesos.
                txtCotMoneda.Text = "1,00"
            Case "2-Dólares"
                MOSTRAR_DOLARES(True)
            Case Else
                MOSTRAR_DOLARES(False)
        End Select
    End Sub

    Private Sub txtBonificacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonificacion.GotFocus
        txtBonificacion.SelectAll()
    End Sub

    Private Sub txtGravado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.GotFocus
        txtGravado.SelectAll()
    End Sub

    Private Sub txtExento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExento.GotFocus
        txtExento.SelectAll()
    End Sub

    Private Sub txtIVA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIVA.GotFocus
        txtIVA.SelectAll()
        ' Records the value present when the field is entered; txtIVA_EditValueChanged writes each
        ' later value to IvaNuevo.
        IvaViejo = txtIVA.Text
    End Sub

    Private Sub txtPIVA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA.GotFocus
        txtPIVA.SelectAll()
    End Sub

    Private Sub txtPIB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIB.GotFocus
        txtPIB.SelectAll()
    End Sub

    Private Sub txtPIBPROV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIBPROV.GotFocus
        txtPIBPROV.SelectAll()
    End Sub

    Private Sub txtII_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtII.GotFocus
        txtII.SelectAll()
    End Sub

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' NoAction suppresses the grid's own error dialog for an invalid row, so nothing is shown
        ' to the user.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Unlike DEL_ROW, this path deletes the item from the database, and it runs only in add mode
    ''' with a focused data row.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown
        Dim gridView As GridView = CType(sender, GridView)
        If gridView.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        If Not mbAddNewFlag Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Delete Then


            ' Prefixing "0" turns an empty cell into 0 and leaves a real id intact ("15" becomes
            ' "015", then 15). A row that was never saved therefore yields ID_IC 0.
            Dim ID_IC As Integer = CInt(CInt(CStr("0" & gridView.GetRowCellValue(gridView.FocusedRowHandle, "ID_IC"))).ToString)


            ' Only Yes continues; No leaves both the grid and the table unchanged.
            If XtraMessageBox.Show("Desea borrar el registro ( " & CStr(gridView.GetRowCellValue(gridView.FocusedRowHandle, "DESCRIPCION")) & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            Try
                ''aquí tengo que borrar en la tabla [CP ITEMS CONCEPTO]
                If Not EJECUTAR_SQL("delete from [CP ITEMS CONCEPTO] where ID_IC=" & ID_IC) Then
                    System.Diagnostics.Debugger.Break()
                    Exit Sub
                End If
                ' The row leaves the grid only when EJECUTAR_SQL reports that the delete succeeded.
                gridView.DeleteRow(gridView.FocusedRowHandle)
                ActualizarImportes = True
                ACTUALIZAR_IMPORTES()
            Catch ex As Exception
                ' The original exception is kept only as text inside the message, not as
                ' InnerException.
                Throw New Exception("Delete error: " & ex.ToString)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Fires whenever a cell editor closes, so totals follow every cell edit whether or not the
    ''' form is in add mode.
    ''' </summary>
    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor
        Dim gridView As GridView = CType(sender, GridView)
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Outside add mode, moving between rows does not trigger a recompute.
    ''' </summary>
    Private Sub GridViewITEMS_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewITEMS.FocusedRowChanged
        If Not mbAddNewFlag Then
            Exit Sub
        End If
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtBonificacion_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBonificacion.EditValueChanged
        ' An empty field is skipped so that clearing it mid-typing does not recompute. These
        ' change handlers call ACTUALIZAR_IMPORTES without setting ActualizarImportes, unlike the
        ' focus and grid handlers.
        If txtBonificacion.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtIVA_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIVA.EditValueChanged
        If txtIVA.Text = "" Then Exit Sub
        IvaNuevo = txtIVA.Text
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtPIVA_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIVA.EditValueChanged
        If txtPIVA.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtPIB_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIB.EditValueChanged
        If txtPIB.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Reacts to the field's enabled state toggling, not to its value, and only when it holds text.
    ''' </summary>
    Private Sub txtPIBPROV_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIBPROV.EnabledChanged
        If txtPIBPROV.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtII_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtII.EditValueChanged
        If txtII.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub GridLookUpEditEntidades_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.LostFocus
        ' Recomputes first, then for customers only derives the due date from the entity's
        ' MODALIDAD_PAGO.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
        If Not EsProveedor Then
            If Not GridLookUpEditEntidades.Text.StartsWith("[") And Not GridLookUpEditEntidades.Text = "" Then
                ' The due date is the voucher date plus MODALIDAD_PAGO days, e.g. 15/03 plus 30
                ' gives 14/04. Texts starting with "[" (the placeholder) and empty texts skip
                ' this. CDbl and CDate throw on non-numeric or unparsable values.
                txtFechaVencimiento.EditValue = DateAdd(DateInterval.Day, CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,MODALIDAD_PAGO from [ENTIDADES] where ID_ENTIDAD=" & ValorIdSql(GridLookUpEditEntidades.EditValue), "MODALIDAD_PAGO")), CDate(txtFechaComprobante.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False without querying when a key field is empty or no entity is chosen, so an
    ''' incomplete header never counts as a duplicate.
    ''' </summary>
    Private Function COMPROBANTE_DUPLICADO() As Boolean
        Dim strTC As String
        If txtNroComprobante.Text = "" Or txtNroTalonario.Text = "" Or IsDBNull(txtTC.EditValue) Or IsDBNull(GridLookUpEditEntidades.EditValue) Or GridLookUpEditEntidades.Text = "[Elija un Item]" Then
            Return False
        End If
        Dim Compr As String = txtTC.Text
        ' The retention types take their strTC from the TIPO COMPROBANTES table by description.
        Select Case Compr
            Case "Factura"
                strTC = "FC"
            Case "Nota de Débito"
                strTC = "ND"
            Case "Nota de Crédito"
                strTC = "NC"
            Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS"
                strTC = USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "TC", txtTC.Text, True)
        End Select
        ' CInt throws if the talonario or number is not numeric. Only an empty voucher number or
        ' talonario is screened out above.
        If CANTIDAD_REGISTROS("Select NRO_ENTIDAD,TC,LETRA,TALONARIO,NRO from [VISTA CP] where TC='" & TextoSql(strTC) & "' and ID_ENTIDAD=" & ValorIdSql(GridLookUpEditEntidades.EditValue) & " and LETRA='" & txtLETRA.Text.Replace("'", "''") & "' and TALONARIO=" & CInt(txtNroTalonario.Text) & " and NRO=" & CInt(txtNroComprobante.Text)) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string, and each quote is doubled, so a'b
    ''' becomes a''b.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Nothing or DBNull becomes the literal NULL; other values pass through CLng, which rounds
    ''' fractions and throws on non-numeric text. InvariantCulture keeps the digits free of group
    ''' separators.
    ''' </summary>
    Private Shared Function ValorIdSql(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return "NULL"
        Return CLng(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Any missing header field or a placeholder entity sets the CAI to "0" without a query.
    ''' Otherwise it picks the CAI whose DESDE–HASTA range holds the number (DESDE 1, HASTA 500
    ''' matches number 123) and whose letter, talonario, type and unexpired VENCIMIENTO fit the
    ''' voucher date.
    ''' </summary>
    Private Sub CONTROL_CAI()
        Dim DatosCompletos As Boolean = True

        If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text = "[Elija un Item]" Then
            DatosCompletos = False
        End If
        If txtTC.Text = "" Then
            DatosCompletos = False
        End If
        If txtLETRA.Text = "" Then
            DatosCompletos = False
        End If
        If txtNroTalonario.Text = "" Then
            DatosCompletos = False
        End If
        If txtNroComprobante.Text = "" Then
            DatosCompletos = False
        End If

        If Not DatosCompletos Then
            txtNroCAI.Text = "0"
            Exit Sub
        End If
        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales

        If EsProveedor Then
            ' Providers are matched in ENTIDADES-CAI by a REFERENCIA of "PO " plus NroEntidad;
            ' customers use EMPRESAS-CAI keyed by the company CUIT in msCuitEmpresa.
            txtNroCAI.Text = DEVOLUCION_PRIMARIA_SQL("SELECT ID_PC, CAI, DESDE, HASTA, TIPO, LETRA, TALONARIO, VENCIMIENTO, REFERENCIA FROM [ENTIDADES-CAI] WHERE (REFERENCIA = 'PO " & TextoSql(NroEntidad) & "') AND (TIPO = '" & TextoSql(USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "TC", txtTC.Text, True)) & "') AND (DESDE <= " & CInt(txtNroComprobante.Text) & ") AND (HASTA >= " & CInt(txtNroComprobante.Text) & ") AND (LETRA = '" & txtLETRA.Text.Replace("'", "''") & "') AND (TALONARIO = " & CInt(txtNroTalonario.Text) & ") AND (VENCIMIENTO >= '" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaComprobante.Text) & "')", "CAI")
        Else
            txtNroCAI.Text = DEVOLUCION_PRIMARIA_SQL("SELECT ID_PC, CAI, DESDE, HASTA, TIPO, LETRA, TALONARIO, VENCIMIENTO, REFERENCIA FROM [EMPRESAS-CAI] WHERE (REFERENCIA = '" & TextoSql(msCuitEmpresa) & "') AND (TIPO = '" & TextoSql(USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "TC", txtTC.Text, True)) & "') AND (DESDE <= " & CInt(txtNroComprobante.Text) & ") AND (HASTA >= " & CInt(txtNroComprobante.Text) & ") AND (LETRA = '" & txtLETRA.Text.Replace("'", "''") & "') AND (TALONARIO = " & CInt(txtNroTalonario.Text) & ") AND (VENCIMIENTO >= '" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaComprobante.Text) & "')", "CAI")
        End If
        FG = Nothing
        ' A lookup result of "..." is shown as "0", the same as incomplete data.
        If txtNroCAI.Text = "..." Then
            txtNroCAI.Text = "0"
        End If

    End Sub

    Private Sub txtTC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTC.LostFocus
        CONTROL_CAI()
    End Sub

    Private Sub txtLETRA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLETRA.LostFocus
        ' Needs entity, type and letter before acting. Amounts are recomputed both before and
        ' after ACTUALIZA_HEADER_COLUMNAS, with the flag set again for the second pass.
        If GridLookUpEditEntidades.Text = "" Then Exit Sub
        If txtTC.Text = "" Or txtLETRA.Text = "" Then Exit Sub
        CONTROL_CAI()
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
        ACTUALIZA_HEADER_COLUMNAS()
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Returns True only after the insert succeeds. A failed EJECUTAR_SQL exits with the default
    ''' False, and exceptions are rethrown wrapped.
    ''' </summary>
    Private Function AgregarComprobanteCtaCteEntidad(ByVal Referencia As String, ByVal Debitar As Boolean) As Boolean
        Dim HABER_IN As Double
        Dim DEBE_IN As Double
        Dim Agregado As Boolean = False
        Dim FG As KRN_FuncionesGenerales.FuncionesGenerales
        Dim NROCUIT As String
        Dim PROVEEDOR_B As Integer
        Dim strSQL As String

        Try
            If Debitar Then
                ' The names are crossed against the columns: HABER_IN is written to DEBE. A total
                ' of 1500 with Debitar True gives DEBE 1500 and HABER 0, and with Debitar False
                ' gives DEBE 0 and HABER 1500. CDbl throws on an empty total.
                HABER_IN = CDbl(txtTotal.Text)
                DEBE_IN = 0
            Else
                HABER_IN = 0
                DEBE_IN = CDbl(txtTotal.Text)
            End If

            ' The entity's CUIT is looked up by its id to fill NRO_CUIT.
            NROCUIT = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False)

            FG = New KRN_FuncionesGenerales.FuncionesGenerales

            ' With EnNegro, invoices and debit notes post as internal debits and credit notes as
            ' internal credits. Any other type breaks into the debugger and keeps the previous
            ' ComprobanteVenta.
            If EnNegro Then
                Select Case txtTC.Text
                    Case "Factura"
                        ComprobanteVenta = "Débito Interno"
                    Case "Nota de Débito"
                        ComprobanteVenta = "Débito Interno"
                    Case "Nota de Crédito"
                        ComprobanteVenta = "Crédito Interno"
                    Case Else
                        System.Diagnostics.Debugger.Break()
                End Select
            Else
                ComprobanteVenta = txtTC.Text

            End If

            If EsProveedor Then
                PROVEEDOR_B = 1
            Else
                PROVEEDOR_B = 0
            End If

            ' FECHA_PAGO takes the server date and SALDADO_B starts at 0. Referencia fills
            ' REFERENCIA, CONTROL and REF_CTACTE, and prefixes the CONCEPTO text before the type
            ' name.
            strSQL = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE) values ('" & TextoSql(NROCUIT) & "'," _
            & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "'," _
            & "'" & FORMATO_FECHA(txtFechaComprobante.Text) & "'," _
            & "'" & Referencia.Replace("'", "''") & " " & ComprobanteVenta.Replace("'", "''") & "'," _
             & "" & FORMATO_IMPORTE(HABER_IN) & "," & FORMATO_IMPORTE(DEBE_IN) & "," _
               & "'" & Referencia.Replace("'", "''") & "'," _
                & "'" & Referencia.Replace("'", "''") & "'," _
            & "" & PROVEEDOR_B & "," _
            & "" & ValorIdSql(GridLookUpEditEntidades.EditValue) & "," _
            & "" & 0 & "," _
              & "'" & FORMATO_FECHA(txtFechaVencimiento.Text) & "'," _
            & "'" & Referencia.Replace("'", "''") & "'" _
            & ")"

            If Not EJECUTAR_SQL(strSQL) Then
                System.Diagnostics.Debugger.Break()
                Exit Function
            End If
            FG = Nothing
            ' The result is True on every path that reaches here, after EJECUTAR_SQL succeeded.
            Agregado = True
            AgregarComprobanteCtaCteEntidad = Agregado
        Catch ex As Exception
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & ex.ToString)
        End Try

    End Function

    Private Sub txtBonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonificacion.LostFocus
        ' Unlike the change handler, leaving the field also sets ActualizarImportes before
        ' recomputing.
        If txtBonificacion.Text = "" Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub CheckEditDESCUENTO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditDESCUENTO.CheckedChanged
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Runs a query on every selection attempt. A rate whose TI code is "99" is refused, and the
    ''' previous value is restored.
    ''' </summary>
    Private Sub GridLookUpEditIVA_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles GridLookUpEditIVA.EditValueChanging
        If DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE ID_TI=" & ValorIdSql(e.NewValue), "TI") = "99" Then
            e.NewValue = e.OldValue
            e.Cancel = True
        End If
    End Sub

    Private Sub GridLookUpEditIVA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditIVA.GotFocus
        HABILITAR_IVA_CLIENTE()
    End Sub

    ''' <summary>
    ''' Acts only for customers whose IVA text is not "0". The rate stays editable while the grid
    ''' has at most one row and locks once more rows exist.
    ''' </summary>
    Private Sub HABILITAR_IVA_CLIENTE()
        If EsProveedor Or GridLookUpEditIVA.Text = "0" Then Exit Sub
        If GridViewITEMS.RowCount <= 1 Then
            If EsProveedor = False Then
                GridLookUpEditIVA.Enabled = True
            End If
        Else
            GridLookUpEditIVA.Enabled = False
        End If
    End Sub
    Private Sub GridLookUpEditIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditIVA.LostFocus
        ' Leaving the IVA selector recomputes amounts with the rate now chosen.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub
End Class
