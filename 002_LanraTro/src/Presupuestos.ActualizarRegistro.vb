Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_SQL
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Aceptar y Cancelar"
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            ' While the void marker is visible, all checks and defaults below are skipped, and the
            ' update runs with the field values as they stand.
            If txtAnulada.Visible = True Or txtAnulada.Visible = True Then

            Else
                ' validaciones

                If GridLookUpEditEntidades.Text = "" Then
                    ' Each check shows its message, moves focus to the field and returns False, so
                    ' the first missing value stops the save before any SQL is built.
                    If XtraMessageBox.Show("Ingrese una entidad.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        GridLookUpEditEntidades.Select()
                        Return False
                    End If
                End If

                If GridLookUpEditUSUARIOS.Text = "" Then
                    If XtraMessageBox.Show("Ingrese un preparador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        GridLookUpEditUSUARIOS.Select()
                        Return False
                    End If
                End If
                If GridLookUpEditSEGUROS.Text = "" Then
                    If XtraMessageBox.Show("Ingrese una compañia de seguros.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        GridLookUpEditSEGUROS.Select()
                        Return False
                    End If
                End If

                If GridLookUpEditVEHICULOS.Text = "" Then
                    If XtraMessageBox.Show("Ingrese un vehículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        GridLookUpEditVEHICULOS.Select()
                        Return False
                    End If
                End If
                ' The cause is shown only with "Tiene OR" checked; a hidden empty one gets N/A, as a
                ' new quote does, instead of sending the user to a field they can't see.
                If GridLookUpEditCAUSAS.Text = "" And Not GridLookUpEditCAUSAS.Visible Then GridLookUpEditCAUSAS.EditValue = DEVOLUCION_PRIMARIA("CAUSAS", "CAUSA", "ID_CAUSA", "N/A", True)
                If GridLookUpEditCAUSAS.Text = "" Then
                    If XtraMessageBox.Show("Ingrese una causa.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        GridLookUpEditCAUSAS.Select()
                        Return False
                    End If
                End If
                If txtFechaComprobante.Text = "" Then
                    ' An empty date is filled with the server date, so the date comparison and the
                    ' update never get an empty string.
                    txtFechaComprobante.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                End If
                If txtFechaVencimiento.Text = "" Then
                    txtFechaVencimiento.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                End If

                ' A due date equal to the quote date is allowed; only an earlier one is refused.
                If CDate(txtFechaVencimiento.Text) < CDate(txtFechaComprobante.Text) Then
                    If XtraMessageBox.Show("La fecha de vencimiento no puede ser menor que la fecha del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        Return False
                    End If
                End If

                ' A negative discount stops the save without moving focus to the field.
                If txtBonificacion.Text < 0 Then
                    If XtraMessageBox.Show("El importe del descuento no puede ser negativo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        Return False
                    End If
                End If
                If txtObservaciones.Text = "" Then
                    ' Empty notes are stored as "(Sin Detallar)".
                    txtObservaciones.Text = "(Sin Detallar)"
                End If
            End If
            ' The update is built as one SQL string of literals: dates pass through FORMATO_FECHA,
            ' amounts through CDbl and FORMATO_IMPORTE, and free text has its single quotes
            ' doubled so it stays inside the literal.
            Dim oConexion As New SqlConnection(CadenaConexionSQLWindows)
            Dim oComand As New SqlCommand

            Dim sSQL As String
            sSQL = "update [PRE] SET "
            sSQL += "[FECHA]='" & FORMATO_FECHA(txtFechaComprobante.Text) & "',"
            sSQL += "[ID_ENTIDAD]=" & GridLookUpEditEntidades.EditValue & ","
            ' The voucher type is looked up by its description "Presupuesto" on every save.
            sSQL += "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Presupuesto", True) & ","
            sSQL += "[LETRA]='X',"
            ' CInt throws if the series or number is not numeric, and the outer Catch then shows
            ' the message and returns False.
            sSQL += "[TALONARIO]=" & CInt(txtNroTalonario.Text) & ","
            sSQL += "[NRO]=" & CInt(txtNroComprobante.Text) & ","
            sSQL += "[ID_MONEDA]=" & GridLookUpEditMONEDAS.EditValue & ","
            sSQL += "[COT_MONEDA]=" & FORMATO_IMPORTE(CDbl(txtCotMoneda.Text)) & ","
            sSQL += "[COT_FECHA]='" & FORMATO_FECHA(txtFechaCot.Text) & "',"
            sSQL += "[OBSERVACIONES]='" & Replace(txtObservaciones.Text, "'", "''") & "',"
            sSQL += "[ID_TI]=" & GridLookUpEditIVA.EditValue & ","
            sSQL += "[SUBTOTAL]=" & FORMATO_IMPORTE(Subtotal) & ","
            sSQL += "[DESCUENTO]=" & FORMATO_IMPORTE(CDbl(txtBonificacion.Text)) & ","
            sSQL += "[EXENTO]=" & FORMATO_IMPORTE(CDbl(txtExento.Text)) & ","
            sSQL += "[GRAVADO]=" & FORMATO_IMPORTE(CDbl(txtGravado.Text)) & ","
            sSQL += "[IVA]=" & FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","

            Dim dIva21 As Double = 0
            Dim dIva27 As Double = 0
            Dim dIva105 As Double = 0


            ' The whole IVA amount goes into the one column that matches the chosen rate, and the
            ' other two are zeroed. For example, rate "21" with IVA 210.00 gives IVA21=210.00,
            ' IVA27=0 and IVA105=0. A rate text matching none of the four cases adds none of these
            ' three columns, so they keep their stored values.
            Select Case GridLookUpEditIVA.Text
                Case "21"
                    sSQL += "[IVA21]=" & FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","
                    sSQL += "[IVA27]=0,"
                    sSQL += "[IVA105]=0,"
                Case "27"
                    sSQL += "[IVA21]=0,"
                    sSQL += "[IVA27]=" & FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","
                    sSQL += "[IVA105]=0,"
                Case "10,5"
                    sSQL += "[IVA21]=0,"
                    sSQL += "[IVA27]=0,"
                    sSQL += "[IVA105]=" & FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","
                Case "0"
                    sSQL += "[IVA21]=0,"
                    sSQL += "[IVA27]=0,"
                    sSQL += "[IVA105]=0,"
            End Select


            sSQL += "[PER_IVA]=" & FORMATO_IMPORTE(CDbl(txtPIVA.Text)) & ","
            sSQL += "[PER_IB]=" & FORMATO_IMPORTE(CDbl(txtPIB.Text)) & ","
            sSQL += "[PER_IB_PCIA]=" & FORMATO_IMPORTE(CDbl(txtPIBPROV.Text)) & ","
            sSQL += "[IMP_INT]=" & FORMATO_IMPORTE(CDbl(txtII.Text)) & ","
            sSQL += "[TOTAL]=" & FORMATO_IMPORTE(CDbl(txtTotal.Text)) & ","
            sSQL += "[FECHA_VENC]='" & FORMATO_FECHA(txtFechaVencimiento.Text) & "',"

            '--- DATOS FIJOS ---
            Dim sControlCampo As String = ""
            ' The control key uses the series and number text as typed, without CInt. For example,
            ' series "0001" and number "25" give "X-0001-25", stored as CONTROL 'PRCLI-X-0001-25'
            ' and REFERENCIA 'PRC-X-0001-25'.
            sControlCampo = Replace("X" & "-" & Me.txtNroTalonario.Text & "-" & Me.txtNroComprobante.Text, "'", "''")

            sSQL += "[CONTROL]='PRCLI-" & sControlCampo & "',"
            sSQL += "[REFERENCIA]='PRC-" & sControlCampo & "',"
            '--- FIN DATOS FIJOS ---




            If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                ' Check boxes are stored as 1 or 0 in the bit columns.
                sSQL += "[DESC_PORC_B]=1,"
            Else
                sSQL += "[DESC_PORC_B]=0,"
            End If
            ' CONCEPTO_B and PROVEEDOR_B are written as 0 on every save.
            sSQL += "[CONCEPTO_B]=0,"
            sSQL += "[PROVEEDOR_B]=0,"
            sSQL += "[ID_VEHICULO]=" & GridLookUpEditVEHICULOS.EditValue & ","
            If txtTieneOR.CheckState = CheckState.Checked Then
                sSQL += "[TIENE_OR_B]=1,"
            Else
                sSQL += "[TIENE_OR_B]=0,"
            End If
            sSQL += "[ID_CAUSA]=" & GridLookUpEditCAUSAS.EditValue & ","
            sSQL += "[ID_SEGURO]=" & GridLookUpEditSEGUROS.EditValue & ","
            sSQL += "[ID_USUARIO]=" & GridLookUpEditUSUARIOS.EditValue & ","
            sSQL += "[NRO_PAÑOS]=" & FORMATO_IMPORTE(CDbl(txtNroPaños.Text)) & ","
            sSQL += "[REP_DESC]=" & FORMATO_IMPORTE(CDbl(txtPorcR.Text)) & ","
            sSQL += "[REP_AJUSTADO]=" & FORMATO_IMPORTE(CDbl(txtSubR_Aust.Text)) & ","
            sSQL += "[MO_DESC]=" & FORMATO_IMPORTE(CDbl(txtPorcC.Text)) & ","
            sSQL += "[MO_AJUSTADO]=" & FORMATO_IMPORTE(CDbl(txtSubC_Aust.Text)) & ","
            sSQL += "[MEC_DESC]=" & FORMATO_IMPORTE(CDbl(txtPorcM.Text)) & ","
            sSQL += "[MEC_AJUSTADO]=" & FORMATO_IMPORTE(CDbl(txtSubM_Aust.Text)) & ","
            sSQL += "[S_DESC]=" & FORMATO_IMPORTE(CDbl(txtPorcS.Text)) & ","
            sSQL += "[S_AJUSTADO]=" & FORMATO_IMPORTE(CDbl(txtSubS_Aust.Text)) & ","
            sSQL += "[OTROS_DESC]=" & FORMATO_IMPORTE(CDbl(txtPorcO.Text)) & ","
            sSQL += "[OTROS_AJUSTADO]=" & FORMATO_IMPORTE(CDbl(txtSubO_Aust.Text)) & ","
            sSQL += "[TOTAL_AJUSTADO]=" & FORMATO_IMPORTE(CDbl(txtTotalAjustado.Text)) & ","
            sSQL += "[TOTAL_M]=" & FORMATO_IMPORTE(CDbl(txtSubM.Text)) & ","
            sSQL += "[TOTAL_S]=" & FORMATO_IMPORTE(CDbl(txtSubS.Text)) & ","
            sSQL += "[TOTAL_C]=" & FORMATO_IMPORTE(CDbl(txtSubC.Text)) & ","
            sSQL += "[TOTAL_R]=" & FORMATO_IMPORTE(CDbl(txtSubR.Text)) & ","
            sSQL += "[TOTAL_O]=" & FORMATO_IMPORTE(CDbl(txtSubO.Text)) & ","
            sSQL += "[NRO_SINIESTRO]='" & Replace(txtNroSiniestro.Text.Trim, "'", "''") & "',"
            If txtRepuestosCargoSeguro.CheckState = CheckState.Checked Then
                sSQL += "[REP_SEGURO_B]=1,"
            Else
                sSQL += "[REP_SEGURO_B]=0,"
            End If
            sSQL += "[DIAS_TALTEDEX]=" & FORMATO_IMPORTE(CDbl(txtDiasTaltedex.Text)) & ","
            sSQL += "[PLAZO_ENTREGA]=" & CInt(txtPlazoEntrega.Text) & ","
            sSQL += "[KMS]=" & FORMATO_IMPORTE(CDbl(txtKMS.Text)) & ","
            ' ID_EP is the last column and takes no trailing comma before the where clause.
            sSQL += "[ID_EP]=" & GridLookUpEditEP.EditValue
            ' The save is only an update of the row whose ID_PRE is IdNexoItemLocal, so that row
            ' must already exist. If no row matches, nothing is written and the function still
            ' returns True.
            sSQL += " where ID_PRE=" & IdNexoItemLocal

            oConexion.Open()
            Try
                oComand = New SqlCommand(sSQL, oConexion)
                ' ExecuteReader runs the update. The Finally closes the connection even when the
                ' statement throws, and the exception then reaches the outer Catch.
                Dim reader As SqlDataReader = oComand.ExecuteReader()
            Finally
                oConexion.Close()
            End Try
            If mbAddNewFlag = True Then
                ' For a new quote, the ID_PRE of the row whose NRO equals the control text is
                ' handed back through ValorNuevoSimple.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA("PRE", "NRO", "ID_PRE", Me.txtCONTROL.Text, True)
            End If
            Return True

        Catch ex As Exception
            ' Any failure, including a CDbl, CInt or CDate conversion, ends up here and returns
            ' False, so callers such as the print button stop.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "GRILLA ITEMS"

    ''' <summary>
    ''' Lines with FUERA_B true are painted blue with white text.
    ''' </summary>
    Private Sub GridViewITEMS_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewITEMS.RowCellStyle
        Dim view As GridView = TryCast(sender, GridView)
        ' Negative handles are not data rows and are skipped.
        If e.RowHandle < 0 Then Return
        ' An empty FUERA_B, such as a null, returns before CBool, which would throw on an empty
        ' string.
        If view.GetRowCellValue(e.RowHandle, "FUERA_B").ToString = "" Then Exit Sub
        If CBool(view.GetRowCellValue(e.RowHandle, "FUERA_B")) Then
            e.Appearance.BackColor = Color.DodgerBlue
            e.Appearance.ForeColor = Color.White
        End If

    End Sub

    Private Sub ControlColor(sender As System.Object, e As System.EventArgs)
        If GridViewITEMS.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        ' Commits the active editor's value to the focused row, and does nothing when no row is
        ' focused.
        GridViewITEMS.PostEditor()
    End Sub
#End Region

#Region "AJUSTES"
    Private Sub btnPasAjustes_Click(sender As System.Object, e As System.EventArgs) Handles btnPasAjustes.Click
        If GroupControlAJUSTES.Visible = True Then
            GroupControlAJUSTES.Visible = False
        Else
            GroupControlAJUSTES.Visible = True
        End If
    End Sub

    Private Sub btnPreTomar_Click(sender As System.Object, e As System.EventArgs) Handles btnPreTomar.Click
        ' Clears the five percentages and copies each plain subtotal into its adjusted field, so
        ' every adjusted amount equals its original before the recalculation.
        txtPorcR.EditValue = "0,00"
        txtPorcC.EditValue = "0,00"
        txtPorcS.EditValue = "0,00"
        txtPorcM.EditValue = "0,00"
        txtPorcO.EditValue = "0,00"

        txtSubR_Aust.EditValue = txtSubR.Text
        txtSubC_Aust.EditValue = txtSubC.Text
        txtSubM_Aust.EditValue = txtSubM.Text
        txtSubS_Aust.EditValue = txtSubS.Text
        txtSubO_Aust.EditValue = txtSubO.Text
        ' The flag is set before each call to the adjusted recalculation, as every adjustment
        ' handler does.
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub


    ''' <summary>
    ''' Leaving a percentage field recalculates the adjusted amounts.
    ''' </summary>
    Private Sub txtPorcR_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcR.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtPorcC_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcC.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtPorcM_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcM.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtPorcO_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcO.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub
#End Region

#Region "Impresion"
    Private Sub btnImprimirPreAjustado_Click(sender As Object, e As EventArgs) Handles btnImprimirPreAjustado.Click
        ' The quote is saved first, and nothing is printed if the save fails.
        If ACTUALIZAR_REGISTRO() = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        With Reportes
            .RPT_Name = PathRPT & "PreAjustado.rpt"
            ' The report is filtered by the ID_PRE found from the series and number. CInt drops
            ' leading zeros, so "0001" is searched as 1.
            .RPT_FiltroSQL = "{VISTA_PRE.ID_PRE}=" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO='" & CInt(Me.txtNroTalonario.Text) & "' and NRO='" & CInt(Me.txtNroComprobante.Text) & "'", "ID_PRE")
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' Parameters are joined with "&". DIAS_PRE is the number of days from the quote date
            ' to the due date: a quote dated the 1st and due the 16th gives 15. The save checks
            ' keep this at zero or more unless the quote is voided.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&NRO_PRE=" & Me.txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & vbNewLine & USR_VariablesGlobalesProyecto.msLinea2 & vbNewLine & USR_VariablesGlobalesProyecto.msLinea3 & "&DIAS_PRE=" & DateDiff(DateInterval.Day, txtFechaComprobante.DateTime, txtFechaVencimiento.DateTime)
            .ShowDialog()
            ' The report form is disposed after its modal dialog closes, and the cursor is reset
            ' only after that.
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
