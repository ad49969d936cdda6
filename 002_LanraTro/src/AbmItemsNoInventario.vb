' Edits one row of the ARTICULOS table. Load reads the global add-mode flag, fills four lookup
' editors and then calls CreateDataTable, which either presets defaults for a new row or loads the
' row whose id is in IdRegistroActual and binds or copies its fields into the editors. Saving
' happens only while the form closes. GUARDAR and CERRAR set the m_ flags and call Close.
' FormClosing then decides whether to run ACTUALIZAR_REGISTRO, which validates the editors, checks
' for a duplicate code, builds an INSERT or UPDATE and leaves the saved id in ValorNuevoSimple.
' Cost, margin and sale price recompute one another through their change events.
Imports DevExpress.XtraEditors

Public Class AbmItemsNoInventario

    ''' <summary>
    ''' Skins are enabled only after InitializeComponent, so the designer-created controls already
    ''' exist when the skin manager is switched on.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Gets its schema from CreateDataTable and holds at most the row read for IdRegistroActual. In
    ''' edit mode the bound editors point at this table, not at the database.
    ''' </summary>
    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Set only in Load from ModoAddSimple and never reset. It picks the INSERT or UPDATE path, the
    ''' duplicate-check path and the id that CreateDataTable queries.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    ''' <summary>
    ''' m_confirmar decides whether FormClosing asks the user, m_cambios whether there is anything
    ''' to save, and m_guardar holds the outcome. In this class only GUARDAR sets m_cambios to True.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False

    ''' <summary>
    ''' Acts only on a close started by the user. With m_cambios False and m_cancelar False the
    ''' close is cancelled, so the window's close box does nothing until F11, F12 or a toolbar
    ''' button has set the flags.
    ''' </summary>
    Private Sub AbmItemsNoInventario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' YesNoCancel can return only Yes, No or Cancel, so the Abort/Ignore/Retry
                    ' case never matches. Cancel keeps the form open and leaves m_guardar
                    ' unchanged.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                        Case Windows.Forms.DialogResult.Abort, Windows.Forms.DialogResult.Ignore, Windows.Forms.DialogResult.Retry
                    End Select
                Else
                    m_guardar = True
                End If

                ' A failed save returns False, from a validation message, a duplicate or an
                ' exception, and that cancels the close so the user can correct the data while
                ' still in the form.
                If m_guardar Then

                    Dim val_1_busqueda As Boolean = ACTUALIZAR_REGISTRO()
                    If Not val_1_busqueda Then e.Cancel = True

                End If
            Else
                ' With nothing to save, the close goes through only if CERRAR set m_cancelar.
                If Not m_cancelar Then e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles F12 as exit without saving and F11 as save and close. A form-level KeyDown sees keys
    ''' typed into child editors only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub AbmItemsNoInventario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    ''' <summary>
    ''' Returns False and moves focus back to the code box when another ARTICULOS row already has
    ''' the same CODIGO and the same ID_SR value. Called before every save and whenever the code box
    ''' is validated.
    ''' </summary>
    Public Function CONTROL_DUPLICADO() As Boolean
        Dim dato_guardia As String
        Dim cantidad As Integer
        Dim val_registro_usr As String

        Dim val_defecto As String
        ' The same SUBRUBROS lookup is written into the ID_SR column by the INSERT, so the
        ' duplicate check covers exactly the ID_SR value that new rows receive.
        val_defecto = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True)


        If mbAddNewFlag Then

            ' In add mode an empty code becomes "?". Leaving the box empty therefore shows "?",
            ' and the save later rejects it because its length, 1, is below the minimum of 3.
            If txtCodArticulo.Text = "" Then txtCodArticulo.Text = "?"
            ' Single quotes are doubled so the code stays one SQL literal, e.g. AB'C becomes
            ' 'AB''C' in the query.
            dato_guardia = "Select CODIGO,ID_SR from [ARTICULOS] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & val_defecto
            cantidad = USR_SQL.CANTIDAD_REGISTROS(dato_guardia)

            ' A new row has no id yet, so in add mode any match at all counts as a duplicate.
            If cantidad > 0 Then
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If
            End If
        Else

            dato_guardia = "Select CODIGO,ID_SR from [ARTICULOS] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & val_defecto
            cantidad = USR_SQL.CANTIDAD_REGISTROS(dato_guardia)
            ' In edit mode a match is allowed when it is the record being edited. ID_ARTICULO
            ' comes back as text and is compared with IdRegistroActual as text: editing id 15 with
            ' a match whose id is "15" passes, while a match with id "22" is rejected.
            val_registro_usr = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO,ID_SR from [ARTICULOS] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & val_defecto, "ID_ARTICULO")

            If cantidad > 0 And val_registro_usr <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then

                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If

            End If

        End If

        Return True
    End Function

    ''' <summary>
    ''' Dispatches by caption text, so changing a button caption in the designer disconnects that
    ''' button from GUARDAR or CERRAR.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim label = e.Button.Caption
        If label = "(F11) Guardar y Cerrar" Then
            GUARDAR()
        ElseIf label = "(F12) Salir" Then
            CERRAR()
        End If
    End Sub

    ''' <summary>
    ''' Clears m_cambios so FormClosing skips saving, and sets m_cancelar so the no-changes branch
    ''' lets the close through.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' With m_cambios True and m_confirmar False, FormClosing saves without asking. If
    ''' ACTUALIZAR_REGISTRO fails the close is cancelled and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    'DECLARACIONES COMBO TASAS_IVAS -----------
    Private tblTasasIva As New DataTable("TASAS IVA")
    ''' <summary>
    ''' Each CreateDataTable wrapper passes its own table, editor, source table name, id column,
    ''' display column and caption to CARGAR_COMBOBOX. Load passes Refrescar False. ADD_ITEM passes
    ''' True for RUBROS and CCC after RegistroSimple adds an entry.
    ''' </summary>
    Public Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableTasasIva = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", "TI", "Tasa de Iva", False, Refrescar)
    End Function
    'DECLARACIONES COMBO CENTRO COSTO---------------
    Private tblCC As New DataTable("CENTRO COSTO")
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
    End Function
    'DECLARACIONES COMBO CCC---------------
    Private tblCCC As New DataTable("CCC")
    Public Function CreateDataTableCCC(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableCCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", "CCC", "Concepto de Centro de Costo", False, Refrescar)
    End Function
    'DECLARACIONES COMBO RUBROS-----------
    Private tblRubros As New DataTable("RUBROS")
    Public Function CreateDataTableRUBROS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableRUBROS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubro del Item", False, Refrescar)
    End Function


    ''' <summary>
    ''' Validates in a fixed order, and the first failure shows a message, sets m_guardar False and
    ''' returns False. It then normalises the text fields, checks for duplicates, writes the row and
    ''' stores the saved id. Any exception is shown and also returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try
            m_guardar = True

            If txtCodArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' "AB" fails here and "ABC" passes. A "?" left by CONTROL_DUPLICADO also stops here.
            If txtCodArticulo.Text.Length < 3 Then
                If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Trim makes a name made only of spaces count as missing.
            If Trim(txtArticulo.Text) = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtArticulo.Focus()
                    m_guardar = False
                    Return False

                End If
            End If

            ' The trimming and uppercasing change the visible editors and stay even if a later
            ' check fails. A name of " tornillo " with an empty description gives the description
            ' "tornillo", because it is copied before uppercasing, and the name "TORNILLO".
            txtArticulo.Text = Trim(txtArticulo.Text)
            txtDescripcion.Text = Trim(txtDescripcion.Text)

            If txtDescripcion.Text = "" Then
                txtDescripcion.Text = txtArticulo.Text
            End If

            txtArticulo.Text = txtArticulo.Text.ToUpper

            ' RUBROS is not required here. In add mode CreateDataTable presets it.
            If GridLookUpEditTASAS_IVA.Text = "" Or GridLookUpEditCC.Text = "" Or GridLookUpEditCCC.Text = "" Then
                XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                m_guardar = False
                Return False
            End If

            ' Exit Function returns the Boolean default False, which FormClosing treats as a
            ' failed save.
            If Not CONTROL_DUPLICADO() Then
                m_guardar = False
                Exit Function
            End If

            Dim Qy As String
            Dim sqlConn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlRd As SqlClient.SqlDataReader

            Dim funciones_generales As New KRN_FuncionesGenerales.FuncionesGenerales
            ' The column list is Campos(1) through Campos(38), leaving out Campos(0). The VALUES
            ' below give exactly 38 entries in the same order, so adding or moving a column means
            ' changing Campos, this list and the values together.
            If mbAddNewFlag Then

                Qy = "insert into [ARTICULOS] ("
                Qy = Qy & Campos(1) & ","
                Qy = Qy & Campos(2) & ","
                Qy = Qy & Campos(3) & ","
                Qy = Qy & Campos(4) & ","
                Qy = Qy & Campos(5) & ","
                Qy = Qy & Campos(6) & ","
                Qy = Qy & Campos(7) & ","
                Qy = Qy & Campos(8) & ","
                Qy = Qy & Campos(9) & ","
                Qy = Qy & Campos(10) & ","
                Qy = Qy & Campos(11) & ","
                Qy = Qy & Campos(12) & ","
                Qy = Qy & Campos(13) & ","
                Qy = Qy & Campos(14) & ","
                Qy = Qy & Campos(15) & ","
                Qy = Qy & Campos(16) & ","
                Qy = Qy & Campos(17) & ","
                Qy = Qy & Campos(18) & ","
                Qy = Qy & Campos(19) & ","
                Qy = Qy & Campos(20) & ","
                Qy = Qy & Campos(21) & ","
                Qy = Qy & Campos(22) & ","
                Qy = Qy & Campos(23) & ","
                Qy = Qy & Campos(24) & ","
                Qy = Qy & Campos(25) & ","
                Qy = Qy & Campos(26) & ","
                Qy = Qy & Campos(27) & ","
                Qy = Qy & Campos(28) & ","
                Qy = Qy & Campos(29) & ","
                Qy = Qy & Campos(30) & ","
                Qy = Qy & Campos(31) & ","
                Qy = Qy & Campos(32) & ","
                Qy = Qy & Campos(33) & ","
                Qy = Qy & Campos(34) & ","
                Qy = Qy & Campos(35) & ","
                Qy = Qy & Campos(36) & ","
                Qy = Qy & Campos(37) & ","
                Qy = Qy & Campos(38)

                Qy = Qy & ") values ("

                ' FECHA_ALTA takes the server date through DEVOLVER_FECHA_SERVER and FORMATO_FECHA
                ' and is quoted as a literal. ULT_FECHA_COSTO, ULT_FECHA_VENTA and
                ' FECHA_PUBLICACION below get the same value.
                Qy = Qy & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(funciones_generales.DEVOLVER_FECHA_SERVER(False)) & "',"
                ' Only CODIGO, ARTICULO and DESCRIPCION go in as parameters, filled just before
                ' execution. Every other value is concatenated into the SQL text.
                Qy = Qy & "@CODIGO,"
                Qy = Qy & "@ARTICULO,"
                Qy = Qy & "@DESCRIPCION,"
                ' Lookup EditValues are written unquoted, so each one must hold a numeric id when
                ' this runs.
                Qy = Qy & "" & GridLookUpEditRUBROS.EditValue & ","
                ' Each DEVOLUCION_PRIMARIA call is given a table, a display column, an id column
                ' and a fixed display text, and its result is spliced in unquoted as that column's
                ' value.
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
                Qy = Qy & "" & GridLookUpEditTASAS_IVA.EditValue & ","
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","
                Qy = Qy & "'',"
                Qy = Qy & "'',"
                ' User amounts pass through FORMATO_IMPORTE. Zero amounts are sent as the text
                ' "0,00" through the same formatter, so they follow the same number format.
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPVenta.Text) & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                Qy = Qy & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(funciones_generales.DEVOLVER_FECHA_SERVER(False)) & "',"
                Qy = Qy & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(funciones_generales.DEVOLVER_FECHA_SERVER(False)) & "',"
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                Qy = Qy & "'',"
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True) & ","
                Qy = Qy & "" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                Qy = Qy & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(funciones_generales.DEVOLVER_FECHA_SERVER(False)) & "',"
                Qy = Qy & "'',"
                Qy = Qy & "0," 'VALOR_WEB
                Qy = Qy & "0," 'PUBLICAR_B
                Qy = Qy & "'',"
                Qy = Qy & "1," 'PROPIO_B
                Qy = Qy & "" & USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
                Qy = Qy & "0," 'UNIDADES
                ' BAJA_B is written as 1 or 0 from the suspended check box.
                If CheckEditArticuloSuspendido.Checked Then
                    Qy = Qy & "1,"
                Else
                    Qy = Qy & "0,"
                End If
                Qy = Qy & "0," 'KARDEX_B
                Qy = Qy & "" & GridLookUpEditCC.EditValue & ","
                Qy = Qy & "" & GridLookUpEditCCC.EditValue

                Qy = Qy & ")"

            Else
                ' The UPDATE writes only CODIGO, ARTICULO, DESCRIPCION, ID_TI, the three prices,
                ' BAJA_B, ID_CC and ID_CCC. ID_RUBRO, Campos(5), is not in the SET list, so a
                ' rubro changed while editing is not written by this statement.
                Qy = "update [ARTICULOS] SET "
                Qy = Qy & "[" & Campos(2) & "]=@CODIGO,"
                Qy = Qy & "[" & Campos(3) & "]=@ARTICULO,"
                Qy = Qy & "[" & Campos(4) & "]=@DESCRIPCION,"
                Qy = Qy & "" & "[" & Campos(10) & "]=" & GridLookUpEditTASAS_IVA.EditValue & ","
                Qy = Qy & "[" & Campos(14) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                Qy = Qy & "[" & Campos(15) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPVenta.Text) & ","
                Qy = Qy & "[" & Campos(16) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","

                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    Qy = Qy & "[" & Campos(35) & "]=1,"
                Else
                    Qy = Qy & "[" & Campos(35) & "]=0,"
                End If
                Qy = Qy & "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & ","
                Qy = Qy & "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue
            End If

            If mbAddNewFlag Then
            Else
                ' Only the UPDATE gets a WHERE clause, which limits it to the row with the id in
                ' IdRegistroActual.
                Qy = Qy & " WHERE " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual
            End If

            funciones_generales = Nothing

            ' If Open or execution throws, Finally still disposes the connection, and the outer
            ' Catch shows the message and returns False.
            Try
                sqlConn.Open()
                sqlCmd = New SqlClient.SqlCommand(Qy, sqlConn)
                sqlCmd.Parameters.AddWithValue("@CODIGO", txtCodArticulo.Text)
                ' ARTICULO is always stored with "C-" in front, so "TORNILLO" is saved as
                ' "C-TORNILLO". CreateDataTable strips such a prefix again when loading.
                sqlCmd.Parameters.AddWithValue("@ARTICULO", "C-" & txtArticulo.Text)
                sqlCmd.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text)
                sqlRd = sqlCmd.ExecuteReader()
                sqlConn.Close()
            Finally
                sqlConn.Dispose()
            End Try

            ' Reads back ID_ARTICULO by code and the prefixed name and leaves it in
            ' ValorNuevoSimple, the same global slot ADD_ITEM reads after RegistroSimple closes.
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO, ARTICULO from [ARTICULOS] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' and ARTICULO='" & "C-" & Replace(txtArticulo.Text, "'", "''") & "'", "ID_ARTICULO")

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' mbAddNewFlag has to be set before CreateDataTable, which uses it to choose the query and the
    ''' presets. The lookup editors are filled first so the preset and bound EditValues have data to
    ''' match.
    ''' </summary>
    Private Sub AbmItemsNoInventario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True

        CreateDataTableTasasIva(False)
        CreateDataTableRUBROS(False)
        CreateDataTableCC(False)
        CreateDataTableCCC(False)
        CreateDataTable()

        ' For codes beginning "C-X" or "R-X", the code editor and the VAT lookup are locked.
        If txtCodArticulo.Text.StartsWith("C-X") Or txtCodArticulo.Text.StartsWith("R-X") Then
            txtCodArticulo.Enabled = False
            GridLookUpEditTASAS_IVA.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills the global mRegistroSimple descriptor for the chosen table, opens RegistroSimple
    ''' modally and, if it returned a text in ValorNuevoSimple, reloads that lookup and selects the
    ''' entry whose id matches the text. For any other table name only the two globals at the top
    ''' are reset.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "RUBROS"
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Acción del Item"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Acción"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "RUBROS"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_RUBRO"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "RUBRO"
                    USR_VariablesGlobalesProyecto.AgregaItem = True
                    USR_VariablesGlobalesProyecto.IdNexoItem = 0

                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                    ' Dispose runs after the modal dialog closes, so the next use of the
                    ' RegistroSimple default instance builds a new form.
                    RegistroSimple.ShowDialog() : RegistroSimple.Dispose()

                    ' An empty ValorNuevoSimple means the dialog closed without adding an entry,
                    ' so the lookup is neither reloaded nor changed.
                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                    CreateDataTableRUBROS(True)
                    If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing Then
                        GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                    End If
                    ' Reset to empty after use, as at the start, so later readers of the global
                    ' see no stale value.
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                End If

            ' Follows the RUBROS branch step for step for the CCC table and the CCC lookup.
            Case "CCC"
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Conceptos Centro de Costo"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Concepto"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "CCC"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_CCC"
                    USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "CCC"
                    USR_VariablesGlobalesProyecto.AgregaItem = True
                    USR_VariablesGlobalesProyecto.IdNexoItem = 0

                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog() : RegistroSimple.Dispose()

                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                    CreateDataTableCCC(True)
                    If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing Then
                        GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                    End If
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                End If


        End Select

    End Sub

    ''' <summary>
    ''' Button index 1 opens ADD_ITEM, and index 0 takes no action in this handler.
    ''' </summary>
    Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("RUBROS")
        End Select
    End Sub

    Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = Keys.Add Then ADD_ITEM("RUBROS")
    End Sub

    ''' <summary>
    ''' Suggested sale price = cost + cost × margin / 100, e.g. cost 100 and margin 30 give 130. A
    ''' cost of zero or less leaves the sale price as typed.
    ''' </summary>
    Private Sub CALCULAR_PRECIO_SUGERIDO()
        Dim i_PRECIO_COSTO As Double
        Dim i_PRECIO_VENTA As Double
        Dim i_MARGEN_UTILIDAD As Double

        ' CDbl reads the formatted text with the current culture and throws on text it cannot
        ' parse, such as an empty box, so such text leaves the price as is.
        If Not IsNumeric(txtPrecioCosto.Text) OrElse Not IsNumeric(txtPVenta.Text) OrElse Not IsNumeric(txtMargenUtilidad.Text) Then Exit Sub
        i_PRECIO_COSTO = CDbl(txtPrecioCosto.Text)
        i_PRECIO_VENTA = CDbl(txtPVenta.Text)
        i_MARGEN_UTILIDAD = CDbl(txtMargenUtilidad.Text)

        If CDbl(txtPrecioCosto.Text) > 0 Then _
        i_PRECIO_VENTA = i_PRECIO_COSTO + (i_PRECIO_COSTO * (i_MARGEN_UTILIDAD / 100))

        ' ModificaImportes is lowered while the sale price is written and raised after, so the
        ' first completed pass is what enables CALCULAR_MARGEN in txtPVenta_Validated.
        ModificaImportes = False

        If CDbl(txtPrecioCosto.Text) > 0 Then _
        txtPVenta.Text = i_PRECIO_VENTA.ToString

        ModificaImportes = True
    End Sub

    ''' <summary>
    ''' Recomputes margin = (sale − cost) / cost × 100, e.g. cost 80 and sale 100 give 25. It
    ''' returns early when cost is zero or less, which avoids dividing by zero.
    ''' </summary>
    Private Sub CALCULAR_MARGEN()
        Dim i_PRECIO_COSTO As Double
        Dim i_PRECIO_VENTA As Double
        Dim i_MARGEN_UTILIDAD As Double

        i_PRECIO_COSTO = CDbl(txtPrecioCosto.Text)
        i_PRECIO_VENTA = CDbl(txtPVenta.Text)
        i_MARGEN_UTILIDAD = CDbl(txtMargenUtilidad.Text)

        If i_PRECIO_COSTO <= 0 Then Exit Sub

        i_MARGEN_UTILIDAD = (i_PRECIO_VENTA - i_PRECIO_COSTO) / i_PRECIO_COSTO * 100

        ModificaImportes = False
        ' Writing the margin fires txtMargenUtilidad_EditValueChanged, which does not check
        ' ModificaImportes. CALCULAR_PRECIO_SUGERIDO therefore recomputes the sale price from the
        ' new margin: 80 + 80 × 25 / 100 = 100.
        txtMargenUtilidad.Text = i_MARGEN_UTILIDAD.ToString
        ModificaImportes = True
    End Sub

    Private Sub txtHoras_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Also fires when CreateDataTable presets or binds the margin, which is what first raises
    ''' ModificaImportes.
    ''' </summary>
    Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargenUtilidad.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Validated fires when focus leaves the sale price, not on every keystroke. Until
    ''' ModificaImportes is True, a typed sale price does not change the margin.
    ''' </summary>
    Private Sub txtPVenta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPVenta.Validated
        If Not ModificaImportes Then Exit Sub
        CALCULAR_MARGEN()
    End Sub

    Private Sub txtMinutos_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub


    ''' <summary>
    ''' Starts False and becomes True at the end of each price or margin write.
    ''' </summary>
    Private ModificaImportes As Boolean = False

    ''' <summary>
    ''' Holds 39 column names, index 0 ID_ARTICULO through 38 ID_CCC. The INSERT, the UPDATE, the
    ''' schema in CreateDataTable and CreateRow all address columns by these indexes, so the order
    ''' must not change alone.
    ''' </summary>
    Private Campos() As String = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", "ID_MONEDA", "ID_UM", "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", "PRECIO_COSTO", "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES", "BAJA_B", "KARDEX_B", "ID_CC", "ID_CCC"}

    Const NombreTabla As String = "ARTICULOS"

    ''' <summary>
    ''' Copies the 39 columns by name, in Campos order, into an array for tbl.Rows.Add. The order of
    ''' columns in the query result does not matter, but each name must be present. Any other table
    ''' name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15)), dr(Campos(16)), dr(Campos(17)), dr(Campos(18)), dr(Campos(19)), dr(Campos(20)), dr(Campos(21)), dr(Campos(22)), dr(Campos(23)), dr(Campos(24)), dr(Campos(25)), dr(Campos(26)), dr(Campos(27)), dr(Campos(28)), dr(Campos(29)), dr(Campos(30)), dr(Campos(31)), dr(Campos(32)), dr(Campos(33)), dr(Campos(34)), dr(Campos(35)), dr(Campos(36)), dr(Campos(37)), dr(Campos(38))}
        End Select
        Return Nothing
    End Function

    Public Function CreateDataTable() As DataTable
        Dim i, m As Integer


        ' A repeated call would hit a column name already in tbl, and Columns.Add throws on
        ' duplicates. The Catch drops that error and keeps the first schema.
        Try
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Date)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1 'COD_PROVEEDOR
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1 'UBICACION
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'PRECIO_COSTO
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'PRECIO_VENTA 
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'MARGEN_UTILIDAD 
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'PUNTO_PEDIDO 
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'INDICE_ROTACION 
            tbl.Columns.Add(Campos(m), GetType(Date)) : m = m + 1 'ULT_FECHA_COSTO 
            tbl.Columns.Add(Campos(m), GetType(Date)) : m = m + 1 'ULT_FECHA_VENTA 
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'EXISTENCIA_MINIMA
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'EXISTENCIA_REAL
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'EXISTENCIA_DISPONIBLE
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1 'NRO_SERIE
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1 'ID_SR
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'COSTO_REPOSICION
            tbl.Columns.Add(Campos(m), GetType(Date)) : m = m + 1 'FECHA_PUBLICACION
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1 'INFO_WEB
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'VALOR_WEB
            tbl.Columns.Add(Campos(m), GetType(Boolean)) : m = m + 1 'PUBLICAR_B
            tbl.Columns.Add(Campos(m), GetType(String)) : m = m + 1 'GUID
            tbl.Columns.Add(Campos(m), GetType(Boolean)) : m = m + 1 'PROPIO_B
            tbl.Columns.Add(Campos(m), GetType(Integer)) : m = m + 1 'ID_UT
            tbl.Columns.Add(Campos(m), GetType(Double)) : m = m + 1 'UNIDADES
            tbl.Columns.Add(Campos(m), GetType(Boolean)) : m = m + 1 'BAJA_B
            tbl.Columns.Add(Campos(m), GetType(Boolean)) : m = m + 1 'KARDEX_B
            ' The last Add has no increment after it, so m ends at 38, the last index of Campos.
            tbl.Columns.Add(Campos(m), GetType(Integer)) 'ID_CC
            m = m + 1
            tbl.Columns.Add(Campos(m), GetType(Integer)) 'ID_CCC
        Catch
            Err.Clear()
        End Try

        Dim cs As String
        If mbAddNewFlag Then
            ' Add mode asks for id 0, so unless a row has that id, tbl stays empty and only the
            ' presets below apply.
            cs = "Select * from [ARTICULOS] where " & Campos(0) & "=0"
        Else
            cs = "Select * from [ARTICULOS] where " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual
        End If
        Dim cb As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        Dim dp As New SqlClient.SqlDataAdapter(cs, cb)

        Dim ds As New DataSet("consulta")
        Try
            Try
                ' A failed Open is reported. The state check below then skips loading, and the
                ' fields keep their designer values.
                cb.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' Loading continues only if Open succeeded.
            If Not cb.State = ConnectionState.Open Then
            Else

                Try
                    dp.Fill(ds, "consulta")
                    Dim sigla As String
                    ' The connection is closed right after Fill, before rows are copied and
                    ' editors are touched.
                    cb.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
                    Next

                    ' Add mode presets the lookups from fixed display texts and the margin from
                    ' system parameter ARTMAR. Setting the margin fires the price recompute.
                    If mbAddNewFlag Then
                        GridLookUpEditTASAS_IVA.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                        GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
                        txtMargenUtilidad.Text = SIS_FuncionesGenerales.FORMATO_IMPORTE(USR_SQL.PARAMETRO_SISTEMA("ARTMAR"))
                        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)
                    Else
                        ' Edit mode expects the row to exist. A missing row throws, and
                        ' PROCESAR_ERROR reports it.
                        txtCodArticulo.Text = tbl.Rows(0)("CODIGO").ToString

                        ' A name starting with "C-", "R-", "M-", "O-" or "S-" is shown without
                        ' those two characters as plain, unbound text. Any other name is bound as
                        ' stored. Because saving adds "C-", a name loaded as "M-PANEL" is written
                        ' back as "C-PANEL".
                        sigla = Strings.Left(tbl.Rows(0)("ARTICULO").ToString, 2)

                        Select Case sigla
                            Case "C-", "R-", "M-", "O-", "S-"
                                txtArticulo.Text = tbl.Rows(0)("ARTICULO").ToString.Substring(2, Len(tbl.Rows(0)("ARTICULO").ToString) - 2)
                            Case Else
                                txtArticulo.DataBindings.Add("EditValue", tbl, Campos(3))
                        End Select

                        ' The code, shortened name, description and suspended flag are copied
                        ' once. The other editors are bound to tbl's first row.
                        txtDescripcion.Text = tbl.Rows(0)("DESCRIPCION").ToString
                        GridLookUpEditRUBROS.DataBindings.Add("EditValue", tbl, Campos(5))
                        txtPrecioCosto.DataBindings.Add("EditValue", tbl, Campos(14))
                        GridLookUpEditTASAS_IVA.DataBindings.Add("EditValue", tbl, Campos(10))
                        txtMargenUtilidad.DataBindings.Add("EditValue", tbl, Campos(16))
                        txtPVenta.DataBindings.Add("EditValue", tbl, Campos(15))
                        If tbl.Rows(0)("BAJA_B") Then
                            CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                        Else
                            CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                        End If
                        GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(37))
                        GridLookUpEditCCC.DataBindings.Add("EditValue", tbl, Campos(38))

                    End If

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)


                End Try
            End If
            ' Disposal here is skipped when an exception escapes to the outer Catch.
            cb.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try
        Return tbl
    End Function

    ''' <summary>
    ''' Removes every single quote from the code, so "AB'C" becomes "ABC". It then keeps focus in
    ''' the box while CONTROL_DUPLICADO reports a duplicate, and in add mode an empty box turns into
    ''' "?".
    ''' </summary>
    Private Sub txtCodArticulo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
        txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "", 1, , CompareMethod.Binary)
        e.Cancel = Not CONTROL_DUPLICADO()
    End Sub

    ''' <summary>
    ''' Index 1 opens ADD_ITEM for CCC, as the RUBROS editor does for its table.
    ''' </summary>
    Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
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
    ''' Set only by CERRAR. FormClosing reads it when there is nothing to save.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Each cost change recomputes the suggested sale price with the current margin.
    ''' </summary>
    Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecioCosto.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

End Class
