' A modal form for booking a Turno. On load it fills two DataTables from SQL views and binds them
' to the vehicle and branch grid lookups. The user can also add a vehicle through a dialog, which
' reloads the list and selects the new vehicle. Saving checks the weekly paños limit and whether
' the vehicle is already in Appointments, then reports the outcome to the calling form through the
' shared CancelaCambiosTurno flag. Each CreateDataTable method must first run with Refrescar
' False, which builds the columns, before any refresh, which only reloads rows.
Imports DevExpress.XtraEditors

Public Class Turno
    ''' <summary>
    ''' Lives as long as the form and stays the lookup's DataSource. Columns are added once and a
    ''' refresh only clears and reloads rows, so the binding keeps pointing at the same object.
    ''' </summary>
    Private tblVehiculos As DataTable = New DataTable("VEHICULOS")
    ''' <summary>
    ''' Set True only by CERRAR and GUARDAR just before Close, so FormClosing can tell their closes
    ''' from any other.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Turns a query row into an object array in the same order as the target table's columns were
    ''' added. An unrecognised table name falls through and returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "VEHICULOS"
                Return New Object() {dr.Item("ID_VEHICULO"), dr.Item("PATENTE"), dr.Item("VEHICULOFULL")}
            Case "VISTA SUCURSALES"
                Return New Object() {dr.Item("ID_SUCURSAL"), dr.Item("SUCURSAL"), dr.Item("LOCALIDAD")}
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' With Refrescar False it adds the three columns and sets up the grid columns. That can only
    ''' happen once, because adding a column name that already exists makes DataTable throw. With
    ''' Refrescar True it only clears and refills the rows.
    ''' </summary>
    Function CreateDataTableVEHICULOS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblVehiculos.Columns.Add("ID_VEHICULO", GetType(System.String))
            tblVehiculos.Columns.Add("PATENTE", GetType(System.String))
            tblVehiculos.Columns.Add("VEHICULOFULL", GetType(System.String))

        Else
            tblVehiculos.Rows.Clear()
        End If


        ' Ordering by PATENTE is what gives the dropdown its sorted order; the copy loop keeps it.
        Dim SQL As String = "Select ID_VEHICULO,PATENTE,VEHICULOFULL from [VISTA VEHICULOS] order by PATENTE"
        Dim cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SQL, cnn)
        Dim ds As DataSet = New DataSet("consulta")

        Try
            ' An open failure is caught here so the state test below decides whether to query at
            ' all.
            Try : cnn.Open() : Catch ex As Exception : Call PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False) : End Try
            ' If opening fails, the error is reported. The table is returned empty on a refresh,
            ' or with only its columns on first load.
            If ((cnn.State = ConnectionState.Open)) = True Then
                Try
                    ' Rows are filled into a scratch DataSet and then copied, so tblVehiculos
                    ' keeps its own string columns whatever the view returns.
                    da.Fill(ds, "consulta")
                    cnn.Close()

                    Dim iCantidadRegistros As Int32
                    ' For example, 3 returned rows give indices 0 to 2. With zero rows the loop
                    ' does not run and the table stays empty.
                    For iCantidadRegistros = 0 To ds.Tables("consulta").Rows.Count - 1 Step 1
                        tblVehiculos.Rows.Add(CreateRow("VEHICULOS", ds.Tables("consulta").Rows(iCantidadRegistros)))
                    Next

                    ' Grid columns are built only on first load, so a refresh reuses them instead
                    ' of adding another set.
                    If Refrescar = False Then

                        Dim columncoId As DevExpress.XtraGrid.Columns.GridColumn
                        columncoId = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("ID_VEHICULO")
                        columncoId.VisibleIndex = 0
                        columncoId.Caption = "?"
                        ' Hidden, yet it is still the ValueMember, so EditValue carries this ID
                        ' while the text shows VEHICULOFULL.
                        columncoId.Visible = False

                        Dim columncoPatente As DevExpress.XtraGrid.Columns.GridColumn
                        columncoPatente = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("PATENTE")
                        columncoPatente.VisibleIndex = 1
                        columncoPatente.Caption = "Patente"
                        columncoPatente.Width = 100

                        Dim columncoVEHICULO As DevExpress.XtraGrid.Columns.GridColumn
                        columncoVEHICULO = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("VEHICULOFULL")
                        columncoVEHICULO.VisibleIndex = 1
                        columncoVEHICULO.Caption = "Vehículo"
                        columncoVEHICULO.Width = 300

                    End If

                    ' The binding is reapplied on refresh too, so the lookup picks up the reloaded
                    ' rows and refits the column widths.
                    With GridLookUpEditVEHICULOS.Properties
                        .DataSource = tblVehiculos
                        ' This placeholder starts with "[", which the EditValueChanged handler
                        ' treats as no selection.
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_VEHICULO"
                        .DisplayMember = "VEHICULOFULL"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    ' A failure during the copy or the grid setup is only reported, so the table
                    ' may come back partly filled.
                    Call PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnn.Dispose()
        Catch ex As Exception
            Call PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try

        ' The same table instance is returned in every case, including after reported errors.
        Return tblVehiculos
    End Function
    Private Sub GridLookUpEditVEHICULOS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditVEHICULOS.EditValueChanged
        Try
            ' An empty text or the bracketed NullText means nothing is chosen, so the detail label
            ' resets to "...".
            If ((Me.GridLookUpEditVEHICULOS.Text) = "" Or Me.GridLookUpEditVEHICULOS.Text.StartsWith("[") = True) Then
                Me.lblDetalleVehiculos.Text = "..."
                Return
            End If

            ' EditValue here is the ID_VEHICULO value, because that column is the ValueMember.
            lblDetalleVehiculos.Text = DEVOLUCION_DETALLE_VEHICULO(Me.GridLookUpEditVEHICULOS.EditValue)
        Catch
            ' Errors here go to a plain message box, not to PROCESAR_ERROR.
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Same lifecycle as tblVehiculos: columns once, rows cleared on refresh.
    ''' </summary>
    Dim tblSucursales As DataTable = New DataTable("VISTA SUCURSALES")

    ''' <summary>
    ''' Follows the vehicle loader step by step, and also sets captions on the DataTable columns.
    ''' The query has no ORDER BY, so rows keep the order the server returns.
    ''' </summary>
    Function CreateDataTableSUCURSALES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblSucursales.Columns.Add("ID_SUCURSAL", GetType(System.String))
            tblSucursales.Columns("ID_SUCURSAL").Caption = "?"
            tblSucursales.Columns.Add("SUCURSAL", GetType(System.String))
            tblSucursales.Columns("SUCURSAL").Caption = "Sucursal"
            tblSucursales.Columns.Add("LOCALIDAD", GetType(System.String))
            tblSucursales.Columns("LOCALIDAD").Caption = "Localidad"
        Else
            tblSucursales.Rows.Clear()
        End If

        Dim SQL As String = "Select ID_SUCURSAL,SUCURSAL,LOCALIDAD from [VISTA SUCURSALES]"
        Dim cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SQL, cnn)
        Dim ds As DataSet = New DataSet("consulta")

        Try
            Try : cnn.Open() : Catch ex As Exception : Call PROCESAR_ERROR("CreateDataTableSUCURSALES", Err.Number, ex.Message, True, False) : End Try
            If ((cnn.State = ConnectionState.Open)) = True Then
                Try
                    da.Fill(ds, "consulta")
                    cnn.Close()

                    Dim iCantidadRegistros As Int32
                    For iCantidadRegistros = 0 To ds.Tables("consulta").Rows.Count - 1 Step 1
                        Me.tblSucursales.Rows.Add(CreateRow("VISTA SUCURSALES", ds.Tables("consulta").Rows(iCantidadRegistros)))
                    Next

                    If Refrescar = False Then

                        Dim columncoId As DevExpress.XtraGrid.Columns.GridColumn
                        columncoId = GridLookUpEditSucursales.Properties.View.Columns.AddField("ID_SUCURSAL")
                        columncoId.VisibleIndex = 0
                        columncoId.Caption = "?"
                        columncoId.Visible = False

                        Dim columncoSucursal As DevExpress.XtraGrid.Columns.GridColumn
                        columncoSucursal = GridLookUpEditSucursales.Properties.View.Columns.AddField("SUCURSAL")
                        columncoSucursal.VisibleIndex = 1
                        columncoSucursal.Caption = "Sucursal"

                        Dim columncoLocalidad As DevExpress.XtraGrid.Columns.GridColumn
                        columncoLocalidad = GridLookUpEditSucursales.Properties.View.Columns.AddField("LOCALIDAD")
                        columncoLocalidad.VisibleIndex = 2
                        columncoLocalidad.Caption = "Localidad"

                    End If

                    With GridLookUpEditSucursales.Properties
                        ' ValueMember is ID_SUCURSAL, so any value assigned to EditValue, as in
                        ' Load, must be a branch ID.
                        .DataSource = tblSucursales
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_SUCURSAL"
                        .DisplayMember = "SUCURSAL"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    Call PROCESAR_ERROR("CreateDataTableSUCURSALES", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnn.Dispose()
        Catch ex As Exception
            Call PROCESAR_ERROR("CreateDataTableSUCURSALES", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try

        Return Me.tblSucursales
    End Function

    Private Sub Turno_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled unless CERRAR or GUARDAR has set m_cancelar first, so the window's
        ' own close box does nothing.
        If (m_cancelar = False) Then
            ' A close the user starts is cancelled. Any other reason, such as the owner form
            ' closing, goes ahead but marks the turn as cancelled for the caller.
            If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True Else CancelaCambiosTurno = True
        End If
    End Sub

    ''' <summary>
    ''' F11 and F12 repeat the two toolbar buttons whose captions name those keys.
    ''' </summary>
    Private Sub Turno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub Turno_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If the first load throws, it is retried as a refresh, which clears rows instead of
        ' adding the columns again.
        Try
            Call CreateDataTableVEHICULOS(False)
        Catch
            Call CreateDataTableVEHICULOS(True)
        End Try
        Call CreateDataTableSUCURSALES(False)

        ' When TurnosViaPre is set, the vehicle and paños count come from the Presupuestos form's
        ' editors and are locked.
        If (USR_VariablesGlobalesProyecto.TurnosViaPre = True) Then
            Me.GridLookUpEditVEHICULOS.EditValue = Presupuestos.GridLookUpEditVEHICULOS.EditValue
            Me.GridLookUpEditVEHICULOS.Enabled = False
            Me.txtNroPaños.EditValue = Presupuestos.txtNroPaños.EditValue
            Me.txtNroPaños.Enabled = False
        Else
            Me.GridLookUpEditVEHICULOS.Enabled = True
            ' GUARDAR later passes this text through CInt, so it must stay numeric in the current
            ' culture.
            Me.txtNroPaños.Text = "0,00"
            Me.GridLookUpEditVEHICULOS.Select()
        End If

        ' Preselects the branch from the user's branch; the result has to match an ID_SUCURSAL to
        ' show a row.
        Me.GridLookUpEditSucursales.EditValue = DEVOLUCION_PRIMARIA("SUCURSALES", "SUCURSAL", "ID_SUCURSAL", USR_VariablesGlobalesProyecto.msSucursalUsuario, True)

    End Sub

    Private Sub GridLookUpEditVEHICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVEHICULOS.ButtonClick
        ' Index 0 has no action of its own here; index 1 opens the add dialog.
        Select Case e.Button.Index
            Case 0
            Case 1
                Call ADD_ITEM("VEHICULOS")
        End Select
    End Sub

    Private Sub GridLookUpEditVEHICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVEHICULOS.KeyDown
        ' The numeric keypad plus key opens the same add dialog as button 1.
        If (e.KeyCode = Keys.Add) Then Call ADD_ITEM("VEHICULOS")
    End Sub

    ''' <summary>
    ''' Uses the shared ValorNuevoSimple as a return channel. It is cleared first, and the dialog is
    ''' expected to leave the new vehicle's ID in it. An empty value afterwards means nothing was
    ''' added and the list is not reloaded. ModoAddSimple is True only while the dialog is open.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)
            Case "VEHICULOS"
                ModoAddSimple = True
                If (ValorNuevoSimple <> "") Then Exit Sub
                ValorNuevoSimple = ""
                AbmVehiculos.ShowDialog()
                AbmVehiculos.Dispose()
                ModoAddSimple = False

                If (ValorNuevoSimple = "") Then Exit Sub

                ' The reload must come before the selection, or the new ID would not yet be in the
                ' DataSource.
                Call CreateDataTableVEHICULOS(True)

                If (Not ValorNuevoSimple Is Nothing) Then
                    Me.GridLookUpEditVEHICULOS.EditValue = ValorNuevoSimple
                End If

                ValorNuevoSimple = ""
        End Select

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Dispatch is on the caption text, so renaming a button breaks its action.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
        End Select

    End Sub

    ''' <summary>
    ''' Both flags are set before Close, so FormClosing lets the close through and the caller sees a
    ''' cancel.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        CancelaCambiosTurno = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty vehicle is taken as a cancel and still closes. Otherwise two checks run, and a
    ''' failing check returns without closing and focuses the field to fix.
    ''' </summary>
    Private Sub GUARDAR()


        If (GridLookUpEditVEHICULOS.Text = "") Then
            CancelaCambiosTurno = True
        Else

            '//VALIDACION DE NRO. DE PAÑOS
            If (PañosPermitidos < DEVOLUCION_NRO_PAÑOS2(Turnos.DateNavigator1.Selection.Item(0).Date) + CInt(Me.txtNroPaños.Text)) Then

                ' Example: PañosPermitidos 10, an existing total of 8 for the first date selected
                ' in Turnos, and 3 entered. Since 10 < 11, the save is rejected; entering 2 gives
                ' 10 < 10, which is false, so it passes.
                XtraMessageBox.Show("El número de paños por semana es superado, cambie la cantidad de paños y reintente la operación.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.txtNroPaños.Select()
                Return
            End If


            '//VALIDACION PARA VERIFICAR SI EL VEHICULO YA SE ENCUENTRA EN EL CALENDARIO
            If (CANTIDAD_REGISTROS("Select ID_VEHICULO from [Appointments] where ID_VEHICULO='" & Replace(CStr(GridLookUpEditVEHICULOS.EditValue), "'", "''") & "'") > 0) Then

                ' Any Appointments row with this ID blocks the save, whatever its date. Quotes in
                ' the ID are doubled before it is placed in the SQL text.
                XtraMessageBox.Show("El vehículo que intenta ingresar ya se encuentra en el calendario.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.GridLookUpEditVEHICULOS.Select()
                Return
            End If


            ' Reached only after both checks pass, telling the caller to keep the turn.
            CancelaCambiosTurno = False
        End If

        '// VARIABLE AUXILIA PARA EL MANEJO DE LOS CIERRES DEL FORM
        m_cancelar = True
        ' With m_cancelar now True, FormClosing no longer cancels this close.
        Me.Close()
    End Sub
End Class
