Imports KRN_FuncionesComboBox
Imports KRN_FuncionesGrillas
Imports KRN_FuncionesGenerales
Imports USR_VariablesGlobalesProyecto
Imports SIS_FuncionesGenerales
Imports USR_SQL
Imports DevExpress.XtraEditors
''' <summary>
''' Edits one service item in the ARTICULOS table: it either inserts a new row or updates the row
''' whose ID is in the shared IdRegistroActual. On Load, the four lookup editors are filled first.
''' CreateDataTable then reads the record into the in-memory tbl and either applies add-mode
''' defaults or binds the controls to it. Saving happens only on FormClosing: F11 or the save button
''' set the flags and close the form, and the closing handler calls ACTUALIZAR_REGISTRO, which keeps
''' the form open if validation, the duplicate check or the SQL statement fails. Cost, sale price
''' and margin recompute one another, guarded by ModificaImportes, and the rubro and CCC lookups can
''' gain new entries through the shared RegistroSimple dialog.
''' </summary>
Public Class AbmItemsServicios
    ''' <summary>
    ''' In-memory copy of the record being edited. It holds the 39 columns of Campos, and in edit
    ''' mode most editors are data-bound to its first row.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' True when a new record is being created. It is set on Load from the global ModoAddSimple and
    ''' decides between INSERT and UPDATE, the duplicate rule and the defaults applied.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' When True, closing with pending changes asks the user whether to save. GUARDAR and CERRAR
    ''' clear it so their close goes through without a prompt.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' Marks that a save is pending on close. Only GUARDAR sets it to True, so closing the window
    ''' by other means finds it False.
    ''' </summary>
    Dim m_cambios As Boolean = False
    ''' <summary>
    ''' Decision taken in FormClosing on whether ACTUALIZAR_REGISTRO must run. ACTUALIZAR_REGISTRO
    ''' resets it to False whenever validation fails.
    ''' </summary>
    Dim m_guardar As Boolean = False
    Private Const NombreTabla As String = "ARTICULOS"
    ''' <summary>
    ''' Column names in table order. Index 0 is the key. INSERT, UPDATE, CreateRow and
    ''' CreateDataTable all address columns by these positions, so reordering the array changes
    ''' which value lands in which column.
    ''' </summary>
    Private Campos() As String = New String() {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", "ID_MONEDA", "ID_UM", "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", "PRECIO_COSTO", "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES", "BAJA_B", "KARDEX_B", "ID_CC", "ID_CCC"}
    Dim tblTasasIva As New DataTable("TASAS IVA")
    Dim tblRubros As New DataTable("RUBROS")
    Dim tblCC As New DataTable("CENTRO COSTO")
    Dim tblCCC As New DataTable("CCC")
    ''' <summary>
    ''' Guard for the price/margin recalculation. It starts False and becomes True only at the end
    ''' of CALCULAR_PRECIO_SUGERIDO or CALCULAR_MARGEN, so editing the sale price recalculates
    ''' nothing until one of those has run once.
    ''' </summary>
    Dim ModificaImportes As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. It lets FormClosing allow a close when nothing is to be saved.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Decides whether a user-initiated close may proceed. Closes for other reasons, such as
    ''' application shutdown, pass through untouched.
    ''' </summary>
    Private Sub AbmItemsServicios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' With changes pending (after GUARDAR), either ask the user or save directly,
            ' depending on m_confirmar.
            If m_cambios Then
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            ' Cancel keeps the form open and skips the save below, because
                            ' m_guardar keeps whatever value it had before.
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If

                If m_guardar Then
                    ' A failed save keeps the form open. m_cambios stays True and m_confirmar
                    ' stays False, so a later close tries to save again without asking.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Else
                ' Without pending changes, only a close started by CERRAR is allowed. Closing with
                ' the window's close box before CERRAR has run is refused.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Form-level shortcuts: F12 leaves without saving and F11 saves and closes, the same as the
    ''' two BOTONERA buttons.
    ''' </summary>
    Private Sub AbmItemsServicios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function TEXTO_SQL(ByVal Valor As String) As String
        Return Replace(Valor, "'", "''")
    End Function

    ''' <summary>
    ''' Returns False and focuses the code box if another ARTICULOS row already has this CODIGO
    ''' under the ID_SR found by the "SERVICIOS" lookup. Otherwise it returns True. It is called
    ''' both while the code box is validating and before saving.
    ''' </summary>
    Function CONTROL_DUPLICADO() As Boolean
        Dim ID_SR_ArchivosDTE As String
        ' The code only has to be unique among rows with this ID_SR, which is looked up by name on
        ' every call.
        ID_SR_ArchivosDTE = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "SERVICIOS", True)

        If mbAddNewFlag Then
            ' A blank code in add mode becomes "?" so the query has a value to compare. That code
            ' then fails the minimum-length rule when saving.
            If txtCodArticulo.Text = "" Then txtCodArticulo.Text = "?"
            ' In add mode, any existing row with the same code and ID_SR counts as a duplicate.
            If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [" & NombreTabla & "] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' AND ID_SR=" & ID_SR_ArchivosDTE) > 0 Then
                ' The dialog has only an OK button, so this branch always runs and the function
                ' returns False.
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If
            End If
        Else
            ' In edit mode, a match counts as a duplicate only when its ID_ARTICULO differs from
            ' IdRegistroActual, so saving a record with its own unchanged code passes.
            If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [" & NombreTabla & "] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' AND ID_SR=" & ID_SR_ArchivosDTE) > 0 And USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO,ID_SR from [" & NombreTabla & "] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' AND ID_SR=" & ID_SR_ArchivosDTE, Campos(0)) <> IdRegistroActual.ToString Then
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Routes the toolbar buttons by caption text, so changing a caption in the designer breaks the
    ''' match here.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Boton As String = e.Button.Caption
        Select Case Boton
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Leaves without saving. Clearing m_cambios and setting m_cancelar makes FormClosing allow the
    ''' close with no prompt.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Requests save-and-close. FormClosing sees pending changes with no confirmation and calls
    ''' ACTUALIZAR_REGISTRO, and a failed save cancels the close.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the IVA-rate lookup. Refrescar is passed through to CARGAR_COMBOBOX, and ADD_ITEM
    ''' passes True when it reloads a list after adding an entry.
    ''' </summary>
    Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", "TI", "Tasa de Iva", False, Refrescar)
    End Function
    Function CreateDataTableRUBROS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubro del Item", False, Refrescar)
    End Function

    ''' <summary>
    ''' Validates the form, builds one INSERT or UPDATE statement and runs it. It then stores the
    ''' saved row's ID in the shared ValorNuevoSimple. It returns False, with m_guardar cleared, on
    ''' any failed check, and False on any exception after showing its message.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' Validation order matters: empty code, then code shorter than 3 characters, then
            ' empty name, then the required lookups, then the duplicate check. The first failure
            ' stops the save.
            If txtCodArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtCodArticulo.Text.Length < 3 Then
                If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If Trim(txtArticulo.Text) = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Trimming happens only after the checks pass, and it rewrites the editors so the user
            ' sees the stored values.
            txtArticulo.Text = Trim(txtArticulo.Text)
            txtDescripcion.Text = Trim(txtDescripcion.Text)

            ' An empty description defaults to the name. For example, name "  revision " with no
            ' description stores "REVISION" as the name and "revision" as the description, because
            ' the name is uppercased only after it is copied.
            If txtDescripcion.Text = "" Then txtDescripcion.Text = txtArticulo.Text
            txtArticulo.Text = txtArticulo.Text.ToUpper
            ' An IVA rate is required only for new records, because the UPDATE below does not
            ' write ID_TI. Cost center and concept are required in both modes.
            If (mbAddNewFlag And GridLookUpEditTASAS_IVA.Text = "") Or GridLookUpEditCC.Text = "" Or GridLookUpEditCCC.Text = "" Then
                XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                m_guardar = False
                Return False
            End If

            ' Exit Function returns the default False, so FormClosing keeps the form open.
            If Not CONTROL_DUPLICADO() Then
                m_guardar = False
                Exit Function
            End If

            Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim FN As New FuncionesGenerales

            Dim sCommand As String
            ' The INSERT lists Campos(1) through Campos(38) and omits ID_ARTICULO. Each value
            ' below must stay in the same position as its column, so adding a column means adding
            ' both a name and a value at matching positions.
            If mbAddNewFlag Then
                sCommand = "insert into [" & NombreTabla & "] ("
                sCommand &= Campos(1) & ","
                sCommand &= Campos(2) & ","
                sCommand &= Campos(3) & ","
                sCommand &= Campos(4) & ","
                sCommand &= Campos(5) & ","
                sCommand &= Campos(6) & ","
                sCommand &= Campos(7) & ","
                sCommand &= Campos(8) & ","
                sCommand &= Campos(9) & ","
                sCommand &= Campos(10) & ","
                sCommand &= Campos(11) & ","
                sCommand &= Campos(12) & ","
                sCommand &= Campos(13) & ","
                sCommand &= Campos(14) & ","
                sCommand &= Campos(15) & ","
                sCommand &= Campos(16) & ","
                sCommand &= Campos(17) & ","
                sCommand &= Campos(18) & ","
                sCommand &= Campos(19) & ","
                sCommand &= Campos(20) & ","
                sCommand &= Campos(21) & ","
                sCommand &= Campos(22) & ","
                sCommand &= Campos(23) & ","
                sCommand &= Campos(24) & ","
                sCommand &= Campos(25) & ","
                sCommand &= Campos(26) & ","
                sCommand &= Campos(27) & ","
                sCommand &= Campos(28) & ","
                sCommand &= Campos(29) & ","
                sCommand &= Campos(30) & ","
                sCommand &= Campos(31) & ","
                sCommand &= Campos(32) & ","
                sCommand &= Campos(33) & ","
                sCommand &= Campos(34) & ","
                sCommand &= Campos(35) & ","
                sCommand &= Campos(36) & ","
                sCommand &= Campos(37) & ","
                sCommand &= Campos(38)
                sCommand &= ") values ("
                ' FECHA_ALTA, like the other date columns filled below, takes the date returned by
                ' DEVOLVER_FECHA_SERVER.
                sCommand &= "'" & FORMATO_FECHA(FN.DEVOLVER_FECHA_SERVER(False)) & "',"
                sCommand &= "'" & TEXTO_SQL(txtCodArticulo.Text) & "',"
                ' The stored name always carries the "S-" prefix. CreateDataTable strips known
                ' two-character prefixes when loading, and the lookup after the save searches with
                ' the prefix.
                sCommand &= "'S-" & TEXTO_SQL(txtArticulo.Text) & "',"
                sCommand &= "'" & TEXTO_SQL(txtDescripcion.Text) & "',"
                sCommand &= GridLookUpEditRUBROS.EditValue & ","
                ' Brand, model, currency and unit are not on the form. Their IDs come from fixed
                ' entries looked up by name.
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
                sCommand &= GridLookUpEditTASAS_IVA.EditValue & ","
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","
                ' COD_PROVEEDOR and UBICACION are stored empty. From here on, quantities, costs
                ' and flags not shown on the form get fixed defaults, with PROPIO_B set to 1 and
                ' KARDEX_B to 0.
                sCommand &= "'',"
                sCommand &= "'',"
                sCommand &= FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                sCommand &= FORMATO_IMPORTE(txtPVenta.Text) & ","
                sCommand &= FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                sCommand &= FORMATO_IMPORTE("0,00") & ","
                sCommand &= FORMATO_IMPORTE("0,00") & ","
                sCommand &= "'" & FORMATO_FECHA(FN.DEVOLVER_FECHA_SERVER(False)) & "',"
                sCommand &= "'" & FORMATO_FECHA(FN.DEVOLVER_FECHA_SERVER(False)) & "',"
                sCommand &= FORMATO_IMPORTE("0,00") & ","
                sCommand &= FORMATO_IMPORTE("0,00") & ","
                sCommand &= FORMATO_IMPORTE("0,00") & ","
                sCommand &= "'',"
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "SERVICIOS", True) & ","
                sCommand &= FORMATO_IMPORTE("0,00") & ","
                sCommand &= "'" & FORMATO_FECHA(FN.DEVOLVER_FECHA_SERVER(False)) & "',"
                sCommand &= "'',"
                sCommand &= "0,"
                sCommand &= "0,"
                sCommand &= "'',"
                sCommand &= "1,"
                sCommand &= USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
                sCommand &= "0,"
                ' BAJA_B comes from the suspended-item checkbox: 1 when checked, 0 otherwise.
                If CheckEditArticuloSuspendido.Checked Then
                    sCommand &= "1,"
                Else
                    sCommand &= "0,"
                End If
                sCommand &= "0,"
                sCommand &= GridLookUpEditCC.EditValue & ","
                sCommand &= GridLookUpEditCCC.EditValue
                sCommand &= ")"
            Else
                ' The UPDATE writes only code, name, description, the three prices, BAJA_B, cost
                ' center and concept. Rubro and IVA rate are not written here even though their
                ' editors are bound in edit mode.
                sCommand = "update [" & NombreTabla & "] SET "
                sCommand &= "[" & Campos(2) & "]='" & TEXTO_SQL(txtCodArticulo.Text) & "',"
                sCommand &= "[" & Campos(3) & "]='S-" & TEXTO_SQL(txtArticulo.Text) & "',"
                sCommand &= "[" & Campos(4) & "]='" & TEXTO_SQL(txtDescripcion.Text) & "',"
                sCommand &= "[" & Campos(14) & "]=" & FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                sCommand &= "[" & Campos(15) & "]=" & FORMATO_IMPORTE(txtPVenta.Text) & ","
                sCommand &= "[" & Campos(16) & "]=" & FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    sCommand &= "[" & Campos(35) & "]=1,"
                Else
                    sCommand &= "[" & Campos(35) & "]=0,"
                End If
                sCommand &= "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & ","
                sCommand &= "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue
            End If

            ' The WHERE clause is added only for updates and is keyed on ID_ARTICULO =
            ' IdRegistroActual.
            If Not mbAddNewFlag Then
                sCommand &= " WHERE " & Campos(0) & "=" & IdRegistroActual
            End If

            FN = Nothing

            ' ExecuteReader runs the statement and the reader is closed at once. The Finally block
            ' closes and disposes the connection even when execution throws, and the outer Catch
            ' then reports the error.
            Try
                cnn.Open()
                cmd = New SqlClient.SqlCommand(sCommand, cnn)
                Dim oReader As SqlClient.SqlDataReader = cmd.ExecuteReader
                oReader.Close()
            Finally
                cnn.Close()
                cnn.Dispose()
            End Try

            ' Looks up the saved row by code and prefixed name to get its ID_ARTICULO. The result
            ' goes into the shared ValorNuevoSimple, where other code can read it after the form
            ' closes.
            ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO, ARTICULO from [" & NombreTabla & "] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' and ARTICULO='S-" & TEXTO_SQL(txtArticulo.Text) & "'", "ID_ARTICULO")

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The four lookup lists are loaded before CreateDataTable, which assigns or binds their
    ''' EditValue.
    ''' </summary>
    Private Sub AbmItemsServicios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ModoAddSimple Then mbAddNewFlag = True
        CreateDataTableTasasIva(False)
        CreateDataTableRUBROS(False)
        CreateDataTableCC(False)
        CreateDataTableCCC(False)
        CreateDataTable()
    End Sub

    Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
    End Function

    Function CreateDataTableCCC(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", "CCC", "Concepto de Centro de Costo", False, Refrescar)
    End Function

    ''' <summary>
    ''' Lets the user add an entry to the rubro or CCC list without leaving the form. It requires
    ''' the TBL_ADD permission, configures the shared mRegistroSimple settings and shows
    ''' RegistroSimple modally. If the dialog leaves a non-empty ValorNuevoSimple, it reloads the
    ''' list and selects the new entry by looking up its ID from the returned name.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' ValorNuevoSimple is cleared before the dialog so that only a value set by the dialog
        ' counts as a new entry. It is cleared again afterwards so the value does not reach the
        ' next use.
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "RUBROS"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                mRegistroSimple.frmCaption = "Acción del Item"
                mRegistroSimple.frmLabel = "Acción"
                mRegistroSimple.frmNombreTabla = "RUBROS"
                mRegistroSimple.frmNombreIdRegistro = "ID_RUBRO"
                mRegistroSimple.frmNombreRegistro = "RUBRO"
                AgregaItem = True
                IdNexoItem = 0

                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple <> "" Then
                        ' The list is reloaded with Refrescar True before EditValue is set, so the
                        ' new ID is in the list when it is selected.
                        CreateDataTableRUBROS(True)
                        If ValorNuevoSimple IsNot Nothing Then
                            GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                        End If
                        ValorNuevoSimple = ""
                    End If
                End If

            Case "CCC"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                mRegistroSimple.frmCaption = "Conceptos Centro de Costo"
                mRegistroSimple.frmLabel = "Concepto"
                mRegistroSimple.frmNombreTabla = "CCC"
                mRegistroSimple.frmNombreIdRegistro = "ID_CCC"
                mRegistroSimple.frmNombreRegistro = "CCC"
                AgregaItem = True
                IdNexoItem = 0

                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple <> "" Then
                        CreateDataTableCCC(True)
                        If ValorNuevoSimple IsNot Nothing Then
                            GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                        End If
                        ValorNuevoSimple = ""
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Button index 1 of the rubro editor opens ADD_ITEM, and index 0 does nothing here.
    ''' </summary>
    Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("RUBROS")
        End Select
    End Sub

    Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
        ' The numeric-keypad plus key is a shortcut for adding a rubro.
        If e.KeyCode = Keys.Add Then ADD_ITEM("RUBROS")
    End Sub

    ''' <summary>
    ''' Sale price = cost plus margin percent of cost. For example, cost 100 and margin 30 give 100
    ''' + 100 * 0.30 = 130. An empty editor counts as 0, and with a cost of 0 or less the sale price
    ''' is left unchanged.
    ''' </summary>
    Private Sub CALCULAR_PRECIO_SUGERIDO()
        Dim PrecioC As Double
        Dim PrecioV As Double
        Dim Margen As Double

        ' The text-to-Double assignments depend on Visual Basic implicit conversion, which follows
        ' the current culture's number format.
        If txtPrecioCosto.Text <> "" Then PrecioC = txtPrecioCosto.Text
        If txtPVenta.Text <> "" Then PrecioV = txtPVenta.Text
        If txtMargenUtilidad.Text <> "" Then Margen = txtMargenUtilidad.Text

        If PrecioC > 0 Then
            PrecioV = PrecioC + (PrecioC * (Margen / 100))
        End If
        ' ModificaImportes is False while the sale price is written. It becomes True afterwards,
        ' which also enables margin recalculation from the sale price.
        ModificaImportes = False
        If PrecioC > 0 Then
            txtPVenta.Text = PrecioV.ToString
        End If
        ModificaImportes = True
    End Sub

    ''' <summary>
    ''' Margin percent = (sale - cost) / cost * 100. For example, cost 80 and sale 100 give 25. A
    ''' cost of 0 exits before dividing and leaves the margin unchanged.
    ''' </summary>
    Private Sub CALCULAR_MARGEN()
        Dim PrecioC As Double
        Dim PrecioV As Double
        Dim Margen As Double


        PrecioC = txtPrecioCosto.Text
        PrecioV = txtPVenta.Text
        Margen = txtMargenUtilidad.Text

        If PrecioC = 0 Then Exit Sub
        Margen = ((PrecioV - PrecioC) / PrecioC) * 100
        ' ModificaImportes is cleared while writing the margin, and that write raises
        ' txtMargenUtilidad_EditValueChanged, which recomputes the sale price from the new margin.
        ModificaImportes = False
        txtMargenUtilidad.Text = Margen.ToString
        ModificaImportes = True
    End Sub


    ''' <summary>
    ''' Any change to the margin, including bindings and the add-mode default, recomputes the sale
    ''' price.
    ''' </summary>
    Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargenUtilidad.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Runs when the sale price editor loses focus after validation, and only once ModificaImportes
    ''' has been enabled, turning a typed sale price into a margin.
    ''' </summary>
    Private Sub txtPVenta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPVenta.Validated
        If Not ModificaImportes Then Exit Sub
        CALCULAR_MARGEN()
    End Sub

    Private Sub txtMinutos_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Copies a fetched row into an object array in Campos order for tbl.Rows.Add. Any other table
    ''' name returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr(Campos(0)), _
                                     dr(Campos(1)), _
                                     dr(Campos(2)), _
                                     dr(Campos(3)), _
                                     dr(Campos(4)), _
                                     dr(Campos(5)), _
                                     dr(Campos(6)), _
                                     dr(Campos(7)), _
                                     dr(Campos(8)), _
                                     dr(Campos(9)), _
                                     dr(Campos(10)), _
                                     dr(Campos(11)), _
                                     dr(Campos(12)), _
                                     dr(Campos(13)), _
                                     dr(Campos(14)), _
                                     dr(Campos(15)), _
                                     dr(Campos(16)), _
                                     dr(Campos(17)), _
                                     dr(Campos(18)), _
                                     dr(Campos(19)), _
                                     dr(Campos(20)), _
                                     dr(Campos(21)), _
                                     dr(Campos(22)), _
                                     dr(Campos(23)), _
                                     dr(Campos(24)), _
                                     dr(Campos(25)), _
                                     dr(Campos(26)), _
                                     dr(Campos(27)), _
                                     dr(Campos(28)), _
                                     dr(Campos(29)), _
                                     dr(Campos(30)), _
                                     dr(Campos(31)), _
                                     dr(Campos(32)), _
                                     dr(Campos(33)), _
                                     dr(Campos(34)), _
                                     dr(Campos(35)), _
                                     dr(Campos(36)), _
                                     dr(Campos(37)), _
                                     dr(Campos(38))}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the 39 typed columns of tbl in Campos order, loads the record and either applies
    ''' add-mode defaults or fills and binds the editors. It returns tbl in every case, with errors
    ''' reported through PROCESAR_ERROR rather than thrown.
    ''' </summary>
    Function CreateDataTable() As DataTable
        'creo la tabla en memoria
        Dim i As Integer = 0
        ' If the columns already exist, the first Add throws a duplicate-name exception. The Catch
        ' then leaves the table as it is and continues to the query.
        Try
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Date))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
        Catch
            Err.Clear()
        End Try

        Dim sCommand As String
        ' Add mode queries ID_ARTICULO = 0 instead of a real record, so the defaults below are
        ' used rather than stored values.
        If mbAddNewFlag Then
            sCommand = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            sCommand = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & IdRegistroActual
        End If

        Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(sCommand, cnn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                ' A failed open is shown to the user, and the state check below then skips the
                ' fill.
                cnn.Open()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            If cnn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cnn.Close()
                    Dim J As Integer = 0
                    For J = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(J)))
                    Next

                    ' New records start with the IVA rate whose TI is "21", the "N/A" rubro, cost
                    ' center and concept, and the margin from the ARTMAR system parameter. Setting
                    ' the margin triggers the sale-price recalculation.
                    If mbAddNewFlag Then
                        'seteo la tasa de iva 21 %
                        GridLookUpEditTASAS_IVA.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                        GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
                        txtMargenUtilidad.Text = FORMATO_IMPORTE(PARAMETRO_SISTEMA("ARTMAR"))
                        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)
                    Else
                        ' Edit mode reads row 0, so when no row matches IdRegistroActual the
                        ' indexing throws and the inner Catch reports it.
                        txtCodArticulo.Text = tbl.Rows(0)("CODIGO").ToString

                        ' A name starting with one of the known two-character prefixes is shown
                        ' without it, for example "S-REVISION" appears as "REVISION". Because the
                        ' save always prepends "S-", a record loaded as "C-X" is stored as "S-X".
                        Dim TX As String = Strings.Left(tbl.Rows(0)("ARTICULO").ToString, 2)
                        Select Case TX
                            Case "C-", "R-", "M-", "O-", "S-"
                                txtArticulo.Text = (tbl.Rows(0)("ARTICULO").ToString).Substring(2, Len(tbl.Rows(0)("ARTICULO").ToString) - 2)
                            Case Else
                                ' Only names without a known prefix are bound to the column.
                                ' Stripped names are copied into the editor instead of being
                                ' bound.
                                txtArticulo.DataBindings.Add("EditValue", tbl, Campos(3))
                        End Select


                        txtDescripcion.Text = tbl.Rows(0)("DESCRIPCION").ToString
                        GridLookUpEditRUBROS.DataBindings.Add("EditValue", tbl, Campos(5))
                        txtPrecioCosto.DataBindings.Add("EditValue", tbl, Campos(14))
                        GridLookUpEditTASAS_IVA.DataBindings.Add("EditValue", tbl, Campos(10))
                        txtMargenUtilidad.DataBindings.Add("EditValue", tbl, Campos(16))
                        txtPVenta.DataBindings.Add("EditValue", tbl, Campos(15))

                        ' BAJA_B is read as a Boolean to set the suspended checkbox, which the
                        ' save turns back into 1 or 0.
                        If tbl.Rows(0)("BAJA_B") Then
                            CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                        Else
                            CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                        End If

                        GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(37))
                        GridLookUpEditCCC.DataBindings.Add("EditValue", tbl, Campos(38))

                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnn.Dispose()

        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Apostrophes are removed from the code before the duplicate check. Cancelling keeps focus in
    ''' the code box while the code is a duplicate.
    ''' </summary>
    Private Sub txtCodArticulo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
        txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "")
        e.Cancel = Not CONTROL_DUPLICADO()
    End Sub

    ''' <summary>
    ''' Button index 1 of the concept editor opens ADD_ITEM for CCC, and index 0 does nothing here.
    ''' </summary>
    Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("CCC")
        End Select
    End Sub

    Private Sub GridLookUpEditCCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCCC.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("CCC")
    End Sub

    ''' <summary>
    ''' Editing the cost recomputes the sale price from the current margin.
    ''' </summary>
    Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecioCosto.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub
End Class
