Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Adds or edits one user: name, login alias, password, profile, category, branch and the
''' suspended and removed flags. GrillaPanel opens it with ModoAddSimple and IdRegistroActual set,
''' and after an add it reads the new ID_USUARIO from ValorNuevoSimple. The profile's permissions
''' are edited from here through PerfilPermisos.
''' </summary>
Public Class AbmUsuarios
    ''' <summary>
    ''' Table name of the edited record, and the only name for which CreateRow returns values; any
    ''' other name gets Nothing.
    ''' </summary>
    Const NombreTabla As String = "USUARIOS"

    ''' <summary>
    ''' While True, FormClosing asks whether to save; GUARDAR and CERRAR clear it, so closing
    ''' through them skips the question.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' True sends FormClosing down the save path; in this class only GUARDAR sets it.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Decides in FormClosing whether ACTUALIZAR_REGISTRO runs; a failed validation or duplicate
    ''' alias resets it to False.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Lets a close with no changes go through; only CERRAR sets it, so the title-bar close is
    ''' refused.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' One-row copy of the USUARIOS record that the editors are bound to; CreateDataTable gives it
    ''' its columns.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Lookup sources, filled by CARGAR_COMBOBOX during Load before the record is read.
    ''' </summary>
    Dim tblPerfiles As New DataTable("PERFILES USUARIOS")
    Dim tblCategorias As New DataTable("CATEGORIAS USUARIO")
    Dim tblSucursales As New DataTable("VISTA SUCURSALES")
    ''' <summary>
    ''' Column names in the order that CreateRow, the column definitions and the bindings all index
    ''' by number, so a change here must keep all three in step; index 0 is the key and 7 and 8 are
    ''' the Boolean flags.
    ''' </summary>
    Dim Campos() As String = {"ID_USUARIO", "USUARIO", "ALIAS", "CLAVE", "ID_PERFIL", "ID_CAT_USUARIO", "ID_SUCURSAL", "SUSPENDIDO_B", "BAJA_B"}

    ''' <summary>
    ''' Picks ID 0 or IdRegistroActual when reading, and INSERT or UPDATE when saving.
    ''' </summary>
    Dim mbAddNewFlag As Boolean

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Builds the value array for tbl.Rows.Add in Campos order; dr must hold a column for every
    ''' name in Campos, or the indexer throws.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8))}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Shortcuts mirror the (F11) Guardar y Cerrar and (F12) Salir buttons, so both paths set the
    ''' same flags before closing.
    ''' </summary>
    Private Sub AbmUsuarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub AbmUsuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The flag is only ever raised here, so edit mode relies on the field's default of False.
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then mbAddNewFlag = True

        ' The lookup sources are loaded before the record is bound.
        KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblPerfiles, GridLookUpEditPERFILES, "PERFILES USUARIOS", "ID_PERFIL", "PERFIL", "Perfil", mbAddNewFlag, False)
        KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCategorias, GridLookUpEditCATEGORIAS, "CATEGORIAS USUARIO", "ID_CAT_USUARIO", "CAT_USUARIO", "Categoría", mbAddNewFlag, False)
        KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblSucursales, GridLookUpEditSUCURSALES, "VISTA SUCURSALES", "ID_SUCURSAL", "EMPRESAGRUPO", "Empresa / Sucursal", mbAddNewFlag, False)
        ' Adds the columns and the bindings, so it can run only once per form instance.
        CreateDataTable()

        If mbAddNewFlag = True Then
            Me.Text += " - NUEVO"
        Else
            Me.Text += " - MODIFICACION"
        End If

        txtUsuario.Select()

    End Sub

    Function CreateDataTable() As DataTable

        tbl.Columns.Add(Campos(0), GetType(System.Int32))
        tbl.Columns.Add(Campos(1), GetType(System.String))
        tbl.Columns.Add(Campos(2), GetType(System.String))
        tbl.Columns.Add(Campos(3), GetType(System.String))
        tbl.Columns.Add(Campos(4), GetType(System.String))
        tbl.Columns.Add(Campos(5), GetType(System.String))
        tbl.Columns.Add(Campos(6), GetType(System.String))
        tbl.Columns.Add(Campos(7), GetType(System.Boolean))
        tbl.Columns.Add(Campos(8), GetType(System.Boolean))

        ' In add mode ID 0 matches no row, so the bound controls start empty.
        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        ' The bindings show the current row of tbl, so the form edits the first row that this ID
        ' returns.
        Dim da As New SqlDataAdapter("Select * from [USUARIOS] where ID_USUARIO=@ID", cn)
        If mbAddNewFlag Then
            da.SelectCommand.Parameters.AddWithValue("@ID", 0)
        Else
            ' This CInt runs outside the Try below, so a non-numeric IdRegistroActual throws to
            ' Load instead of reaching PROCESAR_ERROR.
            da.SelectCommand.Parameters.AddWithValue("@ID", CInt(USR_VariablesGlobalesProyecto.IdRegistroActual))
        End If
        Dim ds As New DataSet("consulta")

        Try
            ' Fill opens and closes the still-closed connection itself.
            da.Fill(ds, "consulta")
            For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
            Next

            ' The save path reads the controls directly (Text, EditValue, Checked), not tbl, so
            ' tbl only carries the loaded values into the editors.
            txtUsuario.DataBindings.Add("EditValue", tbl, Campos(1))
            txtAlias.DataBindings.Add("EditValue", tbl, Campos(2))
            txtClave.DataBindings.Add("Text", tbl, Campos(3))
            GridLookUpEditPERFILES.DataBindings.Add("EditValue", tbl, Campos(4))
            GridLookUpEditCATEGORIAS.DataBindings.Add("EditValue", tbl, Campos(5))
            GridLookUpEditSUCURSALES.DataBindings.Add("EditValue", tbl, Campos(6))
            CheckEditSUSPENDIDO.DataBindings.Add("EditValue", tbl, Campos(7))
            CheckEditBAJA.DataBindings.Add("EditValue", tbl, Campos(8))
        Catch ex As Exception
            ' On failure the error is reported and the form stays open, with any bindings not yet
            ' added missing.
            PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
        End Try
        cn.Dispose()

        Return tbl

    End Function

    Private Sub AbmUsuarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Me.Close from GUARDAR or CERRAR also reports UserClosing, so their flags are evaluated
        ' here; for example GUARDAR gives m_cambios True, m_confirmar False and m_guardar True,
        ' which goes straight to ACTUALIZAR_REGISTRO.
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open without
                    ' saving.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                End If

                ' A failed save keeps the form open with the user's input.
                If m_guardar = True Then
                    If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True
                End If
            Else
                ' Only F12 or Salir close without saving.
                If m_cancelar = False Then e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The lookups hold the "[Seleccione un Item]" placeholder until an item is chosen.
    ''' </summary>
    Private Function FALTA_ITEM(ByVal Combo As GridLookUpEdit) As Boolean
        ' Or evaluates all three tests; for example a chosen profile showing "Ventas" with
        ' EditValue 3 returns False, while a cleared lookup whose EditValue is Nothing returns
        ' True because IsNumeric(Nothing) is False.
        Return Combo.Text = "" Or Combo.Text.StartsWith("[") Or Not IsNumeric(Combo.EditValue)
    End Function

    ''' <summary>
    ''' Returns False on missing data, a login alias that another user has, or any error, which
    ''' keeps the form open.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try
            m_guardar = True

            Dim Falta As Control = Nothing
            ' The first empty field in this order is the one that gets focus; the password is not
            ' trimmed, so spaces count as a password, and the category is not checked.
            If txtUsuario.Text.Trim = "" Then
                Falta = txtUsuario
            ElseIf txtAlias.Text.Trim = "" Then
                Falta = txtAlias
            ElseIf txtClave.Text = "" Then
                Falta = txtClave
            ElseIf FALTA_ITEM(GridLookUpEditPERFILES) Then
                Falta = GridLookUpEditPERFILES
            ElseIf FALTA_ITEM(GridLookUpEditSUCURSALES) Then
                Falta = GridLookUpEditSUCURSALES
            End If
            If Falta IsNot Nothing Then
                XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Falta.Focus()
                m_guardar = False
                Return False
            End If

            ' In add mode Id stays 0, so the duplicate check below compares the alias against
            ' every user whose ID is not 0.
            Dim Id As Integer = 0
            If Not mbAddNewFlag Then Id = CInt(USR_VariablesGlobalesProyecto.IdRegistroActual)

            Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            cn.Open()

            ' The alias is the login name (msUsuarioActivo), so no two users may share it.
            Dim cmd As New SqlCommand("Select COUNT(*) from [USUARIOS] where ALIAS=@ALIAS and ID_USUARIO<>@ID", cn)
            cmd.Parameters.AddWithValue("@ALIAS", txtAlias.Text.Trim)
            cmd.Parameters.AddWithValue("@ID", Id)
            ' Excluding the user's own ID lets an edit keep its alias; for example editing user 5,
            ' whose alias is held only by user 5, counts 0.
            If CInt(cmd.ExecuteScalar()) > 0 Then
                ' Closed before the modal message so the connection is not held while the box is
                ' shown.
                cn.Close()
                XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtAlias.Focus()
                m_guardar = False
                Return False
            End If

            If mbAddNewFlag Then
                ' ID_USUARIO is not in the column list, so its value comes from the database; the
                ' alias lookup after the insert reads it back.
                cmd = New SqlCommand("insert into [USUARIOS] (USUARIO,ALIAS,CLAVE,ID_PERFIL,ID_CAT_USUARIO,ID_SUCURSAL,SUSPENDIDO_B,BAJA_B) " & _
                                     "values (@USUARIO,@ALIAS,@CLAVE,@ID_PERFIL,@ID_CAT_USUARIO,@ID_SUCURSAL,@SUSPENDIDO_B,@BAJA_B)", cn)
            Else
                cmd = New SqlCommand("update [USUARIOS] set USUARIO=@USUARIO,ALIAS=@ALIAS,CLAVE=@CLAVE,ID_PERFIL=@ID_PERFIL,ID_CAT_USUARIO=@ID_CAT_USUARIO," & _
                                     "ID_SUCURSAL=@ID_SUCURSAL,SUSPENDIDO_B=@SUSPENDIDO_B,BAJA_B=@BAJA_B where ID_USUARIO=@ID", cn)
                ' @ID is added only for the update; SqlClient matches parameters by name, so the
                ' order they are added in does not matter.
                cmd.Parameters.AddWithValue("@ID", Id)
            End If
            cmd.Parameters.AddWithValue("@USUARIO", txtUsuario.Text.Trim)
            cmd.Parameters.AddWithValue("@ALIAS", txtAlias.Text.Trim)
            cmd.Parameters.AddWithValue("@CLAVE", txtClave.Text)
            ' Validation already required a numeric EditValue, so CInt gets a number here.
            cmd.Parameters.AddWithValue("@ID_PERFIL", CInt(GridLookUpEditPERFILES.EditValue))
            ' The category is the only optional lookup.
            If FALTA_ITEM(GridLookUpEditCATEGORIAS) Then
                cmd.Parameters.AddWithValue("@ID_CAT_USUARIO", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@ID_CAT_USUARIO", CInt(GridLookUpEditCATEGORIAS.EditValue))
            End If
            cmd.Parameters.AddWithValue("@ID_SUCURSAL", CInt(GridLookUpEditSUCURSALES.EditValue))
            ' The Checked Booleans are sent as the flag values for the bit columns.
            cmd.Parameters.AddWithValue("@SUSPENDIDO_B", CheckEditSUSPENDIDO.Checked)
            cmd.Parameters.AddWithValue("@BAJA_B", CheckEditBAJA.Checked)
            cmd.ExecuteNonQuery()

            If mbAddNewFlag Then
                ' Handed back so GrillaPanel can focus the new user.
                cmd = New SqlCommand("Select ID_USUARIO from [USUARIOS] where ALIAS=@ALIAS", cn)
                cmd.Parameters.AddWithValue("@ALIAS", txtAlias.Text.Trim)
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = cmd.ExecuteScalar().ToString
            End If
            cn.Close()

            Return True
        Catch ex As Exception
            ' Any exception is shown and returns False, so FormClosing keeps the form open with
            ' the input.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Opens PerfilPermisos on the chosen profile. PerfilPermisos reads IdPerfilUsuario, which also
    ''' holds the active user's profile for AUTORIZAR_PERMISO, so it is put back afterwards.
    ''' The profile first gets the SUPERVISOR tags it lacks, unchecked, as at login, so the tree
    ''' shows what AUTORIZAR_PERMISO grants.
    ''' </summary>
    Private Sub PERMISOS_PERFIL()

        ' And evaluates both sides, so AUTORIZAR_PERMISO is always called; holding SIS_GESPER or
        ' being logged in as supervisor in any letter case is enough to go on.
        If USR_SQL.AUTORIZAR_PERMISO("SIS_GESPER") = False And USR_VariablesGlobalesProyecto.msUsuarioActivo.ToUpper <> "SUPERVISOR" Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A numeric profile ID is needed, because it becomes IdPerfilUsuario below.
        If FALTA_ITEM(GridLookUpEditPERFILES) Then
            XtraMessageBox.Show("Seleccione un perfil.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GridLookUpEditPERFILES.Focus()
            Exit Sub
        End If

        ' Kept as the string it was, so the active user's profile can be put back exactly.
        Dim IdPerfilActivo As String = USR_VariablesGlobalesProyecto.IdPerfilUsuario
        USR_VariablesGlobalesProyecto.IdPerfilUsuario = GridLookUpEditPERFILES.EditValue.ToString
        ' Runs before the dialog, so the tree already holds the added SUPERVISOR tags.
        USR_SQL.SINCRONIZAR_PERFIL(USR_VariablesGlobalesProyecto.IdPerfilUsuario)
        PerfilPermisos.ShowDialog()
        ' Disposing the default instance makes the next access create a fresh PerfilPermisos,
        ' which then reads IdPerfilUsuario again.
        PerfilPermisos.Dispose()
        ' After this, AUTORIZAR_PERMISO checks the logged user's own profile again.
        USR_VariablesGlobalesProyecto.IdPerfilUsuario = IdPerfilActivo

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch is on the caption text, so these literals must equal the button captions
        ' exactly.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "Permisos del Perfil"
                PERMISOS_PERFIL()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' m_cancelar True lets FormClosing's no-changes branch allow the close, and m_cambios False
    ''' keeps the save from running.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' m_cambios True takes the save path in FormClosing, and m_confirmar False skips the question;
    ''' if the save fails, the close is cancelled.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

End Class
