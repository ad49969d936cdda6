Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' One maintenance screen for every simple table of the menu tree (Provincias, Rubros, Tasas de
''' Iva, Perfiles Usuarios, ...). The tree node sets TablaSimple, NombreColSimpleID,
''' NombreColSimple, DescripcionTablaSimple, TituloColSimple and ModoEdicionSimple before
''' MOSTRAR_FORM docks this form in the main window. Each row is written when the user leaves it,
''' and Supr deletes the focused one, as in TitularesBancoPropio.
''' </summary>
Public Class TablasSimples

    ''' <summary>
    ''' Two columns, the key and the description, named and typed as in the table.
    ''' </summary>
    Private tbl As New DataTable("TABLA")

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub TablasSimples_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblTabla.Text = USR_VariablesGlobalesProyecto.DescripcionTablaSimple
        GridColumn1.FieldName = USR_VariablesGlobalesProyecto.NombreColSimpleID
        GridColumn2.FieldName = USR_VariablesGlobalesProyecto.NombreColSimple
        GridColumn2.Caption = USR_VariablesGlobalesProyecto.TituloColSimple
        ' Cash accounts are looked up by their mixed-case names, so only they keep the case typed,
        ' as RegistroSimple does for the same table.
        If USR_VariablesGlobalesProyecto.TablaSimple.ToUpper = "[CUENTAS CAJA]" Then
            RepositoryItemTextEditTEXTO.CharacterCasing = CharacterCasing.Normal
        End If
        GridViewTABLA.OptionsBehavior.Editable = USR_VariablesGlobalesProyecto.ModoEdicionSimple

        GridControlTABLA.DataSource = CreateDataTable()

    End Sub

    Public Function CreateDataTable() As DataTable

        ' TablaSimple comes bracketed from the tree node, e.g. [TASAS IVA].
        Dim SSQL As String = "Select [" & USR_VariablesGlobalesProyecto.NombreColSimpleID & "],[" & USR_VariablesGlobalesProyecto.NombreColSimple & "] from " & _
                             USR_VariablesGlobalesProyecto.TablaSimple & " ORDER BY [" & USR_VariablesGlobalesProyecto.NombreColSimple & "]"
        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(SSQL, cn)
        Try
            tbl.Rows.Clear()
            da.Fill(tbl)
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
        End Try
        cn.Dispose()
        Return tbl

    End Function

    ''' <summary>
    ''' Editing the new-item row needs TBL_ADD and editing a stored row TBL_MOD, the permissions of
    ''' "Tablas del Sistema" in PerfilPermisos.
    ''' </summary>
    Private Sub GridViewTABLA_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewTABLA.ShowingEditor

        Dim View As GridView = sender
        Dim Permiso As String = "TBL_MOD"
        If View.IsNewItemRow(View.FocusedRowHandle) Then Permiso = "TBL_ADD"

        If USR_SQL.AUTORIZAR_PERMISO(Permiso) = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

    End Sub

    Private Sub GridViewTABLA_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewTABLA.InvalidRowException
        ' The column error set in ValidateRow is shown instead of the grid's own dialog.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Refuses an empty description and one that another row already has, then inserts the new row
    ''' or updates the stored one. A new row gets its key back from the table.
    ''' </summary>
    Private Sub GridViewTABLA_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewTABLA.ValidateRow

        Dim View As GridView = sender
        View.ClearColumnErrors()

        Dim ColID As String = USR_VariablesGlobalesProyecto.NombreColSimpleID
        Dim Col As String = USR_VariablesGlobalesProyecto.NombreColSimple
        Dim Valor As Object = e.Row.Item(Col)

        If Valor.ToString.Trim = "" Then
            View.SetColumnError(GridColumn2, "Debe ingresar un valor.")
            e.Valid = False
            Exit Sub
        End If

        Dim Nuevo As Boolean = View.IsNewItemRow(e.RowHandle)
        Dim Id As Integer = 0
        If Not Nuevo Then Id = CInt(e.Row.Item(ColID))

        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            cn.Open()

            Dim cmd As New SqlCommand("Select COUNT(*) from " & USR_VariablesGlobalesProyecto.TablaSimple & " where [" & Col & "]=@VALOR and [" & ColID & "]<>@ID", cn)
            cmd.Parameters.AddWithValue("@VALOR", Valor)
            cmd.Parameters.AddWithValue("@ID", Id)
            If CInt(cmd.ExecuteScalar()) > 0 Then
                cn.Close()
                XtraMessageBox.Show("El registro ya se encuentra ingresado, debe verificar dicha información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                View.SetColumnError(GridColumn2, "El registro ya fué ingresado en el sistema ...")
                e.Valid = False
                Exit Sub
            End If

            If Nuevo Then
                cmd = New SqlCommand("insert into " & USR_VariablesGlobalesProyecto.TablaSimple & " ([" & Col & "]) values (@VALOR)", cn)
            Else
                cmd = New SqlCommand("update " & USR_VariablesGlobalesProyecto.TablaSimple & " set [" & Col & "]=@VALOR where [" & ColID & "]=@ID", cn)
                cmd.Parameters.AddWithValue("@ID", Id)
            End If
            cmd.Parameters.AddWithValue("@VALOR", Valor)
            cmd.ExecuteNonQuery()

            If Nuevo Then
                ' The description is unique, so it finds the row just inserted.
                cmd = New SqlCommand("Select [" & ColID & "] from " & USR_VariablesGlobalesProyecto.TablaSimple & " where [" & Col & "]=@VALOR", cn)
                cmd.Parameters.AddWithValue("@VALOR", Valor)
                e.Row.Item(ColID) = CInt(cmd.ExecuteScalar())
            End If

            cn.Close()
        Catch ex As Exception
            cn.Close()
            PROCESAR_ERROR("GridViewTABLA_ValidateRow", Err.Number, ex.Message, True, False)
            e.Valid = False
        End Try

    End Sub

    Private Sub GridViewTABLA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewTABLA.KeyDown
        If e.KeyCode = Keys.Delete Then
            ELIMINAR_FILA_ACTUAL()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the focused row after the TBL_DEL permission, the program's referential check for
    ''' the table (INTEGRIDAD_REFERENCIAL, keyed by the description) and the user's confirmation.
    ''' </summary>
    Sub ELIMINAR_FILA_ACTUAL()

        Dim View As GridView = GridViewTABLA
        If View.FocusedRowHandle < 0 Then Exit Sub
        If View.IsNewItemRow(View.FocusedRowHandle) Then Exit Sub

        If USR_SQL.AUTORIZAR_PERMISO("TBL_DEL") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim Valor As String = View.GetRowCellValue(View.FocusedRowHandle, USR_VariablesGlobalesProyecto.NombreColSimple).ToString
        Dim Id As Integer = CInt(View.GetRowCellValue(View.FocusedRowHandle, USR_VariablesGlobalesProyecto.NombreColSimpleID))

        If USR_SQL.INTEGRIDAD_REFERENCIAL(USR_VariablesGlobalesProyecto.TablaSimple, Valor) = False Then
            XtraMessageBox.Show("El registro en cuestión se encuentra relacionado con otros registros, elimine dichos registros e intentelo nuevamente.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If XtraMessageBox.Show("Desea eliminar el registro [ " & Valor & " ] ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            cn.Open()
            Dim cmd As New SqlCommand("delete from " & USR_VariablesGlobalesProyecto.TablaSimple & " where [" & USR_VariablesGlobalesProyecto.NombreColSimpleID & "]=@ID", cn)
            cmd.Parameters.AddWithValue("@ID", Id)
            cmd.ExecuteNonQuery()
            cn.Close()
            View.DeleteRow(View.FocusedRowHandle)
        Catch ex As Exception
            cn.Close()
            PROCESAR_ERROR("ELIMINAR_FILA_ACTUAL", Err.Number, ex.Message, True, False)
        End Try

    End Sub

End Class
