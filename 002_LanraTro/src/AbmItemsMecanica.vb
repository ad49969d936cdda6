' Edits or creates one row of the ARTICULOS table for the MECANICA subrubro, storing the article
' name with an "M-" prefix. On load, the four lookup editors are filled, then CreateDataTable
' builds an in-memory copy of the row and fills or binds the editors. Saving happens only while
' the form closes. F11 or the save button calls GUARDAR, and F12 or the exit button calls CERRAR.
' Each sets flags and calls Close, and FormClosing reads those flags to decide whether
' ACTUALIZAR_REGISTRO runs. The cost, margin and sale-price fields recompute one another through
' CALCULAR_PRECIO_SUGERIDO and CALCULAR_MARGEN.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports LanraTro.USR_SQL
Imports System.ComponentModel

Public Class AbmItemsMecanica

  ''' <summary>
  ''' Holds the single article being edited, with columns built from Campos by CreateDataTable. The
  ''' editors are data-bound to its first row when an existing record is opened.
  ''' </summary>
  Dim tbl As New DataTable(NombreTabla)
  ''' <summary>
  ''' True when a new article is being created and False when an existing one is edited. It chooses
  ''' INSERT or UPDATE, the duplicate rule and the default values.
  ''' </summary>
  Dim mbAddNewFlag As Boolean
  ''' <summary>
  ''' When True and there are pending changes, FormClosing asks whether to save. GUARDAR and CERRAR
  ''' both set it to False so their close happens without a question.
  ''' </summary>
  Dim m_confirmar As Boolean = True
  ''' <summary>
  ''' Set only by GUARDAR (True) and CERRAR (False). FormClosing tries to save only when it is True.
  ''' </summary>
  Dim m_cambios As Boolean = False
  ''' <summary>
  ''' Result of the save decision in FormClosing. ACTUALIZAR_REGISTRO resets it to False on every
  ''' validation failure.
  ''' </summary>
  Dim m_guardar As Boolean = False

#Region "DEFINICIÓN CONSTANTES"
  Const NombreTabla As String = "ARTICULOS"
  ''' <summary>
  ''' Column names in table order. The code uses them by position, for example Campos(3) is ARTICULO
  ''' and Campos(38) is ID_CCC, in the INSERT and UPDATE text, in CreateDataTable's columns and in
  ''' CreateRow. Inserting a name shifts every later index, so all of those places must change
  ''' together.
  ''' </summary>
  Dim Campos() As String = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", "ID_MONEDA", "ID_UM", "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", _
                            "UBICACION", "PRECIO_COSTO", "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", _
                            "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES", "BAJA_B", "KARDEX_B", "ID_CC", "ID_CCC"}
#End Region

  Dim tblTasasIva As New DataTable("TASAS IVA")
  Dim tblRubros As New DataTable("RUBROS")
  Dim tblCC As New DataTable("CENTRO COSTO")
  Dim tblCCC As New DataTable("CCC")
  ''' <summary>
  ''' Stays False until CALCULAR_PRECIO_SUGERIDO first finishes, so txtPVenta_Validated does not
  ''' recompute the margin before then. It is also dropped to False while a computed value is
  ''' written into a field.
  ''' </summary>
  Dim ModificaImportes As Boolean = False

  ''' <summary>
  ''' Set by CERRAR so that FormClosing lets the form close without saving. Any other user close
  ''' with no pending save is refused.
  ''' </summary>
  Dim m_cancelar As Boolean = False

  Public Sub New()
    InitializeComponent()
    DevExpress.Skins.SkinManager.EnableFormSkins()
  End Sub

  ''' <summary>
  ''' Doubles each single quote so text can sit inside a quoted SQL literal, for example O'NEIL
  ''' becomes 'O''NEIL'.
  ''' </summary>
  Private Function TEXTO_SQL(ByVal Valor As String) As String
    Return Replace(Valor, "'", "''")
  End Function

  ''' <summary>
  ''' Runs for every close, including the Close calls made by GUARDAR and CERRAR.
  ''' </summary>
  Private Sub AbmItemsMecanica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    ' Only user-initiated closes are checked. With m_cambios False, the close is refused unless
    ' CERRAR set m_cancelar, so the window closes only through F11, F12 or the buttons.
    If (e.CloseReason = CloseReason.UserClosing) Then
      ' Answering Cancel keeps the form open without saving, while Yes and No set m_guardar.
      If m_cambios Then
        If m_confirmar Then
          Dim _result As System.Windows.Forms.DialogResult = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Information)
          If _result = Windows.Forms.DialogResult.Yes Then
            m_guardar = True
          ElseIf (_result = Windows.Forms.DialogResult.No) Then
            m_guardar = False
          ElseIf (_result = Windows.Forms.DialogResult.Cancel) Then
            e.Cancel = True
          End If
        Else
          m_guardar = True
        End If


        ' A failed save cancels the close so the user can correct the data. m_cambios stays True,
        ' so a later close retries the save unless CERRAR runs first.
        If m_guardar Then
          If Not ACTUALIZAR_REGISTRO() Then
            e.Cancel = True
          End If
        End If

      Else
        ' First of all, reject closing (in case if the form is Modal)


        If Not m_cancelar Then e.Cancel = True

      End If

    End If

  End Sub

  ''' <summary>
  ''' F12 leaves without saving and F11 saves and closes. Both end in Me.Close, which sends control
  ''' through FormClosing.
  ''' </summary>
  Private Sub AbmItemsMecanica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    Select Case e.KeyCode
      Case Windows.Forms.Keys.F12 ' Cerrar
        Call CERRAR()
      Case Windows.Forms.Keys.F11 ' Aceptar y cerrar
        Call GUARDAR()
    End Select

  End Sub

  ''' <summary>
  ''' Returns False after warning and refocusing the code field when another ARTICULOS row with the
  ''' same CODIGO exists in the MECANICA subrubro. It is called from the code field's Validating
  ''' event and again from ACTUALIZAR_REGISTRO just before writing.
  ''' </summary>
  Public Function CONTROL_DUPLICADO() As Boolean

    ' The value returned for the MECANICA entry of SUBRUBROS is concatenated unquoted into the
    ' ID_SR comparison below.
    Dim _SubRubro As String = DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "MECANICA", True)

    If mbAddNewFlag Then

      ' An empty code becomes "?" so the query has a value to compare. That one-character code
      ' then fails the three-character minimum in ACTUALIZAR_REGISTRO.
      If txtCodArticulo.Text = "" Then
        txtCodArticulo.Text = "?"
      End If

      ' In add mode, any matching row counts as a duplicate.
      If CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [ARTICULOS] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' AND ID_SR=" & _SubRubro) > 0 Then
        If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
          txtCodArticulo.Select()
          Return False
        End If
      End If

    Else

      'Modificado 29/03/2012

      If CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [ARTICULOS] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' AND ID_SR=" & _SubRubro) > 0 And DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO,ID_SR from [ARTICULOS] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' AND ID_SR=" & _SubRubro, "ID_ARTICULO") <> IdRegistroActual.ToString Then
        ' In edit mode, a match counts as a duplicate only when its ID differs from
        ' IdRegistroActual. For example, while editing ID 15, a code held by ID 15 passes, but one
        ' held by ID 22 is rejected.
        If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
          txtCodArticulo.Select()
          Return False
        End If
      End If

    End If

    ' Reached when no conflicting row was found.
    Return True

  End Function

  ''' <summary>
  ''' Buttons are told apart by their caption text, so renaming a button in the designer also
  ''' requires changing the matching Case below.
  ''' </summary>
  Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

    Dim _Caption As String = e.Button.Caption

    Select Case _Caption
      Case "(F11) Guardar y Cerrar"
        Call GUARDAR()

      Case "(F12) Salir"
        Call CERRAR()

    End Select

  End Sub

  ''' <summary>
  ''' Clears m_cambios so FormClosing skips saving, and sets m_cancelar so the close is not refused.
  ''' </summary>
  Private Sub CERRAR()
    m_cambios = False
    m_confirmar = False
    m_guardar = False
    m_cancelar = True
    Me.Close()
  End Sub

  ''' <summary>
  ''' Marks changes as pending without asking, so FormClosing calls ACTUALIZAR_REGISTRO. If that
  ''' fails, the form stays open.
  ''' </summary>
  Private Sub GUARDAR()
    m_cambios = True
    m_confirmar = False
    m_guardar = True
    Me.Close()
  End Sub

  ''' <summary>
  ''' Fills the tax-rate lookup from the TASAS IVA table, with ID_TI as the key and TI as the
  ''' display text. Refrescar is False at load and True after a new entry is added.
  ''' </summary>
  Public Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable
    Return CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", "TI", "Tasa de Iva", False, Refrescar)
  End Function

  ''' <summary>
  ''' Fills the rubro lookup from RUBROS. ADD_ITEM calls it with Refrescar True after a new rubro is
  ''' created.
  ''' </summary>
  Public Function CreateDataTableRUBROS(ByVal Refrescar As Boolean) As DataTable
    Return CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubro del Item", False, Refrescar)
  End Function

  ''' <summary>
  ''' Validates the editors, builds one INSERT or UPDATE statement, runs it and stores the resulting
  ''' ID in ValorNuevoSimple. It returns False on any validation failure or exception, which makes
  ''' FormClosing cancel the close.
  ''' </summary>
  Private Function ACTUALIZAR_REGISTRO() As Boolean

    'Funcion que graba los datos en la base de datos. Muestra opciones si es un AgregadoNuevo.

    'Controlo que el código del producto ó li descripción no esté vacio

    Try

      ' Assumed True until a check below fails. Each failure resets it, focuses the field in
      ' question and returns False.
      m_guardar = True


      If txtCodArticulo.Text = "" Then
        If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
          txtCodArticulo.Focus()
          m_guardar = False
          Return False
        End If
      End If

      ' The minimum code length is 3, so "AB", or the "?" placed by CONTROL_DUPLICADO, is
      ' rejected.
      If txtCodArticulo.Text.Length < 3 Then
        If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
          txtCodArticulo.Focus()
          m_guardar = False
          Return False
        End If
      End If

      If Trim(txtArticulo.Text) = "" Then
        If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
          txtArticulo.Focus()
          m_guardar = False
          Return False
        End If
      End If

      ' The name and description are trimmed back into the editors themselves, so what is saved
      ' matches what is shown.
      txtArticulo.Text = Trim(txtArticulo.Text)
      txtDescripcion.Text = Trim(txtDescripcion.Text)

      ' An empty description is filled with the article name, for example a blank description with
      ' the name "filtro" saves as "FILTRO" after the next step.
      If txtDescripcion.Text = "" Then
        txtDescripcion.Text = txtArticulo.Text
      End If

      ' The name is saved in upper case, and the SQL below prepends "M-", so "filtro" is stored as
      ' "M-FILTRO".
      txtArticulo.Text = txtArticulo.Text.ToUpper

      ' A tax rate is required only when adding, because the UPDATE does not write ID_TI. Cost
      ' center and concept are required in both modes.
      If (mbAddNewFlag And GridLookUpEditTASAS_IVA.Text = "") Or GridLookUpEditCC.Text = "" Or GridLookUpEditCCC.Text = "" Then
        XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        m_guardar = False
        Return False
      End If

      ' The duplicate check repeats here because the code may have been altered without leaving
      ' the field.
      If Not CONTROL_DUPLICADO() Then
        m_guardar = False
        Return False
      End If

      Dim conn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
      Dim cmd As New SqlClient.SqlCommand

      Dim gen As New KRN_FuncionesGenerales.FuncionesGenerales
      Dim SQL As String
      Dim dr As SqlClient.SqlDataReader

      ' The column list uses Campos(1) through Campos(38) and leaves out ID_ARTICULO. The new ID
      ' is read back after the write by code and name.
      If mbAddNewFlag Then
        SQL = "insert into [ARTICULOS] ("
        SQL = SQL & Campos(1) & ","
        SQL = SQL & Campos(2) & ","
        SQL = SQL & Campos(3) & ","
        SQL = SQL & Campos(4) & ","
        SQL = SQL & Campos(5) & ","
        SQL = SQL & Campos(6) & ","
        SQL = SQL & Campos(7) & ","
        SQL = SQL & Campos(8) & ","
        SQL = SQL & Campos(9) & ","
        SQL = SQL & Campos(10) & ","
        SQL = SQL & Campos(11) & ","
        SQL = SQL & Campos(12) & ","
        SQL = SQL & Campos(13) & ","
        SQL = SQL & Campos(14) & ","
        SQL = SQL & Campos(15) & ","
        SQL = SQL & Campos(16) & ","
        SQL = SQL & Campos(17) & ","
        SQL = SQL & Campos(18) & ","
        SQL = SQL & Campos(19) & ","
        SQL = SQL & Campos(20) & ","
        SQL = SQL & Campos(21) & ","
        SQL = SQL & Campos(22) & ","
        SQL = SQL & Campos(23) & ","
        SQL = SQL & Campos(24) & ","
        SQL = SQL & Campos(25) & ","
        SQL = SQL & Campos(26) & ","
        SQL = SQL & Campos(27) & ","
        SQL = SQL & Campos(28) & ","
        SQL = SQL & Campos(29) & ","
        SQL = SQL & Campos(30) & ","
        SQL = SQL & Campos(31) & ","
        SQL = SQL & Campos(32) & ","
        SQL = SQL & Campos(33) & ","
        SQL = SQL & Campos(34) & ","
        SQL = SQL & Campos(35) & ","
        SQL = SQL & Campos(36) & ","
        SQL = SQL & Campos(37) & ","
        SQL = SQL & Campos(38)
        SQL = SQL & ") values ("

        ' The values must follow the same order as the column list. FECHA_ALTA and the other date
        ' columns take the server date from DEVOLVER_FECHA_SERVER, formatted by FORMATO_FECHA.
        SQL = SQL & "'" & FORMATO_FECHA(CStr(gen.DEVOLVER_FECHA_SERVER(False))) & "',"
        SQL = SQL & "'" & TEXTO_SQL(txtCodArticulo.Text) & "',"
        SQL = SQL & "'M-" & TEXTO_SQL(txtArticulo.Text) & "',"
        SQL = SQL & "'" & TEXTO_SQL(txtDescripcion.Text) & "',"
        ' The rubro, tax-rate, cost-center and concept keys are concatenated unquoted, so their
        ' EditValue must be a numeric key.
        SQL = SQL & GridLookUpEditRUBROS.EditValue & ","
        ' Brand, model, currency, unit and supplier are fixed to their "N/A" or "1-Pesos" entries,
        ' looked up by their display text.
        SQL = SQL & DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
        SQL = SQL & DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
        SQL = SQL & DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
        SQL = SQL & DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
        SQL = SQL & GridLookUpEditTASAS_IVA.EditValue & ","
        SQL = SQL & DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","
        SQL = SQL & "''," 'cod x proveedor
        SQL = SQL & "''," 'UBICACION
        ' The amounts pass through FORMATO_IMPORTE, and the zero defaults are written as "0,00"
        ' with a comma decimal separator.
        SQL = SQL & FORMATO_IMPORTE(txtPrecioCosto.Text) & "," 'PRECIO_COSTO
        SQL = SQL & FORMATO_IMPORTE(txtPVenta.Text) & "," 'PRECIO_VENTA
        SQL = SQL & FORMATO_IMPORTE(txtMargenUtilidad.Text) & "," 'MARGEN_UTILIDAD
        SQL = SQL & FORMATO_IMPORTE("0,00") & "," 'PUNTO_PEDIDO
        SQL = SQL & FORMATO_IMPORTE("0,00") & "," 'INDICE_ROTACION
        SQL = SQL & "'" & FORMATO_FECHA(CStr(gen.DEVOLVER_FECHA_SERVER(False))) & "'," 'ULT_FECHA_COSTO
        SQL = SQL & "'" & FORMATO_FECHA(CStr(gen.DEVOLVER_FECHA_SERVER(False))) & "'," 'ULT_FECHA_VENTA
        SQL = SQL & FORMATO_IMPORTE("0,00") & "," 'EXISTENCIA_MINIMA
        SQL = SQL & FORMATO_IMPORTE("0,00") & "," 'EXISTENCIA_REAL
        SQL = SQL & FORMATO_IMPORTE("0,00") & "," 'EXISTENCIA_DISPONIBLE
        SQL = SQL & "''," 'NRO_SERIE
        ' Each inserted row belongs to the MECANICA subrubro, which is the same ID_SR that
        ' CONTROL_DUPLICADO checks against.
        SQL = SQL & DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "MECANICA", True) & "," 'SUBRUBRO
        SQL = SQL & FORMATO_IMPORTE("0,00") & "," 'COSTO_REPOSICION
        SQL = SQL & "'" & FORMATO_FECHA(CStr(gen.DEVOLVER_FECHA_SERVER(False))) & "'," 'FECHA_PUBLICACION
        SQL = SQL & "''," 'INFO_WEB
        SQL = SQL & "0," 'VALOR_WEB
        SQL = SQL & "0," 'PUBLICAR_B
        SQL = SQL & "''," 'GUID
        ' Writes a fixed 1 into PROPIO_B and 0 into UNIDADES, the publishing flags and KARDEX_B.
        SQL = SQL & "1," 'PROPIO_B
        SQL = SQL & DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & "," 'UNIDADES DE TIEMPO
        SQL = SQL & "0," 'UNIDADES
        ' BAJA_B records the suspended checkbox as 1 or 0.
        If CheckEditArticuloSuspendido.Checked Then
          SQL = SQL & "1," 'BAJA_B
        Else
          SQL = SQL & "0," 'BAJA_B
        End If

        SQL = SQL & "0," 'KARDEX_B
        SQL = SQL & GridLookUpEditCC.EditValue & "," 'ID_CC
        SQL = SQL & GridLookUpEditCCC.EditValue 'ID_CCC

        SQL = SQL & ")"
      Else

        ' On edit, the statement writes only code, name, description, cost, sale price, margin,
        ' BAJA_B, cost center and concept. Every other column keeps its stored value.
        SQL = "update " & "[ARTICULOS]" & " SET "

        SQL = SQL & "[" & Campos(2) & "]='" & TEXTO_SQL(txtCodArticulo.Text) & "',"
        SQL = SQL & "[" & Campos(3) & "]='M-" & TEXTO_SQL(txtArticulo.Text) & "',"
        SQL = SQL & "[" & Campos(4) & "]='" & TEXTO_SQL(txtDescripcion.Text) & "',"
        SQL = SQL & "[" & Campos(14) & "]=" & FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
        SQL = SQL & "[" & Campos(15) & "]=" & FORMATO_IMPORTE(txtPVenta.Text) & ","
        SQL = SQL & "[" & Campos(16) & "]=" & FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
        ' The checkbox state is tested directly, so an indeterminate state is stored as 0.
        If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
          SQL = SQL & "[" & Campos(35) & "]=1,"
        Else
          SQL = SQL & "[" & Campos(35) & "]=0,"
        End If

        SQL = SQL & "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & ","
        SQL = SQL & "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue

      End If

      ' Only the UPDATE needs a WHERE clause, which targets the record loaded from
      ' IdRegistroActual.
      If mbAddNewFlag Then
      Else
        SQL = SQL & " WHERE " & Campos(0) & "=" & IdRegistroActual
      End If

      gen = Nothing

      'Ejecuto el SQL
      conn.Open()
      ' The Finally closes the connection whether or not the statement throws. An exception then
      ' reaches the outer Catch, which returns False.
      Try
        cmd = New SqlClient.SqlCommand(SQL, conn)
        dr = cmd.ExecuteReader()
      Finally
        conn.Close()
      End Try

      'ID Registro que se agrega o actualiza
      ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO, ARTICULO from [ARTICULOS] where CODIGO='" & TEXTO_SQL(txtCodArticulo.Text) & "' and ARTICULO='M-" & TEXTO_SQL(txtArticulo.Text) & "'", "ID_ARTICULO")

      ' A True result lets FormClosing finish closing the form.
      Return True

    Catch ex As Exception
      ' Any error, from the database or from the lookups used to build the SQL, is shown to the
      ' user and the form stays open.
      MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' ModoAddSimple chooses add mode. The four lookups are loaded before CreateDataTable because it
  ''' assigns values to those editors.
  ''' </summary>
  Private Sub AbmItemsMecanica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    If ModoAddSimple Then mbAddNewFlag = True

    CreateDataTableTasasIva(False)
    CreateDataTableRUBROS(False)
    CreateDataTableCC(False)
    CreateDataTableCCC(False)
    CreateDataTable()

  End Sub

  ''' <summary>
  ''' Fills the cost-center lookup from CENTRO COSTO, with ID_CC as the key and CC as the display
  ''' text.
  ''' </summary>
  Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As System.Data.DataTable
    Return CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
  End Function

  ''' <summary>
  ''' Fills the cost-center concept lookup from CCC, which ADD_ITEM refreshes after a new concept is
  ''' added.
  ''' </summary>
  Public Function CreateDataTableCCC(ByVal Refrescar As Boolean) As System.Data.DataTable
    Return CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", "CCC", "Concepto de Centro de Costo", False, Refrescar)
  End Function

  ''' <summary>
  ''' Opens the RegistroSimple dialog to create a new rubro or concept, then reloads the matching
  ''' lookup and selects the new entry. Permission TBL_ADD is required; without it, a warning is
  ''' shown and nothing changes.
  ''' </summary>
  Private Sub ADD_ITEM(ByVal TablaCombo As String)

    ' The dialog reports the created name through ValorNuevoSimple, so it is cleared first. If it
    ' is still empty afterwards, no entry was created.
    ValorNuevoSimple = ""
    ModoEdicionSimple = True

    Select Case UCase(TablaCombo)

      Case "RUBROS"

        If Not AUTORIZAR_PERMISO("TBL_ADD") Then
          XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
          Exit Sub
        End If

        ' The mRegistroSimple fields tell the shared dialog which table, key column and name
        ' column to use, and how to label itself.
        mRegistroSimple.frmCaption = "Acción del Item"
        mRegistroSimple.frmLabel = "Acción"
        mRegistroSimple.frmNombreTabla = "RUBROS"
        mRegistroSimple.frmNombreIdRegistro = "ID_RUBRO"
        mRegistroSimple.frmNombreRegistro = "RUBRO"

        AgregaItem = True
        IdNexoItem = 0

        If ValorNuevoSimple <> "" Then Exit Sub

        ValorNuevoSimple = ""

        RegistroSimple.ShowDialog()
        RegistroSimple.Dispose()

        ' Nothing was added, so the lookup is left untouched.
        If ValorNuevoSimple = "" Then Exit Sub

        ' The lookup is reloaded before selecting, so the new key is among its rows. The new
        ' entry's key is then found from its name through the same table and columns given to the
        ' dialog.
        CreateDataTableRUBROS(True)

        If ValorNuevoSimple IsNot Nothing Then GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)

        ' Cleared again because ACTUALIZAR_REGISTRO also reports its result through
        ' ValorNuevoSimple.
        ValorNuevoSimple = ""


      Case "CCC"

        If Not AUTORIZAR_PERMISO("TBL_ADD") Then
          XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
          Exit Sub
        End If

        ' Same sequence as the rubro case, applied to the concept table and its lookup.
        mRegistroSimple.frmCaption = "Conceptos Centro de Costo"
        mRegistroSimple.frmLabel = "Concepto"
        mRegistroSimple.frmNombreTabla = "CCC"
        mRegistroSimple.frmNombreIdRegistro = "ID_CCC"
        mRegistroSimple.frmNombreRegistro = "CCC"

        AgregaItem = True
        IdNexoItem = 0

        If ValorNuevoSimple <> "" Then Exit Sub

        ValorNuevoSimple = ""

        RegistroSimple.ShowDialog()
        RegistroSimple.Dispose()

        If ValorNuevoSimple = "" Then Exit Sub

        CreateDataTableCCC(True)

        If ValorNuevoSimple IsNot Nothing Then GridLookUpEditCCC.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)

        ValorNuevoSimple = ""


    End Select

  End Sub

  ''' <summary>
  ''' Button index 0 is the drop-down and index 1 adds a new rubro.
  ''' </summary>
  Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick
    Select Case e.Button.Index
      Case 0
        Exit Sub      ' Combo
      Case 1
        ADD_ITEM("RUBROS")      ' ADD
    End Select
  End Sub

  ''' <summary>
  ''' The keypad plus key is a shortcut for adding a new rubro.
  ''' </summary>
  Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
    If e.KeyCode = System.Windows.Forms.Keys.Add Then ADD_ITEM("RUBROS")      ' ADD    
  End Sub

  ''' <summary>
  ''' Sets the sale price to cost plus the margin percentage, for example cost 100 and margin 30
  ''' give 100 + 100 × 0.30 = 130. It does nothing unless all three fields are numeric, and it
  ''' leaves the price alone when cost is not above zero.
  ''' </summary>
  Private Sub CALCULAR_PRECIO_SUGERIDO()
    If Not IsNumeric(txtPrecioCosto.Text) OrElse Not IsNumeric(txtPVenta.Text) OrElse Not IsNumeric(txtMargenUtilidad.Text) Then Exit Sub
    Dim dblPrecioCosto As Double = CType(txtPrecioCosto.Text, Double)
    Dim dblPrecioVenta As Double = CType(txtPVenta.Text, Double)
    Dim dblMargenUtilidad As Double = CType(txtMargenUtilidad.Text, Double)

    If txtPrecioCosto.Text > 0 Then dblPrecioVenta = dblPrecioCosto + (dblPrecioCosto * (dblMargenUtilidad / 100))

    ' The flag is lowered while the price is written, and set True afterwards, which also enables
    ' CALCULAR_MARGEN from then on.
    ModificaImportes = False
    If txtPrecioCosto.Text > 0 Then txtPVenta.Text = dblPrecioVenta.ToString
    ModificaImportes = True

  End Sub

  ''' <summary>
  ''' Computes the margin percentage from sale price and cost, for example cost 80 and price 100
  ''' give (100 − 80) / 80 × 100 = 25. Writing the margin then raises its EditValueChanged event,
  ''' which recomputes the price as 80 × 1.25 = 100.
  ''' </summary>
  Private Sub CALCULAR_MARGEN()
    Dim dblPrecioCosto As Double = CType(txtPrecioCosto.Text, Double)
    Dim dblPrecioVenta As Double = CType(txtPVenta.Text, Double)
    Dim dblMargenUtilidad As Double = CType(txtMargenUtilidad.Text, Double)

    ' A cost of zero or less ends the calculation before dividing by the cost.
    If dblPrecioCosto <= 0 Then Exit Sub

    dblMargenUtilidad = (dblPrecioVenta - dblPrecioCosto) / dblPrecioCosto * 100


    ModificaImportes = False
    txtMargenUtilidad.Text = dblMargenUtilidad.ToString
    ModificaImportes = True
  End Sub

  ''' <summary>
  ''' Any margin change, typed or computed, recomputes the suggested sale price.
  ''' </summary>
  Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMargenUtilidad.EditValueChanged
    CALCULAR_PRECIO_SUGERIDO()
  End Sub

  ''' <summary>
  ''' Runs after the price field has been accepted. Only then does a typed price recompute the
  ''' margin.
  ''' </summary>
  Private Sub txtPVenta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPVenta.Validated
    If ModificaImportes Then CALCULAR_MARGEN()
  End Sub

  Private Sub txtMinutos_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    CALCULAR_PRECIO_SUGERIDO()
  End Sub

  ''' <summary>
  ''' Builds an object array in Campos order from a fetched row, matching the column order
  ''' CreateDataTable gives tbl, so Rows.Add can fill it by position. Any table name other than
  ''' ARTICULOS returns Nothing.
  ''' </summary>
  Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

    Select Case Tabla
      Case NombreTabla

        CreateRow = New Object() {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2)), dr.Item(Campos(3)), dr.Item(Campos(4)), dr.Item(Campos(5)), dr.Item(Campos(6)), dr.Item(Campos(7)), dr.Item(Campos(8)), dr.Item(Campos(9)), dr.Item(Campos(10)), dr.Item(Campos(11)), dr.Item(Campos(12)), dr.Item(Campos(13)), dr.Item(Campos(14)), _
                                  dr.Item(Campos(15)), dr.Item(Campos(16)), dr.Item(Campos(17)), dr.Item(Campos(18)), dr.Item(Campos(19)), dr.Item(Campos(20)), dr.Item(Campos(21)), dr.Item(Campos(22)), dr.Item(Campos(23)), dr.Item(Campos(24)), dr.Item(Campos(25)), dr.Item(Campos(26)), dr.Item(Campos(27)), dr.Item(Campos(28)), dr.Item(Campos(29)), _
                                  dr.Item(Campos(30)), dr.Item(Campos(31)), dr.Item(Campos(32)), dr.Item(Campos(33)), dr.Item(Campos(34)), dr.Item(Campos(35)), dr.Item(Campos(36)), dr.Item(Campos(37)), dr.Item(Campos(38))}

        Exit Function


    End Select

    CreateRow = Nothing

  End Function

  ''' <summary>
  ''' Builds tbl's columns, loads the article into it and then either sets defaults for a new
  ''' article or fills and binds the editors from the loaded row.
  ''' </summary>
  Public Function CreateDataTable() As System.Data.DataTable

    Dim cn As SqlClient.SqlConnection
    Dim da As SqlClient.SqlDataAdapter
    Dim ds As DataSet
    Dim contador As Integer = 0
    Dim sql As String

    ' Columns are added one at a time in Campos order with the types the editors expect. If a name
    ' already exists, the Add throws and the Catch skips the remaining columns.
    Try
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_ARTICULO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Date)) 'FECHA_ALTA
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'CODIGO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'ARTICULO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'DESCRIPCION
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_RUBRO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_MARCA
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_MODELO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_MONEDA
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_UM
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_TI
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_PROVEEDOR
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'COD_PROVEEDOR
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'UBICACION
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'PRECIO_COSTO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'PRECIO_VENTA
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'MARGEN_UTILIDAD
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'PUNTO_PEDIDO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'INDICE_ROTACION
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Date)) 'ULT_FECHA_COSTO
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Date)) 'ULT_FECHA_VENTA
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'EXISTENCIA_MINIMA
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'EXISTENCIA_REAL
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'EXISTENCIA_DISPONIBLE
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'NRO_SERIE
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_SR
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'COSTO_REPOSICION
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Date)) 'FECHA_PUBLICACION
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'INFO_WEB
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'VALOR_WEB
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Boolean)) 'PUBLICAR_B
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(String)) 'GUID
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Boolean)) 'PROPIO_B
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_UT
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Double)) 'UNIDADES
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Boolean)) 'BAJA_B
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Boolean)) 'KARDEX_B
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_CC
      contador = contador + 1
      tbl.Columns.Add(Campos(contador), GetType(Integer)) 'ID_CCC
    Catch
      Err.Clear()
    End Try

    ''Controlar que sql va a tomar Nueva tabla ó Tabla Existente
    If mbAddNewFlag Then
      ' In add mode the query asks for ID_ARTICULO 0, and the editors get defaults instead of
      ' loaded values.
      sql = "Select * from [ARTICULOS] where " & Campos(0) & "=0"
    Else
      sql = "Select * from [ARTICULOS] where " & Campos(0) & "=" & IdRegistroActual
    End If

    'controlar cual tabla muestro
    cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
    da = New SqlClient.SqlDataAdapter(sql, cn)
    ds = New DataSet("consulta")
    Try
      Dim i As Integer
      Try
        ' If opening fails, the error is reported and the State test below skips loading, so the
        ' editors stay empty.
        cn.Open()
      Catch ex As Exception
        PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
      End Try

      If cn.State = ConnectionState.Open Then
        Try
          da.Fill(ds, "consulta")
          cn.Close()
          For i = 0 To ds.Tables("consulta").Rows.Count - 1
            tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
          Next

          'Campos que se enlazan desde la BD

          If mbAddNewFlag Then

            ' New articles start with the tax rate "21", rubro, cost center and concept set to
            ' "N/A", and the margin taken from system parameter ARTMAR.
            GridLookUpEditTASAS_IVA.EditValue = DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
            GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
            txtMargenUtilidad.Text = FORMATO_IMPORTE(PARAMETRO_SISTEMA("ARTMAR"))
            GridLookUpEditCC.EditValue = DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
            GridLookUpEditCCC.EditValue = DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)

          Else

            ' Code and description are copied as plain text rather than bound.
            txtCodArticulo.Text = tbl.Rows(0).Item("CODIGO").ToString
            ' A two-letter prefix from the list below is removed before showing the name, because
            ' the save adds "M-" again. For example, "M-FILTRO" shows as "FILTRO" and is saved
            ' back as "M-FILTRO".
            Dim cadena As String = Strings.Left(tbl.Rows(0).Item("ARTICULO").ToString, 2)

            Select Case cadena
              'En el caso de haber codigo circunstancial ó requerimientos
              Case "C-", "R-", "M-", "O-", "S-"
                txtArticulo.Text = tbl.Rows(0).Item("ARTICULO").ToString.Substring(2, Len(tbl.Rows(0).Item("ARTICULO").ToString) - 2)
              Case Else
                ' Names without a known prefix are bound to the row as they are.
                txtArticulo.DataBindings.Add("EditValue", tbl, Campos(3))
            End Select

            txtDescripcion.Text = tbl.Rows(0).Item("DESCRIPCION").ToString
            ' These editors are bound to tbl's first row, so they show the stored rubro, cost, tax
            ' rate, margin and price.
            GridLookUpEditRUBROS.DataBindings.Add("EditValue", tbl, Campos(5))
            txtPrecioCosto.DataBindings.Add("EditValue", tbl, Campos(14))
            GridLookUpEditTASAS_IVA.DataBindings.Add("EditValue", tbl, Campos(10))
            txtMargenUtilidad.DataBindings.Add("EditValue", tbl, Campos(16))
            txtPVenta.DataBindings.Add("EditValue", tbl, Campos(15))

            ' BAJA_B is read as a Boolean to set the suspended checkbox. The checkbox is not
            ' bound, and the save reads it directly.
            If tbl.Rows(0).Item("BAJA_B") Then
              CheckEditArticuloSuspendido.CheckState = CheckState.Checked
            Else
              CheckEditArticuloSuspendido.CheckState = CheckState.Unchecked
            End If

            GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(37))
            GridLookUpEditCCC.DataBindings.Add("EditValue", tbl, Campos(38))

          End If
        Catch ex As Exception
          ' Errors while filling or binding, including a missing first row, are reported through
          ' PROCESAR_ERROR and the form stays open.
          PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
        End Try
      End If

      cn.Dispose()
    Catch
      PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False) : Err.Clear()
    End Try

    ' tbl is returned whether or not the load succeeded.
    CreateDataTable = tbl

  End Function

  ''' <summary>
  ''' Apostrophes are stripped from the code before the duplicate check. A duplicate cancels
  ''' validation and keeps focus in the field.
  ''' </summary>
  Private Sub txtCodArticulo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodArticulo.Validating
    txtCodArticulo.Text = Replace(txtCodArticulo.Text, "'", "", 1, -1)
    e.Cancel = Not CONTROL_DUPLICADO()
  End Sub

  ''' <summary>
  ''' Button index 0 is the drop-down and index 1 adds a new cost-center concept.
  ''' </summary>
  Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
    Select Case e.Button.Index
      Case 0
        Exit Sub      ' Combo
      Case 1
        ADD_ITEM("CCC")      ' ADD
    End Select
  End Sub

  ''' <summary>
  ''' The keypad plus key is a shortcut for adding a new cost-center concept.
  ''' </summary>
  Private Sub GridLookUpEditCCC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCCC.KeyDown
    If e.KeyCode = System.Windows.Forms.Keys.Add Then ADD_ITEM("CCC")      ' ADD    
  End Sub


  ''' <summary>
  ''' A change in cost recomputes the suggested sale price from the current margin.
  ''' </summary>
  Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecioCosto.EditValueChanged
    CALCULAR_PRECIO_SUGERIDO()
  End Sub

End Class
