Imports System.Math
Imports System.ComponentModel
Imports System.Drawing
Imports LanraTro.Zamba.AppBlock
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Imports Model_FIP
Imports LanraTroIntegracion
Imports LanraTroWS

Imports LanraTroDLL
Imports Earlham.infrastructure.ADOInterfaces
Imports Earlham.infrastructure.OLEDB

Imports LanraTroPadronWebTools


Imports LanraTroPadronWebTools.MODULO_PADRON_WEB_TEMPORAL


Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Eventos de Controles"
    ''' <summary>
    ''' Validates an item row and then writes it straight to [CP ITEMS CONCEPTO]: a new row is
    ''' inserted and an existing one updated, so the saved items always mirror the grid. Any failed
    ''' check sets e.Valid to False and exits before anything is written, and the totals are
    ''' recalculated only after a successful save.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim mView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim row As Object = e.Row 'Obtengo la row

        ' The row is tied to the current voucher before any check, so both the insert and the
        ' duplicate lookup use IdNexoItemLocal.
        row.Item("ID_CP") = IdNexoItemLocal

        ' ToString turns a DBNull concept into "", so an unset lookup fails here and the grid
        ' marks the ID_CC column.
        If row.Item("ID_CC").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar un concepto de compra."
            mView.SetColumnError(mView.Columns("ID_CC"), "Debe ingresar un concepto de compra.")
            e.Valid = False
            Exit Sub
        Else
            mView.ClearColumnErrors()
        End If

        ' In VB a string compared with Nothing is also equal to "", so an empty or null
        ' description is stored as "" before it goes into the SQL text.
        If row.Item("DESCRIPCION").ToString = Nothing Then
            row.Item("DESCRIPCION") = ""
        End If


        If row.Item("TOTAL").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar un importe mayor de cero."
            e.Valid = False
            Exit Sub
        End If

        ' Zero and negative amounts are both rejected, e.g. 0 or -5; only a TOTAL above zero
        ' passes.
        If CDbl(row.Item("TOTAL")) <= 0 Then
            e.ErrorText = "El item ingresado debe tener un importe mayor de cero."
            mView.SetColumnError(mView.Columns("TOTAL"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If


        ' Counts the saved items of this voucher that already use the chosen concept; the ID_CC is
        ' appended from the row itself.
        Dim CANT_ITM As Integer
        Dim SQLC As String = "Select ID_CP,ID_CC from [CP ITEMS CONCEPTO] where ID_CP=" & IdNexoItemLocal & " and ID_CC="
        CANT_ITM = CANTIDAD_REGISTROS(SQLC & row.Item("ID_CC"))

        ' For a new row any saved match is a duplicate. For an existing row a match is allowed
        ' only when it is this same row, found by comparing ID_IC.
        If mView.IsNewItemRow(e.RowHandle) Then
            If CANT_ITM > 0 Then
                e.ErrorText = "El concepto de compra ya fué ingresado en este comprobante."

                mView.SetColumnError(mView.Columns("ID_CC"), "El concepto de compra ya fué ingresado en este comprobante.")
                e.Valid = False
                Exit Sub
            End If
        Else
            If CANT_ITM > 0 Then
                Dim id_itm As String = row.Item("ID_IC").ToString & ""
                ' The comparison is between strings: the row's ID_IC and the ID_IC the query
                ' returns for this voucher and concept.
                If id_itm <> DEVOLUCION_PRIMARIA_SQL("Select ID_IC,ID_CP,ID_CC from [CP ITEMS CONCEPTO] where ID_CP=" & IdNexoItemLocal & " and ID_CC=" & row.Item("ID_CC"), "ID_IC") Then

                    e.ErrorText = "El concepto de compra ya fué ingresado en este comprobante."

                    mView.SetColumnError(mView.Columns("ID_CC"), "El concepto de compra ya fué ingresado en este comprobante.")
                    e.Valid = False
                    Exit Sub
                End If
            End If
        End If

        ' Inserts the new row, then reads back its ID_IC so later edits and deletes of this grid
        ' row can address it.
        If mView.IsNewItemRow(e.RowHandle) Then
            Try
                ' If the insert fails, the row stays invalid with an error on the concept column
                ' and nothing more runs.
                If Not EJECUTAR_SQL("insert into [CP ITEMS CONCEPTO] (ID_CP,ID_CC,DESCRIPCION,TOTAL) values (" & row.Item("ID_CP") & "," & row.Item("ID_CC") & ",'" & row.Item("DESCRIPCION").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(row.Item("TOTAL").ToString) & ")") Then e.Valid = False : mView.SetColumnError(mView.Columns("ID_CC"), "No se pudo grabar el concepto de compra.") : Exit Sub
                ' TOP 1 with ORDER BY ID_IC DESC takes the highest ID_IC for this voucher and
                ' concept, using a parameterised query.
                row.Item("ID_IC") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS CONCEPTO] where ID_CP=@p0 and ID_CC=@p1 ORDER BY ID_IC DESC", row.Item("ID_CP"), row.Item("ID_CC"))
            Catch ex As Exception
                ' Any exception is rethrown with its full text, so a failed save stops the handler
                ' instead of being hidden.
                Throw New Exception("system row: " + ex.ToString)
            End Try
        Else
            Try
                ' The update matches on both ID_IC and the voucher ID, so it can only touch items
                ' of this voucher.
                If Not EJECUTAR_SQL("update [CP ITEMS CONCEPTO] set ID_CC=" & row.Item("ID_CC").ToString & ",DESCRIPCION='" & row.Item("DESCRIPCION").ToString.Replace("'", "''") & "',TOTAL=" & FORMATO_IMPORTE(row.Item("TOTAL").ToString) & " WHERE ID_IC=" & row.Item("ID_IC").ToString & " and ID_CP=" & IdNexoItemLocal) Then Stop
            Catch ex As Exception
                Throw New Exception("Update error :" + ex.ToString)
            End Try
        End If

        ' The flag is set before the call so the recalculation includes the row just saved.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Decides what closing the form does. A user close with changes asks whether to save, and the
    ''' button caption picks save-and-close or save-and-add-new. Closing without changes, or for any
    ''' other reason, discards a voucher that was being added.
    ''' </summary>
    Private Sub ComprobantesConcepto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar Then
                    ' Cancel keeps the form open; Yes and No only set m_guardar, which the block
                    ' below reads.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    If e.CloseReason <> CloseReason.UserClosing Then
                        m_guardar = True
                    End If
                End If
                If m_guardar Then
                    ' CaptionBotonera selects the save path. A caption that matches neither Case
                    ' falls through, and nothing is saved.
                    Select Case CaptionBotonera
                        Case "(F11) Guardar y Cerrar", "Facturar y Cerrar"
                            If EsProveedor = False And txtTC.Text <> "Nota de Crédito" Then
                                'VERIFICA QUE EL MONTO DESCONTADO NO SUPERE EL LIMITE DE CREDITO DEL CLIENTE
                                LimiteCredito = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,LIMITE_CREDITO from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "LIMITE_CREDITO")
                                ' VB converts the total text to a number for the sum. A limit of 0
                                ' means no limit; e.g. balance 800 plus total 300 against a limit
                                ' of 1000 gives 1100 and blocks the close.
                                If (SaldoActual + txtTotal.Text) > LimiteCredito And LimiteCredito > 0 Then
                                    XtraMessageBox.Show("El monto del comprobante supera el saldo actual de la entidad en cuestión.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    e.Cancel = True
                                    Exit Sub
                                End If


                            End If

                            ' If the save fails the close is canceled, so the user keeps the data
                            ' on screen.
                            If Not ACTUALIZAR_REGISTRO() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                ' Leyenda is set before printing; the comment on it is read only
                                ' by IMPRIMIR_COMPROBANTE, which is not shown.
                                Leyenda = "."
                                IMPRIMIR_COMPROBANTE()


                                ' Offered only for customers, only with the first imputation
                                ' option and never for credit notes. EmitirRecibo is acted on by
                                ' the FormClosed handler once the form has closed.
                                If EsProveedor = False And RadioGroupFormaImputacion.SelectedIndex = 0 AndAlso txtTC.Text <> "Nota de Crédito" Then
                                    If XtraMessageBox.Show("Desea emitir RECIBO asociado a este comprobante ?", "Emisión Recibo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        EmitirRecibo = True
                                    End If
                                End If

                                ' The supplier mirror of the receipt offer: EmitirOP makes
                                ' FormClosed open the payment order dialog.
                                If EsProveedor = True And RadioGroupFormaImputacion.SelectedIndex = 0 AndAlso txtTC.Text <> "Nota de Crédito" Then
                                    If XtraMessageBox.Show("Desea emitir ORDEN DE PAGO asociado a este comprobante ?", "Emisión Orden de Pago", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        EmitirOP = True
                                    End If
                                End If
                            End If


                        ' Unlike save-and-close, this path uses the LimiteCredito already loaded
                        ' when the entity was picked and does not read it again.
                        Case "Guardar y Agregar Nuevo", "Facturar y Agregar Nuevo"

                            If EsProveedor = False And txtTC.Text <> "Nota de Crédito" Then
                                'VERIFICA QUE EL MONTO DESCONTADO NO SUPERE EL LIMITE DE CREDITO DEL CLIENTE
                                If (SaldoActual + txtTotal.Text) > LimiteCredito And LimiteCredito > 0 Then
                                    XtraMessageBox.Show("El monto del comprobante supera el límite de crédito de la entidad en cuestión.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If

                            If Not ACTUALIZAR_REGISTRO() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                REINICIAR_COMPROBANTE()
                                ' Canceling the close after a successful save keeps the form open
                                ' for the next voucher, which REINICIAR_COMPROBANTE has just
                                ' reset.
                                e.Cancel = True
                            End If
                    End Select
                End If
            Else
                ' With no changes the close is refused unless m_cancelar was set beforehand.
                If m_cancelar = False Then
                    e.Cancel = True
                End If
                ' While adding, the header and items were already written during editing, so
                ' abandoning the voucher deletes both by its ID_CP.
                If mbAddNewFlag Then
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CP] where [ID_CP]=" & IdNexoItemLocal) Then Stop
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ITEMS CONCEPTO] where [ID_CP]=" & IdNexoItemLocal) Then Stop
                End If
                ' mControlFactura is reset to "-" whenever the voucher is discarded.
                USR_VariablesGlobalesProyecto.mControlFactura = "-"
            End If
        Else
            ' Closes not started by the user skip the save prompt and always discard a new
            ' voucher.
            If mbAddNewFlag Then
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CP] where [ID_CP]=" & IdNexoItemLocal) Then Stop
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ITEMS CONCEPTO] where [ID_CP]=" & IdNexoItemLocal) Then Stop
            End If
            USR_VariablesGlobalesProyecto.mControlFactura = "-"
        End If
    End Sub

    ''' <summary>
    ''' Checked only while adding: with no letter loaded the edit is canceled and focus stays in the
    ''' concept editor.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditCONCEPTOS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemGridLookUpEditCONCEPTOS.Validating
        If mbAddNewFlag = False Then Exit Sub

        If txtLETRA.Text = "" Then
            XtraMessageBox.Show("La entidad no posee un número de CUIT/CUIL correcto, asignele un número de CUIT e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' While adding, screens the chosen entity (padrón validity, placeholder, duplicate voucher,
    ''' CUIT, IVA condition) and presets the imputation option. Then, in any mode, it reloads the
    ''' types, letters, talonario, header, CAI and credit data that depend on the entity.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged
        Try
            If mbAddNewFlag Then
                If GridLookUpEditEntidades.Text = "" Then
                    Exit Sub
                End If


                ' When either padrón flag is "P" and the padrón is not valid, the items are
                ' cleared and the entity choice is undone.
                If KRN_PadronWeb.RetieneIB = "P" Or KRN_PadronWeb.PercibeIB = "P" Then
                    If Not KRN_PadronWeb.VIGENCIA_PADRON() Then
                        Me.tblItemConceptos.Clear()
                        GridLookUpEditEntidades.Text = ""
                        Exit Sub
                    End If

                End If

                ' The N/A entity, placeholders starting with "[" and empty text clear the items
                ' and stop before any lookup.
                If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text.StartsWith("[") Or GridLookUpEditEntidades.Text = "" Then
                    Me.tblItemConceptos.Clear()
                    Exit Sub
                End If


                NroEntidad = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,NRO_ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "NRO_ENTIDAD")

                If EsProveedor = True Then
                    ' For suppliers a voucher already entered stops the handler without a message
                    ' from this code.
                    If COMPROBANTE_DUPLICADO() = True Then Exit Sub '############ CONTROL DE CPTE YA INGRESADO ################'
                    If DEVOLUCION_PRIMARIA("ENTIDADES", "NRO_ENTIDAD", "CUIT", NroEntidad, True) = "00-00000000-0" Then
                        XtraMessageBox.Show("La entidad no posee un número de CUIT/CUIL correcto, asignele un número de CUIT e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If

                Else
                    ' A customer with the zero CUIT is accepted only when the IVA condition is
                    ' Consumidor Final; otherwise the numbering fields and items are cleared.
                    If DEVOLUCION_PRIMARIA("ENTIDADES", "NRO_ENTIDAD", "CUIT", NroEntidad, True) = "00-00000000-0" And DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "NRO_ENTIDAD", "COND_IVA", NroEntidad, True) <> "Consumidor Final" Then
                        txtLETRA.Text = ""
                        txtTC.Text = ""
                        txtNroTalonario.Text = ""
                        txtNroComprobante.Text = ""
                        Me.lblDetalleEntidad.Text = "..."
                        Me.tblItemConceptos.Clear()
                        Exit Sub
                    End If
                End If

                ' An entity whose IVA condition is "N/A" cannot be used for a voucher.
                If DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,NRO_ENTIDAD,COND_IVA from [VISTA ENTIDADES] where NRO_ENTIDAD='" & CStr(NroEntidad).Replace("'", "''") & "'", "COND_IVA") = "N/A" Then
                    XtraMessageBox.Show("La entidad no tiene indicada la responsabilidad ante el I.V.A., asigne una responsabilidad e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                Dim PagoContado As String
                ' The flag comes back as text, so both "True" and "Verdadero" are accepted. Option
                ' 0 is the one the FormClosed handler uses to book cash.
                PagoContado = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,PAGO_CONTADO_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "PAGO_CONTADO_B")
                'AQUI CONTROLA SI HA PAGADO AL CONTADO ANTICIPADO'''

                If PagoContado = "True" Or PagoContado = "Verdadero" Then
                    RadioGroupFormaImputacion.SelectedIndex = 0
                Else
                    RadioGroupFormaImputacion.SelectedIndex = 1
                End If
            End If


            ' These run in edit mode too, since only the checks above sit inside the mbAddNewFlag
            ' block.
            CARGAR_TIPOS_COMPROBANTES()
            CARGAR_LETRAS()

            'LE QUITO TODO LO QUE HAGA A LA NUMERACION DEL COMPROBANTE PARA PROVEEDORES
            If EsProveedor = True Then
            Else
                ' Suppliers type their own talonario, so it is loaded only for customers.
                CARGAR_TALONARIO()
            End If

            ACTUALIZA_HEADER_COLUMNAS()
            Me.lblDetalleEntidad.Text = DEVOLUCION_DETALLE_ENTIDAD(GridLookUpEditEntidades.Text, False, -1)

            'Tema: pto.vta valida cai
            CONTROL_CAI()

            ' For customers this loads the limit and balance that the FormClosing credit check
            ' uses; placeholder entities get 0, which turns the check off.
            If EsProveedor = False Then

                Me.lblEntidad.Text = "Cliente"
                If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text.StartsWith("[") Or GridLookUpEditEntidades.Text = "" Then
                    LimiteCredito = 0
                    SaldoActual = 0

                Else

                    LimiteCredito = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,LIMITE_CREDITO from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "LIMITE_CREDITO")

                    SaldoActual = DEVOLVER_SALDO_ACTUAL(CStr(GridLookUpEditEntidades.EditValue), "")


                End If

            Else
                Me.lblEntidad.Text = "Proveedor"
            End If

            HABILITAR_IVA()
        Catch ex As Exception
            ' Any error in this chain is shown as a message and not rethrown, so the form stays
            ' usable.
            XtraMessageBox.Show(ex.Message, "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridViewITEMS.ShowingEditor
    End Sub

    ''' <summary>
    ''' Enables the amount fields for the voucher side and letter. Every call also unchecks the
    ''' discount and resets it to 0, so calling this discards a discount already entered.
    ''' </summary>
    Private Sub HABILITAR_IMPORTES(ByVal Habilitar As Boolean)
        txtExento.Enabled = Habilitar
        txtGravado.Enabled = Habilitar
        txtPIBPROV.Enabled = Habilitar
        If EsProveedor = True Then
            ' Letter C or EnNegro vouchers carry no tax breakdown, so every amount field is zeroed
            ' and IVA perception is locked.
            If txtLETRA.Text = "C" Or EnNegro = True Then
                txtPIVA.Enabled = False

                'PONENDO EL IVA EN CERO
                txtBonificacion.Text = "0,00"
                ' Amounts are written as text with a comma decimal separator, matching the other
                ' fields.
                txtGravado.Text = "0,00"
                txtExento.Text = "0,00"
                txtIVA.Text = "0,00"
                txtPIVA.Text = "0,00"
                txtPIB.Text = "0,00"
                txtPIBPROV.Text = "0,00"
                txtII.Text = "0,00"


                txtGravado.Enabled = Habilitar
                txtPIBPROV.Enabled = Habilitar
            Else
                txtPIVA.Enabled = Habilitar
            End If
            ' For suppliers the IVA field stays enabled whatever Habilitar is.
            txtIVA.Enabled = True
            txtPIB.Enabled = Habilitar
            txtII.Enabled = Habilitar

        Else
            ' Customers never edit perceptions, internal taxes or IVA by hand.
            txtPIVA.Enabled = False
            txtPIB.Enabled = False
            txtII.Enabled = False
            txtIVA.Enabled = False

        End If

        'HABILITAR DESCUENTO
        CheckEditDESCUENTO.CheckState = CheckState.Unchecked
        txtBonificacion.Text = "0,00"

        ' Credit notes take no discount, so its check box and field are both disabled.
        If txtTC.Text = "Nota de Crédito" Then
            CheckEditDESCUENTO.Enabled = False
            txtBonificacion.Enabled = False

        Else
            CheckEditDESCUENTO.Enabled = True
            txtBonificacion.Enabled = True
        End If
    End Sub


#End Region

End Class
