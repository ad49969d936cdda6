' Edits which permission tags a user profile has, shown as a tree whose tagged nodes use image 8
' for marked (stored as CHECK_B 1) and image 9 for unmarked (CHECK_B 0). On load, each tagged node
' below the roots is looked up in [ARBOL PERMISOS] and given its image. Clicks and the mark/unmark
' buttons only swap images. Saving replaces the profile's rows inside one transaction held in a
' field, then closes the form. The user cannot close the form directly: only the save and exit
' paths set the flag that FormClosing checks.
Imports System
Imports system.data
Imports System.data.sqlClient
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Public Class PerfilPermisos

    ''' <summary>
    ''' Set only by CERRAR and GUARDAR. While it is False, FormClosing blocks closes the user
    ''' starts, such as the title-bar close box.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    Private Sub PerfilPermisos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes for other reasons, such as application shutdown, are not cancelled here.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub PerfilPermisos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Same actions as the "(F11)" and "(F12)" captions handled in BOTONERA_ButtonClick.
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub PerfilPermisos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Nombre del PerfiL
        lblRegistros.Text = USR_SQL.DEVOLUCION_PRIMARIA("PERFILES USUARIOS", "ID_PERFIL", "PERFIL", USR_VariablesGlobalesProyecto.IdPerfilUsuario, False)
        ' The tree's nodes must already exist, because only their images are set here; the profile
        ' id comes from the global variable.
        CARGAR_ARBOL_COMPLETO(ARBOL, USR_VariablesGlobalesProyecto.IdPerfilUsuario)

        ARBOL.ExpandAll()

    End Sub

    ''' <summary>
    ''' Sets the image of every tagged descendant of treeNode, depth-first. The node passed in is
    ''' not changed, and untagged nodes are skipped but their children are still visited. Check=True
    ''' gives image 8, which RecorrerNodosGrabar later stores as CHECK_B 1.
    ''' </summary>
    Private Sub RecorrerNodos(ByVal treeNode As System.Windows.Forms.TreeNode, ByVal Check As Boolean)
        Try
            For Each tn As TreeNode In treeNode.Nodes

                If tn.Tag <> Nothing Then
                    If Check = True Then
                        tn.ImageIndex = 8
                        tn.SelectedImageIndex = 8
                    Else
                        tn.ImageIndex = 9
                        tn.SelectedImageIndex = 9
                    End If
                End If

                RecorrerNodos(tn, Check)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub ARBOL_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles ARBOL.NodeMouseClick

        ' A click with any mouse button on a tagged node toggles 8 and 9, read from
        ' SelectedImageIndex. A node whose image is neither becomes 8.
        If e.Node.Tag <> Nothing Then
            If e.Node.SelectedImageIndex = 8 Then
                e.Node.ImageIndex = 9
                e.Node.SelectedImageIndex = 9
            Else
                e.Node.ImageIndex = 8
                e.Node.SelectedImageIndex = 8
            End If
        End If

    End Sub

    ''' <summary>
    ''' The save's transaction: GUARDAR_ARBOL_COMPLETO's delete and inserts run in it.
    ''' </summary>
    Dim Transaccion As SqlTransaction

    ''' <summary>
    ''' Runs a statement of the save in Transaccion; a failure is reported and gives False.
    ''' </summary>
    Private Function EJECUTAR_EN_TRANSACCION(ByVal mSQL As String) As Boolean
        Try
            ' Transaccion must already have been opened by GUARDAR_ARBOL_COMPLETO, since the
            ' command borrows its connection.
            Dim Comando As New SqlCommand(mSQL, Transaccion.Connection, Transaccion)
            Comando.ExecuteNonQuery()
            Return True
        Catch
            ' The error is reported under GUARDAR_ARBOL_COMPLETO whichever statement failed, the
            ' delete or an insert.
            KRN_ManejoDeErrores.PROCESAR_ERROR("GUARDAR_ARBOL_COMPLETO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False at the first failed insert, or error, and the walk stops there.
    ''' </summary>
    Private Function RecorrerNodosGrabar(ByVal treeNode As System.Windows.Forms.TreeNode, ByVal IDPerfil As String) As Boolean
        Try
            For Each tn As TreeNode In treeNode.Nodes

                If tn.Tag <> Nothing Then
                    ' Any image other than 9 is stored as marked. Example: IDPerfil "3", tag O'B
                    ' and image 9 give values (3,'O''B',0). Doubling quotes keeps the tag inside
                    ' its literal, while IDPerfil goes in unquoted and so must be numeric text.
                    If tn.ImageIndex = 9 Then
                        If EJECUTAR_EN_TRANSACCION("insert into [ARBOL PERMISOS] (ID_PERFIL,TAG,CHECK_B) values (" + IDPerfil & ",'" & Replace(tn.Tag, "'", "''") & "',0)") = False Then
                            Return False
                        End If
                    Else
                        If EJECUTAR_EN_TRANSACCION("insert into [ARBOL PERMISOS] (ID_PERFIL,TAG,CHECK_B) values (" + IDPerfil & ",'" & Replace(tn.Tag, "'", "''") & "',1)") = False Then
                            Return False
                        End If
                    End If
                End If

                ' The walk stops at the first failure so the caller can roll back the whole save.
                If RecorrerNodosGrabar(tn, IDPerfil) = False Then Return False
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True once the whole tree is stored. On a failure (already shown) nothing is
    ''' committed, so the profile keeps the rows it had.
    ''' </summary>
    Public Function GUARDAR_ARBOL_COMPLETO(ByVal ARBOL As System.Windows.Forms.TreeView, ByVal IDPerfil As String) As Boolean
        Dim Conexion As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            Conexion.Open()
            Transaccion = Conexion.BeginTransaction()
            ' All rows of the profile are deleted first, then one row is inserted per tagged node.
            ' Tags no longer in the tree are therefore dropped. All of it is one transaction,
            ' committed only when every statement went through.
            If EJECUTAR_EN_TRANSACCION("delete from [ARBOL PERMISOS] WHERE ID_PERFIL=" & IDPerfil) = False Then
                Transaccion.Rollback() : Return False
            End If

            ' Each root is passed as the parent, so root nodes themselves are never saved, only
            ' their descendants. This matches CARGAR_ARBOL_COMPLETO, which reads only descendants.
            For Each tn As TreeNode In ARBOL.Nodes
                If RecorrerNodosGrabar(tn, IDPerfil) = False Then Transaccion.Rollback() : Return False
            Next
            Transaccion.Commit()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        Finally
            ' Closing without a commit also rolls back what was left open.
            Conexion.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reverse of RecorrerNodosGrabar, with one database query per tagged descendant. True from
    ''' DEVOLUCION_VALOR_ARBOL (stored CHECK_B 0, or a lookup error) gives image 9; otherwise the
    ''' node gets 8.
    ''' </summary>
    Private Sub RecorrerNodosLeer(ByVal treeNode As System.Windows.Forms.TreeNode, ByVal IDPerfil As String)
        Try
            For Each tn As TreeNode In treeNode.Nodes

                If tn.Tag <> Nothing Then
                    If DEVOLUCION_VALOR_ARBOL(tn.Tag, IDPerfil) = True Then
                        tn.ImageIndex = 9
                        tn.SelectedImageIndex = 9
                    Else
                        tn.ImageIndex = 8
                        tn.SelectedImageIndex = 8
                    End If

                End If

                RecorrerNodosLeer(tn, IDPerfil)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Root nodes keep their images; only their descendants are loaded. The function returns no
    ''' value.
    ''' </summary>
    Public Function CARGAR_ARBOL_COMPLETO(ByVal ARBOL As System.Windows.Forms.TreeView, ByVal IDPerfil As String)
        Try
            For Each tn As TreeNode In ARBOL.Nodes
                RecorrerNodosLeer(tn, IDPerfil)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Function

    Public Function DEVOLUCION_VALOR_ARBOL(ByVal TAG As String, ByVal IDPerfil As String) As Boolean
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim SQL As String
        Dim con As New System.Data.DataSet
        Try


            ' Unlike the save statements, the lookup passes tag and profile as parameters, so no
            ' quoting is needed.
            SQL = "Select TAG,CHECK_B from [ARBOL PERMISOS] where TAG=@TAG and ID_PERFIL=@ID_PERFIL"
            Dim da As New SqlClient.SqlDataAdapter(SQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@TAG", If(TAG, ""))
            da.SelectCommand.Parameters.AddWithValue("@ID_PERFIL", If(IDPerfil, ""))
            da.Fill(con)
            Dim dt As DataTable
            dt = con.Tables(0)
            If dt.Rows.Count > 0 Then
                ' The result is inverted, so CHECK_B 1 gives False and image 8. With no matching
                ' row, the function's default False is returned, so a tag never saved shows as
                ' marked. If rows are duplicated, only the first counts.
                DEVOLUCION_VALOR_ARBOL = IIf(dt.Rows(0)("CHECK_B") = True, False, True)
            End If
            dt = Nothing
            con = Nothing
            da = Nothing
            cn.Close()
            cn = Nothing
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_VALOR_ARBOL", Err.Number, Err.Description, True, False)
            Err.Clear()
            ' On a lookup error the node is shown unmarked (image 9).
            DEVOLUCION_VALOR_ARBOL = True
        End Try
    End Function

    ''' <summary>
    ''' Leaves without saving, and any edits in the tree are discarded.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' A failed save (shown, and rolled back) keeps the form open, with the tree as edited.
    ''' </summary>
    Private Sub GUARDAR()
        If GUARDAR_ARBOL_COMPLETO(ARBOL, USR_VariablesGlobalesProyecto.IdPerfilUsuario) = False Then Exit Sub
        ' The flag is set only after a successful save, so FormClosing lets this Close through.
        m_cancelar = True
        Me.Close()
    End Sub


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Dispatch is on the visible caption text, so changing a caption stops its action without
        ' any error.
        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()

            Case "Desplegar"
                ARBOL.ExpandAll()

            Case "Plegar"
                ARBOL.CollapseAll()

            Case "Marcar Todo"
                ' Only descendants of the first root change; that root and any later roots keep
                ' their images. The tree needs at least one root, or Nodes(0) throws outside
                ' RecorrerNodos's handler.
                RecorrerNodos(ARBOL.Nodes(0), True)
                BOTONERA.Properties.Buttons(1).Enabled = True
                BOTONERA.Properties.Buttons(0).Enabled = True

            Case "Desmarcar Todo"
                RecorrerNodos(ARBOL.Nodes(0), False)
                BOTONERA.Properties.Buttons(1).Enabled = True
                BOTONERA.Properties.Buttons(0).Enabled = True

            Case Else

        End Select
    End Sub


End Class
