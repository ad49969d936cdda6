Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient

Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Colors each data row of the items grid. For example, an article text "C-123" with RECIBIDO_B
    ''' True gives LightGreen, and with RECIBIDO_B False or null it gives LightSalmon. Any other
    ''' article text gives White. FUERA_B True is checked last, so it overrides all three with
    ''' DodgerBlue and white text. Negative row handles are skipped.
    ''' </summary>
    Private Sub GridViewITEMS_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewITEMS.RowCellStyle
        Dim grid As GridView = TryCast(sender, GridView)

        If (e.RowHandle >= 0) Then
            Dim sDATO As String = grid.GetRowCellDisplayText(e.RowHandle, "ID_ARTICULO").ToString()

            ' A row with no article keeps its default appearance, and the FUERA_B check below is
            ' not reached either.
            If sDATO = "" Then
                Exit Sub
            End If

            If grid.GetRowCellDisplayText(e.RowHandle, "ID_ARTICULO").ToString().StartsWith("C-", StringComparison.Ordinal) Then
                ' The Convert.ToString test runs first, so a null or DBNull flag becomes "" and
                ' counts as not received. CBool only sees values that hold text.
                If Convert.ToString(grid.GetRowCellValue(e.RowHandle, "RECIBIDO_B")) <> "" AndAlso CBool(grid.GetRowCellValue(e.RowHandle, "RECIBIDO_B")) Then
                    e.Appearance.BackColor = Color.LightGreen
                    e.Appearance.ForeColor = Color.Black
                Else
                    e.Appearance.BackColor = Color.LightSalmon
                    e.Appearance.ForeColor = Color.Black
                End If
            Else
                e.Appearance.BackColor = Color.White
                e.Appearance.ForeColor = Color.Black
            End If

            ' This runs after the article branch, so its colors replace the ones chosen above.
            If Convert.ToString(grid.GetRowCellValue(e.RowHandle, "FUERA_B")) <> "" AndAlso CBool(grid.GetRowCellValue(e.RowHandle, "FUERA_B")) Then
                e.Appearance.BackColor = Color.DodgerBlue
                e.Appearance.ForeColor = Color.White
            End If

        End If

    End Sub

    ''' <summary>
    ''' PostEditor writes the active cell editor's value into the focused row. When no data row is
    ''' focused, the handle is negative and nothing is posted.
    ''' </summary>
    Private Sub ControlColor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GridViewITEMS.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        GridViewITEMS.PostEditor()
    End Sub

    Private Sub GridLookUpEditCHAPISTAS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCHAPISTAS.ButtonClick

        ' Button index 1 is the add button and calls ADD_ITEM with the catalog name. Index 0, like
        ' any other index, does nothing in this handler.
        Select Case e.Button.Index
            Case 0
                Exit Select
            Case 1

                ADD_ITEM("CHAPISTAS")

        End Select

    End Sub

    Private Sub GridLookUpEditCHAPISTAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCHAPISTAS.KeyDown

        ' The numeric keypad plus key (Keys.Add) is a keyboard shortcut for the same ADD_ITEM call
        ' as button 1.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("CHAPISTAS")
        End If

    End Sub

    Private Sub GridLookUpEditPINTORES_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditPINTORES.ButtonClick

        ' This follows the same button pattern as the CHAPISTAS editor, with "PINTORES" as the
        ' catalog name.
        Select Case e.Button.Index
            Case 0
                Exit Select
            Case 1

                ADD_ITEM("PINTORES")

        End Select


    End Sub

    Private Sub GridLookUpEditPINTORES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditPINTORES.KeyDown

        If e.KeyCode = Keys.Add Then
            ADD_ITEM("PINTORES")
        End If

    End Sub

    ''' <summary>
    ''' Validates the header, fills empty fields with defaults, then updates the OT row whose ID_OT
    ''' is IdNexoItemLocal. For a new order it also stores CONTROL and REFERENCIA. It returns False
    ''' on a failed check or on any exception, which is shown in a message box, and True otherwise.
    ''' Printing the order calls EMITIR_OT only after a True result.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            ' An empty entity stops the save and moves focus to the entity editor.
            If GridLookUpEditEntidades.Text = "" Then

                If XtraMessageBox.Show("Ingrese una entidad.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    GridLookUpEditEntidades.Select()
                    Return False
                End If

            End If

            ' Fecha Actual
            If txtFechaComprobante.Text = "" Then
                ' An empty date field becomes the server date, formatted by FORMATO_FECHA. Because
                ' of this, the comparisons below never see a blank value.
                txtFechaComprobante.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            If txtFechaVencimiento.Text = "" Then
                txtFechaVencimiento.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            If txtFechaEntrega.Text = "" Then
                txtFechaEntrega.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            ' The check is strictly less-than, so a due date equal to the voucher date passes and
            ' one a day earlier is rejected. Text that CDate cannot parse throws, and the outer
            ' Catch then returns False.
            If CDate(txtFechaVencimiento.Text) < CDate(txtFechaComprobante.Text) Then

                If XtraMessageBox.Show("La fecha de vencimiento no puede ser menor que la fecha del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    Return False
                End If

            End If

            If CDate(txtFechaEntrega.Text) < CDate(txtFechaComprobante.Text) Then

                If XtraMessageBox.Show("La fecha de entrega no puede ser menor que la fecha del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaEntrega.Select()
                    Return False
                End If

            End If

            ' --------------------------------------------------------------------------------------------
            ' Información no esencial
            ' --------------------------------------------------------------------------------------------
            If txtObservaciones.Text = "" Then
                ' A placeholder is written so OBSERVACIONES is never stored empty.
                txtObservaciones.Text = "(Sin Detallar)"
            End If


            ' A status text starting with "[" is replaced by the ID_EO of the ESTADOS OT row whose
            ' EO is "N/A".
            If GridLookUpEditEO.Text.StartsWith("[") Then
                GridLookUpEditEO.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("ESTADOS OT", "EO", "ID_EO", "N/A", True)
            End If

            Dim ConectorSQL As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim ComandoSQL As New SqlCommand
            Dim LectorSQL As SqlDataReader

            ' SQL 
            Dim SQL As String = "update [OT] SET "

            ' Text and date columns are wrapped in single quotes, and ID columns are appended as
            ' they are. OBSERVACIONES doubles its embedded quotes, so a value like O'Brien stays a
            ' single SQL literal.
            SQL += "[FECHA]='" & FORMATO_FECHA(txtFechaComprobante.Text) & "',"

            SQL += "[ID_ENTIDAD]=" & GridLookUpEditEntidades.EditValue & ","

            ' ID_TC always gets the ID of the "Presupuesto" type and LETRA is always "X", whatever
            ' the form shows.
            SQL += "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Presupuesto", True) & ","

            SQL += "[LETRA]='" & "X" & "',"

            ' CInt throws on non-numeric text. That happens while the string is still being built,
            ' before the connection opens, so nothing is written and the Catch returns False.
            SQL += "[TALONARIO]=" & CInt(txtNroTalonario.Text) & ","

            SQL += "[NRO]=" & CInt(txtNroComprobante.Text) & ","

            SQL += "[OBSERVACIONES]='" & Replace(txtObservaciones.Text, "'", "''") & "',"

            SQL += "[FECHA_VENC]='" & FORMATO_FECHA(txtFechaVencimiento.Text) & "',"

            SQL += "[CONCEPTO_B]=" & 0 & ","

            SQL += "[PROVEEDOR_B]=" & 0 & ","

            SQL += "[ID_VEHICULO]=" & GridLookUpEditVEHICULOS.EditValue & ","

            ' The checkboxes map to 1 or 0. An indeterminate state writes 0.
            If txtTieneOR.CheckState = CheckState.Checked Then
                SQL += "[TIENE_OR_B]=" & 1 & ","
            Else
                SQL += "[TIENE_OR_B]=" & 0 & ","
            End If

            SQL += "[ID_CAUSA]=" & GridLookUpEditCAUSAS.EditValue & ","

            SQL += "[ID_SEGURO]=" & GridLookUpEditSEGUROS.EditValue & ","

            SQL += "[ID_USUARIO]=" & GridLookUpEditUSUARIOS.EditValue & ","

            SQL += "[ID_CHAPISTA]=" & GridLookUpEditCHAPISTAS.EditValue & ","

            SQL += "[ID_PINTOR]=" & GridLookUpEditPINTORES.EditValue & ","

            ' Each numeric box goes through CDbl and then FORMATO_IMPORTE. Empty text makes CDbl
            ' throw, so these fields must hold numbers for the save to succeed.
            SQL += "[NRO_PAÑOS]=" & FORMATO_IMPORTE(CDbl(txtNroPaños.Text)) & ","

            SQL += "[DIAS_TALTEDEX]=" & FORMATO_IMPORTE(CDbl(txtDiasTaltedex.Text)) & ","

            If txtRepuestosCargoSeguro.CheckState = CheckState.Checked Then
                SQL += "[REP_SEGURO_B]=" & 1 & ","
            Else
                SQL += "[REP_SEGURO_B]=" & 0 & ","
            End If

            SQL += "[ID_EO]=" & GridLookUpEditEO.EditValue & ","

            SQL += "[DIAS_DM]=" & FORMATO_IMPORTE(CDbl(txtDiasDM.Text)) & ","

            SQL += "[KMS]=" & FORMATO_IMPORTE(CDbl(txtKMS.Text)) & ","

            SQL += "[FECHA_ENTREGA]='" & FORMATO_FECHA(txtFechaEntrega.Text) & "'"

            ' The row is chosen only by IdNexoItemLocal, so the OT row must already exist, even
            ' for a new order.
            SQL += " where ID_OT=" & IdNexoItemLocal

            ConectorSQL.Open()
            ' Finally closes the connection even when the command throws. The exception still
            ' reaches the outer Catch.
            Try
                ComandoSQL = New SqlCommand(SQL, ConectorSQL)
                LectorSQL = ComandoSQL.ExecuteReader()
            Finally
                ConectorSQL.Close()
            End Try

            If mbAddNewFlag Then

                Dim NroComprobante As String
                NroComprobante = ""
                ' With talonario "0001" and número "00001234", CONTROL becomes
                ' "OTCLI-X-0001-00001234" and REFERENCIA becomes "OTC-X-0001-00001234". That is
                ' the same reference the photo, event, NPD and MET lookups build.
                NroComprobante = NroComprobante + "X-" + txtNroTalonario.Text + "-" + txtNroComprobante.Text

                SQL = "update [OT] SET "
                SQL += "[CONTROL]=@CONTROL,"
                SQL += "[REFERENCIA]=@REFERENCIA"
                SQL += " where ID_OT=" & IdNexoItemLocal


                ConectorSQL.Open()
                Try
                    ComandoSQL = New SqlCommand(SQL, ConectorSQL)
                    ComandoSQL.Parameters.AddWithValue("@CONTROL", "OTCLI-" & NroComprobante)
                    ComandoSQL.Parameters.AddWithValue("@REFERENCIA", "OTC-" & NroComprobante)
                    LectorSQL = ComandoSQL.ExecuteReader()
                Finally
                    ConectorSQL.Close()
                End Try

            End If

            If mbAddNewFlag Then
                ' ValorNuevoSimple receives the ID_OT of the OT row whose NRO equals txtCONTROL's
                ' text.
                ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA("OT", "NRO", "ID_OT", txtCONTROL.Text, True)
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    Private Sub btnIrPresupuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIrPresupuesto.Click

        ' Opens the budget linked to this order. It needs permission VE_CONS_PRE and does nothing
        ' if the Presupuestos form is already open.
        If USR_SQL.AUTORIZAR_PERMISO("VE_CONS_PRE") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not EstaAbierto(Presupuestos) Then

            ' Coloco el ID del registro
            IdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("OT", "ID_OT", "ID_PRE", CStr(IdNexoItemLocal), False)

            If USR_SQL.REGISTRO_BLOQUEADO("PRE", IdRegistroActual) = True Then


                XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else

                ' This form closes first, and the three mode flags are set before
                ' Presupuestos.ShowDialog runs.
                Me.Close()

                mbModoConsulta = True
                EsProveedor = False
                ModoAddSimple = False

                Presupuestos.Dispose()
                Presupuestos.ShowDialog()
                Presupuestos.Dispose()

            End If

        End If

    End Sub

    Private Sub GridLookUpEditSEGUROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditSEGUROS.ButtonClick


        ' This follows the same button pattern, with "SEGUROS" as the catalog name.
        Select Case e.Button.Index
            Case 0
                Exit Select
            Case 1

                ADD_ITEM("SEGUROS")

        End Select

    End Sub

    Private Sub GridLookUpEditSEGUROS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditSEGUROS.KeyDown

        If e.KeyCode = Keys.Add Then
            ADD_ITEM("SEGUROS")
        End If

    End Sub

    Private Sub GridLookUpEditEO_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEO.ButtonClick

        ' This follows the same button pattern, with "ESTADOS OT" as the catalog name.
        Select Case e.Button.Index
            Case 0
                Exit Select
            Case 1

                ADD_ITEM("ESTADOS OT")

        End Select

    End Sub

    Private Sub GridLookUpEditEO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEO.KeyDown

        If e.KeyCode = Keys.Add Then
            ADD_ITEM("ESTADOS OT")
        End If

    End Sub

    Private Sub GridViewITEMS_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow

        ' A new item row starts with ID_ACCION set to the ID of the "N/A" action. Both flags start
        ' False, so the color and receipt checks read a Boolean instead of a null.
        Dim View As GridView = CType(sender, GridView)

        ' "0"
        View.SetFocusedRowCellValue(View.Columns("ID_ACCION"), USR_SQL.DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "N/A", True))

        ' "RECIBIDO_B"
        View.SetFocusedRowCellValue(View.Columns("RECIBIDO_B"), False)
        ' "FUERA_B"
        View.SetFocusedRowCellValue(View.Columns("FUERA_B"), False)

    End Sub

    Private Sub btnFotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFotos.Click

        Try

            ' NroPropiedad holds the order reference before GestorFotos opens, in every branch
            ' below.
            NroPropiedad = "OTC-X-" + txtNroTalonario.Text + "-" + txtNroComprobante.Text

            ' Only a folder path that does not start with "C:" is checked. The stored PATH_ARCHIVO
            ' of this reference's FOTOS row is looked up, and if it is not on C: either, the
            ' folder must exist or a warning ends the handler.
            If PathIMGFOTOS.ToUpper.StartsWith("C:") = False Then

                Dim RutaFoto As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,PATH_ARCHIVO from FOTOS where REFERENCIA='" & Replace("OTC-X-" + txtNroTalonario.Text + "-" + txtNroComprobante.Text, "'", "''") + "'", "PATH_ARCHIVO")

                If RutaFoto.ToUpper.StartsWith("C:") = False Then

                    If System.IO.Directory.Exists(PathIMGFOTOS) = False Then
                        If XtraMessageBox.Show("Se detectó problemas con el directorio " & PathIMGFOTOS.ToUpper & " , verifique la conexión de red y la ruta de acceso a los archivos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                            btnFotos.Focus()
                            Exit Sub
                        End If
                    End If

                End If

                GestorFotos.Dispose()
                GestorFotos.ShowDialog()
                GestorFotos.Dispose()

            Else

                GestorFotos.Dispose()
                GestorFotos.ShowDialog()
                GestorFotos.Dispose()

            End If

        Catch ex As Exception
            ' Any exception, including one from the lookup or the dialog, ends in this generic
            ' file-access warning.
            XtraMessageBox.Show("Se detectó problemas con el acceso a los archivos, verifique las conexiones e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    Private Sub GridControlITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlITEMS.KeyDown


        ' The Delete key only acts on a focused data row in an editable view.
        If GridViewITEMS.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        If GridViewITEMS.Editable = False Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Delete Then

            ' After confirmation, dependent rows are removed before the item itself. These are the
            ' parts tracking rows, then the NPD and MET rows, then the OT ITEMS row, then
            ' optionally the budget item. A No answer or a failed EJECUTAR_SQL stops the handler,
            ' and deletes already done stay in place.
            If XtraMessageBox.Show("Desea borrar el registro ( " & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "DESCRIPCION") & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                Dim Identificacion As Integer
                ' The "0" prefix turns an empty ID_IC into 0 instead of throwing. A value of 57
                ' gives "057", which CInt reads as 57.
                Identificacion = CInt("0" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_IC")).ToString

                Dim IdArticulo As String = GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_ARTICULO")
                Dim ReferenciaOT As String = "OTC-X-" + txtNroTalonario.Text + "-" + txtNroComprobante.Text

                '  Repuestos

                Dim REPUESTOS_ID_OR As String

                ' With OT_SEGREP = "S", the check matches the tracking view on the article and on
                ' the integer order number. OT-REPUESTOS and OT-REPUESTOS-SEG are then both
                ' deleted by the same ID_OR.
                If USR_SQL.PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
                    If USR_SQL.CANTIDAD_REGISTROS("Select NRO_OT,ID_ARTICULO from [VISTA OT-REPUESTOS-SEG] where ID_ARTICULO=" & IdArticulo & " and NRO_OT=" & CInt(txtNroComprobante.Text)) > 0 Then
                        ' Consulto al usuario
                        If XtraMessageBox.Show("El repuesto que desea eliminar posee al menos un movimiento de seguimiento de repuestos, desea eliminar el repuesto y su seguimiento ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                            Exit Sub
                        Else
                            ' Obtener el ID del repuesto usado en la OT
                            REPUESTOS_ID_OR = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select NRO_OT,ID_ARTICULO,ID_OR from [VISTA OT-REPUESTOS] where NRO_OT = " & CInt(txtNroComprobante.Text) & " and ID_ARTICULO=" & IdArticulo, "ID_OR")
                            If Not USR_SQL.EJECUTAR_SQL("delete from [OT-REPUESTOS] where ID_OR=" & REPUESTOS_ID_OR) Then
                                Exit Sub
                            End If
                            Threading.Thread.Sleep(50)
                            If Not USR_SQL.EJECUTAR_SQL("delete from [OT-REPUESTOS-SEG] where ID_OR=" & REPUESTOS_ID_OR) Then
                                Exit Sub
                            End If
                            Threading.Thread.Sleep(50)
                        End If
                    End If
                End If

                If USR_SQL.PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
                    ' With OT_SEG_AVANZ = "S", the article's ARTICULO text is looked up by ID.
                    ' Only text starting with "C-" leads to deleting the NPD and MET rows that
                    ' match this article and the order reference.
                    Dim sDesARTICULO As String = USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "ARTICULO", IdArticulo, False)

                    ' Si es un circuito de Repuestos Circuitos
                    If sDesARTICULO.StartsWith("C-", StringComparison.Ordinal) Then
                        ' Consulto al usuario
                        If XtraMessageBox.Show("El repuesto ( " & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "DESCRIPCION") & " ) se encuentra en el circuito de Mercadería en Tránsito, desea eliminar el seguimiento asociado. ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                            Exit Sub
                        Else
                            ' Elimino Necesidades de Producto (NPD)
                            If Not USR_SQL.EJECUTAR_SQL("delete from [NPD] where ID_ARTICULO=" & IdArticulo & " and REFERENCIA='" & Replace(ReferenciaOT, "'", "''") & "'") Then
                                Exit Sub
                            End If
                            Threading.Thread.Sleep(50)

                            ' Elimino Maestro de Movimientos
                            If Not USR_SQL.EJECUTAR_SQL("delete from [MET] where ID_ARTICULO=" & IdArticulo & " and REFERENCIA='" & Replace(ReferenciaOT, "'", "''") & "'") Then
                                Exit Sub
                            End If
                            Threading.Thread.Sleep(50)

                        End If
                    End If
                End If

                ' Borro el item
                Try
                    If Not USR_SQL.EJECUTAR_SQL("delete from [OT ITEMS] where ID_IC=" & Identificacion) Then
                        Exit Sub
                    End If

                    ' The grid row is removed only after its database delete succeeds.
                    GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)

                    ' When OT2PRE is "S", the user is offered removal of the same article from the
                    ' linked budget's PRE ITEMS. An ID_PRE result of "..." skips this step.
                    If USR_SQL.PARAMETRO_SISTEMA("OT2PRE") = "S" Then

                        Dim ID_PRE As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OT,ID_PRE from [OT] where ID_OT=" & IdNexoItemLocal, "ID_PRE")
                        If ID_PRE <> "..." Then

                            If XtraMessageBox.Show("Desea borrar el registro eliminado del presupuesto " & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OT,CONTROL_PRE from [VISTA OT] where ID_OT=" & tbl.Rows(0)(0), "CONTROL_PRE") & " asociado ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                                Exit Sub
                            Else
                                If Not USR_SQL.EJECUTAR_SQL("delete from [PRE ITEMS] where ID_PRE=" & ID_PRE & " and ID_ARTICULO=" & IdArticulo) Then
                                    Exit Sub
                                End If
                            End If

                        End If

                    End If

                Catch ex As Exception
                    ' Any exception in this block is rethrown with "Delete error: " prepended to
                    ' the full exception text. Nothing in this handler catches it.
                    Throw New Exception("Delete error: " + ex.ToString)
                End Try

            End If

        End If

    End Sub

    Public Sub REFRESCAR_BOTON_TABLA()
        ' The caption shows how many OT SERVICIOS rows this order has, for example "Tabla de
        ' Servicios (2)". It is refreshed after the services dialog and after the vehicle history
        ' dialog close.
        btnTablaServicios.Text = "Tabla de Servicios (" & USR_SQL.CANTIDAD_REGISTROS("Select ID_OT from [OT SERVICIOS] where ID_OT=" & IdNexoItemLocal).ToString & ")"
    End Sub

    Private Sub btnTablaServicios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTablaServicios.Click

        ' IdOTablaServicios is set before the dialog opens. The count is refreshed after it
        ' closes, so rows added there are included.
        IdOTablaServicios = IdNexoItemLocal

        OtServicios.ShowDialog()
        OtServicios.Dispose()

        REFRESCAR_BOTON_TABLA()

    End Sub


End Class
