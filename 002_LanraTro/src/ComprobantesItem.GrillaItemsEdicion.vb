' Handles the header fields and item grid of a sales or purchase voucher form, and posts its total
' to the current account. Leaving the type or letter field runs the CAI lookup, which finds an
' authorisation code whose number range, letter, talonario, type and expiry cover the entered
' voucher. Leaving the letter field also renumbers the voucher when electronic invoicing is off
' and clears the items when the letter changed. Grid events fill a new row from the chosen article
' through mItemVenta and compute its unit IVA and line total, and most edits end by setting
' ActualizarImportes and calling ACTUALIZAR_IMPORTES. mbAddNewFlag gates the recalculations while
' the form is being reset.
Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    REM IDITEM viene de la grilla items
    REM IDNUMERO viene de la seleccion de gridas del comprobante

    Private Sub CONTROL_CAI()

        ' With a fiscal device the CAI field is left exactly as it is and no lookup runs.
        If USR_VariablesGlobalesProyecto.mbFiscal = True Then
            Exit Sub
        End If

        Dim lbContinuar As Boolean
        lbContinuar = True

        ' Any missing key (no real entity, type, letter, talonario or number) makes the lookup
        ' meaningless, so the CAI falls back to "0" instead of querying.
        If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text = "[Elija un Item]" Then lbContinuar = False
        If txtTC.Text = "" Then lbContinuar = False
        If txtLETRA.Text = "" Then lbContinuar = False
        If txtNroTalonario.Text = "" Then lbContinuar = False
        If txtNroComprobante.Text = "" Then lbContinuar = False

        If lbContinuar = False Then
            txtNroCAI.Text = "0"
        Else

            Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales

            ' Suppliers' CAIs live in ENTIDADES-CAI keyed by the supplier reference prefixed with
            ' "PO ", while the company's own CAIs live in EMPRESAS-CAI keyed by its CUIT. Both
            ' queries need DESDE <= number <= HASTA and VENCIMIENTO on or after the voucher date,
            ' so voucher 150 matches a range 1–500 but not 200–500.
            If USR_VariablesGlobalesProyecto.EsProveedor = True Then

                txtNroCAI.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("SELECT ID_PC, CAI, DESDE, HASTA, TIPO, LETRA, TALONARIO, VENCIMIENTO, REFERENCIA FROM [ENTIDADES-CAI] WHERE (REFERENCIA = 'PO " & Replace(NroEntidad, "'", "''") & "') AND (TIPO = '" & Replace(USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "TC", txtTC.Text, True), "'", "''") & "') AND (DESDE <= " & CInt(txtNroComprobante.Text) & ") AND (HASTA >= " & CInt(txtNroComprobante.Text) & ") AND (LETRA = '" & Replace(txtLETRA.Text, "'", "''") & "') AND (TALONARIO = " & CInt(txtNroTalonario.Text) & ") AND (VENCIMIENTO >= '" & FORMATO_FECHA(txtFechaComprobante.Text) & "')", "CAI")

            Else

                txtNroCAI.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("SELECT ID_PC, CAI, DESDE, HASTA, TIPO, LETRA, TALONARIO, VENCIMIENTO, REFERENCIA FROM [EMPRESAS-CAI] WHERE (REFERENCIA = '" & Replace(USR_VariablesGlobalesProyecto.msCuitEmpresa, "'", "''") & "') AND (TIPO = '" & Replace(USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "TC", txtTC.Text, True), "'", "''") & "') AND (DESDE <= " & CInt(txtNroComprobante.Text) & ") AND (HASTA >= " & CInt(txtNroComprobante.Text) & ") AND (LETRA = '" & Replace(txtLETRA.Text, "'", "''") & "') AND (TALONARIO = " & CInt(txtNroTalonario.Text) & ") AND (VENCIMIENTO >= '" & FORMATO_FECHA(txtFechaComprobante.Text) & "')", "CAI")
            End If

            fg = Nothing

            ' A "..." result is treated as no matching CAI and stored as "0", the same value used
            ' for incomplete input.
            If txtNroCAI.Text = "..." Then txtNroCAI.Text = "0"

        End If

    End Sub

    Private Sub txtTC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTC.GotFocus

        ' Only a new client voucher gets a default type, chosen by whether the company issues FCE.
        ' Any type starting with "FCE" then sets ComprobanteVenta to "FCE Factura", so "FCE Nota
        ' de Débito" also maps to "FCE Factura".
        If mbAddNewFlag = True And USR_VariablesGlobalesProyecto.EsProveedor = False Then
            If txtTC.Text = "" Then

                If USR_VariablesGlobalesProyecto.EsEmisorFCE Then
                    txtTC.Text = "FCE Factura"
                Else
                    txtTC.Text = "Factura"
                End If

            End If

            If txtTC.Text.StartsWith("FCE") Then
                USR_VariablesGlobalesProyecto.ComprobanteVenta = "FCE Factura"
            Else
                USR_VariablesGlobalesProyecto.ComprobanteVenta = "Factura"
            End If
        End If

    End Sub

    Private Sub txtTC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTC.LostFocus

        CONTROL_CAI()

    End Sub


    ''' <summary>
    ''' Holds the letter as it was when the field gained focus, so LostFocus can tell whether the
    ''' user actually changed it.
    ''' </summary>
    Private msLetraAlEntrar As String

    Private Sub txtLETRA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLETRA.GotFocus

        msLetraAlEntrar = txtLETRA.Text

    End Sub

    Private Sub txtLETRA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLETRA.LostFocus

        ' Without an entity, type and letter there is nothing to number or validate, so totals are
        ' not recalculated either.
        If GridLookUpEditEntidades.Text = "" Then Exit Sub
        If txtTC.Text = "" Or txtLETRA.Text = "" Then Exit Sub

        '' Controlamos la ultimo numeracion para esa letra, talonario, y punto de venta

        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            CONTROL_CAI()
        Else
            ' Numbering is set locally only when electronic invoicing is off. It runs before
            ' CONTROL_CAI because the CAI query needs the talonario and voucher number.
            If KRN_FacturacionElectronica.FacturacionElectronica = False Then
                SETEAR_NUMERACION()
            End If
            CONTROL_CAI()

            ' A letter change clears both the stored and the on-screen items, since the prices
            ' loaded for one letter (A/X/M versus B/C) do not apply to the other.
            If txtLETRA.Text <> msLetraAlEntrar Then BORRAR_ITEMS()
        End If

        ' Every recalculation in this form sets ActualizarImportes just before calling
        ' ACTUALIZAR_IMPORTES.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    ''' <summary>
    ''' Inserts one CTACTE row for the selected entity carrying the voucher total. It returns False
    ''' when the insert fails and rethrows any exception wrapped with its own message.
    ''' </summary>
    Private Function AgregarComprobanteCtaCteEntidad(ByVal Referencia As String, ByVal Debitar As Boolean) As Boolean

        '' HACE ROLL BACK POR TEMAS FISCALES

        If USR_VariablesGlobalesProyecto.EsProveedor = False Then

            ' A client reference already present in CTACTE for this entity produces a warning and
            ' a return of True without inserting, so the caller continues as though the posting
            ' had been done.
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,REFERENCIA from [CTACTE] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & " AND REFERENCIA='" & Replace(Referencia, "'", "''") & "'") > 0 Then

                DevExpress.XtraEditors.XtraMessageBox.Show("Se encontró una incoherencia de numeración en cuenta corriente, verifique el dispositivo fiscal o comuníquese con el administrador para solucionar el inconveniente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return True

            End If

        End If

        Dim lbExito As Boolean
        Dim ImporteDebe As Double
        Dim ImporteHaber As Double

        '' Limpiamos los importes y movimientos
        lbExito = False

        Try

            ' The total goes entirely to one side: Debitar True with a total of 1210 gives DEBE
            ' 1210 and HABER 0, and False gives the reverse.
            If Debitar = True Then
                ImporteDebe = txtTotal.Text
                ImporteHaber = 0
            Else
                ImporteDebe = 0
                ImporteHaber = txtTotal.Text
            End If

            '' Insertamos los Movimientos

            Dim NroEntidad As String
            ' The CUIT stored in NRO_CUIT is looked up from ENTIDADES by the entity id held in the
            ' lookup's EditValue.
            NroEntidad = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False)

            Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales

            '' Controlamos si se guarda el comprobante como B CAVE o B

            If USR_VariablesGlobalesProyecto.EnNegro Then
            Else
                ' When EnNegro is set, ComprobanteVenta keeps the value set elsewhere (for example
                ' by txtTC_GotFocus) instead of the text in the type field; that value becomes
                ' part of CONCEPTO.
                USR_VariablesGlobalesProyecto.ComprobanteVenta = txtTC.Text
            End If

            Dim ProveedorB As Integer

            If USR_VariablesGlobalesProyecto.EsProveedor Then
                ProveedorB = 1
            Else
                ProveedorB = 0
            End If

            Dim sSQLDetalle As String

            '' IMPORTANTE: ESTO NUNCA PUEDE FALLAR, SI TIRA ERROR NO SE IMPLEMENTA

            sSQLDetalle = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE) values ('" & Replace(NroEntidad, "'", "''") & "'," & "'" & FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(True)) & "'" & "," & "'" & FORMATO_FECHA(txtFechaComprobante.Text) & "'" & "," & "'" & Replace(Referencia, "'", "''") & " " & Replace(USR_VariablesGlobalesProyecto.ComprobanteVenta, "'", "''") & "'" & "," & FORMATO_IMPORTE(ImporteDebe) & "," & FORMATO_IMPORTE(ImporteHaber) & "," & "'" & Replace(Referencia, "'", "''") & "'" & "," & "'" & Replace(Referencia, "'", "''") & "'" & "," & ProveedorB & "," & GridLookUpEditEntidades.EditValue & "," & 0 & "," & "'" & FORMATO_FECHA(txtFechaVencimiento.Text) & "'" & "," & "'" & Replace(Referencia, "'", "''") & "'" & ")"

            '' Intentamos ejecutar y si falla volvemos atras 

            If USR_SQL.EJECUTAR_SQL(sSQLDetalle) = False Then
                Return False
            End If

            fg = Nothing

            '' Si llego hasta aca salio todo bien
            lbExito = True

            Return lbExito

        Catch objException As Exception
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & objException.ToString)
        End Try

    End Function

    Private Sub txtBonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonificacion.LostFocus

        ' An emptied field is ignored rather than recalculated; the same guard applies to the IVA,
        ' IB, II and provincial IB perceptions below.
        If txtBonificacion.Text = "" Then Exit Sub

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub CheckEditDESCUENTO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEditDESCUENTO.CheckedChanged

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub txtPIVA_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPIVA.LostFocus

        If txtPIVA.Text = "" Then Exit Sub

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub txtPIB_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPIB.LostFocus

        If txtPIB.Text = "" Then Exit Sub

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub txtII_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtII.LostFocus

        If txtII.Text = "" Then Exit Sub

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub txtPIBPROV_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPIBPROV.LostFocus

        If txtPIBPROV.Text = "" Then Exit Sub

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown

    End Sub

    ''' <summary>
    ''' Returns the form to a blank voucher: type check, numbering fields, items, observations and
    ''' every amount back to "0,00", then focus goes to the entity lookup.
    ''' </summary>
    Private Sub REINICIAR_COMPROBANTE()

        CONTROL_TC()

        '' Acomodamos las referencias nuevamente cuando elije otra LETRA, POS, CAI
        txtLETRA.Text = ""
        txtNroTalonario.Text = ""
        txtNroComprobante.Text = ""
        txtNroCAI.Text = ""
        txtFechaVencimiento.EditValue = ""

        '' Borramos el detalle

        GridControlITEMS.DataSource = Nothing
        ' The grid is detached before the table is cleared, so the view does not react to each
        ' removed row.
        tblItems.Clear()

        txtObservaciones.Text = ""

        '' Limpiamos los importes
        txtSubtotal.Text = "0,00"
        txtBonificacion.Text = "0,00"
        txtGravado.Text = "0,00"
        txtExento.Text = "0,00"
        txtIVA.Text = "0,00"
        txtPIVA.Text = "0,00"
        txtPIB.Text = "0,00"
        txtPIBPROV.Text = "0,00"
        txtII.Text = "0,00"
        txtTotal.Text = "0,00"

        ' The flag is dropped while the entity text is cleared so flag-guarded handlers such as
        ' FocusedRowChanged skip recalculation, and it is raised again afterwards.
        mbAddNewFlag = False

        GridLookUpEditEntidades.Text = ""
        mbAddNewFlag = True

        GridLookUpEditEntidades.Select()

    End Sub


    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException

        ' NoAction suppresses the grid's default error dialog for an invalid row; the row stays in
        ' error until corrected or cancelled.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction

    End Sub

    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow

        ' For clients, a voucher whose type, letter, talonario and number already exist blocks
        ' item entry before any row is added.
        If USR_VariablesGlobalesProyecto.EsProveedor = False Then

            '' PATCH PARA EL ERROR DE NUMERACION
            '' 1 - COMPRUEBO SI EL COMPROBANTE ESTA DUPLICADO TIPO,LETRA,TALONARIO,NUMERO
            '' 2 - SI ES DUP, BLOUEO LA CARGA DE LOS ITEMS

            If COMPROBANTE_DUPLICADO_CLIENTE() = True Then

                DevExpress.XtraEditors.XtraMessageBox.Show("Se encontró una incoherencia de numeración, comuníquese con el administrador para solucionar el inconveniente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The cancel is queued with BeginInvoke so it runs after InitNewRow has returned
                ' rather than during row initialisation.
                Me.BeginInvoke(New MethodInvoker(AddressOf GridViewITEMS.CancelUpdateCurrentRow))
                Exit Sub

            End If

        End If

    End Sub

    Private Sub GridViewITEMS_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewITEMS.FocusedRowChanged

        REM Solo recalcula si esta el entorno ya completo (AddNew Flag True)

        If mbAddNewFlag = False Then Exit Sub

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub BORRAR_ITEMS()

        '' Borramos el nexo con el comprobante
        Dim sSQLPrimarias As String = "delete from [CP ITEMS] where ID_CP=" & IdNexoItemLocal

        If USR_SQL.EJECUTAR_SQL(sSQLPrimarias) = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("COD 0033", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        tblItems.Rows.Clear()

        ACTUALIZA_HEADER_COLUMNAS()

    End Sub

    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewITEMS.ShowingEditor

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        REM Condiciona la cantidad de items para la impresora fiscal

        If USR_VariablesGlobalesProyecto.EsProveedor = False And USR_VariablesGlobalesProyecto.mbFiscal = True Then

            ' For a client voucher on a fiscal printer, opening an editor on the new-item row is
            ' refused once RowCount reaches 16 (16 - 1 = 15 > 14).
            If View.RowCount - 1 > 14 And View.IsNewItemRow(View.FocusedRowHandle) Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Superó los items por comprobante, emita este comprobante y genere uno nuevo.", "Carga Comprobante", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End If


    End Sub

    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender
        If IsDBNull(e.Value) Then Exit Sub
        View.ClearColumnErrors()

        ' The field name is uppercased so the comparisons below do not depend on the column's
        ' casing.
        Dim cFieldName As String = View.FocusedColumn.FieldName.ToUpper()
        If cFieldName = "ID_ARTICULO" Then

            If e.Value = Nothing Then
                e.Value = 1
            End If

            '' Recuperamos el precio de lista de precios para el tipo A                    

            Select Case txtLETRA.Text

                Case "A", "X", "M"
                    USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Value, False)
                Case "B", "C"
                    USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Value, True)

            End Select


            View.SetRowCellValue(View.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion)
            View.SetRowCellValue(View.FocusedRowHandle, "PRECIO_COSTO", mItemVenta.PCosto)

            If USR_VariablesGlobalesProyecto.EsProveedor = True Then

                REM Si el precio de costo no se puede editar para el proveedor, es nulo y pasajamos el PunitVenta que legalmente es el de Costo

                If USR_SQL.PARAMETRO_SISTEMA("COSTOPROV") = "N" Then
                    View.SetRowCellValue(View.FocusedRowHandle, "PUNIT", 0)
                Else
                    View.SetRowCellValue(View.FocusedRowHandle, "PUNIT", mItemVenta.PCosto)
                End If

            Else

                View.SetRowCellValue(View.FocusedRowHandle, "PUNIT", mItemVenta.PUnitario)

            End If

            View.SetRowCellValue(View.FocusedRowHandle, "CANTIDAD", 1)

            '' Si es el primer item de un comprobante sugiere el iva

            If GridViewITEMS.RowCount = 1 Then
                View.SetRowCellValue(View.FocusedRowHandle, "PORC_IVA", mItemVenta.PorcIva)
            Else

                REM Ver el caso de las ND A con SERVICIO EXCENTO. OJO!!! REVISAR PARA LOS DEMAS GIROS

                '' Le dejamos cargar un iva Gravado a una Nota de Debito A

                If mItemVenta.Codigo = "CHQRECH" And (txtTC.Text = "Nota de Débito" Or txtTC.Text = "FCE Nota de Débito") Or mItemVenta.Codigo = "EXENTO" Then

                    View.SetRowCellValue(View.FocusedRowHandle, "PORC_IVA", mItemVenta.PorcIva)

                Else

                    View.SetRowCellValue(View.FocusedRowHandle, "PORC_IVA", mItemVenta.PorcIva)

                End If

            End If

            ' And binds tighter than Or, so an "EXENTO" article always skips the zero-rate check,
            ' while "CHQRECH" skips it only on a client debit note (plain or FCE) with letter A or
            ' M.
            If mItemVenta.Codigo = "CHQRECH" And (txtTC.Text = "Nota de Débito" Or txtTC.Text = "FCE Nota de Débito") And USR_VariablesGlobalesProyecto.EsProveedor = False And (txtLETRA.Text = "A" Or txtLETRA.Text = "M") Or mItemVenta.Codigo = "EXENTO" Then
                ''************************************************************************************
            Else
                ' CLng rounds, so a rate of 0.4 also counts as zero here and rejects the edit with
                ' the message below.
                If CLng(mItemVenta.PorcIva) = 0 Then
                    e.Valid = False
                    e.ErrorText = "El iva del artículo no puede ser CERO."
                    Exit Sub
                Else
                    View.SetRowCellValue(View.FocusedRowHandle, "PORC_IVA", mItemVenta.PorcIva)
                End If

            End If

            ActualizarImportes = True
            ACTUALIZAR_IMPORTES()

            If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                ' After a client's first article is chosen, the price list can no longer be
                ' changed, keeping all lines on one list.
                GridLookUpEditLP.Enabled = False
            End If

        ElseIf cFieldName = "CANTIDAD" Then

            If e.Value = Nothing Then
                e.Value = 0
            End If

            ' The class-level Cantidad, PrecioUnitario and TotalItem are set from the validated
            ' value; an empty value becomes 0 first.
            Cantidad = e.Value

        ElseIf cFieldName = "PUNIT" Then

            If e.Value = Nothing Then
                e.Value = 0
            End If

            PrecioUnitario = e.Value

        ElseIf cFieldName = "PORC_IVA" Then

            If e.Value = Nothing Then
                e.Value = 0
            End If

        ElseIf cFieldName = "IVA" Then

            If e.Value = Nothing Then
                e.Value = 0
            End If

        ElseIf cFieldName = "TOTAL" Then

            If e.Value = Nothing Then
                e.Value = 0
            End If

            TotalItem = e.Value

        End If

    End Sub

    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewITEMS.HiddenEditor

        Dim vista As DevExpress.XtraGrid.Views.Grid.GridView = sender

        ' A row without unit price or quantity yet is not calculated, so partially filled rows
        ' keep their blank IVA and TOTAL.
        If IsDBNull(vista.GetRowCellValue(vista.FocusedRowHandle, "PUNIT")) Then
            Exit Sub
        End If

        If IsDBNull(vista.GetRowCellValue(vista.FocusedRowHandle, "CANTIDAD")) Then
            Exit Sub
        End If

        PrecioUnitario = vista.GetRowCellValue(vista.FocusedRowHandle, "PUNIT")
        Cantidad = vista.GetRowCellValue(vista.FocusedRowHandle, "CANTIDAD")
        ' IVA is the tax on one unit, using the row's PORC_IVA rate,
        ' while TOTAL is the net line amount. For example, PorcIva 21, PUNIT 100 and CANTIDAD 3
        ' give IVA 21 and TOTAL 300.
        Dim PorcIvaFila As Object = vista.GetRowCellValue(vista.FocusedRowHandle, "PORC_IVA")
        ' When the row has no IVA rate of its own, the rate of the last article loaded through
        ' mItemVenta is used.
        If PorcIvaFila Is Nothing OrElse IsDBNull(PorcIvaFila) Then PorcIvaFila = mItemVenta.PorcIva
        Iva = ((CDbl(PorcIvaFila) / 100) * PrecioUnitario)

        vista.SetRowCellValue(vista.FocusedRowHandle, "IVA", Iva)
        vista.SetRowCellValue(vista.FocusedRowHandle, "TOTAL", PrecioUnitario * Cantidad)

        ' Closing any cell editor ends in a full recalculation of the voucher totals.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

End Class
