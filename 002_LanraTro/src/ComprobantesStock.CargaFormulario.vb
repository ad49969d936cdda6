' Prepares the stock voucher form when it opens and keeps its item grid consistent with the
' header. The load handler turns the movement type into a voucher code and caption, then builds
' the lookup tables. It then branches: a new voucher gets a free number, a freshly generated link
' id and default warehouses, while an existing voucher opens read-only with its amounts
' recalculated. The total routine reads quantities and amounts back from the grid rows. Choosing
' another origin warehouse on a new voucher deletes the items stored under the link id and
' rebuilds the item table.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Printing

Partial Public Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ComprobantesStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ModoAddSimple forces new-voucher mode whatever value mbAddNewFlag held before.
        If ModoAddSimple Then mbAddNewFlag = True

        GridViewITEMS.Columns("ID_ARTICULO").Width = 170
        GridViewITEMS.Columns("TM_ITEM").OptionsColumn.AllowEdit = False

        ' Only the adjustment type "J" lets TM_ITEM be edited and narrows the article column.
        ' Transfers hide the valued-voucher checkbox.
        Select Case TipoMovimiento
            Case "C"
                ComprobanteStock = "CIN"
                Me.Text = "Ingreso Inicial de Stock"
            Case "J"
                ComprobanteStock = "AJU"
                Me.Text = "Ajuste de Inventario"
                GridViewITEMS.Columns("ID_ARTICULO").Width = 140
                GridViewITEMS.Columns("TM_ITEM").OptionsColumn.AllowEdit = True

            Case "E"
                ComprobanteStock = "ENT"
                Me.Text = "Ingreso de Stock"
            Case "S"
                ComprobanteStock = "SAL"
                Me.Text = "Egreso de Stock"
            Case "T"
                ComprobanteStock = "TRA"
                Me.Text = "Transferencia entre Depósitos"
                CheckBoxVALORIZADO.Visible = False

            Case Else
                Stop
        End Select

        lblEtiqueta.Text = ComprobanteStock

        CreateDataTableDEPOSITOS(False)
        CreateDataTableDEPOSITOS_DEST(False)
        CreateDataTableENTIDADES(False, "-1")

        ' IdNexoItemLocal is set before the item tables are created. It is 0 for a new voucher
        ' until a generated id replaces it further down.
        If mbAddNewFlag Then
            IdNexoItemLocal = 0
        Else
            IdNexoItemLocal = IdRegistroActual
        End If

        CreateDataTable()
        GridControlITEMS.DataSource = CreateDataTable_ITEMS(False)

        ' Keying tblItems on ID lets rows be found by that column. ADO.NET rejects setting the key
        ' if the loaded rows already hold duplicate IDs.
        tblItems.PrimaryKey = New DataColumn() {tblItems.Columns("ID")}

        ' In barcode mode, column 2 is shown first and both lookups never drop down, so scanned
        ' codes are entered directly. Otherwise column 3 leads, takes focus and pops up
        ' immediately.
        If PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False
            GridViewITEMS.Columns(2).VisibleIndex = 0
            GridViewITEMS.Columns(3).VisibleIndex = 1
            RepositoryItemGridLookUpEditCODIGOS.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
            RepositoryItemGridLookUpEditARTICULOS.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never

        Else
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True
            GridViewITEMS.Columns(2).VisibleIndex = 1
            GridViewITEMS.Columns(3).VisibleIndex = 0
            GridViewITEMS.FocusedColumn = GridViewITEMS.Columns(3)
        End If

        CreateDataTableCOD_ARTICULOS(False)
        CreateDataTableARTICULOS(False)
        CreateDataTableDEPOSITOITEMS(False)
        CreateDataTableUM(False)

        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            lblConfecciona.Text = "Confecciona: " & msUsuarioActivo
            lblEstado.Text = "Estado: ABIERTO"
            GridViewITEMS.AddNewRow()
            GridLookUpEditDEP_ORIG.Focus()

            txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_" & ComprobanteStock, "N")), 4)
            Dim ProximoNumero As String = MASCARA_CEROS(Sis_ControlNum.DEVOLUCION_PROXIMO_NRO_COMPROBANTE(ComprobanteStock), 8)
' Starting from the proposed next number, the value is raised by one and rechecked for as long as
' CONTROL_NUM rejects it. For example, "00000041" rejected becomes "00000042", zero-padded back to
' 8 digits.
style1:
            If Not Sis_ControlNum.CONTROL_NUM(ComprobanteStock, ProximoNumero) Then
                ProximoNumero = MASCARA_CEROS(CStr(CInt(ProximoNumero) + 1), 8)
                GoTo style1
            End If

            txtCONTROL.Text = ProximoNumero
            txtNroComprobante.Text = ProximoNumero
            IdNexoItemLocal = GENERAR_ID_ACTUAL()

            GridLookUpEditDEP_ORIG.EditValue = DEVOLUCION_PRIMARIA("DEPOSITOS", "DEPOSITO", "ID_DEPOSITO", "N/A", True)
            GridLookUpEditDEP_DEST.EditValue = DEVOLUCION_PRIMARIA("DEPOSITOS", "DEPOSITO", "ID_DEPOSITO", "N/A", True)

            ' With current-account stock enabled, a new voucher is always saved as not valued, and
            ' the option is hidden.
            If PARAMETRO_SISTEMA("CTACTESTK") = "S" Then
                CheckBoxVALORIZADO.Checked = False
                CheckBoxVALORIZADO.Visible = False
            End If
        Else
            Me.Text = Me.Text & " - CONSULTA"

            ACTUALIZAR_IMPORTES()

            ' In read-only mode the first button becomes an exit button and the second is hidden.
            ' Item editing and the new-item row are removed, and the header group is disabled, but
            ' the grid stays enabled so it can still be browsed.
            BOTONERA.Properties.Buttons(0).Caption = "(F12) Salir"
            BOTONERA.Properties.Buttons(1).Visible = False

            GridViewITEMS.OptionsBehavior.Editable = False
            GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

            GroupControlDATOS.Enabled = False
            GridControlITEMS.Enabled = True

        End If

        ' A transfer takes its destination from the header, so the per-item warehouse column is
        ' hidden and the article column is widened by 50. For example, 170 becomes 220.
        If ComprobanteStock = "TRA" Then
            ldlDepDest.Visible = True
            GridLookUpEditDEP_DEST.Visible = True
            GridViewITEMS.Columns("ID_DEPOSITO").Visible = False
            GridViewITEMS.Columns("ID_ARTICULO").Width = GridViewITEMS.Columns("ID_ARTICULO").Width + 50
        End If

        If PARAMETRO_SISTEMA("CTACTESTK") = "S" AndAlso ComprobanteStock <> "ENT" Then
            lblEntidad.Visible = True
            GridLookUpEditEntidades.Visible = True
            If mbAddNewFlag And GridLookUpEditEntidades.Visible Then
                GridLookUpEditEntidades.Select()
            End If
        End If
    End Sub
    Private Function CALCULO_TOTAL_ITEMS() As Double
        Dim Fin As Integer

        ' Fin lowers the loop bound by one only when the grid shows at most one row. With 1 row k
        ' runs from 0 to 0; with 3 rows k runs from 0 to 3.
        Fin = If(GridViewITEMS.RowCount <= 1, 1, 0)

        TotalComprobante = 0
        CALCULO_TOTAL_ITEMS = 0
        Dim k As Int32
        For k = 0 To GridViewITEMS.RowCount - Fin
            ' The function returns the quantity total, while the amount total is kept in the
            ' TotalComprobante field and copied to the textbox.
            CALCULO_TOTAL_ITEMS = CALCULO_TOTAL_ITEMS + CDbl(GridViewITEMS.GetRowCellValue(k, "CANTIDAD"))
            TotalComprobante = TotalComprobante + CDbl(GridViewITEMS.GetRowCellValue(k, "TOTAL"))
        Next
        txtTotalComprobante.Text = TotalComprobante

    End Function

    Private Sub GridLookUpEditDEP_ORIG_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditDEP_ORIG.EditValueChanged
        ' The handler only acts on new vouchers with a real warehouse chosen. The placeholder "000
        ' - N/A", bracketed texts and empty text are ignored.
        If Not mbAddNewFlag Then Exit Sub
        If GridLookUpEditDEP_ORIG.Text = "000 - N/A" Or GridLookUpEditDEP_ORIG.Text.StartsWith("[") Or GridLookUpEditDEP_ORIG.Text = "" Then
            Exit Sub
        End If
        ' If deleting the stored items fails, the item table is left as it was.
        If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CS ITEMS] where [ID_CS]=" & IdNexoItemLocal) Then Exit Sub

        CreateDataTable_ITEMS(True)
    End Sub

End Class
