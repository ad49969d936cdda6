' Collects the billing destination and the entity to bill, and reports the outcome through
' USR_VariablesGlobalesProyecto.CancelaFacturacion, which GUARDAR sets to False only after its
' checks pass. Choosing a destination in ComboBoxEditDESTINO reloads the entity table from [VISTA
' ENTIDADES] and preselects the entity already chosen on the Presupuestos form. The search button
' hands off to BuscarRegistro through the shared KRN_BuscarRegistro.IdBuscar value. The lookup
' grid stays hidden, and lblFacturarA shows its selected text instead. CreateDataTableENTIDADES
' must run first with Refrescar False, as Load does, because only that call creates the table
' columns and the grid columns.
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraEditors

Public Class SelectorFacturacion

    ''' <summary>
    ''' This one table is bound as the lookup's DataSource and is cleared and refilled in place on
    ''' each refresh, so the binding never needs replacing. Its columns are all strings, and their
    ''' order must match the arrays CreateRow builds.
    ''' </summary>
    Dim tblENTIDADES As New DataTable("ENTIDADES")

    ''' <summary>
    ''' CERRAR and GUARDAR set this just before Close, so FormClosing lets the close through and
    ''' keeps the CancelaFacturacion value they chose.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' The form refuses a user close until m_cancelar is set, and only CERRAR and GUARDAR set it. With
    ''' ControlBox off, the title bar and Alt+F4 cannot dismiss the dialog.
    ''' </summary>
    Private Sub SelectorFacturacion_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf m_cancelar = False Then
            ' A close for any other reason, such as the owner or the application shutting down,
            ' while neither button has run counts as a cancelled billing.
            USR_VariablesGlobalesProyecto.CancelaFacturacion = True
        End If
    End Sub

    ''' <summary>
    ''' F11 and F12 call the same routines as the toolbar buttons, so both paths share one set of
    ''' validation and close steps.
    ''' </summary>
    Private Sub SelectorFacturacion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub SelectorFacturacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking FTODO first runs its handler, which clears the individual boxes, so the form
        ' opens with only FTODO set.
        FTODO.CheckState = CheckState.Checked
        ' With ClaseEntidad empty, the non-supplier query asks only for ID_ENTIDAD=0, so the list
        ' starts with at most that one row. This first call also creates the table and grid
        ' columns.
        CreateDataTableENTIDADES(False)
    End Sub

    Private Sub FTODO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTODO.CheckedChanged
        ' Checking "everything" clears the individual boxes. Checking an individual box clears
        ' FTODO in turn.
        If FTODO.CheckState = CheckState.Checked Then
            FRE.CheckState = CheckState.Unchecked
            FMEC.CheckState = CheckState.Unchecked
            FMO.CheckState = CheckState.Unchecked
            FOTR.CheckState = CheckState.Unchecked
            FSER.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub FRE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FRE.CheckedChanged
        If FRE.CheckState = CheckState.Checked Then FTODO.CheckState = CheckState.Unchecked
    End Sub

    Private Sub FMO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FMO.CheckedChanged
        If FMO.CheckState = CheckState.Checked Then FTODO.CheckState = CheckState.Unchecked
    End Sub

    Private Sub FMEC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FMEC.CheckedChanged
        If FMEC.CheckState = CheckState.Checked Then FTODO.CheckState = CheckState.Unchecked
    End Sub

    Private Sub FOTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FOTR.CheckedChanged
        If FOTR.CheckState = CheckState.Checked Then FTODO.CheckState = CheckState.Unchecked
    End Sub

    Private Sub FSER_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FSER.CheckedChanged
        If FSER.CheckState = CheckState.Checked Then FTODO.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Builds one tblENTIDADES row in the table's column order: id, full name, class. Extra
    ''' selected columns, such as ACTIVO_B from the Cliente and Franquicia queries, are dropped
    ''' here.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ENTIDADES"
                Return New Object() {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA"), dr("CLASE_ENTIDAD")}
            Case Else
                Return Nothing
        End Select
    End Function

    Private Sub ComboBoxEditDESTINO_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEditDESTINO.EditValueChanged
        ' Resetting IdBuscar to 0 makes the refresh on the next line bind @ID_ENTIDAD to 0, so the
        ' single-entity Cliente and Franquicia queries return only entity 0 until a real id is
        ' set.
        KRN_BuscarRegistro.IdBuscar = 0
        CreateDataTableENTIDADES(True, ComboBoxEditDESTINO.Text)

        Select Case ComboBoxEditDESTINO.Text
            Case "Cliente"
                ComboBoxEditDESTINO.Properties.Buttons.Item(1).Visible = True
                GridLookUpEditEntidades.Visible = False
                ' Suppose the Presupuestos lookup holds 57. IdBuscar becomes 57, the second
                ' refresh loads only row 57, and assigning 57 as EditValue lets the lookup find
                ' its display text for the label. The refresh must come before the assignment, or
                ' the value would have no matching row.
                KRN_BuscarRegistro.IdBuscar = Presupuestos.GridLookUpEditEntidades.EditValue
                CreateDataTableENTIDADES(True, ComboBoxEditDESTINO.Text)
                lblFacturarA.Visible = True
                GridLookUpEditEntidades.EditValue = KRN_BuscarRegistro.IdBuscar
                lblFacturarA.Text = GridLookUpEditEntidades.Text

            Case "Seguro"
                ComboBoxEditDESTINO.Properties.Buttons.Item(1).Visible = False
                GridLookUpEditEntidades.Visible = False
                GridLookUpEditEntidades.Enabled = True
                ' The refresh at the top of this handler has already loaded every active Seguro
                ' entity, so the quote's insurer value can be matched here.
                GridLookUpEditEntidades.EditValue = Presupuestos.GridLookUpEditSEGUROS.EditValue
                lblFacturarA.Text = Presupuestos.GridLookUpEditSEGUROS.Text

            Case "Franquicia"
                ComboBoxEditDESTINO.Properties.Buttons.Item(1).Visible = True
                GridLookUpEditEntidades.Visible = False
                GridLookUpEditEntidades.Enabled = True
                ' Franquicia starts with no preselected entity. The user picks one through the
                ' search button, which stays visible for this case.
                GridLookUpEditEntidades.Select()
                lblFacturarA.Text = GridLookUpEditEntidades.Text
        End Select

    End Sub

    Private Sub ComboBoxEditDESTINO_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEditDESTINO.ButtonClick

        ' Index 0 is left to the editor's own dropdown, and only index 1 runs the search.
        Select Case e.Button.Index
            Case 0 'DESPLEGAR
            Case 1 'BUSCAR

                Select Case ComboBoxEditDESTINO.Text
                    Case "Cliente", "Franquicia"
                        KRN_BuscarRegistro.TablaBuscar = "Clientes"
                        ' BuscarRegistro returns its choice through KRN_BuscarRegistro.IdBuscar. A
                        ' value of -1 means no record was chosen, and then the current list and
                        ' selection are kept.
                        BuscarRegistro.ShowDialog()
                        BuscarRegistro.Dispose()
                        If KRN_BuscarRegistro.IdBuscar <> -1 Then
                            CreateDataTableENTIDADES(True, ComboBoxEditDESTINO.Text)
                            GridLookUpEditEntidades.EditValue = KRN_BuscarRegistro.IdBuscar
                        End If
                        ' This runs even when the search was abandoned, so the label always
                        ' mirrors the lookup's current text.
                        lblFacturarA.Text = GridLookUpEditEntidades.Text
                End Select

        End Select

    End Sub

    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal ClaseEntidad As String = "") As System.Data.DataTable

        ' Only the first call adds columns. Calling again with Refrescar False would try to add
        ' columns with the same names, which DataTable rejects.
        If Refrescar = False Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", System.Type.GetType("System.String"))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", System.Type.GetType("System.String"))
            tblENTIDADES.Columns.Add("CLASE_ENTIDAD", System.Type.GetType("System.String"))
        Else
            tblENTIDADES.Rows.Clear()
        End If

        Dim mySQLConnection As New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlSelect As String = Nothing

        ' Supplier mode ignores ClaseEntidad and Refrescar and always lists active suppliers whose
        ' TP is 'Articulos'.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD " & _
                        "from [VISTA ENTIDADES] " & _
                        "where TIPO_ENTIDAD='Proveedor' " & _
                        "and TP='Articulos' " & _
                        "and ACTIVO_B = 1 " & _
                        "ORDER BY ENTIDAD_COMPLETA"
        Else
            ' On a refresh, Cliente and Franquicia fetch one entity by id with no TIPO_ENTIDAD or
            ' ACTIVO_B filter, so an entity found by search loads whatever its status. Seguro
            ' always loads the full active list, whatever Refrescar is.
            Select Case ClaseEntidad
                Case ""
                    sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD" & _
                            " from [VISTA ENTIDADES]" & _
                            " where TIPO_ENTIDAD='Cliente'" & _
                            " and ACTIVO_B = 1" & _
                            " AND ID_ENTIDAD=0" & _
                            " ORDER BY ENTIDAD_COMPLETA"

                Case "Cliente"
                    If Refrescar = True Then
                        sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B" & _
                                    " from [VISTA ENTIDADES]" & _
                                    " where ID_ENTIDAD=@ID_ENTIDAD" & _
                                    " order by ENTIDAD_COMPLETA"
                    Else
                        sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B" & _
                                    " from [VISTA ENTIDADES]" & _
                                    " where TIPO_ENTIDAD='Cliente' AND CLASE_ENTIDAD <> 'Seguro' " & _
                                    "AND ID_ENTIDAD=0" & _
                                    " order by ENTIDAD_COMPLETA"
                    End If

                Case "Seguro"
                    sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD" & _
                            " from [VISTA ENTIDADES]" & _
                            " where TIPO_ENTIDAD='Cliente'" & _
                            " and ACTIVO_B = 1" & _
                            " AND CLASE_ENTIDAD = 'Seguro'" & _
                            " ORDER BY ENTIDAD_COMPLETA"

                Case "Franquicia"
                    If Refrescar = True Then
                        sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B" & _
                                    " from [VISTA ENTIDADES]" & _
                                    " where ID_ENTIDAD=@ID_ENTIDAD" & _
                                    " order by ENTIDAD_COMPLETA"
                    Else
                        sqlSelect = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B" & _
                                    " from [VISTA ENTIDADES]" & _
                                    " where TIPO_ENTIDAD='Cliente'" & _
                                    " AND ID_ENTIDAD=0" & _
                                    " order by ENTIDAD_COMPLETA"
                    End If

            End Select
        End If

        Dim mySQLDataAdapter As New System.Data.SqlClient.SqlDataAdapter(sqlSelect, mySQLConnection)
        ' The parameter is added for every query, and queries without @ID_ENTIDAD ignore it. The
        ' two-argument If substitutes an empty string only when IdBuscar is Nothing.
        mySQLDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", If(KRN_BuscarRegistro.IdBuscar, ""))
        Dim myDataSet As New DataSet("consulta")

        Try
            Try
                ' A failed open is reported. The state check below then skips loading, so on a
                ' refresh the list stays empty.
                mySQLConnection.Open()

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try

            If mySQLConnection.State = ConnectionState.Open Then
                Try
                    mySQLDataAdapter.Fill(myDataSet, "consulta")
                    ' The connection can close right after Fill because the rows are then copied
                    ' out of the DataSet. If Fill throws, the Dispose further down still releases
                    ' the connection.
                    mySQLConnection.Close()

                    Dim i As Integer
                    For i = 0 To myDataSet.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", myDataSet.Tables("consulta").Rows(i)))
                    Next
                    If Refrescar = False Then
                        ' Grid columns are defined once, on the first load, and every refresh
                        ' reuses them. The id column is hidden but stays available as the value
                        ' member.
                        Dim ID_ENTIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        ID_ENTIDAD.VisibleIndex = 0
                        ID_ENTIDAD.Caption = "?"
                        ID_ENTIDAD.Visible = False

                        Dim ENTIDAD_COMPLETA As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        ENTIDAD_COMPLETA.VisibleIndex = 1
                        ENTIDAD_COMPLETA.Caption = "Entidad"
                        ENTIDAD_COMPLETA.Width = 250

                        Dim CLASE_ENTIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("CLASE_ENTIDAD")
                        CLASE_ENTIDAD.VisibleIndex = 2
                        CLASE_ENTIDAD.Caption = "Clase"
                        CLASE_ENTIDAD.Width = 90
                    End If

                    ' The binding is set again after every successful load. Because ValueMember is
                    ' ID_ENTIDAD, the rest of the form assigns entity ids to EditValue.
                    With GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If

            mySQLConnection.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Returns the same tblENTIDADES instance on every call, even when loading failed. After a
        ' failed refresh it is empty.
        Return tblENTIDADES
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch compares the exact caption text, so changing a button caption in the designer
        ' disconnects that button.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The cancelled result is recorded before m_cancelar is set, and m_cancelar lets
        ' FormClosing allow this close.
        USR_VariablesGlobalesProyecto.CancelaFacturacion = True
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Each check stops the save and moves focus to the empty editor once the warning is
        ' acknowledged with OK.
        If ComboBoxEditDESTINO.Text = "" Then
            If XtraMessageBox.Show("Debe ingresar el destino de facturación.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                ComboBoxEditDESTINO.Select()
                Exit Sub
            End If
        End If

        ' This checks the lookup's displayed text rather than its value, so the label and this
        ' check both depend on the selected row being present in tblENTIDADES.
        If GridLookUpEditEntidades.Text = "" Then
            If XtraMessageBox.Show("Debe ingresar una entidad para facturar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                GridLookUpEditEntidades.Select()
                Exit Sub
            End If
        End If

        ' This is the only place that reports billing as not cancelled.
        USR_VariablesGlobalesProyecto.CancelaFacturacion = False
        m_cancelar = True
        Me.Close()
    End Sub
End Class
