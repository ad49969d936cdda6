''' <summary>
''' Shows the accounts of the [PLAN CUENTAS] table as a tree, where each row is nested under the
''' node whose Tag equals its PLAN_SUMA, or placed at root level when no such node has been loaded
''' yet. CARGAR_ARBOL builds the tree and uses FindInTreeview's recursive Tag search to find each
''' parent. After a dialog changes data, the whole tree is cleared and rebuilt, then a node is
''' reselected by Tag (REFRESCAR_ARBOL) or by key (POSICIONAR_NODO). The toolbar handler sends each
''' button caption to add, delete, properties, search or close, and the shared variables
''' ModoAddSimple, IdRegistroActual and ValorNuevoSimple carry values to and from the dialogs.
''' </summary>
Public Class PlanDeCuentas
    ''' <summary>
    ''' Counts the collection levels FindInTreeview has entered since CARGAR_ARBOL last reset it to
    ''' 0.
    ''' </summary>
    Private NivelNodo As Integer

    Private Sub PlanDeCuentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When loading fails, the error has already been reported, so the collapse is skipped.
        If CARGAR_ARBOL() = False Then Exit Sub

        ARBOL.CollapseAll()
    End Sub
    Private Function CARGAR_ARBOL() As Boolean
        Dim myConnection As System.Data.SqlClient.SqlConnection = Nothing
        Dim myCommand As System.Data.SqlClient.SqlCommand
        Dim myReader As System.Data.SqlClient.SqlDataReader = Nothing

        Try
            myConnection = New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
            myCommand = New System.Data.SqlClient.SqlCommand
            myConnection.Open()
            ' Rows come in ID_PLAN order, so a row can be nested only if its parent row was read
            ' earlier; otherwise the search finds nothing and the row is added at root level.
            myCommand = New System.Data.SqlClient.SqlCommand("Select * from [PLAN CUENTAS] where PLAN_NRO <> 0 order by ID_PLAN", myConnection)
            myReader = myCommand.ExecuteReader()
            Dim Nuevo As TreeNode
            ARBOL.BeginUpdate()
            While myReader.Read()
                NivelNodo = 0
                ' Each row searches the whole tree built so far, starting from the root
                ' collection.
                Nuevo = FindInTreeview(CStr(myReader.Item("PLAN_SUMA").ToString()), ARBOL.Nodes)
                If IsNothing(Nuevo) Then

                    ' The node key and text both come from PLAN_NRO; for example, PLAN_NRO 110
                    ' with PLAN_NOMBRE Caja gives "[ 110 ] Caja". Root nodes use image 0 and child
                    ' nodes use image 1.
                    ARBOL.Nodes.Add(myReader.Item("PLAN_NRO").ToString, "[ " & myReader.Item("PLAN_NRO").ToString & " ] " & myReader.Item("PLAN_NOMBRE").ToString, 0, 0)
                    ' The Tag holds PLAN_NRO as a string, and FindInTreeview, the delete query and
                    ' the properties lookup all read that Tag.
                    ARBOL.Nodes.Item(myReader.Item("PLAN_NRO").ToString).Tag = myReader.Item("PLAN_NRO").ToString
                Else
                    Nuevo.Nodes.Add(myReader.Item("PLAN_NRO").ToString, "[ " & myReader.Item("PLAN_NRO").ToString & " ] " & myReader.Item("PLAN_NOMBRE").ToString, 1, 1)
                    Nuevo.Nodes.Item(myReader.Item("PLAN_NRO").ToString).Tag = myReader.Item("PLAN_NRO").ToString
                End If
            End While

            CARGAR_ARBOL = True
        Catch
            ' A failure is reported under the label "EJECUTAR_SQL", and the function returns
            ' False.
            KRN_ManejoDeErrores.PROCESAR_ERROR("EJECUTAR_SQL", Err.Number, Err.Description, True, False)
            Err.Clear()
            CARGAR_ARBOL = False
        Finally
            ' Runs on success and on failure, so the reader and connection are closed and
            ' EndUpdate always matches BeginUpdate.
            If Not myReader Is Nothing Then myReader.Close()
            If Not myConnection Is Nothing Then myConnection.Close()
            ARBOL.EndUpdate()
        End Try
    End Function
    ''' <summary>
    ''' Does a depth-first search: it checks each node before its children and returns the first
    ''' node whose Tag equals strSearch, or Nothing when no node matches.
    ''' </summary>
    Public Function FindInTreeview(ByVal strSearch As String, ByVal Nodes As TreeNodeCollection) As TreeNode
        Dim myEnumerator As IEnumerator

        '// Increment our level.
        NivelNodo = NivelNodo + 1
        myEnumerator = Nodes.GetEnumerator
        While myEnumerator.MoveNext
            Dim iNode As TreeNode = CType(myEnumerator.Current, TreeNode)

            If iNode.Tag = strSearch Then
                Return iNode
            End If

            '// Check and see if this node has any child nodes, if it does call the find function recursively.
            If (iNode.Nodes.Count > 0) Then
                Dim tNode As TreeNode = FindInTreeview(strSearch, iNode.Nodes)
                If Not (tNode Is Nothing) Then
                    Return tNode
                End If
            End If

        End While

        Return Nothing
    End Function

    Private Sub ARBOL_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ARBOL.AfterSelect

    End Sub
    ''' <summary>
    ''' Rebuilds the tree from the database; if no node carries the given Tag, SelectedNode becomes
    ''' Nothing.
    ''' </summary>
    Private Sub REFRESCAR_ARBOL(ByVal Tag As String)
        ARBOL.Nodes.Clear()
        CARGAR_ARBOL()
        Dim UltimoNodo As TreeNode

        UltimoNodo = FindInTreeview(Tag, ARBOL.Nodes)
        ARBOL.SelectedNode = UltimoNodo
    End Sub
    Private Sub ARBOL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARBOL.DoubleClick
        Dim Nodo As String
        If IsNothing(ARBOL.SelectedNode) = True Then Exit Sub
        ' The key is saved before the dialog opens because the rebuild replaces every node.
        Nodo = ARBOL.SelectedNode.Name
        PROPIEDADES_CUENTA()
        ARBOL.Nodes.Clear()
        CARGAR_ARBOL()
        POSICIONAR_NODO(Nodo)
    End Sub
    Private Sub PROPIEDADES_CUENTA()
        If ARBOL.Nodes.Count <= 0 Then Exit Sub
        If IsNothing(ARBOL.SelectedNode) = True Then Exit Sub

        ModoAddSimple = False
        ' Looks up the ID_PLAN of the selected PLAN_NRO and stores it in IdRegistroActual for the
        ' properties dialog.
        IdRegistroActual = DEVOLUCION_PRIMARIA("PLAN CUENTAS", "PLAN_NRO", "ID_PLAN", ARBOL.SelectedNode.Tag, True)
        PropiedadesCuenta.ShowDialog()
        PropiedadesCuenta.Dispose()
        ' A value in ValorNuevoSimple means the dialog saved a change, so the tree is refreshed
        ' and the same account is selected again.
        If ValorNuevoSimple <> Nothing Then
            REFRESCAR_ARBOL(ARBOL.SelectedNode.Tag)
        End If
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Nodo As String

        Select Case e.Button.Caption
            Case "Agregar una nueva Cuenta"
                If ARBOL.Nodes.Count <= 0 Then Exit Sub
                If IsNothing(ARBOL.SelectedNode) = True Then Exit Sub
                ' Add mode opens the same dialog, then selects the new account using the value the
                ' dialog returns.
                ModoAddSimple = True
                PropiedadesCuenta.ShowDialog()
                PropiedadesCuenta.Dispose()
                If ValorNuevoSimple <> Nothing Then
                    REFRESCAR_ARBOL(ValorNuevoSimple)
                End If
            Case "Quitar la Cuenta seleccionada"
                If ARBOL.Nodes.Count <= 0 Then Exit Sub
                If IsNothing(ARBOL.SelectedNode) = True Then Exit Sub
                ' The account is deleted only when no row names it as PLAN_SUMA, so child accounts
                ' never lose their parent.
                If CANTIDAD_REGISTROS("Select PLAN_SUMA from [PLAN CUENTAS] where PLAN_SUMA=" & ARBOL.SelectedNode.Tag) > 0 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("La Cuenta seleccionada no puede quitarse debido a que contiene SubCuentas." _
                                                               & vbCrLf & vbCrLf & "Quite los niveles inferiores y Reintente la Operación.", _
                                                               "Validación", _
                                                               MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    If EJECUTAR_SQL("delete from [PLAN CUENTAS] where PLAN_NRO=" & ARBOL.SelectedNode.Tag) = False Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Hubo un error al intentar eliminar la cuenta seleccionada." _
                                                                   & vbCrLf & vbCrLf & "Comuníquese con el administrador.", _
                                                                   "Validación", _
                                                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        ' On success, only this node is removed; the tree is not reloaded.
                        ARBOL.SelectedNode.Remove()
                    End If
                End If
            Case "Propiedades de la Cuenta"
                If ARBOL.Nodes.Count <= 0 Then Exit Sub
                If IsNothing(ARBOL.SelectedNode) = True Then Exit Sub
                Nodo = ARBOL.SelectedNode.Name
                PROPIEDADES_CUENTA()
                ARBOL.Nodes.Clear()
                CARGAR_ARBOL()
                POSICIONAR_NODO(Nodo)
            Case "Buscar una Cuenta"
                BuscarCuenta.ShowDialog()
                ' The account chosen in the search dialog is found by Tag and selected after the
                ' tree is rebuilt.
                If BuscarCuenta.GridLookUpEditCUENTAS.EditValue <> Nothing Then
                    REFRESCAR_ARBOL(BuscarCuenta.GridLookUpEditCUENTAS.EditValue)
                End If
                BuscarCuenta.Dispose()
            Case "Cerrar"
                Me.Close()
        End Select
        ' Focus returns to the tree after every button.
        ARBOL.Select()
    End Sub
    Public Sub POSICIONAR_NODO(ByVal NombreNodo As String)
        ' The selection is cleared first, so if no key matches, nothing stays selected.
        ARBOL.SelectedNode = Nothing
        Dim Nodos() As TreeNode
        ' Searches all levels by node key (PLAN_NRO) and selects the first match.
        Nodos = ARBOL.Nodes.Find(NombreNodo, True)
        If Nodos.Length > 0 Then ARBOL.SelectedNode = Nodos(0)
        ARBOL.Focus()
    End Sub

End Class
