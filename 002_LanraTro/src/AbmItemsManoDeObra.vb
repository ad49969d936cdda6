' Edits one ARTICULOS row whose ID_SR is the value looked up for "REPARAR" and whose ARTICULO text
' is stored behind an "R-" prefix. It inserts a new row when
' USR_VariablesGlobalesProyecto.ModoAddSimple is set, and otherwise updates the row named by
' IdRegistroActual. Load fills four lookup editors, then CreateDataTable reads the row into tbl
' and either binds the editors to it or fills in defaults for a new item. Saving happens only
' inside FormClosing: GUARDAR and CERRAR set the m_ flags and call Close, and the closing handler
' runs ACTUALIZAR_REGISTRO. Cost, margin and sale price recompute one another as they are edited,
' and ADD_ITEM adds lookup entries through a shared dialog and global variables.
Option Explicit On

Imports DevExpress.XtraEditors
Imports KRN_ManejoDeErrores
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.Utils
Imports System.Runtime.CompilerServices

Public Class AbmItemsManoDeObra

    Sub New()
        InitializeComponent()

        ' habilita los skin para el formulario
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub


#Region "DataTables"

    ''' <summary>
    ''' Holds the ARTICULOS row being edited. CreateDataTable gives it one column for each entry of
    ''' Campos, in the same order, and in edit mode the editors are data-bound to it.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)

    ''' <summary>
    ''' True only when Load finds ModoAddSimple set. It chooses INSERT over UPDATE in
    ''' ACTUALIZAR_REGISTRO, the id=0 query and the defaults in CreateDataTable, the duplicate rule
    ''' in CONTROL_DUPLICADO, and whether the tax rate is required.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' Close-time flags read by FormClosing: m_cambios means there is something to save,
    ''' m_confirmar means ask before saving, and m_guardar records the decision. GUARDAR and CERRAR
    ''' set all three before calling Close.
    ''' </summary>
    Dim m_confirmar As Boolean = True, m_cambios As Boolean = False, m_guardar As Boolean = False


    ' TABLA PRINCIPAL
    Const NombreTabla As String = "ARTICULOS"
    ' CAMPOS
    Dim Campos() As String = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", _
                              "ID_RUBRO", "ID_MARCA", "ID_MODELO", "ID_MONEDA", "ID_UM", _
                              "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", "PRECIO_COSTO", _
                              "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", _
                              "ULT_FECHA_VENTA", "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", _
                              "ID_SR", "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", _
                              "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES", _
                              "BAJA_B", "KARDEX_B", "ID_CC", "ID_CCC"}

    ''' <summary>
    ''' ACTUALIZAR_REGISTRO is called only from here, so every save happens while the form is
    ''' closing. With m_cambios set, the handler either asks or saves at once, and a failed save
    ''' cancels the close so the user's input stays on screen. With m_cambios clear, the close goes
    ''' through only when CERRAR has set m_cancelar.
    ''' </summary>
    Private Sub AbmItemsManoDeObra_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closes for any other reason skip this whole block, so nothing is saved and nothing is
        ' cancelled.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then

                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open;
                    ' m_guardar then drives the save step below.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' No prompt here: GUARDAR clears m_confirmar, so F11 or the save button saves
                    ' straight away.
                    m_guardar = True
                End If

                If m_guardar Then
                    ' A failed save keeps the form open. m_cambios and m_confirmar stay as GUARDAR
                    ' left them, so any later close tries the save again without asking.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If

            Else
                ' m_cancelar is set only by CERRAR, so when there is nothing to save the form
                ' closes only through F12 or the exit button.
                If m_cancelar = False Then
                    e.Cancel = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' F12 leaves without saving and F11 saves and closes, the same as the two BOTONERA buttons.
    ''' </summary>
    Private Sub AbmItemsManoDeObra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F12
                CERRAR()

            Case Windows.Forms.Keys.F11
                GUARDAR()


        End Select
    End Sub

    ''' <summary>
    ''' Returns False, after a warning and with focus back on the code box, when an ARTICULOS row
    ''' already has this CODIGO under the same ID_SR; otherwise returns True. A new item clashes
    ''' with any match. An edited item clashes only when the matching row's ID_ARTICULO differs from
    ''' IdRegistroActual, so keeping its own code passes.
    ''' </summary>
    Public Function CONTROL_DUPLICADO() As Boolean
        ' DEVOLVEMOS EL ID_SR, correspondiente al rubro REPARAR
        Dim PSR As String = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", _
                      "REPARAR", True)

        If mbAddNewFlag Then
            ' In add mode an empty code becomes "?" before the lookup. When this runs from
            ' txtCodArticulo_Validating, the "?" stays in the box, and ACTUALIZAR_REGISTRO later
            ' rejects it as shorter than three characters.
            If txtCodArticulo.Text = "" Then
                txtCodArticulo.Text = "?"
            End If
            ' VERIFICO SI EXISTE EL REGISTRO ANTES DE INSERTARLO EN LA BBDD
            If USR_SQL.CANTIDAD_REGISTROS( _
            "Select CODIGO,ID_SR from [" & NombreTabla & _
            "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND " & _
            "ID_SR=" & PSR) > 0 Then

                ' The warning has only an OK button; acknowledging it reselects the code box and
                ' reports the clash to the caller.
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then txtCodArticulo.Select() : Return False
            End If

        Else
            ' VERIFICO SI EXISTE EL REGISTRO ANTES DE ACTUALIZARLO EN LA BBDD
            If USR_SQL.CANTIDAD_REGISTROS( _
            "Select CODIGO,ID_SR from [" & NombreTabla & _
            "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND " & _
            "ID_SR=" & PSR) > 0 And _
            USR_SQL.DEVOLUCION_PRIMARIA_SQL( _
            "Select ID_ARTICULO,CODIGO,ID_SR from [" & NombreTabla & _
            "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' AND " & _
            "ID_SR=" & PSR, "ID_ARTICULO") <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then

                ' Both queries in the condition above run every time, because And does not
                ' short-circuit. The id returned by the second query is compared with
                ' IdRegistroActual turned into text.
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then txtCodArticulo.Select() : Return False

            End If

        End If
        ' Reached when no row matched, or when the only match is the record being edited.
        Return True
    End Function


    ''' <summary>
    ''' Dispatches on the button caption text, so a caption changed in the designer must be changed
    ''' here as well.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()

        End Select
    End Sub

    ''' <summary>
    ''' Clears the save flags and sets m_cancelar so that FormClosing lets the form close with
    ''' nothing written.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks changes as pending and turns off the prompt so that FormClosing saves straight away.
    ''' If ACTUALIZAR_REGISTRO fails, the close is cancelled and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Dim tblTasasIva As New DataTable("TASAS IVA")
    ''' <summary>
    ''' Each lookup keeps its backing DataTable in a field and hands it to
    ''' KRN_FuncionesComboBox.CARGAR_COMBOBOX along with the editor, source table, id column,
    ''' display column and caption. Load passes Refrescar False; within this form only ADD_ITEM
    ''' passes True, after an entry has been added.
    ''' </summary>
    Public Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable

        CreateDataTableTasasIva = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", "TI", "Tasa de Iva", False, Refrescar)

    End Function

    Dim tblRubros As New DataTable("RUBROS")
    ''' <summary>
    ''' Fills GridLookUpEditRUBROS from RUBROS; ADD_ITEM("RUBROS") calls it again with Refrescar
    ''' True so a new entry can be selected.
    ''' </summary>
    Public Function CreateDataTableRUBROS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableRUBROS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubro del Item", False, Refrescar)
    End Function

    ''' <summary>
    ''' Validates the inputs, checks for a duplicate code, writes the row with a single INSERT or
    ''' UPDATE, and leaves the saved row's id in ValorNuevoSimple. Returns True on success. Every
    ''' failed check and every caught exception returns False, which makes FormClosing cancel the
    ''' close.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            ' m_guardar is set up front and cleared again by each failed check below.
            m_guardar = True
            If txtCodArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Example: the code "AB" (length 2) is rejected and "ABC" passes. The code is not
            ' trimmed, so spaces count toward the three characters.
            If txtCodArticulo.Text.Length < 3 Then
                If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The article name only needs some character other than a space. It is then trimmed,
            ' copied into an empty description and upper-cased, so the saved text can differ from
            ' what was typed.
            If Trim(txtArticulo.Text) = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            txtArticulo.Text = Trim(txtArticulo.Text)
            txtDescripcion.Text = Trim(txtDescripcion.Text)
            If txtDescripcion.Text = "" Then txtDescripcion.Text = txtArticulo.Text
            txtArticulo.Text = txtArticulo.Text.ToUpper()

            ' The tax rate is required only for new items, since the UPDATE never writes ID_TI.
            ' Both cost-centre lookups are required in either mode.
            If (mbAddNewFlag And GridLookUpEditTASAS_IVA.Text = "") Or GridLookUpEditCC.Text = "" Or GridLookUpEditCCC.Text = "" Then
                XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                m_guardar = False
                Return False
            End If

            ' Exit Function returns the Boolean default, False, so the close is cancelled.
            If CONTROL_DUPLICADO() = False Then
                m_guardar = False
                Exit Function
            End If

            Dim cn As SqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cm As SqlCommand = New SqlCommand()

            Dim cadenaSQL As String
            ' f supplies the server date, which goes into every date column of a new row.
            Dim f As New KRN_FuncionesGenerales.FuncionesGenerales

            ' The INSERT lists Campos(1) through Campos(38), leaving out ID_ARTICULO, and the
            ' values below must follow the same order. Each numbered comment is the Campos index
            ' plus one, so "' 2" is FECHA_ALTA.
            If mbAddNewFlag Then
                cadenaSQL = "insert into [" & NombreTabla & "] ("
                cadenaSQL &= Campos(1) & ","

                cadenaSQL &= Campos(2) & ","
                cadenaSQL &= Campos(3) & ","
                cadenaSQL &= Campos(4) & ","
                cadenaSQL &= Campos(5) & ","
                cadenaSQL &= Campos(6) & ","

                cadenaSQL &= Campos(7) & ","
                cadenaSQL &= Campos(8) & ","
                cadenaSQL &= Campos(9) & ","
                cadenaSQL &= Campos(10) & ","
                cadenaSQL &= Campos(11) & ","

                cadenaSQL &= Campos(12) & ","
                cadenaSQL &= Campos(13) & ","
                cadenaSQL &= Campos(14) & ","
                cadenaSQL &= Campos(15) & ","
                cadenaSQL &= Campos(16) & ","

                cadenaSQL &= Campos(17) & ","
                cadenaSQL &= Campos(18) & ","
                cadenaSQL &= Campos(19) & ","
                cadenaSQL &= Campos(20) & ","
                cadenaSQL &= Campos(21) & ","

                cadenaSQL &= Campos(22) & ","
                cadenaSQL &= Campos(23) & ","
                cadenaSQL &= Campos(24) & ","
                cadenaSQL &= Campos(25) & ","
                cadenaSQL &= Campos(26) & ","

                cadenaSQL &= Campos(27) & ","
                cadenaSQL &= Campos(28) & ","
                cadenaSQL &= Campos(29) & ","
                cadenaSQL &= Campos(30) & ","
                cadenaSQL &= Campos(31) & ","

                cadenaSQL &= Campos(32) & ","
                cadenaSQL &= Campos(33) & ","
                cadenaSQL &= Campos(34) & ","
                cadenaSQL &= Campos(35) & ","
                cadenaSQL &= Campos(36) & ","

                cadenaSQL &= Campos(37) & ","
                ' The last column has no trailing comma. Any added column must keep the column
                ' list and the values list the same length and in the same order.
                cadenaSQL &= Campos(38) & ""

                ' CODIGO, ARTICULO and DESCRIPCION go in as SqlCommand parameters. Every other
                ' value is written into the SQL text: editor values and looked-up ids unquoted,
                ' dates quoted.
                cadenaSQL &= ") values ("

                ' 2
                cadenaSQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(f.DEVOLVER_FECHA_SERVER(False)) & "',"

                ' 3
                cadenaSQL &= "@CODIGO,"
                ' 4
                cadenaSQL &= "@ARTICULO,"
                ' 5
                cadenaSQL &= "@DESCRIPCION,"

                ' 6
                cadenaSQL &= GridLookUpEditRUBROS.EditValue & ","

                ' 7
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", _
                                     "N/A", True) & ","

                ' 8
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", _
                                     "N/A", True) & ","

                ' 9
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", _
                                     "1-Pesos", True) & ","

                ' 10
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", _
                                     "N/A", True) & ","

                ' 11
                cadenaSQL &= GridLookUpEditTASAS_IVA.EditValue & ","

                ' 12
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", _
                                     "N/A (00-00000000-0)", True) & ","

                ' 13 COD_PROVEEDOR
                cadenaSQL &= "'',"

                ' 14 UBICACION
                cadenaSQL &= "'',"

                ' 15 PRECIO COSTO
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPrecioCosto.Text) & ","

                ' 16 PRECIO VENTA
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPVenta.Text) & ","

                ' 17 MARGEN UTILIDAD
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","

                ' 18 PUNTO PEDIDO
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","

                ' 19 INDICE ROTACION
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","

                ' 20 ULTIMA FECHA COSTO
                cadenaSQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(f.DEVOLVER_FECHA_SERVER(False)) & "',"

                ' 21 ULTIMA FECHA VENTA
                cadenaSQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(f.DEVOLVER_FECHA_SERVER(False)) & "',"

                ' 22 EXISTENCIA MINIMA
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","

                ' 23 EXISTENCIA REAL
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","

                ' 24 EXISTENCIA DISPONIBLE
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","

                ' 25 NRO SERIE
                cadenaSQL &= "'',"

                ' 26 ID SUBRUBRO (REPARAR)
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", _
                                     "REPARAR", True) & ","

                ' 27 COSTO REPOSICION
                cadenaSQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","

                ' 28 FECHA PUBLICACION
                cadenaSQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(f.DEVOLVER_FECHA_SERVER(False)) & "',"

                ' 29 INFO WEB
                cadenaSQL &= "'',"

                ' 30 VALOR WEB
                cadenaSQL &= "0,"

                ' 31 PUBLICAR
                cadenaSQL &= "0,"

                ' 32 GUID
                cadenaSQL &= "'',"

                ' 33 PROPIO
                cadenaSQL &= "1,"

                ' 34 UNIDADES TIEMPO
                cadenaSQL &= USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", _
                                     "N/A", True) & ","

                ' 35 UNIDADES
                cadenaSQL &= "0,"

                ' 36 BAJA
                If CheckEditArticuloSuspendido.Checked = True Then
                    ' BAJA_B follows CheckEditArticuloSuspendido: checked writes 1, unchecked
                    ' writes 0.
                    cadenaSQL &= "1,"
                Else
                    cadenaSQL &= "0,"
                End If

                ' 37 KARDEX
                cadenaSQL &= "0,"

                ' 38
                cadenaSQL &= GridLookUpEditCC.EditValue & ","

                ' 39
                cadenaSQL &= GridLookUpEditCCC.EditValue


                ' Closes the values list; an UPDATE gets its WHERE clause further down instead.
                cadenaSQL &= ")"

            Else
                ' The UPDATE rewrites only code, article, description, cost, sale price, margin,
                ' BAJA_B and the two cost-centre ids. The rubro, tax rate, ID_SR and every default
                ' set on insert keep their stored values.
                cadenaSQL = "update [" & NombreTabla & "] SET "
                cadenaSQL &= "[" & Campos(2) & "]=@CODIGO,"
                cadenaSQL &= "[" & Campos(3) & "]=@ARTICULO,"
                cadenaSQL &= "[" & Campos(4) & "]=@DESCRIPCION,"
                cadenaSQL &= "[" & Campos(14) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                cadenaSQL &= "[" & Campos(15) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtPVenta.Text) & ","
                cadenaSQL &= "[" & Campos(16) & "]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","


                ' An unchecked or indeterminate box writes 0.
                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    cadenaSQL &= "[" & Campos(35) & "]=1,"
                Else
                    cadenaSQL &= "[" & Campos(35) & "]=0,"
                End If

                cadenaSQL &= "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & ","
                cadenaSQL &= "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue

            End If


            ' Only the UPDATE is narrowed to the current row by ID_ARTICULO.
            If mbAddNewFlag = False Then
                cadenaSQL &= " WHERE " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual
            End If

            f = Nothing

            ' The Finally closes the connection even when the command throws; the exception then
            ' reaches the outer Catch.
            cn.Open()
            Try

            cm = New SqlCommand(cadenaSQL, cn)
            cm.Parameters.AddWithValue("@CODIGO", txtCodArticulo.Text)
            ' The stored article always gets an "R-" prefix, whatever prefix CreateDataTable
            ' stripped when loading. For the name "PINTURA", the column receives "R-PINTURA".
            cm.Parameters.AddWithValue("@ARTICULO", "R-" & txtArticulo.Text)
            cm.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text)

            ' ExecuteReader runs the INSERT or UPDATE; the reader it returns is never read.
            Dim dr As SqlDataReader = cm.ExecuteReader

            Finally
                cn.Close()
            End Try

            ' Fetches the saved row's ID_ARTICULO back by code plus the "R-" article name and
            ' leaves it in ValorNuevoSimple for whoever opened the form. This lookup does not
            ' filter on ID_SR.
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO, ARTICULO from [" & NombreTabla & "] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' and ARTICULO='R-" & Replace(txtArticulo.Text, "'", "''") & "'", "ID_ARTICULO")

            Return True

        Catch ex As Exception
            ' Any exception is shown with its raw message and turned into False, so the form stays
            ' open.
            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets the mode, fills the lookups, loads the row, and then locks fields on records that are
    ''' already in use.
    ''' </summary>
    Private Sub AbmItemsManoDeObra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' mbAddNewFlag is set only here, and only ever to True; otherwise it keeps its False
        ' default and the form edits IdRegistroActual.
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then
            mbAddNewFlag = True
        End If
        ' The four lookups are filled before CreateDataTable, which assigns or binds their
        ' EditValue.
        Call CreateDataTableTasasIva(False)
        Call CreateDataTableRUBROS(False)
        Call CreateDataTableCC(False)
        Call CreateDataTableCCC(False)

        Call CreateDataTable()

        If mbAddNewFlag = False Then

            ' If the item appears in any of these five item tables, its code can no longer be
            ' changed. Each table is a separate count query, and a match in any one of them is
            ' enough.
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO from [CP ITEMS] where ID_ARTICULO=" & USR_VariablesGlobalesProyecto.IdRegistroActual) > 0 Then txtCodArticulo.Enabled = False
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO from [PRE ITEMS] where ID_ARTICULO=" & USR_VariablesGlobalesProyecto.IdRegistroActual) > 0 Then txtCodArticulo.Enabled = False
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO from [OT ITEMS] where ID_ARTICULO=" & USR_VariablesGlobalesProyecto.IdRegistroActual) > 0 Then txtCodArticulo.Enabled = False
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO from [REM ITEMS] where ID_ARTICULO=" & USR_VariablesGlobalesProyecto.IdRegistroActual) > 0 Then txtCodArticulo.Enabled = False
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO from [OT SERVICIOS] where ID_ARTICULO=" & USR_VariablesGlobalesProyecto.IdRegistroActual) > 0 Then txtCodArticulo.Enabled = False
        End If

        ' Codes beginning with "C-X" or "R-X" lock both the code and the tax rate. A new item's
        ' code box is empty at this point, so in practice this applies only in edit mode.
        If txtCodArticulo.Text.StartsWith("C-X") Or txtCodArticulo.Text.StartsWith("R-X") Then
            txtCodArticulo.Enabled = False
            GridLookUpEditTASAS_IVA.Enabled = False
        End If
    End Sub

    Dim tblCC As New DataTable("CENTRO COSTO")
    ''' <summary>
    ''' Fills GridLookUpEditCC from CENTRO COSTO; within this form it is called only from Load.
    ''' </summary>
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
    End Function

    Dim tblCCC As New DataTable("CCC")
    ''' <summary>
    ''' Fills GridLookUpEditCCC; ADD_ITEM("CCC") calls it again with Refrescar True after a new
    ''' entry is added.
    ''' </summary>
    Public Function CreateDataTableCCC(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableCCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", "CCC", "Concepto de Centro de Costo", False, Refrescar)
    End Function

#End Region

#Region "Funciones PopUp"

    ''' <summary>
    ''' Opens the shared RegistroSimple dialog to add an entry to the RUBROS or CCC table, passing
    ''' the table and column names through USR_VariablesGlobalesProyecto.mRegistroSimple. The dialog
    ''' hands back the new entry's name in ValorNuevoSimple, and an empty value means nothing was
    ''' added. Any other table name only resets the two globals set below.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' Cleared first so that a value left over from an earlier dialog or save is not taken for
        ' a new entry.
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True

        Select Case UCase(TablaCombo)
            Case "RUBROS"
                ' Both cases require the TBL_ADD permission; without it the dialog is not opened.
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Acción del Item"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Acción"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "RUBROS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_RUBRO"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "RUBRO"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                    ' The default form instance is shown modally and then disposed, so the next
                    ' use of RegistroSimple gets a fresh instance.
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                    ' Reloads the rubro list so the new entry exists before it is selected.
                    Call CreateDataTableRUBROS(True)

                    If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing Then
                        ' The new id is looked up from the returned name, using the same table and
                        ' columns that were given to the dialog.
                        GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                    End If
                    ' Cleared after use so the next dialog starts empty.
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                End If

            ' The same steps as RUBROS, applied to the CCC table and GridLookUpEditCCC.
            Case "CCC"
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Conceptos Centro de Costo"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Concepto"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "CCC"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_CCC"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "CCC"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                    Call CreateDataTableCCC(True)

                    If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing Then
                        GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                    End If
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Button 0 is the editor's drop-down; button 1 adds a new rubro.
    ''' </summary>
    Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick

        Select Case e.Button.Index
            Case 0
                'Combo
            Case 1
                ADD_ITEM("RUBROS")

        End Select

    End Sub

    ''' <summary>
    ''' The numeric keypad plus key also adds a new rubro.
    ''' </summary>
    Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("RUBROS")
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Guards txtPVenta_Validated. It starts False and becomes True only after
    ''' CALCULAR_PRECIO_SUGERIDO or CALCULAR_MARGEN has written a value, so until then leaving the
    ''' sale price box checks and recomputes nothing.
    ''' </summary>
    Dim ModificaImportes As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR; FormClosing lets a close with no pending changes through only when this
    ''' is True.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Computes the sale price from cost and margin as cost + cost × margin / 100. Example: cost
    ''' 100 and margin 30 give 130. Nothing happens unless all three boxes hold numbers, and a cost
    ''' of zero or less leaves the sale price unchanged.
    ''' </summary>
    Private Sub CALCULAR_PRECIO_SUGERIDO()
        Dim mPrecioCosto, mPVenta As Double
        If Not IsNumeric(txtPrecioCosto.Text) OrElse Not IsNumeric(txtPVenta.Text) OrElse Not IsNumeric(txtMargenUtilidad.Text) Then Exit Sub

        mPrecioCosto = txtPrecioCosto.Text

        mPVenta = txtPVenta.Text

        Dim mMargen As Double = txtMargenUtilidad.Text
        ' The Text > 0 comparisons convert the box text to a number before comparing.
        If txtPrecioCosto.Text > 0 Then mPVenta = mPrecioCosto + mPrecioCosto * (mMargen / 100)

        ModificaImportes = False
        If txtPrecioCosto.Text > 0 Then txtPVenta.Text = mPVenta.ToString
        ModificaImportes = True

    End Sub

    ''' <summary>
    ''' Works the margin back from cost and sale as (sale − cost) / cost × 100. Example: cost 100
    ''' and sale 130 give 30. With a cost of zero, the margin box keeps its current value. Unlike
    ''' CALCULAR_PRECIO_SUGERIDO, it does not first check that the boxes are numeric.
    ''' </summary>
    Private Sub CALCULAR_MARGEN()
        Dim mPrecioCosto, mPVenta As Double

        mPrecioCosto = txtPrecioCosto.Text

        mPVenta = txtPVenta.Text

        Dim mMargen As Double = txtMargenUtilidad.Text

        If mPrecioCosto > 0 Then mMargen = ((mPVenta - mPrecioCosto) / mPrecioCosto) * 100

        ModificaImportes = False
        ' Writing the margin raises txtMargenUtilidad_EditValueChanged, which runs
        ' CALCULAR_PRECIO_SUGERIDO and rewrites the sale price from this margin.
        txtMargenUtilidad.Text = mMargen.ToString
        ModificaImportes = True
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the sale price box. Example: cost 100 and sale 90 show the warning
    ''' and return focus without touching the margin; cost 100 and sale 120 set the margin to 20.
    ''' </summary>
    Private Sub txtPVenta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPVenta.Validated
        If ModificaImportes = False Then Exit Sub

        If CDbl(txtPrecioCosto.Text) > CDbl(txtPVenta.Text) Then
            If XtraMessageBox.Show("El importe de venta no puede ser inferior al costo del artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then txtPVenta.Select() : Exit Sub
        End If

        CALCULAR_MARGEN()

    End Sub

    ''' <summary>
    ''' Turns a row read from ARTICULOS into an object array in Campos order, the same order
    ''' CreateDataTable gives tbl's columns, so Rows.Add fills each column by position. Any table
    ''' name other than ARTICULOS returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case NombreTabla
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), _
                                     dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9)), _
                                     dr(Campos(10)), dr(Campos(11)), dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), _
                                     dr(Campos(15)), dr(Campos(16)), dr(Campos(17)), dr(Campos(18)), dr(Campos(19)), _
                                     dr(Campos(20)), dr(Campos(21)), dr(Campos(22)), dr(Campos(23)), dr(Campos(24)), _
                                     dr(Campos(25)), dr(Campos(26)), dr(Campos(27)), dr(Campos(28)), dr(Campos(29)), _
                                     dr(Campos(30)), dr(Campos(31)), dr(Campos(32)), dr(Campos(33)), dr(Campos(34)), _
                                     dr(Campos(35)), dr(Campos(36)), dr(Campos(37)), dr(Campos(38))}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds tbl's schema and reads the current row into it, or the result of the ID_ARTICULO=0
    ''' query in add mode. It then either fills in defaults for a new item or shows the stored
    ''' values. Errors are reported through PROCESAR_ERROR rather than thrown, and tbl is returned
    ''' either way.
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        Dim i As Integer = 0

        Try

            ' Columns are added by position through i, so each type must line up with the order of
            ' Campos.
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_ARTICULO 
            i += 1
            tbl.Columns.Add(Campos(i), GetType(DateTime)) ' FECHA_ALTA 

            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' CODIGO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' ARTICULO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' DESCRIPCION
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_RUBRO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_MARCA
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_MODELO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_MONEDA
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_UM
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_TI
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_PROVEEDOR
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' COD_PROVEEDOR
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' UBICACION
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' PRECIO_COSTO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' PRECIO_VENTA
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' MARGEN_UTILIDAD
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' PUNTO_PEDIDO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' INDICE_ROTACION
            i += 1
            tbl.Columns.Add(Campos(i), GetType(DateTime)) ' ULT_FECHA_COSTO
            i += 1
            tbl.Columns.Add(Campos(i), GetType(DateTime)) ' ULT_FECHA_VENTA
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' EXISTENCIA_MINIMA
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' EXISTENCIA_REAL
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' EXISTENCIA_DISPONIBLE
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' NRO_SERIE
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_SR
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' COSTO_REPOSICION
            i += 1
            tbl.Columns.Add(Campos(i), GetType(DateTime)) ' FECHA_PUBLICACION
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' INFO_WEB
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' VALOR_WEB
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean)) ' PUBLICAR_B
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String)) ' GUID
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean)) ' PROPIO_B
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_UT
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Double)) ' UNIDADES
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean)) ' BAJA_B
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Boolean)) ' KARDEX_B
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_CC
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer)) ' ID_CCC

        Catch ex As Exception
            ' If a column already exists, Columns.Add throws; the exception is dropped and the
            ' columns already present are kept.
            Err.Clear()
        End Try



        Dim CADENA_SQL As String
        ' Add mode queries ID_ARTICULO=0; edit mode queries IdRegistroActual.
        If mbAddNewFlag = True Then
            CADENA_SQL = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            CADENA_SQL = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual
        End If

        Dim cn As SqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        Dim da As SqlDataAdapter = New SqlDataAdapter(CADENA_SQL, cn)
        Dim ds As DataSet = New DataSet("consulta")
        Try

            Try
                ' A failed open is reported. The form then opens with nothing loaded and none of
                ' the new-item defaults set.
                cn.Open()
            Catch ex As Exception
                Call PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' The fill runs only when the open succeeded.
            If cn.State = ConnectionState.Open Then
                Try

                    da.Fill(ds, "consulta")
                    ' The connection is closed right after Fill; everything after this works on
                    ' the copied rows.
                    cn.Close()

                    For z As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(z)))
                    Next

                    ' A new item starts with tax rate "21", rubro, centre of cost and CCC set to
                    ' "N/A", and the margin taken from the ARTMAR system parameter. Setting the
                    ' margin can run CALCULAR_PRECIO_SUGERIDO.
                    If mbAddNewFlag = True Then


                        GridLookUpEditTASAS_IVA.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                        GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
                        txtMargenUtilidad.Text = SIS_FuncionesGenerales.FORMATO_IMPORTE(USR_SQL.PARAMETRO_SISTEMA("ARTMAR"))
                        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        GridLookUpEditCCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)

                    Else

                        ' Edit mode expects one row back; with none, Rows(0) throws and the inner
                        ' Catch reports it. The code and description are copied as plain text, not
                        ' bound.
                        txtCodArticulo.Text = tbl.Rows(0)("CODIGO").ToString

                        ' Código ARTICULO-R
                        Dim CAMPO As String = Strings.Left(tbl.Rows(0)("ARTICULO").ToString, 2)
                        ' The first two characters are the stored prefix.
                        Select Case CAMPO
                            ' Both cases drop the two-character prefix. Example: "R-PINTURA" shows
                            ' as "PINTURA", and ACTUALIZAR_REGISTRO writes "R-" back on save
                            ' whichever prefix was removed.
                            Case "C-"
                                txtArticulo.Text = tbl.Rows(0)("ARTICULO").ToString.Substring(2, Len(tbl.Rows(0)("ARTICULO").ToString) - 2)
                            Case "R-", "M-", "O-", "S-"
                                txtArticulo.Text = tbl.Rows(0)("ARTICULO").ToString.Substring(2, Len(tbl.Rows(0)("ARTICULO").ToString) - 2)
                            Case Else
                                ' Without a known prefix, the box is bound to the whole ARTICULO
                                ' value.
                                txtArticulo.DataBindings.Add("EditValue", tbl, Campos(3))
                        End Select

                        ' Descripcion
                        txtDescripcion.Text = tbl.Rows(0)("DESCRIPCION").ToString

                        ' These editors are bound to tbl, so they show the stored rubro, cost, tax
                        ' rate, margin and sale price. Binding the cost and margin can raise their
                        ' EditValueChanged handlers.
                        GridLookUpEditRUBROS.DataBindings.Add("EditValue", tbl, Campos(5))
                        txtPrecioCosto.DataBindings.Add("EditValue", tbl, Campos(14))
                        GridLookUpEditTASAS_IVA.DataBindings.Add("EditValue", tbl, Campos(10))
                        txtMargenUtilidad.DataBindings.Add("EditValue", tbl, Campos(16))
                        txtPVenta.DataBindings.Add("EditValue", tbl, Campos(15))

                        ' BAJA_B sets the check box directly; the box itself is not bound.
                        If CBool(tbl.Rows(0)("BAJA_B")) Then
                            CheckEditArticuloSuspendido.CheckState = CheckState.Checked
                        Else
                            CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
                        End If

                        GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(37))

                        GridLookUpEditCCC.DataBindings.Add("EditValue", tbl, Campos(38))

                    End If

                Catch ex As Exception
                    Call PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ' Dispose is reached only when no exception escaped the inner handlers.
            cn.Dispose()

        Catch ex As Exception
            Call PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' tbl is returned even after an error, in which case it may hold no rows.
        Return tbl

    End Function

    ''' <summary>
    ''' Apostrophes are stripped from the code before the duplicate check, and a duplicate keeps
    ''' focus in the box.
    ''' </summary>
    Private Sub txtCodArticulo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
        txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "")
        e.Cancel = Not CONTROL_DUPLICADO()

    End Sub

    ''' <summary>
    ''' Changing either the margin or the cost recomputes the sale price.
    ''' </summary>
    Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMargenUtilidad.EditValueChanged
        Call CALCULAR_PRECIO_SUGERIDO()
    End Sub

    Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecioCosto.EditValueChanged
        Call CALCULAR_PRECIO_SUGERIDO()
    End Sub

    ''' <summary>
    ''' Button 0 is the drop-down; button 1 opens the dialog to add a CCC entry.
    ''' </summary>
    Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
        Select Case e.Button.Index
            Case 0
                'Combo
            Case 1
                Call ADD_ITEM("CCC")

        End Select
    End Sub

    ''' <summary>
    ''' The numeric keypad plus key also opens the CCC add dialog.
    ''' </summary>
    Private Sub GridLookUpEditCCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCCC.KeyDown
        If e.KeyCode = Keys.Add Then
            Call ADD_ITEM("CCC")
        End If
    End Sub
End Class
