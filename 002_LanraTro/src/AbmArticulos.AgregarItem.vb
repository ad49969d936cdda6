' Adds new entries to the lookup lists of the article form and checks article codes for
' duplicates. ADD_ITEM takes a table key and checks the user's permission. It then fills the
' shared settings in USR_VariablesGlobalesProyecto, opens either the RegistroSimple dialog or
' AbmEntidades modally, and reads back whatever the dialog left in ValorNuevoSimple. When a value
' comes back, it reloads the matching lookup's data and selects the new row. The lookup editors'
' second button and the keypad plus key lead into ADD_ITEM, while txtCodArticulo_Validating calls
' CONTROL_DUPLICADO to hold focus on the code box when the code and subrubro pair already exists
' in ARTICULOS.
Imports DevExpress.XtraEditors
Partial Public Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the add-new-entry flow for one lookup, chosen by TablaCombo. ValorNuevoSimple is the
    ''' only channel back from the dialog: empty after the dialog means nothing was added, non-empty
    ''' carries the new value. A key that matches no Case only resets the two globals set at the
    ''' top.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' Clears any value left by an earlier dialog so it cannot be taken as a newly added entry.
        ' ModoEdicionSimple is set before the Select, so it is set even when the permission check
        ' later fails.
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
        ' UCase makes the key match regardless of case, so "rubros" and "RUBROS" both reach the
        ' first Case.
        Select Case UCase(TablaCombo)
            Case "RUBROS"
                ' Without the TBL_ADD permission the user sees a warning and the method leaves
                ' before any dialog settings are changed.
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' These five values are left in the shared mRegistroSimple for the dialog:
                ' caption, field label, table name, key column and name column. They are read
                ' again below to turn the new name into its key.
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Rubros"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Rubro"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "RUBROS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_RUBRO"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "RUBRO"
                ' Marks the dialog as being opened to add an item, with IdNexoItem set to 0 for
                ' this table.
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                ' ShowDialog blocks until the dialog closes. Dispose follows so that the next use
                ' of the default RegistroSimple instance gets a fresh form instead of reusing the
                ' closed one.
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                ' An empty value means the dialog closed without adding anything, so the lookup is
                ' neither reloaded nor changed.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                ' The lookup's data is reloaded before EditValue is set, so the new row is already
                ' in the data source and the editor can display the selection.
                CreateDataTableRubros(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    ' DEVOLUCION_PRIMARIA receives the table, the name column, the key column and
                    ' the new name. Its result becomes the editor's value, so for example a new
                    ' rubro name becomes selected by its ID_RUBRO.
                    GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                        USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                ' Cleared after use so the next call starts with no pending value.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' The key "SR" maps to the SUBRUBROS table, keyed by ID_SR. It follows the same flow
            ' as RUBROS.
            Case "SR"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Subrubros"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Subrubro"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "SUBRUBROS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_SR"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "SR"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                ' Reloads subrubros so GridLookUpEditSR can show the new entry before it is
                ' selected.
                CreateDataTableSR(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditSR.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Brands follow the same flow against MARCAS, keyed by ID_MARCA.
            Case "MARCAS"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Marcas"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Marca"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "MARCAS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_MARCA"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "MARCA"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableMarcas(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditMARCAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Models follow the same flow against MODELOS, keyed by ID_MODELO.
            Case "MODELOS"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Modelos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Modelo"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "MODELOS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_MODELO"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "MODELO"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableModelos(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditMODELOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' The key and the table name both contain a space, "UNIDADES MEDIDA", and that exact
            ' string is passed to the dialog and to DEVOLUCION_PRIMARIA.
            Case "UNIDADES MEDIDA"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Unidades de Medida"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Unidad de Medida"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "UNIDADES MEDIDA"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_UM"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "UM"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableUnidadesMedida(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditUM.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Currencies use the table MONEDAS, keyed by ID_MONEDA.
            Case "MONEDAS"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Monedas"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Moneda"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "MONEDAS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_MONEDA"
                ' The name column here is NOMBRE rather than a column named after the table, so
                ' the key lookup below searches NOMBRE.
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "NOMBRE"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableMonedas(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Suppliers use their own permission, CP_ADD_PROV, and the AbmEntidades form instead
            ' of RegistroSimple. mRegistroSimple is not filled for this case.
            Case "PROVEEDORES"
                If Not (USR_SQL.AUTORIZAR_PERMISO("CP_ADD_PROV")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' ModoAddSimple tells AbmEntidades to open for adding. It is reset right after the
                ' dialog closes so later openings of that form are not left in add mode.
                USR_VariablesGlobalesProyecto.ModoAddSimple = True
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                ' EsProveedor is set before the form opens and is not reset in this method.
                USR_VariablesGlobalesProyecto.EsProveedor = True
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                ' Same rule as the other cases: empty means nothing was added.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTablePROVEEDORES(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    ' Unlike the other cases, the returned value is assigned straight to EditValue
                    ' with no name-to-key lookup.
                    GridLookUpEditPROVEEDORES.EditValue = _
                        USR_VariablesGlobalesProyecto.ValorNuevoSimple
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                ' Ends the method here. As the last statement of the Case, it has the same effect
                ' as falling out of the Select.
                Exit Sub
            ' The key "UT" maps to the table "UNIDADES TIEMPO", keyed by ID_UT.
            Case "UT"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Unidades de Tiempo"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Unidad de Tiempo"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "UNIDADES TIEMPO"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_UT"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "UT"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableUT(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditUT.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Cost-centre concepts follow the same flow against table CCC, keyed by ID_CCC.
            Case "CCC"
                If Not (USR_SQL.AUTORIZAR_PERMISO("TBL_ADD")) Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", _
                        "Validación", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Conceptos Centro de Costo"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Concepto"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "CCC"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_CCC"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "CCC"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableCCC(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, _
                        USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, _
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        End Select
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached to an event elsewhere. It dispatches
    ''' button index 1 with the key "EE".
    ''' </summary>
    Private Sub GridLookUpEditEE_ButtonClick(ByVal sender As System.Object, ByVal e As _
                  DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Index 0 is left empty so that button keeps the editor's default behaviour. Only the
        ' button at index 1 starts the add flow.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("EE")
        End Select
    End Sub
    ''' <summary>
    ''' The second button on the units lookup adds a unit of measure.
    ''' </summary>
    Private Sub GridLookUpEditUM_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditUM.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("UNIDADES MEDIDA")
        End Select
    End Sub
    ''' <summary>
    ''' The second button on the currency lookup adds a currency.
    ''' </summary>
    Private Sub GridLookUpEditMONEDAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMONEDAS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("MONEDAS")
        End Select
    End Sub
    ''' <summary>
    ''' The second button on the supplier lookup opens the supplier entity form.
    ''' </summary>
    Private Sub GridLookUpEditPROVEEDORES_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditPROVEEDORES.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("PROVEEDORES")
        End Select
    End Sub
    ''' <summary>
    ''' The second button on the models lookup adds a model.
    ''' </summary>
    Private Sub GridLookUpEditMODELOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMODELOS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("MODELOS")
        End Select
    End Sub
    ''' <summary>
    ''' Keys.Add is the numeric keypad plus key, a keyboard shortcut for the same flow as the
    ''' lookup's second button.
    ''' </summary>
    Private Sub GridLookUpEditMONEDAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditMONEDAS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("MONEDAS")
        End If
    End Sub
    ''' <summary>
    ''' The keypad plus key on the supplier lookup starts the supplier add flow.
    ''' </summary>
    Private Sub GridLookUpEditPROVEEDORES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditPROVEEDORES.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("PROVEEDORES")
        End If
    End Sub
    ''' <summary>
    ''' The keypad plus key on the units lookup starts the unit add flow.
    ''' </summary>
    Private Sub GridLookUpEditUM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditUM.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("UNIDADES MEDIDA")
        End If
    End Sub
    ''' <summary>
    ''' The second button on the brands lookup adds a brand.
    ''' </summary>
    Private Sub GridLookUpEditMARCAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMARCAS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("MARCAS")
        End Select
    End Sub
    ''' <summary>
    ''' The keypad plus key on the models lookup starts the model add flow.
    ''' </summary>
    Private Sub GridLookUpEditMODELOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditMODELOS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("MODELOS")
        End If
    End Sub
    ''' <summary>
    ''' Returns False when another article with the same code and subrubro exists, after showing a
    ''' warning and putting focus back on the code box. Otherwise it returns True. The code is
    ''' single-quote escaped for the SQL string, while ID_SR is concatenated unquoted.
    ''' </summary>
    Function CONTROL_DUPLICADO() As Boolean
        ' In add mode, any existing row with the same code and subrubro counts as a duplicate. In
        ' edit mode, a match is only a duplicate if it belongs to a different article.
        If mbAddNewFlag = True Then
            ' An empty code is replaced by "?" so the query below always has a code to compare.
            ' The replacement stays visible in the text box.
            If Me.txtCodArticulo.Text = "" Then Me.txtCodArticulo.Text = "?"
            ' The check only runs when a subrubro is selected, because its value is placed
            ' unquoted into the WHERE clause. AndAlso skips the query when the subrubro is empty.
            If Convert.ToString(GridLookUpEditSR.EditValue) <> "" AndAlso _
            USR_SQL.CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [" & "ARTICULOS" & "] where CODIGO='" & _
            Replace(Me.txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & GridLookUpEditSR.EditValue) > 0 Then
                ' The warning only offers OK, so after it closes the code box gets focus and the
                ' method reports a duplicate.
                If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", _
                "Validación", _
             MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    Me.txtCodArticulo.Select()
                    Return False
                End If
            End If
        Else
            ' In edit mode both queries run, because And does not short-circuit. The found
            ' ID_ARTICULO is compared as text with IdRegistroActual. Example: while editing
            ' article 15 with code "A1" and subrubro 3, a match with ID 15 is the same record and
            ' passes, while a match with ID 20 is a duplicate.
            If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [" & "ARTICULOS" & "] where CODIGO='" & _
            Replace(Me.txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & GridLookUpEditSR.EditValue) > 0 And _
              USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO,ID_SR from [" & "ARTICULOS" & "] where CODIGO='" & _
            Replace(Me.txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & GridLookUpEditSR.EditValue, "ID_ARTICULO") <> _
            USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then
                ' Same warning and refocus as in add mode, returning False.
                If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", _
              "Validación", _
              MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    Me.txtCodArticulo.Select()
                    Return False
                End If
            End If
        End If
        ' Reached when no conflicting row exists, or in add mode when no subrubro is selected.
        Return True
    End Function
    ''' <summary>
    ''' Removes single quotes from the code before the check, so the stored code never contains
    ''' them. Setting e.Cancel when CONTROL_DUPLICADO returns False keeps focus in the code box
    ''' until the code and subrubro pair is unique.
    ''' </summary>
    Private Sub txtCodArticulo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
        Me.txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "")
        e.Cancel = Not CONTROL_DUPLICADO()
    End Sub
End Class
