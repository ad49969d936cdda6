' Handles the article editing form's events: shortcut keys and lookup buttons that add catalog
' items, price and margin recalculation, web publication settings, and the save-or-discard
' decision on close. GUARDAR, CERRAR and btnCargarMercaderia_Click set the shared flags m_cambios,
' m_confirmar, m_guardar and m_cancelar and then call Close. AbmArticulos_FormClosing reads those
' flags to decide whether to ask, save or block the close. After ACTUALIZAR_REGISTRO succeeds,
' CONTROL_PUBLICACION syncs the REPUESTOS row on the web database. The row is matched by the GUID
' that CheckEditPUBLICAR_CheckedChanged assigns.
Imports KRN_FuncionesComboBox.FuncionesComboBox
Imports KRN_FuncionesGenerales.FuncionesGenerales
Imports USR_SQL.SQL
Imports USR_VariablesGlobalesProyecto
Imports KRN_MySQLLanratro.MySQLLanratro
Imports DevExpress.XtraEditors

Partial Public Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "VARIABLES"

#End Region 'VARIABLES

    Private Sub GridLookUpEditRUBROS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditRUBROS.TextChanged

    End Sub

    ''' <summary>
    ''' Keys.Add is the numeric keypad plus key, so pressing plus in any lookup opens ADD_ITEM for
    ''' that lookup's catalog name.
    ''' </summary>
    Private Sub GridLookUpEditMARCAS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridLookUpEditMARCAS.KeyDown
        If e.KeyCode = Keys.Add Then
          ADD_ITEM("MARCAS")
        End If
    End Sub

    Private Sub GridLookUpEditEE_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Add Then
          ADD_ITEM("EE")
        End If
    End Sub

    ''' <summary>
    ''' Button index 1 is the add button; index 0 falls through with no action here.
    ''' </summary>
    Private Sub GridLookUpEditSR_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditSR.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("SR")
        End Select
    End Sub

    Private Sub GridLookUpEditSR_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridLookUpEditSR.EditValueChanged
        ' Any real choice other than "N/A" or "CAMBIAR" forces the rubro to the value
        ' DEVOLUCION_PRIMARIA returns and locks the rubro lookup; choosing either of those two
        ' values unlocks it for manual choice.
        If GridLookUpEditSR.Text <> "N/A" And GridLookUpEditSR.Text <> "CAMBIAR" Then
          GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "PRE\OT", True)
          GridLookUpEditRUBROS.Enabled = False
        Else
          GridLookUpEditRUBROS.Enabled = True
        End If

        ' The service group box is shown only while the text is exactly "SERVICIOS".
        If GridLookUpEditSR.Text = "SERVICIOS" Then
          GroupControlSERVICIO.Visible = True
        Else
          GroupControlSERVICIO.Visible = False
        End If
    End Sub

    Private Sub GridLookUpEditSR_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridLookUpEditSR.KeyDown
        If e.KeyCode = Keys.Add Then
          ADD_ITEM("SR")
        End If
    End Sub

    Private Sub GridLookUpEditRUBROS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridLookUpEditRUBROS.KeyDown
        If e.KeyCode = Keys.Add Then
          ADD_ITEM("RUBROS")
        End If
    End Sub

    Private Sub GridLookUpEditRUBROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditRUBROS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("RUBROS")
        End Select
    End Sub

    ''' <summary>
    ''' F12 discards and F11 saves, matching the BOTONERA captions.
    ''' </summary>
    Private Sub AbmArticulos_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub AbmArticulos_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are handled, which includes the Close calls made by GUARDAR, CERRAR and
        ' btnCargarMercaderia_Click.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then

                If m_confirmar = True Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select

                Else
                    ' Without the confirmation prompt, pending changes are always saved.
                    m_guardar = True
                End If

                If m_guardar = True Then
                    'GUARDAR: Acciones previas a guardar
                    If ACTUALIZAR_REGISTRO() = False Then
                        ' A failed save keeps the form open, and CONTROL_PUBLICACION is skipped,
                        ' so the web row is only touched after a successful local save.
                        e.Cancel = True
                        Exit Sub
                    Else 'Guardado exitoso
                        CONTROL_PUBLICACION() 'WEB
                    End If
                End If
            ElseIf m_cancelar = False Then
                ' With no pending changes, the form closes only when m_cancelar is set; otherwise
                ' the close is blocked.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Computes the sale price from cost plus a percentage margin. For example, cost 100 and margin
    ''' 30 give 100 + 100 * (30 / 100) = 130.
    ''' </summary>
    Private Sub CALCULAR_PRECIO_SUGERIDO()
        Dim mCosto, mPrecio, mMargen As Double

        ' CDbl throws on an empty or non-numeric Text, so nothing is calculated until cost and
        ' margin hold a number.
        If Not IsNumeric(txtPrecioCosto.Text) OrElse Not IsNumeric(txtMargenUtilidad.Text) Then Exit Sub
        mCosto = CDbl(txtPrecioCosto.Text)
        If IsNumeric(txtPrecioVenta.Text) Then mPrecio = CDbl(txtPrecioVenta.Text)
        mMargen = CDbl(txtMargenUtilidad.Text)

        ' Cambios and ModificaImportes are cleared around the programmatic write to txtPrecioVenta
        ' and restored afterwards. txtPrecioVenta_Validated checks ModificaImportes and skips its
        ' cost check and margin recalculation while it is False.
        Cambios = False
        mPrecio = mCosto + (mCosto * (mMargen / 100))
        ModificaImportes = False
        txtPrecioVenta.Text = mPrecio.ToString
        ModificaImportes = True
        Cambios = True
    End Sub

    ''' <summary>
    ''' Derives the margin back from cost and sale price, the inverse of CALCULAR_PRECIO_SUGERIDO.
    ''' </summary>
    Private Sub CALCULAR_MARGEN()
        Dim mCosto, mPrecio, mMargen As Double

        mCosto = CDbl(txtPrecioCosto.Text)
        mPrecio = CDbl(txtPrecioVenta.Text)
        mMargen = CDbl(txtMargenUtilidad.Text)

        ' A cost of 0 has no margin, so the margin field keeps its previous value.
        If mCosto = 0 Then Exit Sub

        Cambios = False
        ' Example: cost 120 and price 150 give ((150 - 120) / 120) * 100 = 25.
        mMargen = ((mPrecio - mCosto) / mCosto) * 100
        ModificaImportes = False
        txtMargenUtilidad.Text = mMargen.ToString
        ModificaImportes = True
        Cambios = True
    End Sub

    ''' <summary>
    ''' Editing the margin or the cost recomputes the price; editing the price recomputes the margin
    ''' only on validation, so each direction feeds the other field without a loop.
    ''' </summary>
    Private Sub txtMargenUtilidad_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMargenUtilidad.EditValueChanged

        CALCULAR_PRECIO_SUGERIDO()

    End Sub

    Private Sub txtPrecioCosto_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrecioCosto.EditValueChanged
        CALCULAR_PRECIO_SUGERIDO()
    End Sub

    Private Sub txtPrecioVenta_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrecioVenta.Validated
        If ModificaImportes = False Then Exit Sub

        ' A price below cost shows a warning, returns focus to the price box and leaves the margin
        ' unchanged.
        If CDbl(txtPrecioCosto.Text) > CDbl(txtPrecioVenta.Text) Then
            If XtraMessageBox.Show("El importe de venta no puede ser inferior al costo del artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtPrecioVenta.Select()
                Exit Sub
            End If
        End If
        CALCULAR_MARGEN()
    End Sub

    ''' <summary>
    ''' Ticking publish shows the web fields, and unticking hides them without clearing their
    ''' values. CONTROL_PUBLICACION later uses the checked state to decide between uploading and
    ''' deleting.
    ''' </summary>
    Private Sub CheckEditPUBLICAR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEditPUBLICAR.CheckedChanged
        If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
            lblFechaPublicacion.Visible = True
            txtFechaPublicacion.Visible = True
            lblInfoWeb.Visible = True
            lblValorWeb.Visible = True
            txtInfoWeb.Visible = True
            txtValorWeb.Visible = True

            ' An empty web description takes the article name when the box is ticked.
            If txtInfoWeb.Text = "" Then txtInfoWeb.Text = txtArticulo.Text

            ' A new article gets the server date, the current sale price as web value and a fresh
            ' GUID.
            If mbAddNewFlag = True Then
                Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales
                txtFechaPublicacion.Text = Funciones.DEVOLVER_FECHA_SERVER(False)
                Funciones = Nothing

                txtValorWeb.Text = Me.txtPrecioVenta.Text
                txtGUID.Text = System.Guid.NewGuid.ToString()
                txtInfoWeb.SelectAll()
            ElseIf txtFechaPublicacion.Text = "01/01/1900" Then
                Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales
                txtFechaPublicacion.Text = Funciones.DEVOLVER_FECHA_SERVER(False)
                txtGUID.Text = System.Guid.NewGuid.ToString()
                Funciones = Nothing
            End If

        Else
            lblFechaPublicacion.Visible = False
            txtFechaPublicacion.Visible = False
            lblInfoWeb.Visible = False
            lblValorWeb.Visible = False
            txtInfoWeb.Visible = False
            txtValorWeb.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the text can sit inside a quoted MySQL literal; for
    ''' example O'Neil becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Function EscaparTextoSQL(ByVal texto As String) As String
        If texto Is Nothing Then Return ""
        Return texto.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub CONTROL_PUBLICACION()
        'Control web
        If CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) = True Then
            DESCONECTAR_MYSQL_LANRATRO()
        Else
            GroupControlWEB.Enabled = False
        End If

        If GroupControlWEB.Enabled = False Then Exit Sub

        If CheckEditPUBLICAR.Checked Then
            ' Publishing is skipped when the count query reports more than one REPUESTOS row with
            ' this GUID.
            If CANTIDAD_REGISTROS_MYSQL_LANRATRO("Select count(*) from REPUESTOS where GUID='" & EscaparTextoSQL(txtGUID.Text) & "'") > 1 Then Exit Sub

            If SUBIR_REPUESTO(txtArticulo.Text, txtCodArticulo.Text, IdRegistroActual, txtInfoWeb.Text, txtValorWeb.Text, "", txtGUID.Text) Then
                XtraMessageBox.Show("Se publicó el artículo correctamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Hubo un error con el sitio web al intentar publicar el artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' When publish is unticked, the web row with this GUID is deleted; a failure only
            ' shows a warning, because the local save has already happened.
            If MODIFICAR_DATOS_LANRATRO("delete from REPUESTOS where GUID='" & EscaparTextoSQL(txtGUID.Text) & "'") = False Then
                XtraMessageBox.Show("Hubo un error con el sitio web al intentar desvincular el artículo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub btnCargarMercaderia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCargarMercaderia.Click
        ' The article code is handed to CargaDeMercaderia through the shared TextoNexo variable
        ' before the dialog opens.
        TextoNexo = txtCodArticulo.Text
        My.Forms.CargaDeMercaderia.ShowDialog()
        My.Forms.CargaDeMercaderia.Dispose()

        ' The same flags as CERRAR are set, so this form closes without saving after goods are
        ' loaded.
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True

        Me.Close()
    End Sub

    Private Sub GridLookUpEditUT_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditUT.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("UT")
        End Select
    End Sub

    Private Sub GridLookUpEditUT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridLookUpEditUT.KeyDown
        If e.KeyCode = Keys.Add Then
          ADD_ITEM("UT")
        End If
    End Sub

    ''' <summary>
    ''' Dispatch is by caption text, so changing a button caption in the designer silently stops
    ''' that button from working.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' No pending changes and m_cancelar set make AbmArticulos_FormClosing let the close
        ' through without saving.
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Pending changes with no confirmation make AbmArticulos_FormClosing save at once and then
        ' publish.
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Private Sub btnVerMovimientos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerMovimientos.Click
        ' The current record id reaches VistaMovimientos through the shared IdRepuestoBusqueda.
        ' Disposing after the modal dialog makes the next My.Forms access build a fresh instance.
        IdRepuestoBusqueda = IdRegistroActual
        My.Forms.VistaMovimientos.ShowDialog()
        My.Forms.VistaMovimientos.Dispose()
    End Sub

#Region "TABLA DE CENTRO_COSTO"

    ''' <summary>
    ''' Fills tblCC and the GridLookUpEditCC editor through CARGAR_COMBOBOX, passing Refrescar
    ''' straight through and returning whatever table it produces.
    ''' </summary>
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
    End Function

#End Region 'TABLA DE CENTRO_COSTO

#Region "TABLA DE CONCEPTOS DE CENTRO DE COSTO"

    ''' <summary>
    ''' Same as CreateDataTableCC but for tblCCC and GridLookUpEditCCC; the add button and keypad
    ''' plus on that lookup call ADD_ITEM with "CCC".
    ''' </summary>
    Public Function CreateDataTableCCC(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", "CCC", "Concepto de Centro de Costo", False, Refrescar)
    End Function

    Private Sub GridLookUpEditCCC_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCCC.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("CCC")
        End Select
    End Sub

    Private Sub GridLookUpEditCCC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridLookUpEditCCC.KeyDown
        If e.KeyCode = Keys.Add Then
          ADD_ITEM("CCC")
        End If
    End Sub

#End Region 'TABLA DE CONCEPTOS DE CENTRO DE COSTO

End Class
