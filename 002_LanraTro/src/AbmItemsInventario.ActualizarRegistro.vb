' Saves an inventory article from this form to the ARTICULOS table, and prepares the form when it
' opens. The Load handler sets new or edit mode through mbAddNewFlag, fills the lookup editors and
' keeps the loaded cost in PrecioCosto. ACTUALIZAR_REGISTRO validates the controls and fills in
' defaults. It compares the cost with PrecioCosto to decide whether to restamp the cost date, then
' builds an INSERT or UPDATE over the Campos column names and runs it. After the write it finds
' the row again by code and name and leaves its ID in ValorNuevoSimple. m_guardar is set False
' whenever a validation step stops the save.
Imports KRN_FuncionesGenerales.FuncionesGenerales

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Imports System.Data.SqlClient

Partial Public Class AbmItemsInventario
    Inherits DevExpress.XtraEditors.XtraForm

    '#####################################################################################################################
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales

        Try
            ' Starts as True; each validation exit below resets it to False, and those exits
            ' return the Boolean default False.
            m_guardar = True

            If txtCodArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Exit Function
                End If
            End If
            ' The empty code was handled above, so this catches codes of one or two characters.
            ' The code is not trimmed, so "  A" counts as three characters and passes.
            If txtCodArticulo.Text.Length < 3 Then
                If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Exit Function
                End If
            End If

            If Trim(txtArticulo.Text) = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtArticulo.Focus()
                    m_guardar = False
                    Exit Function
                End If
            End If
            ' Trimming happens after the emptiness check, which compares the trimmed text.
            txtArticulo.Text = Trim(txtArticulo.Text)

            ' A blank description takes the trimmed name before the name is upper-cased below, so
            ' the description keeps the user's casing.
            txtDescripcion.Text = Trim(txtDescripcion.Text)
            If txtDescripcion.Text = "" Then
                txtDescripcion.Text = txtArticulo.Text
            End If

            txtArticulo.Text = txtArticulo.Text.ToUpper()

            ' Each empty optional lookup gets the key that USR_SQL.DEVOLUCION_PRIMARIA returns for
            ' its placeholder entry. This way these columns get a value instead of an empty
            ' fragment in the SQL text built below.
            If GridLookUpEditRUBROS.Text = "" Then
                GridLookUpEditRUBROS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "N/A", True)
            End If

            If GridLookUpEditMARCAS.Text = "" Then
                GridLookUpEditMARCAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True)
            End If

            If GridLookUpEditMODELOS.Text = "" Then
                GridLookUpEditMODELOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True)
            End If

            If GridLookUpEditUM.Text = "" Then
                GridLookUpEditUM.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True)
            End If

            If GridLookUpEditPROVEEDORES.Text = "" Then
                GridLookUpEditPROVEEDORES.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True)
            End If

            ' These three lookups have no placeholder and are required. The message box result is
            ' not tested here, so the exit is unconditional.
            If GridLookUpEditTASAS_IVA.Text = "" Or GridLookUpEditCC.Text = "" Or GridLookUpEditCCC.Text = "" Then
                XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                m_guardar = False
                Exit Function
            End If

            ' Blank amounts default to the text "0,00" with a decimal comma, the same form the
            ' later FORMATO_IMPORTE calls receive.
            If txtPVenta.Text = "" Then txtPVenta.Text = "0,00"
            If txtMargenUtilidad.Text = "" Then txtMargenUtilidad.Text = "0,00"

            If txtPuntoPedido.Text = "" Then txtPuntoPedido.Text = "0"

            ' For a new item, a blank or zero cost gets the current server date as its cost date.
            ' For an edit, the cost date is restamped only when the cost text differs from
            ' PrecioCosto, the value captured on load.
            If mbAddNewFlag Then
                If txtPrecioCosto.Text = "" Then txtPrecioCosto.Text = "0,00"
                If txtUltFechaCosto.Text = "" Then txtUltFechaCosto.Text = FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False))
                ' This runs after the default above, so a cost left blank becomes "0,00" and gets
                ' the current date even if a cost date was typed.
                If txtPrecioCosto.Text = "0,00" Then txtUltFechaCosto.Text = FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False))
            Else
                If PrecioCosto <> txtPrecioCosto.Text Then
                    txtUltFechaCosto.Text = FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False))
                End If
            End If

            ' Only a blank sale date is stamped; an existing one is kept on both insert and
            ' update.
            If txtUltFechaVenta.Text = "" Then txtUltFechaVenta.Text = FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False))

            If txtExistenciaMinima.Text = "" Then txtExistenciaMinima.Text = "0"
            If txtExistenciaReal.Text = "" Then txtExistenciaReal.Text = "0"

            ' This check runs after all defaults and trimming are applied, so CONTROL_DUPLICADO
            ' sees the controls' final values.
            If CONTROL_DUPLICADO() = False Then
                m_guardar = False
                Exit Function
            End If

            Dim connection As New SqlConnection(CadenaConexionSQLWindows)
            Dim command As New SqlCommand

            Dim sql As String

            ' Free-text fields go in as parameters, while keys and amounts are concatenated into
            ' the SQL text. One parameter set serves both branches; the insert does not reference
            ' @FECHA_PUBLICACION.
            command.Parameters.AddWithValue("@CODIGO", txtCodArticulo.Text)
            ' The stored name carries a "C-" prefix, and the lookup after the save rebuilds the
            ' same prefix to find the row.
            command.Parameters.AddWithValue("@ARTICULO", "C-" & txtArticulo.Text)
            command.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text)
            command.Parameters.AddWithValue("@COD_PROVEEDOR", txtCodSegunProveedor.Text)
            command.Parameters.AddWithValue("@UBICACION", txtUbicacionFisica.Text)
            command.Parameters.AddWithValue("@ULT_FECHA_COSTO", txtUltFechaCosto.Text)
            command.Parameters.AddWithValue("@ULT_FECHA_VENTA", txtUltFechaVenta.Text)
            command.Parameters.AddWithValue("@NRO_SERIE", txtNroSerie.Text)
            command.Parameters.AddWithValue("@FECHA_PUBLICACION", txtFechaPublicacion.Text)
            command.Parameters.AddWithValue("@INFO_WEB", txtInfoWeb.Text)
            command.Parameters.AddWithValue("@GUID", txtGUID.Text)

            If mbAddNewFlag Then
                ' The column list Campos(1) to Campos(38) must match the values list one to one
                ' and in order. Campos(0) is left out of the insert and is used only as the
                ' update's WHERE column.
                sql = "insert into [ARTICULOS] ("

                sql = sql & Campos(1) & ","
                sql = sql & Campos(2) & ","
                sql = sql & Campos(3) & ","
                sql = sql & Campos(4) & ","
                sql = sql & Campos(5) & ","
                sql = sql & Campos(6) & ","
                sql = sql & Campos(7) & ","
                sql = sql & Campos(8) & ","
                sql = sql & Campos(9) & ","
                sql = sql & Campos(10) & ","
                sql = sql & Campos(11) & ","
                sql = sql & Campos(12) & ","
                sql = sql & Campos(13) & ","
                sql = sql & Campos(14) & ","
                sql = sql & Campos(15) & ","
                sql = sql & Campos(16) & ","
                sql = sql & Campos(17) & ","
                sql = sql & Campos(18) & ","
                sql = sql & Campos(19) & ","
                sql = sql & Campos(20) & ","
                sql = sql & Campos(21) & ","
                sql = sql & Campos(22) & ","
                sql = sql & Campos(23) & ","
                sql = sql & Campos(24) & ","
                sql = sql & Campos(25) & ","
                sql = sql & Campos(26) & ","
                sql = sql & Campos(27) & ","
                sql = sql & Campos(28) & ","
                sql = sql & Campos(29) & ","
                sql = sql & Campos(30) & ","
                sql = sql & Campos(31) & ","
                sql = sql & Campos(32) & ","
                sql = sql & Campos(33) & ","
                sql = sql & Campos(34) & ","
                sql = sql & Campos(35) & ","
                sql = sql & Campos(36) & ","
                sql = sql & Campos(37) & ","
                sql = sql & Campos(38)

                sql = sql & ") values ("
                ' Campos(1) receives the server date as a quoted literal on insert; the update
                ' never changes it.
                sql = sql & "'" & FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)) & "',"
                sql = sql & "@CODIGO,"
                sql = sql & "@ARTICULO,"
                sql = sql & "@DESCRIPCION,"
                sql = sql & "" & GridLookUpEditRUBROS.EditValue & ","
                sql = sql & "" & GridLookUpEditMARCAS.EditValue & ","
                sql = sql & "" & GridLookUpEditMODELOS.EditValue & ","
                ' Campos(8) gets the key of the "1-Pesos" entry of MONEDAS on insert only; the
                ' update leaves that column untouched.
                sql = sql & "" & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
                sql = sql & "" & GridLookUpEditUM.EditValue & ","
                sql = sql & "" & GridLookUpEditTASAS_IVA.EditValue & ","
                sql = sql & "" & GridLookUpEditPROVEEDORES.EditValue & ","
                sql = sql & "@COD_PROVEEDOR,"
                sql = sql & "@UBICACION,"
                sql = sql & "" & FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                sql = sql & "" & FORMATO_IMPORTE(txtPVenta.Text) & ","
                sql = sql & "" & FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                sql = sql & "" & FORMATO_IMPORTE(txtPuntoPedido.Text) & ","
                ' Campos(18) is written as a zero amount here and skipped by the update. The same
                ' holds for Campos(23) and Campos(26) below.
                sql = sql & "" & FORMATO_IMPORTE("0,00") & ","
                sql = sql & "@ULT_FECHA_COSTO,"
                sql = sql & "@ULT_FECHA_VENTA,"
                sql = sql & "" & FORMATO_IMPORTE(txtExistenciaMinima.Text) & ","
                sql = sql & "" & FORMATO_IMPORTE(txtExistenciaReal.Text) & ","
                sql = sql & "" & FORMATO_IMPORTE("0,00") & ","
                sql = sql & "@NRO_SERIE,"
                ' Campos(25) gets the key of the "CAMBIAR" entry of SUBRUBROS, and the update
                ' never changes it.
                sql = sql & "" & USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True) & ","
                sql = sql & "" & FORMATO_IMPORTE("0,00") & ","
                ' When publishing, the insert uses the current server date as the publication
                ' date, whereas the update uses the text of txtFechaPublicacion.
                If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
                    sql = sql & "'" & FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)) & "',"
                    sql = sql & "@INFO_WEB,"
                    sql = sql & "" & FORMATO_IMPORTE(txtValorWeb.Text) & ","
                    sql = sql & "1,"
                Else
                    ' When not publishing, the row gets a fixed 01/01/1900 date, an empty info
                    ' string, a zero web value and flag 0. The update writes the same four values.
                    sql = sql & "'" & "01/01/1900" & "',"
                    sql = sql & "'" & "" & "',"
                    sql = sql & "0,"
                    sql = sql & "0,"
                End If
                sql = sql & "@GUID,"
                ' Campos(32), Campos(34) and Campos(36) get fixed values of 1, 0 and 1, and
                ' Campos(33) gets the "N/A" entry of UNIDADES TIEMPO. The update sets none of
                ' these four.
                sql = sql & "1,"
                sql = sql & "" & USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
                sql = sql & "0,"
                If CheckEditArticuloSuspendido.Checked Then
                    sql = sql & "1,"
                Else
                    sql = sql & "0,"
                End If
                sql = sql & "1,"
                sql = sql & "" & GridLookUpEditCC.EditValue & ","
                sql = sql & "" & GridLookUpEditCCC.EditValue

                sql = sql & ")"
            Else
                ' The update names its columns in brackets and skips those set only on insert:
                ' Campos 1, 8, 18, 23, 25, 26, 32, 33, 34 and 36.
                sql = "update [ARTICULOS] SET "

                sql = sql & "[" & Campos(2) & "]=@CODIGO,"
                sql = sql & "[" & Campos(3) & "]=@ARTICULO,"
                sql = sql & "[" & Campos(4) & "]=@DESCRIPCION,"
                sql = sql & "[" & Campos(5) & "]=" & GridLookUpEditRUBROS.EditValue & ","
                sql = sql & "[" & Campos(6) & "]=" & GridLookUpEditMARCAS.EditValue & ","
                sql = sql & "[" & Campos(7) & "]=" & GridLookUpEditMODELOS.EditValue & ","
                'MONEDA
                sql = sql & "[" & Campos(9) & "]=" & GridLookUpEditUM.EditValue & ","
                sql = sql & "[" & Campos(10) & "]=" & GridLookUpEditTASAS_IVA.EditValue & ","
                sql = sql & "[" & Campos(11) & "]=" & GridLookUpEditPROVEEDORES.EditValue & ","
                sql = sql & "[" & Campos(12) & "]=@COD_PROVEEDOR,"
                sql = sql & "[" & Campos(13) & "]=@UBICACION,"
                sql = sql & "[" & Campos(14) & "]=" & FORMATO_IMPORTE(txtPrecioCosto.Text) & ","
                sql = sql & "[" & Campos(15) & "]=" & FORMATO_IMPORTE(txtPVenta.Text) & ","
                sql = sql & "[" & Campos(16) & "]=" & FORMATO_IMPORTE(txtMargenUtilidad.Text) & ","
                sql = sql & "[" & Campos(17) & "]=" & FORMATO_IMPORTE(txtPuntoPedido.Text) & ","
                sql = sql & "[" & Campos(19) & "]=@ULT_FECHA_COSTO,"
                sql = sql & "[" & Campos(20) & "]=@ULT_FECHA_VENTA,"
                sql = sql & "[" & Campos(21) & "]=" & FORMATO_IMPORTE(txtExistenciaMinima.Text) & ","
                sql = sql & "[" & Campos(22) & "]=" & FORMATO_IMPORTE(txtExistenciaReal.Text) & ","
                sql = sql & "[" & Campos(24) & "]=@NRO_SERIE,"
                If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
                    sql = sql & "[" & Campos(27) & "]=@FECHA_PUBLICACION,"
                    sql = sql & "[" & Campos(28) & "]=@INFO_WEB,"
                    sql = sql & "[" & Campos(29) & "]=" & FORMATO_IMPORTE(txtValorWeb.Text) & ","
                    sql = sql & "[" & Campos(30) & "]=1,"
                Else
                    sql = sql & "[" & Campos(27) & "]='" & "01/01/1900" & "',"
                    sql = sql & "[" & Campos(28) & "]='" & "" & "',"
                    sql = sql & "[" & Campos(29) & "]=0,"
                    sql = sql & "[" & Campos(30) & "]=0,"
                End If
                sql = sql & "[" & Campos(31) & "]=@GUID,"
                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    sql = sql & "[" & Campos(35) & "]=1,"
                Else
                    sql = sql & "[" & Campos(35) & "]=0,"
                End If
                sql = sql & "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & ","
                sql = sql & "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue
            End If

            If mbAddNewFlag Then
            Else
                ' IdRegistroActual selects the row being edited; an insert gets no WHERE clause.
                sql = sql & " WHERE " & Campos(0) & "=" & IdRegistroActual
            End If
            fg = Nothing

            ' The inner Try closes the connection even when execution throws. The exception then
            ' reaches the outer Catch, which shows it and returns False.
            connection.Open()
            Try

            command.CommandText = sql
            command.Connection = connection

            Dim adaptador As SqlDataReader
            ' The reader is never read; executing the command is what applies the INSERT or
            ' UPDATE.
            adaptador = command.ExecuteReader()

            Finally
                connection.Close()
            End Try

            ' The saved row is found again by code and prefixed name, with single quotes doubled
            ' for the literal: a name TUBO 1/2' becomes 'C-TUBO 1/2'''. Its ID_ARTICULO is left in
            ' ValorNuevoSimple.
            ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO, ARTICULO from [ARTICULOS] where CODIGO='" & Replace(txtCodArticulo.Text, "'", "''") & "' and ARTICULO='" & "C-" & Replace(txtArticulo.Text, "'", "''") & "'", "ID_ARTICULO")
            Return True

        Catch e As Exception
            ' Any failure, database errors included, ends here with the raw message. m_guardar
            ' keeps its True value on this path.
            MessageBox.Show(e.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    '#####################################################################################################################
    Private Sub AbmItemsInventario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ModoAddSimple can only force new mode; when it is False, mbAddNewFlag keeps whatever
        ' value it already had.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' The value "+#" is cleared before loading; any other value of ValorNuevoSimple is kept.
        If ValorNuevoSimple = "+#" Then
            ValorNuevoSimple = ""
        End If

        CreateDataTableTasasIva(False)
        CreateDataTableRUBROS(False)
        CreateDataTableMarcas(False)
        CreateDataTableModelos(False)
        CreateDataTableUnidadesMedida(False)
        CreateDataTablePROVEEDORES(False)
        CreateDataTableCC(False)
        CreateDataTableCCC(False)

        CreateDataTable()

        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            txtCodArticulo.Select()
        Else
            Me.Text = Me.Text & " - MODIFICACION"
            ' This captures the cost as loaded, which ACTUALIZAR_REGISTRO compares with the edited
            ' text. CDbl throws if the text is not numeric under the current culture.
            PrecioCosto = CDbl(txtPrecioCosto.Text)
            ' Codes starting with "C-X" or "R-X" lock both the code box and the tax-rate lookup
            ' against edits.
            If txtCodArticulo.Text.StartsWith("C-X") Or txtCodArticulo.Text.StartsWith("R-X") Then
                txtCodArticulo.Enabled = False
                GridLookUpEditTASAS_IVA.Enabled = False
            End If
            txtArticulo.Select()
            ' The movements button is shown only in edit mode.
            btnVerMovimientos.Visible = True
        End If

        ' The web group stays enabled only if a MySQL connection succeeds. The connection is
        ' closed right away, so this only tests that the server can be reached.
        If CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) = False Then
            Me.GroupControlWEB.Enabled = False
        Else
            DESCONECTAR_MYSQL_LANRATRO()
        End If

    End Sub
    '#####################################################################################################################

End Class
