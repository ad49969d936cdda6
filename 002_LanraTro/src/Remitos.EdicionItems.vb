' Handles the item-editing side of the Remitos form: lookup editors for entities, transports and
' articles, the item grid, the currency fields, and the form's close handling. Adding a new lookup
' entry follows one pattern each time. Shared flags are set, a modal dialog is shown, and the
' dialog leaves the new value in ValorNuevoSimple. The lookup data is then reloaded and the new
' value is selected. An empty ValorNuevoSimple after the dialog means the entry was cancelled. On
' closing, changes can be saved and printed, and a new record left without changes is removed by
' its IdNexoItemLocal id.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient

Partial Public Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' TablaCombo is matched case-insensitively. Names other than ENTIDADES or TRANSPORTES do
    ''' nothing beyond resetting ValorNuevoSimple and setting ModoEdicionSimple.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = "" : ModoEdicionSimple = True
        'EN FUNCION DE LA TABLA SE ABRIRA CADA TIPO DE REGISTRO.
        Select Case UCase(TablaCombo)
            Case "ENTIDADES"
                'ABRIR EL MODULO DONDE SE DESEA ADICIONAR EL REGISTRO.
                ModoAddSimple = True 'INDICA QUE EL FORMULARIO ABIERTO SERA USADO PARA ADICIONAR UN REGISTRO.
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                ' The dialog is expected to set ValorNuevoSimple, and ModoAddSimple is cleared
                ' afterwards so later openings of the same dialog are not in add mode.
                AbmEntidades.ShowDialog() : AbmEntidades.Dispose()
                ModoAddSimple = False
                'RECARGAR LOS COMBOS.
                If ValorNuevoSimple = "" Then Exit Sub 'SI SE CANCELO EL INGRESO.
                ' The table must be reloaded before EditValue is set, or the new value would not
                ' yet be in the lookup's data.
                CreateDataTableENTIDADES(True) 'RECARGAR EL COMBO.
                'SELECCIONAR EL ITEM INGRESADO.
                If Not ValorNuevoSimple Is Nothing Then
                    ' For entities, ValorNuevoSimple is used directly as the edit value.
                    GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                End If
                ValorNuevoSimple = ""
            Case "TRANSPORTES"
                ' These properties tell the shared RegistroSimple dialog which table, caption and
                ' id/name columns to work on, so they must be set before ShowDialog.
                mRegistroSimple.frmCaption = "Transportes" : mRegistroSimple.frmLabel = "Transporte" : mRegistroSimple.frmNombreTabla = "TRANSPORTES"
                mRegistroSimple.frmNombreIdRegistro = "ID_TRANSPORTE" : mRegistroSimple.frmNombreRegistro = "TRANSPORTE"
                AgregaItem = True : IdNexoItem = 0
                If Not ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog() : RegistroSimple.Dispose()
                If ValorNuevoSimple = "" Then Exit Sub 'SI SE CANCELO EL INGRESO.
                CreateDataTableTRANSPORTES(True) 'RECARGAR EL COMBO.
                'SELECCIONAR EL ITEM INGRESADO.
                If Not ValorNuevoSimple Is Nothing Then
                    ' For transports, the value returned by the dialog is passed with the table,
                    ' name column and id column to DEVOLUCION_PRIMARIA, and its result becomes the
                    ' edit value.
                    GridLookUpEditTRANSPORTES.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, CStr(ValorNuevoSimple), True)
                End If
                ValorNuevoSimple = ""
        End Select
    End Sub

    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick
        ' Button 0 has no action here. Button 1 opens the add dialog.
        Select Case e.Button.Index
            Case 0 'BORRAR EL CONTENIDO.
            Case 1
                ADD_ITEM("ENTIDADES")
        End Select
    End Sub

    Private Sub GridLookUpEditEntidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEntidades.KeyDown
        ' Keys.Add is the numeric keypad plus key, a shortcut for the same add action as button 1.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("ENTIDADES")
        End If
    End Sub

    ''' <summary>
    ''' Refrescar False is the first load: it defines the two columns and configures the grid
    ''' lookup. It must run only once, since adding the same columns again would fail. Refrescar
    ''' True only clears and refills the rows, so the lookup keeps pointing at the same tblArticulos
    ''' object that is returned.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            'DEFENICION DE COLUMNAS.
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(System.String))
            tblArticulos.Columns.Add("ARTICULO", GetType(System.String))
        Else
            tblArticulos.Rows.Clear()
        End If

        ' The view's rows are read in ARTICULO order, so the lookup lists items alphabetically.
        Dim sCommand As String = "Select * from [VISTA COMBOBOX ARTICULOS] ORDER BY ARTICULO"
        Dim SqlConn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adapter As SqlDataAdapter = New SqlDataAdapter(sCommand, SqlConn)
        Dim ds As New DataSet("consulta")

        Try

            Try : SqlConn.Open()
            Catch ex As Exception
                Call PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            End Try

            ' If the open failed, the error is reported, and the table is returned unchanged
            ' (empty on first load).
            If SqlConn.State = ConnectionState.Open Then
                Try
                    adapter.Fill(ds, "consulta")
                    ' The connection is closed as soon as Fill finishes, because rows are copied
                    ' from the DataSet without needing it.
                    SqlConn.Close()

                    'CARGAR DATA TABLE Y COMBO.
                    Dim dRows As Integer
                    For dRows = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Each query row is converted by CreateRow with the "ARTICULOS" key before
                        ' being added to tblArticulos.
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", ds.Tables("consulta").Rows(dRows)))
                    Next

                    'COMBO ARTICULOS.
                    If Refrescar = False Then
                        Dim columnID_ARTICULO As GridColumn = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                        ' The id column is kept in the view but hidden, so it can act as
                        ' ValueMember while users see only the item name.
                        columnID_ARTICULO.VisibleIndex = 0 : columnID_ARTICULO.Visible = False
                        Dim columnARTICULO As GridColumn = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                        columnARTICULO.VisibleIndex = 1 : columnARTICULO.Caption = "Items"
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
            SqlConn.Dispose()
        Catch ex As Exception
            Call PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' If an error was reported, the table is still returned, holding whatever rows it had at
        ' that point.
        Return tblArticulos
    End Function

    ''' <summary>
    ''' Reserves a REM header row. It inserts NRO as a dash followed by txtCONTROL.Text, then looks
    ''' up ID_REM by that same NRO. For example, txtCONTROL "A-15" stores "-A-15". The lookup relies
    ''' on that dash-prefixed number identifying the row just inserted.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer
        Dim SqlConn As New SqlConnection(CadenaConexionSQLWindows)
        Dim SqlCmd As New SqlCommand
        Dim SQLString As String
        Dim SqlReader As SqlDataReader

        SQLString = "insert into [REM] (NRO) values (@NRO)"
        SqlConn.Open() : SqlCmd = New SqlCommand(SQLString, SqlConn) : SqlCmd.Parameters.AddWithValue("@NRO", "-" & txtCONTROL.Text) : SqlReader = SqlCmd.ExecuteReader : SqlConn.Close()
        ' Single quotes in the text are doubled so the literal stays valid: O'K becomes '-O''K'.
        Return DEVOLUCION_PRIMARIA_SQL("Select ID_REM,NRO from [REM] where NRO='-" & Replace(txtCONTROL.Text, "'", "''") & "'", "ID_REM")
    End Function

    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick
        'ADD A REGISTER IN THE COMBO.
        If e.Button.Index = 1 Then
            'ASIGNAR VARIABLES DE CONTROL PARA EL NUEVO INGRESO.
            AgregaItem = True : IdNexoItem = 0

            ' ModoAddSimple, AgregaItem and IdNexoItem are set before the dialog opens, so
            ' AbmArticulos starts in add mode for a new record.
            ValorNuevoSimple = "" : ModoAddSimple = True
            'call abm.
            AbmArticulos.ShowDialog() : AbmArticulos.Dispose()
            ModoAddSimple = False

            'verificar si se han realizado los cambios.
            If ValorNuevoSimple = "" Then Exit Sub
            ' The article table is refreshed in place, so the repository lookup sees the new
            ' article before the cell is set to it.
            CreateDataTableARTICULOS(True)
            If Not ValorNuevoSimple Is Nothing Then
                ' The new id is written to the ID_ARTICULO cell of whichever grid row is focused.
                GridViewITEMS.SetFocusedRowCellValue(GridViewITEMS.Columns("ID_ARTICULO"), ValorNuevoSimple)
            End If
            ValorNuevoSimple = ""
        End If
    End Sub

    Private Sub RepositoryItemGridLookUpEditARTICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.KeyDown
        CONTROL_TECLADO(sender, e)
    End Sub

    Private Sub CONTROL_TECLADO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete : Call DEL_ROW()
        End Select
    End Sub

    ''' <summary>
    ''' Rows can be deleted only while adding a new record, only if the grid has rows, only if a row
    ''' with a non-negative handle is focused, and only after the user confirms.
    ''' </summary>
    Private Sub DEL_ROW()
        If Not mbAddNewFlag Then Exit Sub
        If GridViewITEMS.RowCount < 1 Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        If DevExpress.XtraEditors.XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub
        GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
        'ACTUALIZAR EL EDITOR DE FILAS.
        GridViewITEMS.LayoutChanged()
    End Sub

    Private Sub txtCotMoneda_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCotMoneda.GotFocus
        txtCotMoneda.SelectAll()
    End Sub

    ''' <summary>
    ''' Mostrar only decides visibility of the labels and fields. The text values are refreshed in
    ''' either case.
    ''' </summary>
    Private Sub MOSTRAR_DOLARES(ByVal Mostrar As Boolean)
        ' Both branches read cdValorDolar and cdFecha. "#.00" gives 1234.5 -> "1234.50" and 0.5 -> ".50".
        LEER_COT_DOLAR()
        If Mostrar Then
            LabelControl14.Visible = True
            txtCotMoneda.Text = Format(cdValorDolar, "#.00") : txtCotMoneda.Visible = True
            LabelControl21.Visible = True : txtFechaCot.Text = cdFecha : txtFechaCot.Visible = True
        Else
            LabelControl14.Visible = False
            txtCotMoneda.Text = Format(cdValorDolar, "#.00") : txtCotMoneda.Visible = False
            LabelControl21.Visible = False : txtFechaCot.Text = cdFecha : txtFechaCot.Visible = False
        End If
    End Sub

    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged
        Dim sText As String = GridLookUpEditMONEDAS.Text
        Select Case sText
            ' The "1,00" assignment comes after MOSTRAR_DOLARES, which writes the dollar rate into
            ' txtCotMoneda. Reversing the order would leave the dollar rate in place for pesos.
            Case "1-Pesos" : Call MOSTRAR_DOLARES(False) : txtCotMoneda.Text = "1,00"
            Case "2-Dólares" : Call MOSTRAR_DOLARES(True)
            ' Any other currency hides the fields but keeps the dollar rate in txtCotMoneda.
            Case Else : Call MOSTRAR_DOLARES(False)
        End Select
    End Sub

    ''' <summary>
    ''' When the user closes with changes pending, they are asked whether to save. Cancel keeps the
    ''' form open. When m_confirmar is off, m_guardar keeps whatever value it already had.
    ''' </summary>
    Private Sub Remitos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                'si tiene que confirmar los cambios.
                If m_confirmar Then
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case System.Windows.Forms.DialogResult.Yes : m_guardar = True
                        Case System.Windows.Forms.DialogResult.No : m_guardar = False
                        Case System.Windows.Forms.DialogResult.Cancel : e.Cancel = True : m_guardar = False
                    End Select
                ElseIf (e.CloseReason <> CloseReason.UserClosing) Then
                    'si se esta cerrando la aplicacion.
                    m_guardar = True
                End If

                If m_guardar Then
                    ' Saving and printing happen only when CaptionBotonera is "Imprimir Remito".
                    ' If ACTUALIZAR_REGISTRO fails, the close is cancelled so no data is lost.
                    Select Case CaptionBotonera
                        Case "Imprimir Remito"
                            If Not ACTUALIZAR_REGISTRO() Then
                                e.Cancel = True
                            Else
                                If XtraMessageBox.Show("Prepare la impresora y pulse aceptar.", "Emisión remito", MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then
                                    Call EMITIR_REMITO()
                                End If
                            End If

                    End Select
                End If
            ElseIf mbAddNewFlag Then
                ' A new record closed without changes has its header row and then its item rows
                ' deleted. If the header delete fails, the item delete is skipped.
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [REM] where [ID_REM]=" & IdNexoItemLocal) Then Exit Sub
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [REM ITEMS] where [ID_REM]=" & IdNexoItemLocal) Then Exit Sub
            End If
        Else
            ' Closes not started by the user skip the save prompt entirely and only remove a new
            ' record's rows.
            If mbAddNewFlag Then
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [REM] where [ID_REM]=" & IdNexoItemLocal) Then Exit Sub
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [REM ITEMS] where [ID_REM]=" & IdNexoItemLocal) Then Exit Sub
            End If
        End If
    End Sub

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' NoAction stops the grid from showing its own message box when a row fails validation.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor
        Dim currentView As DevExpress.XtraGrid.Views.Grid.GridView = sender

        ' DBNull values skip validation and leave existing column errors in place.
        If IsDBNull(e.Value) Then Exit Sub
        currentView.ClearColumnErrors()

        Select Case currentView.FocusedColumn.FieldName.ToUpper
            Case "ID_ARTICULO"
                ' Under late binding, a value equal to Nothing, such as 0 or an empty string, is
                ' replaced by article id 1.
                If e.Value = Nothing Then e.Value = 1
                ' The item is looked up for the selected entity and the chosen article. The result
                ' is read back from mItemVenta, so CODIGO and DESCRIPCION must be set right after
                ' this call.
                Call DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Value, False) 'DEVOLVER EL ITEM.
                currentView.SetRowCellValue(currentView.FocusedRowHandle, "CODIGO", mItemVenta.Codigo)
                currentView.SetRowCellValue(currentView.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion)
        End Select

    End Sub

End Class
