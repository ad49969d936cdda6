' Runs the item grid and the adjustment fields of the Presupuestos form. The article lookup's
' extra buttons either create an article or open the editing dialog that matches its prefix, then
' refresh that article's row in tblArticulos and reopen the cell editor. Data passes to and from
' the modal dialogs through shared fields on USR_VariablesGlobalesProyecto, so those fields are
' set before ShowDialog and read or restored afterwards. Edits to subtotals, percentages and grid
' cells raise ActualizarImportes or ActualizarImportesAjustado and then call the matching
' recalculation routine. Service (S-) items can be deleted in bulk or replaced by the services of
' the linked work order, either line by line or as one summed line.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "CONTROLES_____"

    ''' <summary>
    ''' Button index 1 creates a new article and index 2 edits the article in the active cell; any
    ''' other button index does nothing here.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick

        If e.Button.Index = 1 Then
            ' These global fields are set before the selector dialog opens. ModoAddSimple is
            ' switched off again once the dialog closes, so later dialogs do not start in add
            ' mode.
            USR_VariablesGlobalesProyecto.AgregaItem = True
            USR_VariablesGlobalesProyecto.IdNexoItem = 0

            USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            AbmSelectorItem.ShowDialog()
            ' Disposing the default form instance after its modal run means the next reference
            ' builds a fresh form.
            AbmSelectorItem.Dispose()
            USR_VariablesGlobalesProyecto.ModoAddSimple = False

            ' ValorNuevoSimple was cleared before the dialog opened, so an empty value here means
            ' nothing was created and the handler ends.
            If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

            Application.DoEvents()
            PantallaPrincipal.Cursor = Cursors.WaitCursor

            ' The cache row holds the new ID, the ARTICULO value looked up for it, and 0 in the
            ' third column, in the column order of tblArticulos.
            Dim DrNewItem As Object() = New Object() {USR_VariablesGlobalesProyecto.ValorNuevoSimple, _
                        USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "ARTICULO", USR_VariablesGlobalesProyecto.ValorNuevoSimple, False), 0}
            tblArticulos.Rows.Add(DrNewItem)
            PantallaPrincipal.Cursor = Cursors.Default

            If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then

                ' Writing the new ID into the open editor and hiding it commits the value to the
                ' cell. The editor is then reopened on column 0 of the last row with its text
                ' selected.
                If Not GridViewITEMS.ActiveEditor Is Nothing Then
                    GridViewITEMS.ActiveEditor.EditValue = USR_VariablesGlobalesProyecto.ValorNuevoSimple
                    GridViewITEMS.ActiveEditor.Hide()
                    SelectAllInEditor(GridViewITEMS, 0, GridViewITEMS.RowCount - 1)
                End If

            End If
            ' Cleared so the next add starts from an empty value.
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        End If


        If e.Button.Index = 2 Then


            ' The article stays locked while its dialog is open. If another user already holds the
            ' lock, the handler stops before opening any dialog or taking a lock.
            If USR_SQL.REGISTRO_BLOQUEADO("Articulos", CType(GridViewITEMS.ActiveEditor.EditValue, String)) = True Then
                XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                USR_SQL.INGRESAR_BLOQUEO("Articulos", CType(GridViewITEMS.ActiveEditor.EditValue, String))
            End If

            ' The first two characters of the value looked up for this article choose the dialog.
            ' For example, a value of "C-0012" gives "C-". A prefix that matches no Case opens
            ' nothing, and the lock is still released below.
            Dim tipoItemLocal As String = Mid(USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "ARTICULO", CType(GridViewITEMS.ActiveEditor.EditValue, String), False), 1, 2)

            ' ModoAddSimple and IdNexoItemLocal are saved here and restored after the dialog, so
            ' whatever the dialog leaves in them does not carry over to this form.
            Dim ModoAddSimpleLocal As Boolean = USR_VariablesGlobalesProyecto.ModoAddSimple

            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            Dim IdNexoItemLocalAux As Integer = IdNexoItemLocal
            ' The article ID is passed to the editing dialog through IdRegistroActual.
            USR_VariablesGlobalesProyecto.IdRegistroActual = CType(GridViewITEMS.ActiveEditor.EditValue, String)
            Select Case tipoItemLocal
                Case "R-"

                    AbmItemsManoDeObra.ShowDialog()
                    AbmItemsManoDeObra.Dispose()

                Case "C-"

                    ' Inventory parts are the ones kept in the kardex (KARDEX_B), as in GrillaPanel.
                    Dim KardexLocal As String = USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "KARDEX_B", CType(GridViewITEMS.ActiveEditor.EditValue, String), False)
                    ' The flag arrives as text, so both the English and the Spanish boolean
                    ' spellings are accepted.
                    If KardexLocal = "True" Or KardexLocal = "Verdadero" Then
                        AbmItemsInventario.ShowDialog()
                        AbmItemsInventario.Dispose()
                    Else
                        AbmItemsNoInventario.ShowDialog()
                        AbmItemsNoInventario.Dispose()
                    End If

                Case "M-"

                    AbmItemsMecanica.ShowDialog()
                    AbmItemsMecanica.Dispose()

                Case "S-"

                    AbmItemsServicios.ShowDialog()
                    AbmItemsServicios.Dispose()

                Case "O-"

                    AbmItemsOtrosCoceptos.ShowDialog()
                    AbmItemsOtrosCoceptos.Dispose()


            End Select

            ' Released on every path that reached the lock, including unmatched prefixes.
            USR_SQL.BORRAR_BLOQUEO("Articulos", CType(GridViewITEMS.ActiveEditor.EditValue, String))

            USR_VariablesGlobalesProyecto.ModoAddSimple = ModoAddSimpleLocal
            IdNexoItemLocal = IdNexoItemLocalAux

            ' The description is read again from the combobox view after editing, so a renamed
            ' article shows its new text in the grid.
            Dim DrNewItem As Object() = New Object() {GridViewITEMS.ActiveEditor.EditValue, _
                        USR_SQL.DEVOLUCION_PRIMARIA("VISTA COMBOBOX ARTICULOS", "ID_ARTICULO", "ARTICULO", CType(GridViewITEMS.ActiveEditor.EditValue, String), False), 0}

            ' The primary key is set before Find so rows can be looked up by ID. An unknown ID
            ' makes Find return Nothing, IndexOf then gives -1, and the handler stops without
            ' changing anything.
            tblArticulos.PrimaryKey = New DataColumn() {tblArticulos.Columns("ID_ARTICULO")}
            Dim Dr As DataRow = tblArticulos.Rows.Find(GridViewITEMS.ActiveEditor.EditValue)
            Dim RowINDEX As Integer = tblArticulos.Rows.IndexOf(Dr)

            If RowINDEX < 0 Then Exit Sub

            tblArticulos.Rows(RowINDEX).Item(1) = DrNewItem(1)
            tblArticulos.Rows(RowINDEX).Item(2) = DrNewItem(2)

            ' Assigning the same value and hiding the editor pushes the refreshed display text
            ' into the cell.
            GridViewITEMS.ActiveEditor.EditValue = GridViewITEMS.ActiveEditor.EditValue
            GridViewITEMS.ActiveEditor.Hide()
            SelectAllInEditor(GridViewITEMS, 0, GridViewITEMS.RowCount - 1)


        End If
    End Sub

    ''' <summary>
    ''' Focuses the given visible column and row handle, opens its editor and selects its whole
    ''' content. Callers pass RowCount - 1 to land on the last row.
    ''' </summary>
    Private Sub SelectAllInEditor(ByVal view As GridView, ByVal colIndex As Integer, ByVal rowIndex As Integer)
        view.FocusedColumn = view.VisibleColumns(colIndex)
        view.FocusedRowHandle = rowIndex
        view.ShowEditor()
        If view.ActiveEditor IsNot Nothing Then view.ActiveEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Every LostFocus handler follows one pattern: it raises ActualizarImportesAjustado and then
    ''' runs the adjusted-amount recalculation.
    ''' </summary>
    Private Sub txtSubR_Aust_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubR_Aust.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtSubC_Aust_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubC_Aust.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtSubM_Aust_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubM_Aust.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtSubO_Aust_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubO_Aust.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    ''' <summary>
    ''' Resets every percentage, adjusted subtotal and the adjusted total to "0,00", using the comma
    ''' decimal separator of the form's text fields. It also clears the discount check box and the
    ''' bonus. Each flag is raised just before its recalculation call, adjusted amounts first and
    ''' plain amounts second.
    ''' </summary>
    Private Sub btnDelAjustes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAjustes.Click
        txtPorcR.EditValue = "0,00"
        txtPorcC.EditValue = "0,00"
        txtPorcS.EditValue = "0,00"
        txtPorcM.EditValue = "0,00"
        txtPorcO.EditValue = "0,00"

        txtSubR_Aust.EditValue = "0,00"
        txtSubC_Aust.EditValue = "0,00"
        txtSubS_Aust.EditValue = "0,00"
        txtSubM_Aust.EditValue = "0,00"
        txtSubO_Aust.EditValue = "0,00"

        txtTotalAjustado.EditValue = "0,00"

        ActualizarImportesAjustado = False
        ActualizarImportes = True
        CheckEditDESCUENTO.CheckState = CheckState.Unchecked
        txtBonificacion.EditValue = "0,00"
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    ''' <summary>
    ''' Opens the voucher dialog in "Factura" mode for the selected vehicle. Unless the reference
    ''' returned in mControlFactura starts with "-", it then checks that exactly one CP row and
    ''' exactly one CTACTE row carry that reference. Either count differing from 1 shows a warning.
    ''' </summary>
    Private Function GENERAR_CP() As Boolean

        USR_VariablesGlobalesProyecto.mbViaOT = True
        USR_VariablesGlobalesProyecto.ModoAddSimple = True

        USR_VariablesGlobalesProyecto.EsProveedor = False

        USR_VariablesGlobalesProyecto.IdVehiculoViaPre = GridLookUpEditVEHICULOS.EditValue
        USR_VariablesGlobalesProyecto.TipoMovimiento = "Factura"
        ComprobantesItem.ShowDialog()
        ComprobantesItem.Dispose()

        If USR_VariablesGlobalesProyecto.mControlFactura.StartsWith("-") Then
        Else


            ' Single quotes are doubled so the reference fits inside the SQL string literal.
            If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CP] where REFERENCIA='" & Replace(USR_VariablesGlobalesProyecto.mControlFactura, "'", "''") & "'") <> 1 Then
                XtraMessageBox.Show("Se encontró inconsistencia CP > " & USR_VariablesGlobalesProyecto.mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            If USR_SQL.CANTIDAD_REGISTROS("Select REF_CTACTE from [CTACTE] where REF_CTACTE='" & Replace(USR_VariablesGlobalesProyecto.mControlFactura, "'", "''") & "'") <> 1 Then
                XtraMessageBox.Show("Se encontró inconsistencia CTACTE > " & USR_VariablesGlobalesProyecto.mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Function

    Private Sub txtSubR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubR.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    ''' <summary>
    ''' One handler serves both txtSubM and txtSubS.
    ''' </summary>
    Private Sub txtSubM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubM.LostFocus, txtSubS.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtSubC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubC.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtSubO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubO.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Public Sub ACTUALIZAR_IMPORTES_AJUSTADOS()

    End Sub

    ''' <summary>
    ''' Passes the current document ID to the parts selector. Afterwards the item table is rebuilt
    ''' from the database and totals are recalculated, so parts chosen in the dialog appear in the
    ''' grid.
    ''' </summary>
    Private Sub btnAsigRepuestos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAsigRepuestos.Click

        USR_VariablesGlobalesProyecto.IdPreRepuestos = IdNexoItemLocal
        SelectorRepuestos.ShowDialog()
        SelectorRepuestos.Dispose()

        CreateDataTableCC_ITEMS(True)

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub


    Private Sub txtSubS_Aust_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubS_Aust.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub

    Private Sub txtPorcS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcS.LostFocus
        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()
    End Sub


    ''' <summary>
    ''' Deletes each grid row whose article display text starts with "S-": first its [PRE ITEMS]
    ''' record by ID_IC, then the grid row itself. After each deletion the scan restarts from row 0
    ''' through L0, because the row indexes have shifted. A failed database delete stops the scan
    ''' and leaves the remaining rows, but totals are recalculated either way.
    ''' </summary>
    Private Sub BORRAR_ITEMS_SERVICIOS()

        If Me.GridViewITEMS.RowCount >= 0 Then
L0:
            While 1
                For IndFor As Integer = 0 To Me.GridViewITEMS.RowCount - 1

                    If GridViewITEMS.GetRowCellDisplayText(IndFor, "ID_ARTICULO").ToString.StartsWith("S-") Then
                        ' Prefixing "0" turns an empty or null ID_IC into 0 rather than failing
                        ' the conversion. For example, "" becomes "0" (0) and "57" becomes "057"
                        ' (57).
                        Dim IdItem As Integer = CType(CType("0" & GridViewITEMS.GetRowCellValue(IndFor, "ID_IC"), String), Integer)

                        If USR_SQL.EJECUTAR_SQL("delete from [PRE ITEMS] where ID_IC=" & IdItem) = False Then Exit While

                        GridViewITEMS.DeleteRow(IndFor)
                        GridViewITEMS.LayoutChanged()

                        GoTo L0

                    End If

                Next
                ' Reached only after a full pass finds no S- row.
                Exit While
            End While
        End If

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()


    End Sub

    ''' <summary>
    ''' Asks for confirmation before deleting the service items.
    ''' </summary>
    Private Sub btnDelServicios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelServicios.Click
        If XtraMessageBox.Show("Desea eliminar todos los items de servicios (S-) del presupuesto ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            BORRAR_ITEMS_SERVICIOS()
        End If


    End Sub

    ''' <summary>
    ''' Replaces the S- items with the services listed in VISTA OT SERVICIOS for this document.
    ''' IdNexoItemLocal is saved at the start and restored at the end of the handler.
    ''' </summary>
    Private Sub btnPasajeServiciosOt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPasajeServiciosOt.Click
        Dim IdNexoItemLocalAux As Integer = IdNexoItemLocal


        ' Ends before any deletion when the view has no rows for this document.
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE from [VISTA OT SERVICIOS] where ID_PRE=" & IdNexoItemLocal) <= 0 Then
            XtraMessageBox.Show("No existen servicios asociados a la orden de trabajo asociada al presupuesto actual, no se realiza ninguna acción.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        If XtraMessageBox.Show("Desea transferir los servicios de la orden asociada al presupuesto actual? IMPORTANTE: todos los items de servicios (S-) del presupuesto actual se eliminarán previamente antes de la operación.", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            BORRAR_ITEMS_SERVICIOS()
            ' Rebuilds the grid after the deletion, so the transfer starts from the current
            ' database state.
            CreateDataTableCC_ITEMS(True)
            If XtraMessageBox.Show("Desea transferir los servicios en forma detallada?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                ' Detailed mode hands the whole copy to TRANSFERIR_ITEMS_SERVICIOS_DETALLADO and
                ' then reloads the grid.
                USR_SQL.TRANSFERIR_ITEMS_SERVICIOS_DETALLADO(IdNexoItemLocal)


                CreateDataTableCC_ITEMS(True)

            Else

                Try
                    ' Summary mode inserts a single line with quantity 1, where unit price and
                    ' total both equal the summed IMPORTE and VAT is fixed at 21%. For example, a
                    ' sum of 1000 gives IVA 210 and TOTAL 1000. The line uses the article with
                    ' CODIGO "SV", the action named "SEGUN OT", and a description that quotes the
                    ' work order's REFERENCIA.
                    Dim TotalLocal As Double = USR_SQL.SUMAR_SQL("Select sum(IMPORTE) from [VISTA OT SERVICIOS] where ID_PRE=" & IdNexoItemLocal)
                    Dim IvaLocal As Double = TotalLocal * 0.21
                    If USR_SQL.EJECUTAR_SQL("insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & IdNexoItemLocal & "," & USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "SV", True) & ",'SERVICIOS SEGUN " & Replace(USR_SQL.DEVOLUCION_PRIMARIA("OT", "ID_PRE", "REFERENCIA", CType(IdNexoItemLocal, String), False), "'", "''") & "'," & FORMATO_IMPORTE(TotalLocal.ToString) & ",1" & ",21," & FORMATO_IMPORTE(IvaLocal.ToString) & "," & FORMATO_IMPORTE(TotalLocal.ToString) & ",0,0," & USR_SQL.DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "SEGUN OT", True) & ")") = False Then Exit Sub

                    ' Writes the newest ID_IC in [PRE ITEMS] into the last grid row before the
                    ' table is reloaded from the database.
                    GridViewITEMS.SetRowCellValue(GridViewITEMS.RowCount - 1, "ID_IC", CType(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_IC from [PRE ITEMS] ORDER BY ID_IC DESC", "ID_IC"), Integer))

                    CreateDataTableCC_ITEMS(True)
                Catch ex As Exception
                    ' Any failure is rethrown with the full text of the original exception.
                    Throw New Exception("system row: " & ex.ToString)
                End Try

            End If
            ActualizarImportes = True
            ACTUALIZAR_IMPORTES()
        End If

        IdNexoItemLocal = IdNexoItemLocalAux

    End Sub


    ''' <summary>
    ''' When an Appointments row matches both this document's ID and the PATENTE looked up through
    ''' the form's number, it sets TURNO_B to 1 and shows the three appointment buttons. Otherwise
    ''' it sets TURNO_B to 0 and hides them. Documents whose ID is 0 or less are skipped.
    ''' </summary>
    Private Sub CONTROL_TURNOS()

        If IdNexoItemLocal <= 0 Then Exit Sub

        ' Converting the number to Integer and back drops leading zeros before the lookup, so
        ' "00045" becomes "45". Text that is not numeric throws.
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE,PATENTE FROM [Appointments] where PATENTE='" & Replace(USR_SQL.DEVOLUCION_PRIMARIA("VISTA PRE", "NRO", "PATENTE", CType(txtNroComprobante.Text, Integer).ToString, False), "'", "''") & "' AND ID_PRE=" & IdNexoItemLocal) > 0 Then
            If USR_SQL.EJECUTAR_SQL("update [PRE] set TURNO_B=1 where ID_PRE=" & IdNexoItemLocal) = False Then Exit Sub
            btnEliminTurnos.Visible = True
            btnEnviarTurno.Visible = True
            btnEnviarWP.Visible = True

        Else
            If USR_SQL.EJECUTAR_SQL("update [PRE] set TURNO_B=0 where ID_PRE=" & IdNexoItemLocal) = False Then Exit Sub
            btnEliminTurnos.Visible = False
            btnEnviarTurno.Visible = False
            btnEnviarWP.Visible = False

        End If

        btnEliminTurnos.Refresh()

    End Sub

#End Region

#Region "GRIDS_____"

    ''' <summary>
    ''' While the article lookup is open, its data source is replaced by a DataView that hides rows
    ''' with BAJA_B = 1. The view is kept in clone so HiddenEditor can dispose of it.
    ''' </summary>
    Private Sub GridViewITEMS_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.ShownEditor

        Dim view As GridView = CType(sender, GridView)

        If view.FocusedColumn.FieldName = "ID_ARTICULO" AndAlso TypeOf view.ActiveEditor Is DevExpress.XtraEditors.GridLookUpEdit Then

            Dim edit As DevExpress.XtraEditors.GridLookUpEdit = CType(view.ActiveEditor, DevExpress.XtraEditors.GridLookUpEdit)
            Dim tb As DataTable = CType(edit.Properties.DataSource, DataTable)


            Me.clone = New DataView(tb)

            Dim drFocused As DataRow = view.GetDataRow(view.FocusedRowHandle)
            clone.RowFilter = "BAJA_B <> 1"

            edit.Properties.DataSource = clone

        End If

    End Sub

    ''' <summary>
    ''' Disposes the filtered view, then recomputes the focused row. If the price, the quantity or
    ''' the article is null, nothing is recalculated.
    ''' </summary>
    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor
        Dim view As GridView = CType(sender, GridView)

        If view.FocusedColumn.FieldName = "ID_ARTICULO" AndAlso clone IsNot Nothing Then
            clone.Dispose()
            clone = Nothing
        End If

        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "PUNIT")) Then Exit Sub
        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "CANTIDAD")) Then Exit Sub
        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "ID_ARTICULO")) Then Exit Sub


        PrecioUnitario = CType(view.GetRowCellValue(view.FocusedRowHandle, "PUNIT"), Double)
        Cantidad = CType(view.GetRowCellValue(view.FocusedRowHandle, "CANTIDAD"), Double)

        If view.FocusedColumn.FieldName = "ID_ARTICULO" Then


            If IsNothing(view.GetRowCellValue(view.FocusedRowHandle, "ID_ARTICULO")) Then
                Iva = 0.0
            Else
                ' The VAT rate is read from mItemVenta after this lookup for the selected entity
                ' and article. The VAT is rate/100 × PUNIT, rounded to 2 places: for example,
                ' PorcIva 21 and PUNIT 150 give 31.5.
                USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(CType(GridLookUpEditEntidades.EditValue, String), CType(view.GetRowCellValue(view.FocusedRowHandle, "ID_ARTICULO"), String), False)
                Iva = Math.Round((CType(USR_VariablesGlobalesProyecto.mItemVenta.PorcIva, Double) / 100) * PrecioUnitario, 2)
            End If

            view.SetRowCellValue(view.FocusedRowHandle, "IVA", Iva)
        End If


        ' TOTAL is price × quantity without VAT, so 150 × 2 gives 300. VAT is recomputed only when
        ' the article column was the one edited.
        view.SetRowCellValue(view.FocusedRowHandle, "TOTAL", PrecioUnitario * Cantidad)

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()


    End Sub

    ''' <summary>
    ''' Hides the filter panel in the entities popup grid; the insurance popup below does the same.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.Popup

        CType(Me.GridLookUpEditEntidades.Properties.View.OptionsView, DevExpress.XtraGrid.Views.Base.ColumnViewOptionsView).ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never

    End Sub

    Private Sub GridLookUpEditSEGUROS_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditSEGUROS.Popup
        CType(Me.GridLookUpEditSEGUROS.Properties.View.OptionsView, DevExpress.XtraGrid.Views.Base.ColumnViewOptionsView).ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never


    End Sub

#End Region

#Region "EMITIR REMITO"

    ''' <summary>
    ''' Delegates the whole operation to EMITIR_REMITO.
    ''' </summary>
    Private Sub btnGenerarRemito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerarRemito.Click

        EMITIR_REMITO()


    End Sub

#End Region

End Class
