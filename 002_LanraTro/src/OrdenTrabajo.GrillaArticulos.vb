' Handles the work-order form's entity lookup, the item lookup used inside the items grid,
' validation and deletion of item rows, and the closing decision. The item list lives in
' tblArticulos: CreateDataTableARTICULOS builds it once with False and then refills it with True
' after a dialog adds an item. The dialogs and the form share state through ModoAddSimple,
' IdRegistroActual and ValorNuevoSimple, so each caller sets these before ShowDialog and resets
' them afterwards. On closing, m_cambios, m_confirmar and CaptionBotonera decide whether the order
' is saved or left. A new order that is discarded also has its header and item rows deleted from
' the database.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ENTIDADES"


    ''' <summary>
    ''' Button 1 adds an entity through ADD_ITEM. Button 2 edits the selected entity under a record
    ''' lock. Button 0 and any other index do nothing.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick

        Select Case e.Button.Index
            Case 0

            Case 1
                Call ADD_ITEM("ENTIDADES")

            Case 2
                ' When the text is empty or starts with "N/A" there is no entity to edit.
                If Me.GridLookUpEditEntidades.Text.StartsWith("N/A") Or Me.GridLookUpEditEntidades.Text = "" Then Exit Sub

                ' The shared mode and record id are saved here so they can be restored on both the
                ' locked path and the edited path.
                Dim sINTERNO1 As Boolean = ModoAddSimple
                Dim sINTERNO2 As Integer = IdRegistroActual
                ModoAddSimple = False
                IdRegistroActual = GridLookUpEditEntidades.EditValue
                ' If another user holds the lock, the saved globals are put back and the dialog is
                ' not opened.
                If REGISTRO_BLOQUEADO("Entidades", IdRegistroActual) Then
                    'EXISTE BLOQUEO 
                    XtraMessageBox.Show( _
                    "El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", _
                    "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ModoAddSimple = sINTERNO1
                    IdRegistroActual = sINTERNO2
                Else
                    'NO EXISTE BLOQUEO
                    INGRESAR_BLOQUEO("Entidades", IdRegistroActual)
                    ' The lock is taken before the dialog opens and released after it is disposed.
                    ' The list is then refilled with True, so its columns are not added again.
                    ' EditValueChanged is called by hand with Nothing as its event args, so
                    ' dependent fields reload as if the value had changed.
                    AbmEntidades.ShowDialog()
                    AbmEntidades.Dispose()
                    BORRAR_BLOQUEO("Entidades", IdRegistroActual)
                    Call CreateDataTableENTIDADES(True)
                    ModoAddSimple = sINTERNO1
                    IdRegistroActual = sINTERNO2
                    Call GridLookUpEditEntidades_EditValueChanged(GridLookUpEditEntidades, Nothing)
                End If

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The numeric keypad plus key works the same as the add button.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEntidades.KeyDown
        If e.KeyCode = Keys.Add Then
            Call ADD_ITEM("ENTIDADES")
        End If

    End Sub

#End Region

#Region "ARTICULOS"

    ''' <summary>
    ''' With False, adds the three columns to tblArticulos and binds the grid lookup to it. This
    ''' must only happen once, because adding a column name a second time fails. With True, only the
    ''' rows are cleared, so the existing binding stays. The same table is returned in both cases,
    ''' even when loading failed and it is left empty.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable


        If Refrescar = False Then
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(System.String))
            tblArticulos.Columns.Add("ARTICULO", GetType(System.String))
            tblArticulos.Columns.Add("BAJA_B", GetType(System.Boolean))
        Else
            tblArticulos.Rows.Clear()
        End If


        Dim sSql As String
        Dim gConexion As SqlClient.SqlConnection
        Dim dataAdapter As SqlClient.SqlDataAdapter
        Dim dsConsultas As DataSet

        ' The rows are ordered by ARTICULO, so the lookup lists them alphabetically.
        sSql = "Select * from [VISTA COMBOBOX ARTICULOS] ORDER BY ARTICULO"


        gConexion = New SqlClient.SqlConnection(CadenaConexionSQLWindows)

        dataAdapter = New SqlClient.SqlDataAdapter(sSql, gConexion)
        dsConsultas = New DataSet("consulta")

        Try

            ' The open is wrapped on its own so a failure is reported, and the State check below
            ' then skips the fill.
            Try
                gConexion.Open()
            Catch ex1 As Exception
                Call PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex1.Message, True, False)
            End Try

            ' If the connection cannot open, the error is reported. On a refresh the table is then
            ' left empty.
            If gConexion.State = ConnectionState.Open Then

                Dim i As Integer

                Try

                    ' The connection is closed as soon as the fill completes. Rows are copied one
                    ' at a time into the same tblArticulos object, so the lookup keeps seeing the
                    ' table it was bound to.
                    dataAdapter.Fill(dsConsultas, "consulta")
                    gConexion.Close()

                    For i = 0 To dsConsultas.Tables("consulta").Rows.Count - 1
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", dsConsultas.Tables("consulta").Rows(i)))
                    Next

                    ' On the first build, ID_ARTICULO becomes the hidden value member and ARTICULO
                    ' the visible text, shown under the caption "Items".
                    If Refrescar = False Then

                        Dim col As DevExpress.XtraGrid.Columns.GridColumn

                        col = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                        col.VisibleIndex = 0 : col.Visible = False

                        col = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                        col.VisibleIndex = 1
                        col.Caption = "Items"

                        With RepositoryItemGridLookUpEditARTICULOS
                            .DataSource = tblArticulos
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "ARTICULO"
                            .View.BestFitColumns()
                        End With

                    End If


                Catch ex As Exception
                    Call PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
                End Try

            End If
            ' Dispose runs whether or not the open succeeded. The outer Catch reports any other
            ' failure.
            gConexion.Dispose()

        Catch ex As Exception

            Call PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tblArticulos

    End Function


#End Region

    ''' <summary>
    ''' Inserts a header row in [OT] carrying the number typed in txtCONTROL. It then reads back
    ''' that row's ID_OT by selecting on the same NRO.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer
        Dim mConexion As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim cmd As New SqlClient.SqlCommand
        Dim Consulta As String
        Dim dr As SqlClient.SqlDataReader

        Consulta = "insert into [OT] (NRO) values (@NRO)"

        Try
            mConexion.Open()
            cmd = New SqlClient.SqlCommand(Consulta, mConexion)
            cmd.Parameters.AddWithValue("@NRO", txtCONTROL.Text)
            dr = cmd.ExecuteReader
        Finally
            mConexion.Close()
        End Try

        ' Doubling each apostrophe keeps a number that contains quotes from breaking the SQL
        ' literal.
        Return DEVOLUCION_PRIMARIA_SQL("Select ID_OT,NRO from [OT] where NRO='" & txtCONTROL.Text.Replace("'", "''") & "'", "ID_OT")

    End Function


#Region "SELECTOR DE ARTICULOS"

    ''' <summary>
    ''' Button 1 opens the item selector in add mode, with IdNexoItem set to 0 and ValorNuevoSimple
    ''' cleared. If ValorNuevoSimple is still empty after the dialog closes, nothing was added and
    ''' the method stops.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick

        'AGREGAR NUEVO ITEM
        If e.Button.Index = 1 Then

            AgregaItem = True

            IdNexoItem = 0
            ValorNuevoSimple = ""

            ModoAddSimple = True

            AbmSelectorItem.ShowDialog()
            AbmSelectorItem.Dispose()

            ModoAddSimple = False

            If ValorNuevoSimple = "" Then Exit Sub

            ' DoEvents lets the screen repaint after the dialog closes, before the wait cursor is
            ' shown.
            Application.DoEvents()
            PantallaPrincipal.Cursor = Cursors.WaitCursor

            ' The list is refilled first, so the new item exists in the lookup before it is
            ' assigned.
            Call CreateDataTableARTICULOS(True)

            PantallaPrincipal.Cursor = Cursors.Default

            If ValorNuevoSimple IsNot Nothing Then

                ' The new value is placed in the cell editor that is still open, and the editor is
                ' then hidden.
                If GridViewITEMS.ActiveEditor IsNot Nothing Then
                    GridViewITEMS.ActiveEditor.EditValue = ValorNuevoSimple
                    GridViewITEMS.ActiveEditor.Hide()
                End If

            End If

            ' Cleared so that the next add starts from an empty value.
            ValorNuevoSimple = ""

        End If

    End Sub

    ''' <summary>
    ''' Only the Delete key triggers an action here, through CONTROL_TECLADO.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.KeyDown
        Call CONTROL_TECLADO(sender, e)
    End Sub

#End Region

    Private Sub CONTROL_TECLADO(ByVal sender As Object, ByVal e As KeyEventArgs)

        Select Case e.KeyCode

            Case Windows.Forms.Keys.Delete : DEL_ROW()

            Case Else
        End Select


    End Sub


    ''' <summary>
    ''' Deletes the focused item row only while the order is new. The grid must have rows, the
    ''' focused handle must be zero or more, and the user must confirm. LayoutChanged redraws the
    ''' grid after the removal.
    ''' </summary>
    Private Sub DEL_ROW()

        If Me.mbAddNewFlag = False Then
            Exit Sub
        End If

        If GridViewITEMS.RowCount < 1 Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        If XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", _
                               MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        GridViewITEMS.DeleteRow(Me.GridViewITEMS.FocusedRowHandle)
        GridViewITEMS.LayoutChanged()

    End Sub

    ''' <summary>
    ''' The grid layout is saved to the registry first, whatever the close reason. When the user
    ''' closes with changes, the prompt sets m_guardar, or saving is forced when m_confirmar is off.
    ''' What saving does depends on CaptionBotonera: "Confirmar y Cerrar" saves and then offers to
    ''' print, "Guardar y Salir" only saves, and any other caption saves nothing. A failed
    ''' ACTUALIZAR_REGISTRO cancels the close.
    ''' </summary>
    Private Sub OrdenTrabajo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        GridViewITEMS.SaveLayoutToRegistry(regKeysFormOt)

        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios Then

                If m_confirmar Then

                    Select Case XtraMessageBox.Show( _
                    "¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)

                        Case Windows.Forms.DialogResult.Yes
                            'GUARDAR TODO
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            'IGNORAR TODO
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            ' Choosing Cancel keeps the form open.
                            e.Cancel = True
                        Case Else
                    End Select


                Else
                    m_guardar = True
                End If

                If m_guardar Then

                    Select Case CaptionBotonera

                        Case "(F11) Confirmar y Cerrar"

                            If Not ACTUALIZAR_REGISTRO() Then
                                e.Cancel = True
                            Else

                                If XtraMessageBox.Show("Desea imprimir la orden solicitada ?", "Emisión orden", _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    EMITIR_OT()
                                End If


                            End If

                        Case "(F11) Guardar y Salir"
                            If Not ACTUALIZAR_REGISTRO() Then
                                e.Cancel = True
                            End If

                        Case Else
                    End Select
                End If

            Else

                ' When there are no changes, the close goes ahead only if m_cancelar is True.
                If m_cancelar = False Then
                    e.Cancel = True
                End If

                ' A new order with no changes whose close goes ahead has its header and items deleted.
                ' An existing order stays open.
                If Me.mbAddNewFlag AndAlso Not e.Cancel Then
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [OT] where [ID_OT]=" & IdNexoItemLocal) Then Exit Sub
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [OT ITEMS] where [ID_OT]=" & IdNexoItemLocal) Then Exit Sub
                Else
                    e.Cancel = True
                End If


            End If

        ElseIf Me.mbAddNewFlag Then
            ' For closes the user did not start, a new order's header and items are deleted
            ' without asking. If the header delete fails, the item delete is not attempted.
            If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [OT] where [ID_OT]=" & IdNexoItemLocal) Then Exit Sub
            If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [OT ITEMS] where [ID_OT]=" & IdNexoItemLocal) Then Exit Sub
        End If

    End Sub

    Private Sub GridViewITEMS_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridViewITEMS.FocusedColumnChanged

    End Sub

    ''' <summary>
    ''' NoAction stops the grid from showing its own message for a row that fails validation.
    ''' </summary>
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        'permite el ingreso de caract invalido
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction

    End Sub

    ''' <summary>
    ''' Runs only for non-null values, and clears earlier column errors first. For ID_ARTICULO, it
    ''' fills DESCRIPCION and RUBRO and resets CANTIDAD to 1 on every change. ASIGNADOA is set to
    ''' "Pintor" only on the new-item row.
    ''' </summary>
    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor


        Dim v As GridView = sender

        If IsDBNull(e.Value) Then
            Exit Sub
        End If

        v.ClearColumnErrors()

        Select Case v.FocusedColumn.FieldName.ToUpper

            Case "ID_ARTICULO"

                ' When the parameter OT_SEG_AVANZ is "S", an existing row whose displayed article
                ' starts with "C-" rejects the change, and its error text is shown. New-item rows
                ' are never blocked by this check.
                If PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
                    If Not v.IsNewItemRow(v.FocusedRowHandle) Then
                        If v.GetRowCellDisplayText(v.FocusedRowHandle, "ID_ARTICULO").Substring(0, 2) = "C-" Then
                            e.Valid = False
                            e.ErrorText = "El artículo no se puede modificar, ya ingreso al circuito de mercadería en tránsito."
                            Exit Sub

                        End If
                    End If
                End If


                ' An unset value is replaced by 1 before the detail lookup.
                If e.Value = Nothing Then e.Value = 1

                ' The next lines read the description and rubro from mItemVenta after this call,
                ' using the current entity and article.
                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Value, False)

                v.SetRowCellValue(v.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion)
                v.SetRowCellValue(v.FocusedRowHandle, "RUBRO", mItemVenta.Rubro)
                If v.IsNewItemRow(v.FocusedRowHandle) Then v.SetRowCellValue(v.FocusedRowHandle, "ASIGNADOA", "Pintor")

                v.SetRowCellValue(v.FocusedRowHandle, "CANTIDAD", CInt(1))


            Case "CANTIDAD"


            Case "DESCRIPCION"


            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' Acts only on new orders and on data rows, since negative handles are skipped. It reads the
    ''' upper-cased article display text for the RECIBIDO_B column check.
    ''' </summary>
    Private Sub GridViewITEMS_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewITEMS.CustomDrawCell

        '***************************************************************************************************
        'control para items de combustible
        '***************************************************************************************************

        If Not mbAddNewFlag Then Exit Sub
        If e.RowHandle < 0 Then Exit Sub

        Dim mArticulo As String = GridViewITEMS.GetRowCellDisplayText(e.RowHandle, "ID_ARTICULO").ToUpper

        If e.Column.FieldName = "RECIBIDO_B" AndAlso mArticulo.Substring(0, 2) <> "C-" Then
        End If


    End Sub


End Class
