' Creates one new article row in ARTICULOS from a code, a name, a description and a chosen
' category and subcategory, then publishes the new row's ID. F11/F12 and the button bar call
' GUARDAR or CERRAR, which set the shared flags and call Close. FormClosing reads those flags and
' calls ACTUALIZAR_REGISTRO when saving, keeping the form open if that returns False.
' ACTUALIZAR_REGISTRO validates the text boxes, runs CONTROL_DUPLICADO, builds the INSERT and
' reads back the ID. The EditValueChanged handlers turn the category texts set in Load into the
' Rubro and SubRubro values that the INSERT uses.
Imports KRN_FuncionesGenerales.FuncionesGenerales

Public Class AbmArticuloPreOt

    ''' <summary>
    ''' Close flags shared by GUARDAR, CERRAR, FormClosing and ACTUALIZAR_REGISTRO: m_cambios means
    ''' a save is wanted, m_confirmar means ask first, m_guardar records the decision.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False

    ''' <summary>
    ''' Set only by the EditValueChanged handlers and concatenated into the SQL without quotes, so
    ''' each must hold a value the INSERT can take as is.
    ''' </summary>
    Dim Rubro, SubRubro As String
    ''' <summary>
    ''' Index 0 (ID_ARTICULO) is never inserted; indices 1 to 34 are the INSERT columns, and the
    ''' value list in ACTUALIZAR_REGISTRO must follow this exact order.
    ''' </summary>
    Dim Campos() As String = {"ID_ARTICULO", "FECHA_ALTA", "CODIGO", "ARTICULO", "DESCRIPCION", "ID_RUBRO", "ID_MARCA", "ID_MODELO", _
                            "ID_MONEDA", "ID_UM", "ID_TI", "ID_PROVEEDOR", "COD_PROVEEDOR", "UBICACION", "PRECIO_COSTO", _
                            "PRECIO_VENTA", "MARGEN_UTILIDAD", "PUNTO_PEDIDO", "INDICE_ROTACION", "ULT_FECHA_COSTO", "ULT_FECHA_VENTA", _
                            "EXISTENCIA_MINIMA", "EXISTENCIA_REAL", "EXISTENCIA_DISPONIBLE", "NRO_SERIE", "ID_SR", _
                            "COSTO_REPOSICION", "FECHA_PUBLICACION", "INFO_WEB", "VALOR_WEB", "PUBLICAR_B", "GUID", "PROPIO_B", "ID_UT", "UNIDADES"}
    ''' <summary>
    ''' Set only by CERRAR; it is what lets a close with no pending save go through.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub AbmArticuloPreOt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F12 : CERRAR()
            Case Keys.F11 : GUARDAR()
        End Select

    End Sub

    Private Sub AbmArticuloPreOt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Load
        txtRubro.Text = "PRE / OT"
        txtSubRubro.Text = "CAMBIAR"
    End Sub

    ''' <summary>
    ''' Only user-initiated closes are checked. Without GUARDAR or CERRAR, m_cambios and m_cancelar
    ''' are both False, so the user's close is refused until F11 or F12 is used.
    ''' </summary>
    Private Sub AbmArticuloPreOt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios Then '------------------------------------------------------------------------------------------------------------

                'PREGUNTA CONFIRMAR AL CERRAR , SI ESTA EN TRUE
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                        Case System.Windows.Forms.DialogResult.Yes : m_guardar = True
                        Case System.Windows.Forms.DialogResult.No : m_guardar = False
                        Case System.Windows.Forms.DialogResult.Cancel : e.Cancel = True
                    End Select
                Else
                    ' GUARDAR turns confirmation off, so this path saves without asking.
                    m_guardar = True
                End If

                'SI NO CANCELO Y GUARDAR ->TRUE , VALIDA -> SI CANCELO, NO CIERRA
                If m_guardar Then If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True

            ElseIf Not m_cancelar Then : e.Cancel = True
            End If

        End If

    End Sub

#Region "ACTUALIZAR_REGISTRO"

    ''' <summary>
    ''' Returns True only after both the insert and the ID lookup finish; any exception is shown and
    ''' returns False. The checks run in order and stop at the first failure, focusing the offending
    ''' box.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try

            m_guardar = True

            'VALIDAR DATOS -----------------------------------------------------------------------
            If txtCodArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Codes of one or two characters are rejected here, e.g. "AB" has length 2 and fails;
            ' an empty code was already caught above.
            If txtCodArticulo.Text.Length < 3 Then
                If XtraMessageBox.Show("La longitud mínima del código del artículo es 3.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtArticulo.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtArticulo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtDescripcion.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtDescripcion.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Uppercased before insert; the subcategory prefix from lblTipo is added only when the
            ' parameter is bound.
            txtArticulo.Text = txtArticulo.Text.ToUpper

            ' Exit Function leaves the default return value False, so FormClosing keeps the form
            ' open.
            If Not CONTROL_DUPLICADO() Then
                m_guardar = False
                Exit Function
            End If

            'ACTUALIZAR --------------------------------------------------------------------------
            Dim CadenaConexion As New SqlClient.SqlConnection
            Dim Instruccion As New SqlClient.SqlCommand
            Dim Dr As SqlClient.SqlDataReader
            Dim FRM As New KRN_FuncionesGenerales.FuncionesGenerales
            CadenaConexion.ConnectionString = USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows

            ' 34 columns, Campos(1) to Campos(34); the values below must supply 34 entries in the
            ' same order.
            Dim SQL As String = "insert into [ARTICULOS] ("

            SQL &= Campos(1) & ","
            SQL &= Campos(2) & ","
            SQL &= Campos(3) & ","
            SQL &= Campos(4) & ","
            SQL &= Campos(5) & ","
            SQL &= Campos(6) & ","
            SQL &= Campos(7) & ","
            SQL &= Campos(8) & ","
            SQL &= Campos(9) & ","
            SQL &= Campos(10) & ","
            SQL &= Campos(11) & ","
            SQL &= Campos(12) & ","
            SQL &= Campos(13) & ","
            SQL &= Campos(14) & ","
            SQL &= Campos(15) & ","
            SQL &= Campos(16) & ","
            SQL &= Campos(17) & ","
            SQL &= Campos(18) & ","
            SQL &= Campos(19) & ","
            SQL &= Campos(20) & ","
            SQL &= Campos(21) & ","
            SQL &= Campos(22) & ","
            SQL &= Campos(23) & ","
            SQL &= Campos(24) & ","
            SQL &= Campos(25) & ","
            SQL &= Campos(26) & ","
            SQL &= Campos(27) & ","
            SQL &= Campos(28) & ","
            SQL &= Campos(29) & ","
            SQL &= Campos(30) & ","
            SQL &= Campos(31) & ","
            SQL &= Campos(32) & ","
            SQL &= Campos(33) & ","
            SQL &= Campos(34)

            SQL &= ") values ("

            SQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FRM.DEVOLVER_FECHA_SERVER(False)) & "',"
            ' Only the three user-typed texts go in as parameters, bound after the command is
            ' created.
            SQL &= "@CODIGO,"

            SQL &= "@ARTICULO,"

            SQL &= "@DESCRIPCION,"
            SQL &= Rubro & ","
            ' Foreign keys are filled by USR_SQL.DEVOLUCION_PRIMARIA with fixed default names
            ' (e.g. "N/A" for brand and model), and the result is inserted unquoted.
            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", False) & ","

            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","

            ' COD_PROVEEDOR and UBICACION start empty.
            SQL &= "'',"
            SQL &= "'',"
            ' These five zeros fill PRECIO_COSTO, PRECIO_VENTA, MARGEN_UTILIDAD, PUNTO_PEDIDO and
            ' INDICE_ROTACION.
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            ' ULT_FECHA_COSTO and ULT_FECHA_VENTA, followed by zeroed EXISTENCIA_MINIMA,
            ' EXISTENCIA_REAL and EXISTENCIA_DISPONIBLE.
            SQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FRM.DEVOLVER_FECHA_SERVER(False)) & "',"
            SQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FRM.DEVOLVER_FECHA_SERVER(False)) & "',"
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= "'',"    'NUMERO SERIE
            ' ID_SR; the same SubRubro value is used for the ID lookup after the insert.
            SQL &= SubRubro & ","
            SQL &= SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00") & ","
            SQL &= "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FRM.DEVOLVER_FECHA_SERVER(False)) & "',"
            SQL &= "'',"    'INFORM WEB
            SQL &= "0,"     'VALOR WEB
            SQL &= "0,"     'PUBLICAR
            SQL &= "'',"    'GUID
            ' PROPIO_B is set to 1 for rows created here; the last values fill ID_UT and UNIDADES.
            SQL &= "1,"     '#PROPIO_B
            SQL &= USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
            SQL &= "0"

            SQL &= ")"

            ' Released only after the last FORMATO_FECHA call that uses it.
            FRM = Nothing

            Try
            With CadenaConexion

                .Open()
                ' Replaces the empty command created above with one bound to the final SQL and
                ' connection.
                Instruccion = New SqlClient.SqlCommand(SQL, CadenaConexion)
                Instruccion.Parameters.AddWithValue("@CODIGO", txtCodArticulo.Text)
                ' The stored name carries the subcategory prefix, e.g. lblTipo "C-" and name "ABC"
                ' give "C-ABC".
                Instruccion.Parameters.AddWithValue("@ARTICULO", lblTipo.Text & txtArticulo.Text)
                Instruccion.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text)
                ' The INSERT runs as the reader executes; nothing is read from it.
                Dr = Instruccion.ExecuteReader

            End With
            Finally
                ' Closes the connection even when the insert throws; the exception still reaches
                ' the outer Catch.
                CadenaConexion.Close()
            End Try

            ' This publishes the new row's ID to the caller. It is looked up by CODIGO and ID_SR
            ' after the insert.
            Using ConexionId As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                ' If several rows matched, ExecuteScalar would return the first row's ID;
                ' CONTROL_DUPLICADO has already blocked the same code under the same subcategory.
                Using ConsultaId As New SqlClient.SqlCommand("Select ID_ARTICULO from [ARTICULOS] where CODIGO=@CODIGO AND ID_SR=@ID_SR", ConexionId)
                    ConsultaId.Parameters.AddWithValue("@CODIGO", txtCodArticulo.Text)
                    ConsultaId.Parameters.AddWithValue("@ID_SR", SubRubro)
                    ConexionId.Open()
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = Convert.ToString(ConsultaId.ExecuteScalar())
                End Using
            End Using

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "CONTROL_DUPLICADO"

    ''' <summary>
    ''' Counts rows in VISTA ARTICULOS with the raw code (without prefix) and the subcategory text.
    ''' For example, "ABC" already under CAMBIAR blocks a new "ABC" under CAMBIAR but allows one
    ''' under REPARAR.
    ''' </summary>
    Function CONTROL_DUPLICADO() As Boolean

        Dim Cantidad As Integer = DEVOLUCION_PRIMARIA_PARAMETROS("Select count(*) from [VISTA ARTICULOS] where CODIGO=@p0 AND SR=@p1", txtCodArticulo.Text, txtSubRubro.Text)

        If Cantidad > 0 Then
            If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                txtCodArticulo.Select()
                Return False
            End If
        End If

        Return True

    End Function

#End Region

#Region "EVENTOS DE OBJETOS"

    ''' <summary>
    ''' Maps the visible category text to Rubro; "PRE / OT" is looked up as "PRE\OT". Any other text
    ''' leaves Rubro unchanged.
    ''' </summary>
    Private Sub txtRubro_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRubro.EditValueChanged

        Select Case txtRubro.Text

            Case "PRE / OT"
                Rubro = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "PRE\OT", True)

            Case "PRE"
                Rubro = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "PRE", True)

            Case "OT"
                Rubro = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "OT", True)

        End Select

    End Sub

    ''' <summary>
    ''' Each subcategory sets both SubRubro and the one-letter prefix that ACTUALIZAR_REGISTRO adds
    ''' to the article name; other texts change neither.
    ''' </summary>
    Private Sub txtSubRubro_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubRubro.EditValueChanged

        Select Case txtSubRubro.Text

            Case "REPARAR"
                SubRubro = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "REPARAR", True)
                lblTipo.Text = "R-"

            Case "CAMBIAR"
                SubRubro = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True)
                lblTipo.Text = "C-"

            Case "MECANICA"
                SubRubro = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "MECANICA", True)
                lblTipo.Text = "M-"

            Case "SERVICIOS"
                SubRubro = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "SERVICIOS", True)
                lblTipo.Text = "S-"

            Case "OTROS"
                SubRubro = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "OTROS", True)
                lblTipo.Text = "O-"

        End Select

    End Sub

    ''' <summary>
    ''' Every change to the code overwrites the name and description, so edits to those boxes must
    ''' come after the code is final.
    ''' </summary>
    Private Sub txtCodArticulo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticulo.EditValueChanged
        txtArticulo.Text = txtCodArticulo.Text
        txtDescripcion.Text = txtCodArticulo.Text
    End Sub

    ''' <summary>
    ''' Buttons are matched by caption text, so renaming a caption disconnects it from its action.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()

        End Select

    End Sub

#End Region

#Region "BOTONERA"

    ''' <summary>
    ''' Clears every save flag and sets m_cancelar so FormClosing lets the form close without saving
    ''' or asking.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets m_cambios and turns confirmation off, so FormClosing saves directly; if
    ''' ACTUALIZAR_REGISTRO fails, the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

#End Region

End Class
