' Edits one item of the "OTROS" subgroup in the ARTICULOS table: it either creates a new row or
' changes the row whose key is IdRegistroActual. On load the four lookup editors are filled first,
' then CreateDataTable reads the row into tbl and either binds the controls to it or fills in
' defaults for a new item. The form is closed through GUARDAR or CERRAR, which set the flags
' m_cambios, m_confirmar, m_guardar and m_cancelar; the FormClosing handler reads those flags to
' decide whether ACTUALIZAR_REGISTRO runs and whether the close is cancelled. ACTUALIZAR_REGISTRO
' validates the fields, checks for a duplicate code within the subgroup, runs an insert or an
' update, and leaves the saved id in ValorNuevoSimple. Cost, margin and sale price are kept in
' step by two calculations that use ModificaImportes to avoid feeding back into each other.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class AbmItemsOtrosCoceptos

    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Holds the single ARTICULOS row being edited. CreateDataTable adds its columns in Campos
    ''' order, and in edit mode the controls bind to it.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' True when a new item is being created. It is only set from ModoAddSimple on load, and it
    ''' chooses insert or update, which row is read, and how duplicates are judged.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' When True, closing with pending changes asks whether to save. GUARDAR and CERRAR both clear
    ''' it, so the question appears only on other closes.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' Closing tries to save only when this is True. Within this class only GUARDAR sets it.
    ''' </summary>
    Dim m_cambios As Boolean = False
    ''' <summary>
    ''' Result of the save question or of GUARDAR. ACTUALIZAR_REGISTRO sets it back to False on each
    ''' validation failure.
    ''' </summary>
    Dim m_guardar As Boolean = False
    Const NombreTabla = "ARTICULOS"
    ''' <summary>
    ''' Column names in table order. Every use is by position (0 is the key, 5 the rubro, 10 the tax
    ''' rate, 14 to 16 cost, price and margin, 35 BAJA_B, 37 and 38 the cost centres). Reordering
    ''' this array would shift the insert, the update, CreateRow and CreateDataTable all at once.
    ''' </summary>
    Dim Campos() As String = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", "ID_MONEDA", "ID_UM", "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", "PRECIO_COSTO", "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES", "BAJA_B", "KARDEX_B", "ID_CC", "ID_CCC"}
    Dim tblTasasIva As New DataTable("TASAS IVA")
    Dim tblRubros As New DataTable("RUBROS")
    Dim tblCC As New DataTable("CENTRO COSTO")
    Dim tblCCC As New DataTable("CCC")
    ''' <summary>
    ''' False while a calculation writes a price field, so txtPVenta_Validated does not recompute
    ''' the margin from a value the code just wrote. It starts False, so leaving the price field
    ''' does nothing until one calculation has run.
    ''' </summary>
    Dim ModificaImportes As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. Without it, a user close with no pending changes is cancelled.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Public Sub New()

        InitializeComponent()

        DevExpress.Skins.SkinManager.EnableFormSkins()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Handles only user closes. With changes pending, it either asks (m_confirmar) or saves
    ''' directly, and a failed save keeps the form open. With no changes, the close goes through
    ''' only when CERRAR set m_cancelar. Because m_cambios and m_cancelar both start False, a close
    ''' that comes through neither GUARDAR nor CERRAR is cancelled.
    ''' </summary>
    Private Sub AbmItemsOtrosCoceptos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    Dim res As DialogResult = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    Select Case res
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            ' Cancel only stops the close. The save step below still depends on
                            ' whatever m_guardar already holds.
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar = True Then
                    ' A validation failure or database error keeps the form open so the user can
                    ' correct the data.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If
                End If
            Else
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' F12 and F11 do the same as the two toolbar buttons.
    ''' </summary>
    Private Sub AbmItemsOtrosCoceptos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Call CERRAR()
            Case Keys.F11
                Call GUARDAR()
        End Select
    End Sub

    ''' <summary>
    ''' Returns False when another ARTICULOS row already has this CODIGO in the subgroup whose SR is
    ''' "OTROS", so codes are unique per subgroup, not across the table. In add mode any match is a
    ''' duplicate. In edit mode a match counts only if its ID_ARTICULO differs from
    ''' IdRegistroActual, so the record does not clash with itself. For example, editing id 57 whose
    ''' code "ABC" matches id 57 passes.
    ''' </summary>
    Public Function CONTROL_DUPLICADO() As Boolean
        Dim SubRubros As String
        SubRubros = DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "OTROS", True)
        If mbAddNewFlag = True Then
            ' An empty code becomes "?" so the query compares against a literal. Through the
            ' Validating handler this writes "?" into the field, which the three-character minimum
            ' in ACTUALIZAR_REGISTRO later rejects.
            If txtCodArticulo.Text = "" Then txtCodArticulo.Text = "?"
            ' Single quotes are doubled so the code can sit inside a SQL string literal.
            If CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [" & "ARTICULOS" & "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & SubRubros) > 0 Then
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If
            End If
        Else
            ' The matching row's id is compared with IdRegistroActual as text.
            If CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [" & "ARTICULOS" & "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & SubRubros) > 0 And Not (DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO,ID_SR from [" & "ARTICULOS" & "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND ID_SR=" & SubRubros, "ID_ARTICULO") = IdRegistroActual.ToString) Then
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Buttons are told apart by caption text, so renaming a caption in the designer disconnects
    ''' that button.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim clickedButtonText As String = e.Button.Caption
        Select Case clickedButtonText
            Case "(F11) Guardar y Cerrar"
                Call GUARDAR()
            Case "(F12) Salir"
                Call CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Clears every save flag and sets m_cancelar, so FormClosing lets the form close without
    ''' asking and without saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks changes and skips the question, so FormClosing saves at once. If ACTUALIZAR_REGISTRO
    ''' returns False, the close is cancelled and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Load passes False. Only the RUBROS and CCC loaders are called again with True, by ADD_ITEM
    ''' after a new entry is added.
    ''' </summary>
    Public Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", "TI", "Tasa de Iva", False, Refrescar)
    End Function

    Public Function CreateDataTableRUBROS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubro del Item", False, Refrescar)
    End Function

    ''' <summary>
    ''' Checks run in order: code present, code at least three characters, name not blank, text
    ''' normalised, lookups chosen, no duplicate. Only then is the statement built and run. It
    ''' returns True only after the statement has run and the id has been read back.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True

            If txtCodArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' A code such as "AB" is rejected here.
            If txtCodArticulo.Text.Length < 3 Then
                If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If Trim(txtArticulo.Text) = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    txtArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The name and description are trimmed after the empty check, which compares the
            ' trimmed name.
            txtArticulo.Text = Trim(txtArticulo.Text)
            txtDescripcion.Text = Trim(txtDescripcion.Text)

            ' An empty description takes the trimmed name before the name is uppercased, so it
            ' keeps its case. For example, " tornillo " gives description "tornillo" and name
            ' "TORNILLO".
            If txtDescripcion.Text = "" Then
                txtDescripcion.Text = txtArticulo.Text
            End If

            txtArticulo.Text = txtArticulo.Text.ToUpper

            ' The tax rate is required only when adding, because the update does not write ID_TI.
            ' Both cost-centre lookups are always required.
            If (mbAddNewFlag And GridLookUpEditTASAS_IVA.Text = "") Or GridLookUpEditCC.Text = "" Or GridLookUpEditCCC.Text = "" Then
                XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                m_guardar = False
                Return False
            End If

            If Not CONTROL_DUPLICADO() Then
                m_guardar = False
                ' Exit Function returns the default False, so FormClosing cancels the close.
                Exit Function
            End If

            'Operacion con la base de datos 
            'abriendo la conexion
            Dim cn As New SqlConnection(CadenaConexionSQLWindows)
            Dim cm As New SqlCommand

            Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim qry As String

            ' The key Campos(0) is left out of the column list. The 38 values appended below must
            ' stay in the same order as Campos(1) through Campos(38), one per column.
            If mbAddNewFlag = True Then
                qry = "insert into [" & "ARTICULOS" & "] ("

                qry = qry & Campos(1) & ","
                qry = qry & Campos(2) & ","
                qry = qry & Campos(3) & ","
                qry = qry & Campos(4) & ","
                qry = qry & Campos(5) & ","
                qry = qry & Campos(6) & ","
                qry = qry & Campos(7) & ","
                qry = qry & Campos(8) & ","
                qry = qry & Campos(9) & ","
                qry = qry & Campos(10) & ","
                qry = qry & Campos(11) & ","
                qry = qry & Campos(12) & ","
                qry = qry & Campos(13) & ","
                qry = qry & Campos(14) & ","
                qry = qry & Campos(15) & ","
                qry = qry & Campos(16) & ","
                qry = qry & Campos(17) & ","
                qry = qry & Campos(18) & ","
                qry = qry & Campos(19) & ","
                qry = qry & Campos(20) & ","
                qry = qry & Campos(21) & ","
                qry = qry & Campos(22) & ","
                qry = qry & Campos(23) & ","
                qry = qry & Campos(24) & ","
                qry = qry & Campos(25) & ","
                qry = qry & Campos(26) & ","
                qry = qry & Campos(27) & ","
                qry = qry & Campos(28) & ","
                qry = qry & Campos(29) & ","
                qry = qry & Campos(30) & ","
                qry = qry & Campos(31) & ","
                qry = qry & Campos(32) & ","
                qry = qry & Campos(33) & ","
                qry = qry & Campos(34) & ","
                qry = qry & Campos(35) & ","
                qry = qry & Campos(36) & ","
                qry = qry & Campos(37) & ","
                qry = qry & Campos(38)

                qry = qry & ") values ("
                ' FECHA_ALTA takes the server date.
                qry = qry & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "',"
                qry = qry & "@CODIGO,"

                qry = qry & "@ARTICULO,"
                qry = qry & "@DESCRIPCION,"

                ' The rubro and tax rate ids go into the text as raw edit values, unquoted.
                qry = qry & GridLookUpEditRUBROS.EditValue & ","

                ' Brand, model, currency and unit are looked up by fixed names rather than chosen
                ' on the form.
                qry = qry & DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
                qry = qry & DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
                qry = qry & DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
                qry = qry & DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
                qry = qry & GridLookUpEditTASAS_IVA.EditValue & ","

                qry = qry & DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","
                ' COD_PROVEEDOR and UBICACION are stored empty.
                qry = qry & "'',"
                qry = qry & "'',"
                ' Cost, sale price and margin come from the text boxes through FORMATO_IMPORTE.
                ' PUNTO_PEDIDO and INDICE_ROTACION that follow are zero.
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPVenta.Text) & ","
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                ' ULT_FECHA_COSTO and ULT_FECHA_VENTA both start at the server date.
                qry = qry & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "',"
                qry = qry & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "',"
                ' The three stock columns start at zero.
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                qry = qry & "'',"
                ' ID_SR uses the same "OTROS" lookup as CONTROL_DUPLICADO, so the duplicate check
                ' and the stored row refer to the same subgroup.
                qry = qry & USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "OTROS", True) & ","
                ' COSTO_REPOSICION, FECHA_PUBLICACION, INFO_WEB, VALOR_WEB, PUBLICAR_B and GUID
                ' follow in that order, then PROPIO_B as 1.
                qry = qry & SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
                qry = qry & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "',"
                qry = qry & "'',"
                qry = qry & "0,"
                qry = qry & "0,"
                qry = qry & "'',"
                qry = qry & "1,"


                qry = qry & USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
                qry = qry & "0,"
                ' The suspended check box fills BAJA_B. The value before it is UNIDADES, and the
                ' one after it is KARDEX_B.
                If CheckEditArticuloSuspendido.Checked = True Then
                    qry = qry & "1,"
                Else
                    qry = qry & "0,"
                End If
                qry = qry & "0,"
                qry = qry & GridLookUpEditCC.EditValue & ","
                qry = qry & GridLookUpEditCCC.EditValue

                qry = qry & ")"
            Else
                ' Only code, name, description, the three amounts, BAJA_B and the two cost centres
                ' are written. ID_RUBRO, ID_TI and all other columns keep their stored values.
                qry = "update [" & "ARTICULOS" & "] SET "
                qry = qry & "[" & Campos(2) & "]=@CODIGO,"
                qry = qry & "[" & Campos(3) & "]=@ARTICULO,"
                qry = qry & "[" & Campos(4) & "]=@DESCRIPCION,"
                qry = qry & "[" & Campos(14) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                qry = qry & "[" & Campos(15) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPVenta.Text) & ","
                qry = qry & "[" & Campos(16) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    qry = qry & "[" & Campos(35) & "]=1,"
                Else
                    qry = qry & "[" & Campos(35) & "]=0,"
                End If
                qry = qry & "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & "," 'CENTROS DE COSTOS

                qry = qry & "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue
            End If

            If mbAddNewFlag = True Then
            Else
                ' Only the update gets a WHERE clause, and it is keyed on IdRegistroActual.
                qry = qry & " WHERE " & Campos(0) & "=" & IdRegistroActual
            End If
            FuncionesGenerales = Nothing
            cn.Open()
            ' The connection is closed in Finally whether or not execution throws, and any
            ' exception still reaches the outer Catch.
            Try

            cm = New SqlCommand(qry, cn)
            cm.Parameters.AddWithValue("@CODIGO", txtCodArticulo.Text)
            ' The stored name gets an "O-" prefix, which CreateDataTable strips again on load. For
            ' example, "FLETE" is stored as "O-FLETE".
            cm.Parameters.AddWithValue("@ARTICULO", "O-" & txtArticulo.Text)
            cm.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text)

            Dim dr As SqlDataReader
            dr = cm.ExecuteReader
            Finally
                cn.Close()
            End Try
            ' The saved row's id is found again by code plus prefixed name and left in the shared
            ' ValorNuevoSimple.
            ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO, ARTICULO from [" & "ARTICULOS" & "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' and ARTICULO='" & "O-" & Replace(txtArticulo.Text, "'", "''") & "'", "ID_ARTICULO")
            Return True

        Catch ex As Exception
            ' Any exception shows its message and returns False, so FormClosing keeps the form
            ' open.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' The lookups are filled before CreateDataTable so the editors have their data before it sets
    ''' or binds their EditValue.
    ''' </summary>
    Private Sub AbmItemsOtrosCoceptos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Add mode is only ever switched on here. Otherwise mbAddNewFlag keeps its default False
        ' and the form edits IdRegistroActual.
        If ModoAddSimple = True Then
            Me.mbAddNewFlag = True
        End If

        CreateDataTableTasasIva(False)
        CreateDataTableRUBROS(False)
        CreateDataTableCC(False)
        CreateDataTableCCC(False)
        CreateDataTable()
    End Sub


    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
    End Function

    Public Function CreateDataTableCCC(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", "CCC", "Concepto de Centro de Costo", False, Refrescar)
    End Function

    ''' <summary>
    ''' Opens the shared RegistroSimple dialog, set up through mRegistroSimple, to add a RUBROS or
    ''' CCC entry after checking the TBL_ADD permission. The table name is matched
    ''' case-insensitively, and any other name does nothing. ValorNuevoSimple is cleared first. If
    ''' it is still empty after the dialog, nothing was added. Otherwise the lookup is refreshed and
    ''' the value is looked up as a name to select its id.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "RUBROS"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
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
                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTableRUBROS(True)
                    If ValorNuevoSimple IsNot Nothing Then
                        GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    End If
                    ' Cleared after selecting so the added name does not stay in the shared
                    ' ValorNuevoSimple.
                    ValorNuevoSimple = ""
                End If
            Case "CCC"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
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
                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTableCCC(True)
                    If ValorNuevoSimple IsNot Nothing Then
                        GridLookUpEditCCC.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    End If
                    ValorNuevoSimple = ""
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Button 0 has no action. Button 1, like the keypad plus key below, opens the add dialog.
    ''' </summary>
    Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick
        Select Case e.Button.Index
            Case 0
                'Accion
            Case 1
                ADD_ITEM("RUBROS")
        End Select
    End Sub

    Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("RUBROS")
        End If
    End Sub

    ''' <summary>
    ''' Sale price is cost × (1 + margin / 100). For example, cost 80 and margin 25 give 80 + 20 =
    ''' 100. It exits quietly if either field fails to parse. With a cost of zero or less the sale
    ''' price is left unchanged.
    ''' </summary>
    Private Sub CALCULAR_PRECIO_SUGERIDO()
        Dim Costo As Double
        Dim precio As Double
        Dim Utilidad As Double
        If Not Double.TryParse(txtPrecioCosto.Text, Costo) OrElse Not Double.TryParse(txtMargenUtilidad.Text, Utilidad) Then Exit Sub

        If CType(txtPrecioCosto.Text, Double) > 0 Then precio = Costo + (Costo * (Utilidad / 100))

        ModificaImportes = False

        If CType(txtPrecioCosto.Text, Double) > 0 Then txtPVenta.Text = precio.ToString


        ' Once this has run, leaving the price field recalculates the margin.
        ModificaImportes = True
    End Sub

    ''' <summary>
    ''' The margin is worked out over cost. For example, cost 100 and price 125 give (125 - 100) /
    ''' 100 * 100 = 25. With cost 0 the margin is left as it is.
    ''' </summary>
    Private Sub CALCULAR_MARGEN()
        Dim Costo As Double = CType(txtPrecioCosto.Text, Double)
        Dim Precio As Double = CType(txtPVenta.Text, Double)
        Dim Utilidad As Double = CType(txtMargenUtilidad.Text, Double)

        If Costo = 0 Then Exit Sub
        Utilidad = (Precio - Costo) / (Costo) * 100

        ' Writing the margin fires txtMargenUtilidad_EditValueChanged, which recomputes the price
        ' from it. In the example, margin 25 gives back 125, so the price stays the same up to
        ' rounding.
        ModificaImportes = False
        txtMargenUtilidad.Text = Utilidad.ToString

        ModificaImportes = True
    End Sub

    Private Sub txtHoras_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Any change to the margin, including one written by code, recomputes the sale price.
    ''' </summary>
    Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMargenUtilidad.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Leaving the price field recalculates the margin, but only when ModificaImportes is True.
    ''' </summary>
    Private Sub txtPVenta_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPVenta.Validated
        If ModificaImportes = False Then Exit Sub
        CALCULAR_MARGEN()
    End Sub

    Private Sub txtMinutos_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Copies the 39 columns of a fetched row, in Campos order, into an array suitable for
    ''' tbl.Rows.Add. It returns Nothing for any other table name.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim row(38) As Object
                row(0) = dr(Campos(0))
                row(1) = dr(Campos(1))
                row(2) = dr(Campos(2))
                row(3) = dr(Campos(3))
                row(4) = dr(Campos(4))
                row(5) = dr(Campos(5))
                row(6) = dr(Campos(6))
                row(7) = dr(Campos(7))
                row(8) = dr(Campos(8))
                row(9) = dr(Campos(9))
                row(10) = dr(Campos(10))
                row(11) = dr(Campos(11))
                row(12) = dr(Campos(12))
                row(13) = dr(Campos(13))
                row(14) = dr(Campos(14))
                row(15) = dr(Campos(15))
                row(16) = dr(Campos(16))
                row(17) = dr(Campos(17))
                row(18) = dr(Campos(18))
                row(19) = dr(Campos(19))
                row(20) = dr(Campos(20))
                row(21) = dr(Campos(21))
                row(22) = dr(Campos(22))
                row(23) = dr(Campos(23))
                row(24) = dr(Campos(24))
                row(25) = dr(Campos(25))
                row(26) = dr(Campos(26))
                row(27) = dr(Campos(27))
                row(28) = dr(Campos(28))
                row(29) = dr(Campos(29))
                row(30) = dr(Campos(30))
                row(31) = dr(Campos(31))
                row(32) = dr(Campos(32))
                row(33) = dr(Campos(33))
                row(34) = dr(Campos(34))
                row(35) = dr(Campos(35))
                row(36) = dr(Campos(36))
                row(37) = dr(Campos(37))
                row(38) = dr(Campos(38))
                Return row
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Column types follow Campos order. If columns already exist, for example on a second call,
    ''' Add throws a duplicate-name error that the Catch swallows, leaving the earlier columns in
    ''' place.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        Dim Indice As Integer = 0
        Try
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.DateTime")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.DateTime")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.DateTime")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.DateTime")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Boolean")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.String")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Boolean")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Double")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Boolean")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Boolean")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32")) : Indice += 1
            Tbl.Columns.Add(Campos(Indice), Type.GetType("System.Int32"))
        Catch ex As Exception
            Err.Clear()
        End Try

        Dim cad As String
        ' Add mode reads with key 0, and the controls then get defaults rather than bindings.
        If mbAddNewFlag Then
            cad = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & 0
        Else
            cad = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & IdRegistroActual
        End If

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(cad, cn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' If opening failed, PROCESAR_ERROR has already run and the controls are left
            ' unfilled.
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For r As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(r)))
                    Next

                    If mbAddNewFlag = False Then
                        ' Edit mode reads Rows(0). If no row matched IdRegistroActual this throws,
                        ' and the inner Catch reports it.
                        Me.txtCodArticulo.Text = tbl.Rows(0).Item("CODIGO").ToString()
                        ' A known two-character prefix is stripped for display, so "O-FLETE" shows
                        ' as "FLETE". Any stripped name is saved back with "O-", so "C-X" would be
                        ' stored as "O-X". A name without such a prefix is bound to the column
                        ' instead.
                        Dim patron As String = Strings.Left(tbl.Rows(0).Item("ARTICULO").ToString(), 2)
                        Select Case patron
                            Case "C-", "R-", "M-", "O-", "S-"
                                Me.txtArticulo.Text = tbl.Rows(0).Item("ARTICULO").ToString().Substring(2, Len(tbl.Rows(0).Item("ARTICULO").ToString()) - 2)
                            Case Else
                                Me.txtArticulo.DataBindings.Add("EditValue", tbl, Campos(3))
                        End Select
                        Me.txtDescripcion.Text = tbl.Rows(0).Item("DESCRIPCION").ToString()
                        Me.GridLookUpEditRUBROS.DataBindings.Add("EditValue", tbl, Campos(5))
                        Me.txtPrecioCosto.DataBindings.Add("EditValue", tbl, Campos(14))
                        Me.GridLookUpEditTASAS_IVA.DataBindings.Add("EditValue", tbl, Campos(10))
                        Me.txtMargenUtilidad.DataBindings.Add("EditValue", tbl, Campos(16))
                        Me.txtPVenta.DataBindings.Add("EditValue", tbl, Campos(15))

                        ' BAJA_B drives the suspended check box. A null value makes CBool throw,
                        ' which the inner Catch reports.
                        If CBool(tbl.Rows(0).Item("BAJA_B")) Then
                            CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                        Else
                            CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                        End If
                        Me.GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(37))
                        Me.GridLookUpEditCCC.DataBindings.Add("EditValue", tbl, Campos(38))

                    Else
                        ' Defaults for a new item are the tax rate named "21", rubro "N/A", the
                        ' margin from system parameter ARTMAR, and "N/A" cost centres. Setting the
                        ' margin fires the price calculation, which does nothing while the cost is
                        ' empty.
                        GridLookUpEditTASAS_IVA.EditValue = DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                        GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
                        txtMargenUtilidad.Text = SIS_FuncionesGenerales.FORMATO_IMPORTE(PARAMETRO_SISTEMA("ARTMAR"))
                        GridLookUpEditCC.EditValue = DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        GridLookUpEditCCC.EditValue = DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)
                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    ''' <summary>
    ''' Every single quote is removed from the code, so "AB'C" becomes "ABC". A duplicate then
    ''' cancels validation and keeps focus in the field.
    ''' </summary>
    Private Sub txtCodArticulo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
        txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "", 1)
        e.Cancel = Not CONTROL_DUPLICADO()
    End Sub

    Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
        Select Case e.Button.Index
            Case 0
                'Accion
            Case 1
                ADD_ITEM("CCC")
        End Select
    End Sub

    Private Sub GridLookUpEditCCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCCC.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("CCC")
        End If
    End Sub


    ''' <summary>
    ''' Any change to the cost recomputes the sale price from the current margin.
    ''' </summary>
    Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecioCosto.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub
End Class
