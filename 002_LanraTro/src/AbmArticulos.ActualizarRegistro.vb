Imports System.Data.SqlClient
Imports System.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms

Partial Public Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ACTUALIZAR REGISTROS"
    ''' <summary>
    ''' Validates and completes the form, then writes the article with one INSERT when mbAddNewFlag
    ''' is True, or one UPDATE keyed on IdRegistroActual otherwise. m_guardar is set True on entry
    ''' and back to False at each validation exit, including the duplicate check. It is not reset in
    ''' the Catch, so after a database error it stays True while the function returns False. True is
    ''' returned only after the statement has run, and for a new article ValorNuevoSimple then holds
    ''' its key.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        ' Used only to ask for the server date, so every date filled in below comes from the
        ' server clock rather than the local one.
        Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales
        Try
            m_guardar = True
            Dim cmActualizar As SqlClient.SqlCommand
            Dim cnActualizar As SqlClient.SqlConnection
            Dim SQL As String
            Dim prefijo As String
            Dim sqlResultado As SqlClient.SqlDataReader

            'validaciones de los campos obligatorios
            If txtCodArticulo.Text = "" Then
                ' Each required-field check has the same shape: an OK-only warning, focus moved to
                ' the field, m_guardar cleared and False returned, so nothing is written while any
                ' check fails.
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            'trim y convertir en mayusculas
            txtCodArticulo.Text = Trim(txtCodArticulo.Text).ToUpper
            ' Code and name are trimmed and upper-cased before the duplicate check and the save,
            ' so "abc " and "ABC" are stored and compared as the same code.
            txtArticulo.Text = Trim(txtArticulo.Text).ToUpper

            If txtFechaAlta.Text = "" Then
                ' An article with no entry date gets the server date, formatted by FORMATO_FECHA.
                ' A date already present is kept.
                txtFechaAlta.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
            End If

            ' Checked after the name was trimmed, so a name made only of spaces is refused as
            ' empty.
            If txtArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtArticulo.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            'trim 
            txtArticulo.Text = Trim(txtArticulo.Text)
            txtDescripcion.Text = Trim(txtDescripcion.Text)

            ' The description is filled from the name only after both are trimmed, so a blank
            ' description takes the upper-cased name.
            If txtDescripcion.Text = "" Then
                txtDescripcion.Text = txtArticulo.Text
            End If

            ' An empty lookup is not refused but pointed at its "N/A" row. DEVOLUCION_PRIMARIA
            ' gets the table, the name column, the key column and the text to find, and its result
            ' becomes the key that the INSERT or UPDATE writes. Brands, models and units below
            ' follow the same rule.
            If GridLookUpEditRUBROS.Text = "" Then
                GridLookUpEditRUBROS.EditValue = DEVOLUCION_PRIMARIA("RUBROS", _
                                                     "RUBRO", _
                                                     "ID_RUBRO", _
                                                     "N/A", True)
            End If

            If GridLookUpEditSR.Text = "" Then
                GridLookUpEditSR.EditValue = DEVOLUCION_PRIMARIA("SUBRUBROS", _
                                                    "SR", _
                                                    "ID_SR", _
                                                    "N/A", True)
            End If

            ' Unlike the other lookups, the subcategory may not be "N/A", so an empty one set to
            ' N/A just above is refused here once it shows that text. ID_SR feeds the duplicate
            ' check, the name prefix and the key lookup after an insert.
            If GridLookUpEditSR.Text = "N/A" Then
                If XtraMessageBox.Show("Debe ingresar el un subrubro válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditSR.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If GridLookUpEditMARCAS.Text = "" Then
                GridLookUpEditMARCAS.EditValue = DEVOLUCION_PRIMARIA("MARCAS", _
                                                    "MARCA", _
                                                    "ID_MARCA", _
                                                    "N/A", True)
            End If

            If GridLookUpEditMODELOS.Text = "" Then
                GridLookUpEditMODELOS.EditValue = DEVOLUCION_PRIMARIA("MODELOS", _
                                                   "MODELO", _
                                                   "ID_MODELO", _
                                                   "N/A", True)
            End If

            If GridLookUpEditUM.Text = "" Then
                GridLookUpEditUM.EditValue = DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", _
                                                   "UM", _
                                                   "ID_UM", _
                                                   "N/A", True)
            End If

            ' The VAT rate has no default, so an empty one stops the save.
            If GridLookUpEditTASAS_IVA.Text = "" Then
                If XtraMessageBox.Show("Debe ingresar el coeficiente del IVA.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditTASAS_IVA.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The entry shown as "99" is refused in the same way as an empty rate.
            If GridLookUpEditTASAS_IVA.Text = "99" Then
                If XtraMessageBox.Show("Debe ingresar el coeficiente del IVA distinto a 99.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditTASAS_IVA.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Currency falls back to "1-Pesos" not only when it is empty but also when its
            ' displayed text starts with "[".
            If GridLookUpEditMONEDAS.Text = "" Or GridLookUpEditMONEDAS.Text.StartsWith("[") Then
                GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("MONEDAS", _
                                                 "NOMBRE", _
                                                 "ID_MONEDA", _
                                                 "1-Pesos", True)
            End If


            ' An empty supplier is pointed at the row whose full entity text is "N/A
            ' (00-00000000-0)", searched in the supplier view.
            If GridLookUpEditPROVEEDORES.Text = "" Then
                GridLookUpEditPROVEEDORES.EditValue = DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", _
                                                    "ENTIDAD_COMPLETA", _
                                                    "ID_ENTIDAD", _
                                                    "N/A (00-00000000-0)", True)
            End If


            ' Empty numeric boxes get "0,00" or "0", so that CDbl below and ImporteParametro at
            ' save time receive text to convert rather than an empty string.
            If txtPrecioVenta.Text = "" Then
                txtPrecioVenta.Text = "0,00"
            End If

            If txtMargenUtilidad.Text = "" Then
                txtMargenUtilidad.Text = "0,00"
            End If

            If txtPuntoPedido.Text = "" Then
                txtPuntoPedido.Text = "0"
            End If

            If txtIndiceRotacion.Text = "" Then
                txtIndiceRotacion.Text = "0,00"
            End If

            ' For a new article the last-cost date is set to the server date when the date is
            ' empty or the cost is "0,00". For example, an empty cost becomes "0,00" and the date
            ' is set, while a cost of "15,00" with a date already typed keeps that date.
            If mbAddNewFlag Then
                If txtPrecioCosto.Text = "" Then
                    txtPrecioCosto.Text = "0,00"
                End If
                If txtUltFechaCosto.Text = "" Then
                    txtUltFechaCosto.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
                End If
                If txtPrecioCosto.Text = "0,00" Then
                    txtUltFechaCosto.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
                End If
            Else
                ' When editing, the last-cost date is renewed only if the cost differs from
                ' PrecioCosto. With PrecioCosto 100, a box holding "120" gets a new server date,
                ' while "100" keeps the stored one. CDbl reads the box with the current culture.
                If PrecioCosto <> CDbl(txtPrecioCosto.Text) Then
                    txtUltFechaCosto.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
                End If
            End If

            ' An empty last-sale date also becomes the server date, on both insert and update.
            If txtUltFechaVenta.Text = "" Then
                txtUltFechaVenta.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
            End If

            ' Stock fields default to "0", so the comparison below and the parameters never
            ' receive empty text.
            If txtExistenciaMinima.Text = "" Then
                txtExistenciaMinima.Text = "0"
            End If

            If txtExistenciaReal.Text = "" Then
                txtExistenciaReal.Text = "0"
            End If

            If txtExistenciaDisponible.Text = "" Then
                txtExistenciaDisponible.Text = "0"
            End If

            If txtPrecioCostoReposicion.Text = "" Then
                txtPrecioCostoReposicion.Text = "0,00"
            End If


            ' The reorder point may not be lower than the minimum stock. With PuntoPedido 5 and
            ' ExistenciaMinima 10 the save stops, while 10 with 10, or 12 with 10, passes.
            If CDbl(txtPuntoPedido.Text) < CDbl(txtExistenciaMinima.Text) Then
                If XtraMessageBox.Show("El punto de pedido debe ser igual o inferior a la existencia mínima establecida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtPuntoPedido.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            'verificar duplicado de articulo
            If Me.CONTROL_DUPLICADO() = False Then
                ' Reached after every field is trimmed and defaulted, so CONTROL_DUPLICADO sees
                ' the final code and subcategory. Exit Function returns False, the default value
                ' of a Boolean function, and the warning has already been shown.
                m_guardar = False 'no se guardo
                Exit Function
            End If

            ' The subcategory text picks a prefix that is put in front of the name only in the
            ' @Articulo parameter. For example, subcategory "REPARAR" with name "BOMBA" stores
            ' "R-BOMBA". Any other subcategory gets no prefix.
            Select Case GridLookUpEditSR.Text
                Case "CAMBIAR"
                    prefijo = "C-"
                Case "REPARAR"
                    prefijo = "R-"
                Case "MECANICA"
                    prefijo = "M-"
                Case "OTROS"
                    prefijo = "O-"
                Case "SERVICIOS"
                    prefijo = "S-"
                Case Else
                    prefijo = ""
            End Select

            If mbAddNewFlag Then
                ' Only for a new article in "CAMBIAR" with Kardex off, the user is asked once. Yes
                ' turns Kardex on before the flag is written, and No saves it off.
                If prefijo = "C-" And CheckBoxKARDEX.CheckState = Windows.Forms.CheckState.Unchecked Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El item ingresado corresponde a un elemento físico y el registro de movimientos del Kardex esta destildado... desea tildar dicho proceso?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        CheckBoxKARDEX.CheckState = Windows.Forms.CheckState.Checked
                    End If
                End If
            End If

            ' The command created here is replaced, inside the inner Try, by one built from the
            ' finished SQL text after the connection opens.
            cnActualizar = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            cmActualizar = New SqlClient.SqlCommand

            ' INSERT matches columns to values by position, so Campos(1) to Campos(38) must appear
            ' in the same order as the 38 values after "values (". Campos(0) is left out here and
            ' used only as the WHERE column of the UPDATE.
            If mbAddNewFlag = True Then
                'insert  
                SQL = "insert into [ARTICULOS] ("
                '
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
                '
                SQL = SQL & ") values ("

                SQL = SQL & "@FechaAlta,"
                SQL = SQL & "@CodArticulo,"
                SQL = SQL & "@Articulo,"
                SQL = SQL & "@Descripcion,"
                ' Text, date and amount fields go as parameters, but lookup keys are written into
                ' the SQL text as they stand. Each EditValue must therefore hold a key that reads
                ' as a literal, for example 3.
                SQL = SQL & GridLookUpEditRUBROS.EditValue & ","
                SQL = SQL & GridLookUpEditMARCAS.EditValue & ","
                SQL = SQL & GridLookUpEditMODELOS.EditValue & ","
                SQL = SQL & GridLookUpEditMONEDAS.EditValue & ","
                SQL = SQL & GridLookUpEditUM.EditValue & ","
                SQL = SQL & GridLookUpEditTASAS_IVA.EditValue & ","
                SQL = SQL & GridLookUpEditPROVEEDORES.EditValue & ","
                SQL = SQL & "@CodSegunProveedor,"
                SQL = SQL & "@UbicacionFisica,"
                SQL = SQL & "@PrecioCosto,"
                SQL = SQL & "@PrecioVenta,"
                SQL = SQL & "@MargenUtilidad,"
                SQL = SQL & "@PuntoPedido,"
                SQL = SQL & "@IndiceRotacion,"
                SQL = SQL & "@UltFechaCosto,"
                SQL = SQL & "@UltFechaVenta,"
                SQL = SQL & "@ExistenciaMinima,"
                SQL = SQL & "@ExistenciaReal,"
                SQL = SQL & "@ExistenciaDisponible,"
                SQL = SQL & "@NroSerie,"
                SQL = SQL & GridLookUpEditSR.EditValue & ","
                SQL = SQL & "@PrecioCostoReposicion,"

                ' A published insert writes the server date as a quoted literal, writes the web
                ' text with its quotes doubled so it stays a single literal, writes @ValorWeb and
                ' sets the flag to 1. @ValorWeb appears in the SQL only in this branch, which
                ' matches the parameter being added only when publishing.
                If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
                    SQL = SQL & "'" & FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False)) & "',"
                    SQL = SQL & "'" & Replace(txtInfoWeb.Text, "'", "''") & "',"
                    SQL = SQL & "@ValorWeb,"
                    SQL = SQL & "1,"
                Else
                    ' When the article is not published, fixed values fill the same four columns,
                    ' so the value count stays 38.
                    SQL = SQL & "'01/01/1900',"
                    SQL = SQL & "'',"
                    SQL = SQL & "0,"
                    SQL = SQL & "0,"
                End If

                SQL = SQL & "@GUID,"
                ' Each check box is written as the literal 1 when checked and 0 otherwise.
                If CheckEditPropio.CheckState = CheckState.Checked Then
                    SQL = SQL & "1" & ","
                Else
                    SQL = SQL & "0" & ","
                End If
                SQL = SQL & GridLookUpEditUT.EditValue & ","
                SQL = SQL & "@CantUnidades,"
                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    SQL = SQL & "1" & ","
                Else
                    SQL = SQL & "0" & ","
                End If
                If CheckBoxKARDEX.CheckState = CheckState.Checked Then
                    SQL = SQL & "1" & ","
                Else
                    SQL = SQL & "0" & ","
                End If
                SQL = SQL & GridLookUpEditCC.EditValue & ","
                ' CCC is the last value, so it has no trailing comma before the closing
                ' parenthesis.
                SQL = SQL & GridLookUpEditCCC.EditValue
                '
                SQL = SQL & ")"
            Else
                'update
                SQL = "update [ARTICULOS] SET "
                ' The UPDATE sets the same 38 columns, each name bracketed, with the same
                ' parameters and lookup keys as the INSERT. A change to one list needs the
                ' matching change in the other.
                SQL = SQL & "[" & Campos(1) & "]=@FechaAlta,"
                SQL = SQL & "[" & Campos(2) & "]=@CodArticulo,"
                SQL = SQL & "[" & Campos(3) & "]=@Articulo,"
                SQL = SQL & "[" & Campos(4) & "]=@Descripcion,"
                SQL = SQL & "[" & Campos(5) & "]=" & GridLookUpEditRUBROS.EditValue & ","
                SQL = SQL & "[" & Campos(6) & "]=" & GridLookUpEditMARCAS.EditValue & ","
                SQL = SQL & "[" & Campos(7) & "]=" & GridLookUpEditMODELOS.EditValue & ","
                SQL = SQL & "[" & Campos(8) & "]=" & GridLookUpEditMONEDAS.EditValue & ","
                SQL = SQL & "[" & Campos(9) & "]=" & GridLookUpEditUM.EditValue & ","
                SQL = SQL & "[" & Campos(10) & "]=" & GridLookUpEditTASAS_IVA.EditValue & ","
                SQL = SQL & "[" & Campos(11) & "]=" & GridLookUpEditPROVEEDORES.EditValue & ","
                SQL = SQL & "[" & Campos(12) & "]=@CodSegunProveedor,"
                SQL = SQL & "[" & Campos(13) & "]=@UbicacionFisica,"
                SQL = SQL & "[" & Campos(14) & "]=@PrecioCosto,"
                SQL = SQL & "[" & Campos(15) & "]=@PrecioVenta,"
                SQL = SQL & "[" & Campos(16) & "]=@MargenUtilidad,"
                SQL = SQL & "[" & Campos(17) & "]=@PuntoPedido,"
                SQL = SQL & "[" & Campos(18) & "]=@IndiceRotacion,"
                SQL = SQL & "[" & Campos(19) & "]=@UltFechaCosto,"
                SQL = SQL & "[" & Campos(20) & "]=@UltFechaVenta,"
                SQL = SQL & "[" & Campos(21) & "]=@ExistenciaMinima,"
                SQL = SQL & "[" & Campos(22) & "]=@ExistenciaReal,"
                SQL = SQL & "[" & Campos(23) & "]=@ExistenciaDisponible,"
                SQL = SQL & "[" & Campos(24) & "]=@NroSerie,"
                SQL = SQL & "[" & Campos(25) & "]=" & GridLookUpEditSR.EditValue & ","
                SQL = SQL & "[" & Campos(26) & "]=@PrecioCostoReposicion,"

                If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
                    ' Unlike the insert, a published update takes its date from @FechaPublicacion,
                    ' which is the text in txtFechaPublicacion, rather than from the server date.
                    SQL = SQL & "[" & Campos(27) & "]=@FechaPublicacion,"
                    SQL = SQL & "[" & Campos(28) & "]='" & Replace(txtInfoWeb.Text, "'", "''") & "',"
                    SQL = SQL & "[" & Campos(29) & "]=@ValorWeb,"
                    SQL = SQL & "[" & Campos(30) & "]=1,"
                Else
                    ' Unpublishing resets the four web columns to the same fixed values that an
                    ' unpublished insert writes.
                    SQL = SQL & "[" & Campos(27) & "]='01/01/1900',"
                    SQL = SQL & "[" & Campos(28) & "]='',"
                    SQL = SQL & "[" & Campos(29) & "]=0,"
                    SQL = SQL & "[" & Campos(30) & "]=0,"
                End If
                SQL = SQL & "[" & Campos(31) & "]=@GUID,"
                If CheckEditPropio.CheckState = CheckState.Checked Then
                    SQL = SQL & "[" & Campos(32) & "]=1,"
                Else
                    SQL = SQL & "[" & Campos(32) & "]=0,"
                End If
                SQL = SQL & "[" & Campos(33) & "]=" & GridLookUpEditUT.EditValue & ","
                SQL = SQL & "[" & Campos(34) & "]=@CantUnidades,"
                If CheckEditArticuloSuspendido.CheckState = CheckState.Checked Then
                    SQL = SQL & "[" & Campos(35) & "]=1,"
                Else
                    SQL = SQL & "[" & Campos(35) & "]=0,"
                End If
                If CheckBoxKARDEX.CheckState = CheckState.Checked Then
                    SQL = SQL & "[" & Campos(36) & "]=1,"
                Else
                    SQL = SQL & "[" & Campos(36) & "]=0,"
                End If
                SQL = SQL & "[" & Campos(37) & "]=" & GridLookUpEditCC.EditValue & ","
                ' The last assignment has no trailing comma, because the WHERE clause is appended
                ' directly after it.
                SQL = SQL & "[" & Campos(38) & "]=" & GridLookUpEditCCC.EditValue
            End If

            If mbAddNewFlag Then
            Else
                ' Only the update gets a WHERE, which compares Campos(0) with IdRegistroActual
                ' joined in as text.
                SQL = SQL + " WHERE " & Campos(0) & "=" & IdRegistroActual
            End If

            'EJECUTA EN SQL SERVER
            cnActualizar.Open()
            ' The Finally closes the reader, if one was opened, and the connection even when
            ' adding parameters or running the statement throws. The exception then reaches the
            ' outer Catch.
            Try
            cmActualizar = New SqlClient.SqlCommand(SQL, cnActualizar)
            ' AddWithValue takes the type from the value. Text boxes, including the three dates,
            ' go as strings, and amounts go as Decimal from ImporteParametro.
            cmActualizar.Parameters.AddWithValue("@CodArticulo", txtCodArticulo.Text)
            ' The prefix chosen from the subcategory is joined to the name here, so the name box
            ' itself never shows it.
            cmActualizar.Parameters.AddWithValue("@Articulo", prefijo & txtArticulo.Text)
            cmActualizar.Parameters.AddWithValue("@Descripcion", txtDescripcion.Text)
            cmActualizar.Parameters.AddWithValue("@CodSegunProveedor", txtCodSegunProveedor.Text)
            cmActualizar.Parameters.AddWithValue("@UbicacionFisica", txtUbicacionFisica.Text)
            cmActualizar.Parameters.AddWithValue("@NroSerie", txtNroSerie.Text)
            cmActualizar.Parameters.AddWithValue("@GUID", txtGUID.Text)
            cmActualizar.Parameters.AddWithValue("@FechaAlta", txtFechaAlta.Text)
            cmActualizar.Parameters.AddWithValue("@UltFechaCosto", txtUltFechaCosto.Text)
            cmActualizar.Parameters.AddWithValue("@UltFechaVenta", txtUltFechaVenta.Text)
            ' Added in every case, although only a published update refers to it.
            cmActualizar.Parameters.AddWithValue("@FechaPublicacion", txtFechaPublicacion.Text)
            cmActualizar.Parameters.AddWithValue("@PrecioCosto", ImporteParametro(txtPrecioCosto.Text))
            cmActualizar.Parameters.AddWithValue("@PrecioVenta", ImporteParametro(txtPrecioVenta.Text))
            cmActualizar.Parameters.AddWithValue("@MargenUtilidad", ImporteParametro(txtMargenUtilidad.Text))
            cmActualizar.Parameters.AddWithValue("@PuntoPedido", ImporteParametro(txtPuntoPedido.Text))
            cmActualizar.Parameters.AddWithValue("@IndiceRotacion", ImporteParametro(txtIndiceRotacion.Text))
            cmActualizar.Parameters.AddWithValue("@ExistenciaMinima", ImporteParametro(txtExistenciaMinima.Text))
            cmActualizar.Parameters.AddWithValue("@ExistenciaReal", ImporteParametro(txtExistenciaReal.Text))
            cmActualizar.Parameters.AddWithValue("@ExistenciaDisponible", ImporteParametro(txtExistenciaDisponible.Text))
            cmActualizar.Parameters.AddWithValue("@PrecioCostoReposicion", ImporteParametro(txtPrecioCostoReposicion.Text))
            cmActualizar.Parameters.AddWithValue("@CantUnidades", ImporteParametro(txtCantUnidades.Text))
            If CheckEditPUBLICAR.CheckState = CheckState.Checked Then
                ' Added only when publishing, the one case in which the SQL names @ValorWeb.
                cmActualizar.Parameters.AddWithValue("@ValorWeb", ImporteParametro(txtValorWeb.Text))
            End If
            ' The reader is only closed in the Finally, and no rows are read from it.
            sqlResultado = cmActualizar.ExecuteReader
            Finally
                If sqlResultado IsNot Nothing Then sqlResultado.Close()
                cnActualizar.Close()
            End Try

            If mbAddNewFlag Then
                ' After an insert, the new key is read back by code and subcategory, a pair that
                ' CONTROL_DUPLICADO keeps unique. It is stored in ValorNuevoSimple, the same
                ' shared value that ADD_ITEM reads after its dialogs close. The code is looked up
                ' without the prefix, which applies only to the name.
                ValorNuevoSimple = DEVOLUCION_PRIMARIA_PARAMETROS("Select ID_ARTICULO from [" & NombreTabla & "] where CODIGO=@p0 AND ID_SR=@p1", txtCodArticulo.Text, GridLookUpEditSR.EditValue)
            End If
            Return True
        Catch ex As Exception
            ' Any exception is shown with its message and turned into False. This includes a
            ' failed CDbl or ImporteParametro conversion and any database error.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Converts an amount box to Decimal. FORMATO_IMPORTE formats the text first, and the result is
    ''' parsed with the invariant culture, which accepts a leading sign, a period as decimal point
    ''' and surrounding spaces, but no thousands separators. For example, " -12.50" gives -12.50,
    ''' while "1,234.50" throws.
    ''' </summary>
    Private Function ImporteParametro(ByVal texto As String) As Decimal
        Return Decimal.Parse(CStr(FORMATO_IMPORTE(texto)), _
                             Globalization.NumberStyles.AllowLeadingSign Or _
                             Globalization.NumberStyles.AllowDecimalPoint Or _
                             Globalization.NumberStyles.AllowLeadingWhite Or _
                             Globalization.NumberStyles.AllowTrailingWhite, _
                             Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region


End Class
