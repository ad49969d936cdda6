' Adds new entries to the catalogs behind the item form's lookup editors, keeps an item's sale
' price and profit margin consistent with its cost, and turns data rows into object arrays.
' ADD_ITEM checks a permission, opens a modal dialog, and reads back the value the dialog leaves
' in the shared field ValorNuevoSimple. It then reloads that lookup's data table and selects the
' new entry. CALCULAR_PRECIO_SUGERIDO and CALCULAR_MARGEN compute in opposite directions, and the
' ModificaImportes flag keeps one from re-triggering the other through the editor events.
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Imports System.Data
Imports MySql
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports DevExpress.XtraGrid
Partial Public Class AbmItemsInventario
    Inherits DevExpress.XtraEditors.XtraForm


#Region "ADD"
    ''' <summary>
    ''' Handles every catalog the same way. It sets the shared dialog state (ModoEdicionSimple,
    ''' AgregaItem, IdNexoItem, mRegistroSimple), shows the dialog, and treats an empty
    ''' ValorNuevoSimple afterwards as "nothing added". A TablaCombo that matches no case does
    ''' nothing beyond resetting ValorNuevoSimple and setting ModoEdicionSimple.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        ' UCase makes the match case-insensitive, so "rubros" and "RUBROS" take the same branch.
        Select Case UCase(TablaCombo)
            Case "RUBROS"
                'Validacion
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If


                ' The dialog reads these settings to know which table and which id and name
                ' columns it edits. The same table and column names are passed again to
                ' DEVOLUCION_PRIMARIA below, so both must stay in step.
                mRegistroSimple.frmCaption = "Acción del Item"
                mRegistroSimple.frmLabel = "Acción"
                mRegistroSimple.frmNombreTabla = "RUBROS"
                mRegistroSimple.frmNombreIdRegistro = "ID_RUBRO"
                mRegistroSimple.frmNombreRegistro = "RUBRO"

                AgregaItem = True : IdNexoItem = 0
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                ' ShowDialog blocks until the dialog closes. Any value it adds comes back only
                ' through ValorNuevoSimple, and the form is disposed right after it closes.
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                ' An empty value means the dialog returned nothing, so the data table is not
                ' reloaded and the current selection stays.
                If ValorNuevoSimple = "" Then Exit Sub

                ' The data table is rebuilt before EditValue is set, so the new row is already in
                ' the lookup's data source when it is selected.
                CreateDataTableRUBROS(True)

                If Not ValorNuevoSimple Is Nothing Then
                    ' The dialog returns the text that was entered. DEVOLUCION_PRIMARIA is given
                    ' the table, its name column, its id column and that text, and its result
                    ' becomes the selected value.
                    GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla,
                                                                         mRegistroSimple.frmNombreRegistro,
                                                                         mRegistroSimple.frmNombreIdRegistro,
                                                                         ValorNuevoSimple, True)
                End If
                ' Clearing the shared value keeps a later call from seeing this entry.
                ValorNuevoSimple = ""

            Case "MARCAS"
                'Validacion
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If


                mRegistroSimple.frmCaption = "Marcas"
                mRegistroSimple.frmLabel = "Marca"
                mRegistroSimple.frmNombreTabla = "MARCAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_MARCA"
                mRegistroSimple.frmNombreRegistro = "MARCA"

                AgregaItem = True : IdNexoItem = 0
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If ValorNuevoSimple = "" Then Exit Sub

                CreateDataTableMarcas(True)

                If Not ValorNuevoSimple Is Nothing Then
                    GridLookUpEditMARCAS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla,
                                                                         mRegistroSimple.frmNombreRegistro,
                                                                         mRegistroSimple.frmNombreIdRegistro,
                                                                         ValorNuevoSimple, True)
                End If
                ValorNuevoSimple = ""

            Case "MODELOS"
                'Validacion
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                mRegistroSimple.frmCaption = "Modelos"
                mRegistroSimple.frmLabel = "Modelo"
                mRegistroSimple.frmNombreTabla = "MODELOS"
                mRegistroSimple.frmNombreIdRegistro = "ID_MODELO"
                mRegistroSimple.frmNombreRegistro = "MODELO"

                AgregaItem = True : IdNexoItem = 0
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If ValorNuevoSimple = "" Then Exit Sub

                CreateDataTableModelos(True)

                If Not ValorNuevoSimple Is Nothing Then
                    GridLookUpEditMODELOS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla,
                                                                          mRegistroSimple.frmNombreRegistro,
                                                                          mRegistroSimple.frmNombreIdRegistro,
                                                                          ValorNuevoSimple, True)
                End If
                ValorNuevoSimple = ""

            Case "UNIDADES MEDIDA"
                'Validacion
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                mRegistroSimple.frmCaption = "Unidades de Medida"
                mRegistroSimple.frmLabel = "Unidad de Medida"
                mRegistroSimple.frmNombreTabla = "UNIDADES MEDIDA"
                mRegistroSimple.frmNombreIdRegistro = "ID_UM"
                mRegistroSimple.frmNombreRegistro = "UM"

                AgregaItem = True : IdNexoItem = 0
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If ValorNuevoSimple = "" Then Exit Sub

                CreateDataTableUnidadesMedida(True)

                If Not ValorNuevoSimple Is Nothing Then
                    GridLookUpEditUM.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla,
                                                                     mRegistroSimple.frmNombreRegistro,
                                                                     mRegistroSimple.frmNombreIdRegistro,
                                                                     ValorNuevoSimple, True)
                End If
                ValorNuevoSimple = ""

            Case "PROVEEDORES"
                'Validacion
                If Not AUTORIZAR_PERMISO("CP_ADD_PROV") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' ModoAddSimple is set only while the entity form is open and is reset right after
                ' it is disposed. EsProveedor is set just before the form opens.
                ModoAddSimple = True
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                EsProveedor = True : AbmEntidades.ShowDialog()
                AbmEntidades.Dispose() : ModoAddSimple = False

                If ValorNuevoSimple = "" Then Exit Sub

                CreateDataTablePROVEEDORES(True)

                ' The value left by the entity form is used as EditValue directly, with no
                ' DEVOLUCION_PRIMARIA translation as in the other catalogs.
                If Not ValorNuevoSimple Is Nothing Then GridLookUpEditPROVEEDORES.EditValue = ValorNuevoSimple
                ValorNuevoSimple = ""

            Case "CCC"
                'Validacion
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If


                mRegistroSimple.frmCaption = "Conceptos Centro de Costo"
                mRegistroSimple.frmLabel = "Concepto"
                mRegistroSimple.frmNombreTabla = "CCC"
                mRegistroSimple.frmNombreIdRegistro = "ID_CCC"
                mRegistroSimple.frmNombreRegistro = "CCC"

                AgregaItem = True : IdNexoItem = 0
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If ValorNuevoSimple = "" Then Exit Sub

                CreateDataTableCCC(True)

                If Not ValorNuevoSimple Is Nothing Then
                    GridLookUpEditCCC.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla,
                                                                      mRegistroSimple.frmNombreRegistro,
                                                                      mRegistroSimple.frmNombreIdRegistro,
                                                                      ValorNuevoSimple, True)
                End If
                ValorNuevoSimple = ""

        End Select

    End Sub

    Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick
        ' Only the editor's second button (index 1) opens the add dialog. Index 0 is matched but
        ' does nothing.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("RUBROS")
        End Select
    End Sub

    Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
        ' Keys.Add is the numeric keypad plus key, a keyboard shortcut for the same add action.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("RUBROS")
        End If
    End Sub
#End Region

#Region "Precios"
    ''' <summary>
    ''' Derives the sale price from cost and margin as cost plus cost times margin percent. It
    ''' writes txtPVenta only when the cost is above zero.
    ''' </summary>
    Private Sub CALCULAR_PRECIO_SUGERIDO()
        Dim SinIva, PrecioFinal, PorcentajeIva, PorcentajeUtilidad As Double
        ' If any of the three fields is not numeric, nothing is computed, so a half-typed value
        ' leaves the price as it is.
        If Not IsNumeric(txtPrecioCosto.Text) OrElse Not IsNumeric(txtPVenta.Text) OrElse Not IsNumeric(txtMargenUtilidad.Text) Then Exit Sub
        SinIva = txtPrecioCosto.Text : PrecioFinal = txtPVenta.Text : PorcentajeUtilidad = txtMargenUtilidad.Text

        If txtPrecioCosto.Text > 0 Then
            ' Example: a cost of 100 with a margin of 30 gives 100 + 100 × 0.30 = 130.
            PrecioFinal = SinIva + (SinIva * (PorcentajeUtilidad / 100))
        End If

        ' The flag is cleared while the price text is written, so txtPVenta_Validated skips
        ' CALCULAR_MARGEN and does not recompute the margin from the price just derived.
        ModificaImportes = False
        If txtPrecioCosto.Text > 0 Then txtPVenta.Text = PrecioFinal.ToString
        ModificaImportes = True
    End Sub
    ''' <summary>
    ''' The inverse of CALCULAR_PRECIO_SUGERIDO. It derives the margin percent from the cost and the
    ''' sale price the user typed.
    ''' </summary>
    Private Sub CALCULAR_MARGEN()
        Dim SinIva, PrecioFinal, PorcentajeIva, PorcentajeUtilidad As Double
        SinIva = txtPrecioCosto.Text : PrecioFinal = txtPVenta.Text : PorcentajeUtilidad = txtMargenUtilidad.Text

        ' A zero cost would mean dividing by zero, so the margin is left unchanged.
        If SinIva = 0 Then Exit Sub
        ' Example: a cost of 80 and a price of 100 give ((100 − 80) / 80) × 100 = 25.
        PorcentajeUtilidad = ((PrecioFinal - SinIva) / SinIva) * 100

        ' Writing the margin fires txtMargenUtilidad_EditValueChanged. That handler does not check
        ' ModificaImportes, so CALCULAR_PRECIO_SUGERIDO recomputes the price from the new margin.
        ' With the numbers above it gives 80 + 20 = 100 again, up to floating-point rounding.
        ModificaImportes = False : txtMargenUtilidad.Text = PorcentajeUtilidad.ToString : ModificaImportes = True
    End Sub

    Private Sub txtHoras_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub
    Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMargenUtilidad.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub
    Private Sub txtPVenta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPVenta.Validated
        ' Skipped while the price is being written by code, so only a price the user typed drives
        ' a margin recalculation.
        If Not ModificaImportes Then Exit Sub
        CALCULAR_MARGEN()
    End Sub
    Private Sub txtMinutos_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub
#End Region

    ''' <summary>
    ''' Builds the value array for a row of the named table, taking columns in a fixed order. A
    ''' table name that matches neither case returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim R As Object() = Nothing

        Select Case Tabla
            Case NombreTabla 'Datos
                ' Copies the 39 columns named in Campos(0) through Campos(38), in that order, so
                ' Campos needs at least 39 entries and the array positions follow its order.
                R = New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15)), dr(Campos(16)), dr(Campos(17)), dr(Campos(18)), dr(Campos(19)), dr(Campos(20)), dr(Campos(21)), dr(Campos(22)), dr(Campos(23)), dr(Campos(24)), dr(Campos(25)), dr(Campos(26)), dr(Campos(27)), dr(Campos(28)), dr(Campos(29)), dr(Campos(30)), dr(Campos(31)), dr(Campos(32)), dr(Campos(33)), dr(Campos(34)), dr(Campos(35)), dr(Campos(36)), dr(Campos(37)), dr(Campos(38))}

            Case "PROVEEDORES"
                ' For suppliers only the entity id and the full entity name are taken.
                R = New Object() {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA")}

        End Select
        Return R
    End Function

End Class
