' Edits the [CP ADICIONALES] record for the current msIdCP. On Load the form counts existing rows
' to choose insert or update mode, fills the vehicle, perito, agency and locality pickers, and
' then loads the record into tbl and shows it in the controls. Closing is driven by four flags
' that GUARDAR and CERRAR set before calling Close. FormClosing reads these flags and, when
' saving, calls ACTUALIZAR_REGISTRO, which sends one parameterized INSERT or UPDATE built from the
' Campos array. ADD_ITEM opens a secondary dialog to add a lookup entry, passing values through
' shared globals, then reloads the matching picker and selects the new entry.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Public Class DatosAdicionales

#Region "INICIO"
    ''' <summary>
    ''' Used as the DataTable name and as the CreateRow key; the SQL strings spell "[CP
    ''' ADICIONALES]" out separately, so changing this constant does not change any query.
    ''' </summary>
    Const NombreTabla = "CP ADICIONALES"
    ''' <summary>
    ''' When True, FormClosing asks Yes/No/Cancel before saving; both GUARDAR and CERRAR clear it.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Tells FormClosing that a save is pending; only GUARDAR sets it to True.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Decides whether FormClosing calls ACTUALIZAR_REGISTRO; it is set by the prompt or by
    ''' GUARDAR, and cleared when validation fails.
    ''' </summary>
    Private m_guardar As Boolean = False

    ''' <summary>
    ''' Holds the rows read for this msIdCP; in update mode the controls take their values from row
    ''' 0 of this table.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblVehiculos As New DataTable("VEHICULOS")
    Dim tblPeritos As New DataTable("PERITOS")
    Dim tblAgencias As New DataTable("AGENCIAS")
    Dim tblLocalidades As New DataTable("VISTA LOCALIDADES")
    ''' <summary>
    ''' The order is positional everywhere: CreateDataTable assigns column types by index, CreateRow
    ''' copies values by index, and ACTUALIZAR_REGISTRO builds its column and parameter lists by
    ''' index. Campos(0) ID is read but never written, and Campos(1) ID_CP is the key in every WHERE
    ''' clause.
    ''' </summary>
    Dim Campos() As String = {"ID", "ID_CP", "ID_VEHICULO", "NRO_SINIESTRO", _
                              "NRO_POLIZA", "NRO_CARPETA", "ID_PERITO", _
                              "ID_AGENCIA", "ENTREGADOA", "ID_LOCALIDAD", _
                              "TELEFONOS", "REMITOS", "KMS"}

    ''' <summary>
    ''' True when no row exists yet for msIdCP. It selects the INSERT or UPDATE path and is passed
    ''' to CARGAR_COMBOBOX, so it must be set before the lookups load.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. Without it, a user close with no pending save is cancelled in
    ''' FormClosing.
    ''' </summary>
    Private m_cancelar As Boolean = False

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
#End Region

#Region "IDIOMA"
    Private Sub DatosAdicionales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Follows the save button of the ComprobantesItem form: if that button is hidden, this
        ' form hides its own save button and disables the data panel, so the record is shown
        ' read-only.
        If Not ComprobantesItem.BOTONERA.Properties.Buttons(0).Visible Then
            Me.BOTONERA.Properties.Buttons(0).Visible = False ' guardar 
            Me.PanelControlDATOS.Enabled = False
        End If

        ' A count above 0 means a record already exists, so the form works in update mode. A count
        ' of 0 means the form inserts a new record.
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_CP from [CP ADICIONALES] where ID_CP=" & msIdCP) > 0 Then
            mbAddNewFlag = False
        Else
            mbAddNewFlag = True
        End If

        ' Each lookup is loaded with Refrescar False so that its columns are created once. These
        ' calls come after the mode check because the perito and agency loaders receive
        ' mbAddNewFlag.
        CreateDataTableVEHICULOS(False)
        CreateDataTablePERITOS(False)
        CreateDataTableAGENCIAS(False)
        CreateDataTableLOCALIDADES(False)

        ' The record itself loads last. In update mode it sets the pickers' EditValue from the
        ' loaded row.
        CreateDataTable()
        Me.GridLookUpEditVEHICULOS.Select()
    End Sub
#End Region

#Region "CREATEROWS"
    ''' <summary>
    ''' Turns a source row into an object array whose order matches the target table's columns,
    ''' because DataTable.Rows.Add fills columns by position. For example, a VEHICULOS row becomes
    ''' {ID_VEHICULO, PATENTE, VEHICULO}. Any other table name returns Nothing; the perito and
    ''' agency tables are not filled through this method.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                ' The thirteen values follow the Campos order, which must match the column order
                ' created in CreateDataTable.
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), _
                                     dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), _
                                     dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), _
                                     dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), _
                                     dr(Campos(12))}
            Case "VEHICULOS"
                Return New Object() {dr("ID_VEHICULO"), dr("PATENTE"), dr("VEHICULO")}
            Case "VISTA LOCALIDADES"
                Return New Object() {dr("ID_LOCALIDAD"), dr("LOCALIDAD"), dr("PROVINCIA"), dr("PAIS")}
        End Select
        Return Nothing
    End Function
#End Region

#Region "CREATEDATATABLE"
    Public Function CreateDataTable() As DataTable
        ' The counter i walks Campos in step with the types: integers for the ID columns and KMS,
        ' strings for the free-text fields.
        Dim i As Integer = 0
        Try
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
        Catch
            Err.Clear()
        End Try

        Dim ssql As String
        If mbAddNewFlag Then
            ' Add mode does not filter on the current key. It filters on ID_CP=0, and no control
            ' binding happens in this mode, so the fields start empty apart from defaults the
            ' loaders set.
            ssql = "Select * from [CP ADICIONALES] where " & Campos(1) & "=0"
        Else
            ssql = "Select * from [CP ADICIONALES] where " & Campos(1) & "=@" & Campos(1)
        End If

        Dim sqlConnection1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim sqlComm1 As New SqlClient.SqlDataAdapter(ssql, sqlConnection1)
        If Not mbAddNewFlag Then
            ' The @ID_CP parameter is bound only in update mode, because only that query text
            ' contains it.
            sqlComm1.SelectCommand.Parameters.AddWithValue("@" & Campos(1), msIdCP)
        End If
        Dim DataSet1 As New DataSet("consulta")
        Dim n As Integer

        Try
            Try
                sqlConnection1.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' If Open failed, the error is reported; the table stays empty and saving in update mode
            ' is then refused.
            If sqlConnection1.State = ConnectionState.Open Then
                Try
                    ' The connection is closed right after Fill; everything after this point works
                    ' on the in-memory DataSet.
                    sqlComm1.Fill(DataSet1, "consulta")
                    sqlConnection1.Close()

                    For n = 0 To DataSet1.Tables("consulta").Rows.Count - 1
                        ' Each result row is copied into tbl in Campos order.
                        tbl.Rows.Add(CreateRow(NombreTabla, DataSet1.Tables("consulta").Rows(n)))
                    Next

                    If Not mbAddNewFlag Then
                        ' The pickers receive a one-time copy of the values in row 0, while the
                        ' text boxes below are data-bound to tbl. If the query returned no rows,
                        ' Rows(0) throws; the Catch reports it and none of the later bindings are
                        ' added.
                        Me.GridLookUpEditVEHICULOS.EditValue = tbl.Rows(0)("ID_VEHICULO")
                        ' These bindings only display the stored values. On save,
                        ' ACTUALIZAR_REGISTRO reads the controls' Text, not tbl.
                        Me.txtNroSiniestro.DataBindings.Add("EditValue", tbl, Campos(3))
                        Me.txtNroPoliza.DataBindings.Add("EditValue", tbl, Campos(4))
                        Me.txtNroCarpeta.DataBindings.Add("EditValue", tbl, Campos(5))
                        Me.GridLookUpEditPERITOS.EditValue = tbl.Rows(0)("ID_PERITO")
                        Me.GridLookUpEditAGENCIAS.EditValue = tbl.Rows(0)("ID_AGENCIA")
                        Me.txtEntregadoA.DataBindings.Add("EditValue", tbl, Campos(8))
                        Me.GridLookUpEditLocalidades.EditValue = tbl.Rows(0)("ID_LOCALIDAD")
                        Me.txtTelefonos.DataBindings.Add("EditValue", tbl, Campos(10))
                        Me.txtRemitos.DataBindings.Add("EditValue", tbl, Campos(11))
                        Me.txtKMS.DataBindings.Add("EditValue", tbl, Campos(12))
                    End If
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            'cerrar conexion
            sqlConnection1.Dispose()
        Catch
            ' This outer handler catches anything raised outside the inner Try blocks, such as
            ' Dispose, and reports it through PROCESAR_ERROR.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function
#End Region

#Region "VEHICULOS"
    ''' <summary>
    ''' With Refrescar False it defines the table columns and grid columns. With True it only clears
    ''' and reloads the rows, which ADD_ITEM uses after a vehicle is added. ID_VEHICULO is typed
    ''' String, so the picker's value is a string.
    ''' </summary>
    Public Function CreateDataTableVEHICULOS(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            With tblVehiculos
                .Columns.Add("ID_VEHICULO", GetType(String))
                .Columns.Add("PATENTE", GetType(String))
                .Columns.Add("VEHICULO", GetType(String))
            End With
        Else
            tblVehiculos.Rows.Clear()
        End If

        Dim ssql As String
        ' The list is sorted by PATENTE, the column shown in the box.
        ssql = "Select ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] order by PATENTE"

        Dim sqlConnection1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim sqlComm1 As New SqlClient.SqlDataAdapter(ssql, sqlConnection1)
        Dim DataSet1 As New DataSet("consulta")
        Dim n As Integer

        Try
            Try
                sqlConnection1.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False)
            End Try
            If sqlConnection1.State = ConnectionState.Open Then
                Try
                    sqlComm1.Fill(DataSet1, "consulta")
                    sqlConnection1.Close()

                    For n = 0 To DataSet1.Tables("consulta").Rows.Count - 1
                        tblVehiculos.Rows.Add(CreateRow("VEHICULOS", DataSet1.Tables("consulta").Rows(n)))
                    Next

                    'CREAMOS ENCABEZADOS DE COLUMNAS Y ASIGNAMOS ALINEACIONES

                    If Not Refrescar Then
                        'ID_VEHICULO
                        Dim colPRODUCTO As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("ID_VEHICULO")
                        ' The ID column is added to the view but hidden. The grid shows plate and
                        ' description, while ValueMember still resolves against the ID.
                        colPRODUCTO.VisibleIndex = 0
                        colPRODUCTO.Caption = "?"
                        colPRODUCTO.Visible = False

                        'PATENTE
                        Dim ColCantidad As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("PATENTE")
                        ColCantidad.VisibleIndex = 1
                        ColCantidad.Caption = "Patente"
                        ColCantidad.Width = 100

                        'VEHICULO
                        Dim colImporte As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("VEHICULO")
                        colImporte.VisibleIndex = 1
                        colImporte.Caption = "Vehículo"
                        colImporte.Width = 300
                    End If

                    'ASIGNAMOS DATOS AL COMBO
                    With GridLookUpEditVEHICULOS.Properties
                        ' The data source is reassigned on every call, including refreshes.
                        ' NullText is what the box shows with no selection, which is why other
                        ' code treats Text starting with "[" as "nothing chosen".
                        .DataSource = tblVehiculos
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_VEHICULO"
                        .DisplayMember = "PATENTE"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If

            'cerrar conexion
            sqlConnection1.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblVehiculos
    End Function
#End Region

#Region "PERITOS"
    Public Function CreateDataTablePERITOS(ByVal Refrescar As Boolean) As DataTable
        ' Delegates to CARGAR_COMBOBOX with this form's table and picker, the PERITOS source
        ' table, its key and display columns, a caption, the current mbAddNewFlag and the refresh
        ' flag.
        Return CARGAR_COMBOBOX(tblPeritos, Me.GridLookUpEditPERITOS, "PERITOS", "ID_PERITO", "PERITO", "Perito", mbAddNewFlag, Refrescar)
    End Function
#End Region

#Region "AGENCIAS"
    Public Function CreateDataTableAGENCIAS(ByVal Refrescar As Boolean) As DataTable
        ' Same call shape as the perito loader, aimed at the AGENCIAS table and its picker.
        Return CARGAR_COMBOBOX(tblAgencias, Me.GridLookUpEditAGENCIAS, "AGENCIAS", "ID_AGENCIA", "AGENCIA", "Agencia", mbAddNewFlag, Refrescar)
    End Function
#End Region

#Region "LOCALIDADES"
    ''' <summary>
    ''' Follows the vehicle loader's pattern: columns are created on the first call and rows are
    ''' reloaded on refresh. This loader also sets DataTable captions, and in add mode it preselects
    ''' a default locality.
    ''' </summary>
    Public Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            With tblLocalidades
                .Columns.Add("ID_LOCALIDAD", GetType(String))
                .Columns("ID_LOCALIDAD").Caption = "?"
                .Columns.Add("LOCALIDAD", GetType(String))
                .Columns("LOCALIDAD").Caption = "Localidad"
                .Columns.Add("PROVINCIA", GetType(String))
                .Columns("PROVINCIA").Caption = "Provincia"
                .Columns.Add("PAIS", GetType(String))
                .Columns("PAIS").Caption = "País"
            End With
        Else
            Me.tblLocalidades.Rows.Clear()
        End If

        Dim ssql As String
        ' The query has no ORDER BY, so rows appear in the order the view returns them.
        ssql = "Select ID_LOCALIDAD,LOCALIDAD,PROVINCIA,PAIS from [VISTA LOCALIDADES]"

        Dim sqlConnection1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim sqlComm1 As New SqlClient.SqlDataAdapter(ssql, sqlConnection1)
        Dim DataSet1 As New DataSet("consulta")
        Dim n As Integer

        Try
            Try
                sqlConnection1.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try
            If sqlConnection1.State = ConnectionState.Open Then
                Try
                    sqlComm1.Fill(DataSet1, "consulta")
                    sqlConnection1.Close()

                    For n = 0 To DataSet1.Tables("consulta").Rows.Count - 1
                        tblLocalidades.Rows.Add(CreateRow("VISTA LOCALIDADES", DataSet1.Tables("consulta").Rows(n)))
                    Next

                    'CREAMOS ENCABEZADOS DE COLUMNAS Y ASIGNAMOS ALINEACIONES

                    If Not Refrescar Then
                        'ID_LOCALIDAD
                        Dim colID_LOCALIDAD As GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("ID_LOCALIDAD")
                        ' The ID column stays hidden; it exists so that ValueMember can resolve.
                        colID_LOCALIDAD.VisibleIndex = 0
                        colID_LOCALIDAD.Caption = "?"
                        colID_LOCALIDAD.Visible = False

                        'LOCALIDAD
                        Dim ColLOCALIDAD As GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("LOCALIDAD")
                        ColLOCALIDAD.VisibleIndex = 1
                        ColLOCALIDAD.Caption = "Localidad"

                        'PROVINCIA
                        Dim ColPROVINCIA As GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("PROVINCIA")
                        ColPROVINCIA.VisibleIndex = 2
                        ColPROVINCIA.Caption = "Provincia"

                        'PAIS
                        Dim colPAIS As GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("PAIS")
                        colPAIS.VisibleIndex = 3
                        colPAIS.Caption = "País"
                    End If

                    'ASIGNAMOS DATOS AL COMBO
                    With Me.GridLookUpEditLocalidades.Properties
                        .DataSource = tblLocalidades
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD"
                        .View.BestFitColumns()
                    End With

                    ' In add mode the picker starts on the entry that DEVOLUCION_PRIMARIA returns
                    ' for LOCALIDAD "N/A". A refresh from ADD_ITEM applies this default again, but
                    ' ADD_ITEM then overwrites it with the new entry.
                    If mbAddNewFlag Then
                        Me.GridLookUpEditLocalidades.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
                    End If
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If

            'cerrar conexion
            sqlConnection1.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblLocalidades
    End Function
#End Region

#Region "COMBOS"
    Private Sub GridLookUpEditVEHICULOS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditVEHICULOS.EditValueChanged
        Try

            ' An empty box or one showing the "[Elija un Item]" NullText counts as no vehicle, so
            ' the detail label falls back to "...".
            If Me.GridLookUpEditVEHICULOS.Text = "" Or Me.GridLookUpEditVEHICULOS.Text.StartsWith("[") Then
                Me.lblDetalleVehiculos.Text = "..."
            Else
                ' EditValue holds ID_VEHICULO, which is a string column; the detail text comes
                ' from USR_SQL.
                Me.lblDetalleVehiculos.Text = USR_SQL.DEVOLUCION_DETALLE_VEHICULO(CStr(Me.GridLookUpEditVEHICULOS.EditValue))
            End If
        Catch
            ' A failed lookup only shows a message; the selection is kept.
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
#End Region

#Region "BOTONERA"

    ''' <summary>
    ''' Handles user closes, which include Close() called from GUARDAR and CERRAR. GUARDAR leads to
    ''' a save without a prompt, and a failed save keeps the form open. CERRAR closes without
    ''' saving. Closing with the window button while the flags hold their initial values falls to
    ''' the last branch and is refused.
    ''' </summary>
    Private Sub DatosAdicionales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    ' A failed save or failed validation cancels the close, so the user's input
                    ' stays on screen.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' With no pending save, only a close started by CERRAR is let through.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' F12 leaves without saving and F11 saves and closes, the same keys the button strip uses.
    ''' </summary>
    Private Sub DatosAdicionales_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.F12
                CERRAR()
            Case Is = Keys.F11
                GUARDAR()
        End Select
    End Sub

    ''' <summary>
    ''' Adds a lookup entry through a modal dialog, passing parameters and results in shared
    ''' globals. Each branch checks the TBL_ADD permission and shows the dialog. If ValorNuevoSimple
    ''' is still empty afterwards, nothing was added and the method returns; otherwise it reloads
    ''' the picker with Refrescar True and selects the new entry.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' Clears the return slot so a value left by an earlier dialog cannot be taken as a new
        ' entry.
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        ' UCase makes the table name match regardless of case.
        Select Case UCase(TablaCombo)
            Case "PERITOS"
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' These settings tell the generic RegistroSimple dialog which table, key column
                ' and display column to edit, and what caption and label to show.
                mRegistroSimple.frmCaption = "Peritos"
                mRegistroSimple.frmLabel = "Perito"
                mRegistroSimple.frmNombreTabla = "PERITOS"
                mRegistroSimple.frmNombreIdRegistro = "ID_PERITO"
                mRegistroSimple.frmNombreRegistro = "PERITO"

                AgregaItem = True
                IdNexoItem = CStr(0)
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    ' The default instance is disposed after use, so the next ShowDialog gets a
                    ' fresh form.
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()

                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTablePERITOS(True)

                    If ValorNuevoSimple IsNot Nothing Then
                        ' For peritos and agencies, the value the dialog returns goes through
                        ' DEVOLUCION_PRIMARIA together with the table, display and key column
                        ' names, and the result becomes the picker's value.
                        Me.GridLookUpEditPERITOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    End If
                    ' Resets the shared slot so the next dialog starts from empty.
                    ValorNuevoSimple = ""
                End If
            Case "AGENCIAS"
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Agencias"
                mRegistroSimple.frmLabel = "Agencia"
                mRegistroSimple.frmNombreTabla = "AGENCIAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_AGENCIA"
                mRegistroSimple.frmNombreRegistro = "AGENCIA"

                AgregaItem = True
                IdNexoItem = CStr(0)
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()

                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTableAGENCIAS(True)

                    If ValorNuevoSimple IsNot Nothing Then
                        ' Same lookup as for peritos, using the agency table and columns set
                        ' above.
                        Me.GridLookUpEditAGENCIAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    End If
                    ValorNuevoSimple = ""
                End If
            Case "VEHICULOS"
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' ModoAddSimple is True only while AbmVehiculos is open and is reset as soon as
                ' the dialog closes.
                ModoAddSimple = True
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    AbmVehiculos.ShowDialog()
                    AbmVehiculos.Dispose()
                    ModoAddSimple = False
                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTableVEHICULOS(True)

                    If ValorNuevoSimple IsNot Nothing Then
                        ' Unlike peritos and agencies, the value AbmVehiculos returns is used
                        ' directly as the picker's ID_VEHICULO.
                        Me.GridLookUpEditVEHICULOS.EditValue = ValorNuevoSimple
                    End If
                    ValorNuevoSimple = ""
                End If
            Case "LOCALIDADES"
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' Same pattern as vehicles: the locality dialog runs with ModoAddSimple set.
                ModoAddSimple = True
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    AbmLocalidades.ShowDialog()
                    AbmLocalidades.Dispose()
                    ModoAddSimple = False
                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTableLOCALIDADES(True)
                    If ValorNuevoSimple IsNot Nothing Then
                        ' The value AbmLocalidades returns is assigned directly as the
                        ' ID_LOCALIDAD of the selection.
                        Me.GridLookUpEditLocalidades.EditValue = ValorNuevoSimple
                    End If
                    ValorNuevoSimple = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' These flags make FormClosing take the no-save path and allow the close.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' These flags make FormClosing save without asking; if the save fails, the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only after the statement has executed. False comes from a missing vehicle, a
    ''' failed load in update mode, or any exception, and it makes FormClosing cancel the close.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            Dim sSQL As String
            m_guardar = True

            ' A vehicle is required; an empty box or the NullText placeholder counts as missing.
            If Me.GridLookUpEditVEHICULOS.Text = "" Or Me.GridLookUpEditVEHICULOS.Text.StartsWith("[") Then
                ' The message box offers only OK, so this branch runs whenever the vehicle is
                ' missing.
                If (XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK) Then
                    Me.GridLookUpEditVEHICULOS.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' In update mode an empty tbl means the stored record was never shown. Saving now
            ' would write the blank, unbound controls over it, so the save is refused.
            If Not mbAddNewFlag AndAlso tbl.Rows.Count = 0 Then
                XtraMessageBox.Show("No se pudieron cargar los datos existentes.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                m_guardar = False
                Return False
            End If

            Dim sqlConnection1 As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim reader As SqlClient.SqlDataReader

            If mbAddNewFlag Then
                ' The insert lists Campos(1) to Campos(12); the ID column, Campos(0), is not
                ' supplied.
                sSQL = "insert into [CP ADICIONALES] ("
                sSQL &= Campos(1) & ","
                sSQL &= Campos(2) & ","
                sSQL &= Campos(3) & ","
                sSQL &= Campos(4) & ","
                sSQL &= Campos(5) & ","
                sSQL &= Campos(6) & ","
                sSQL &= Campos(7) & ","
                sSQL &= Campos(8) & ","
                sSQL &= Campos(9) & ","
                sSQL &= Campos(10) & ","
                sSQL &= Campos(11) & ","
                sSQL &= Campos(12)
                sSQL &= ") values ("
                ' Parameter names are "@" plus the column name in both branches, so one parameter
                ' block below serves either statement.
                sSQL &= "@" & Campos(1) & ","
                sSQL &= "@" & Campos(2) & ","
                sSQL &= "@" & Campos(3) & ","
                sSQL &= "@" & Campos(4) & ","
                sSQL &= "@" & Campos(5) & ","
                sSQL &= "@" & Campos(6) & ","
                sSQL &= "@" & Campos(7) & ","
                sSQL &= "@" & Campos(8) & ","
                sSQL &= "@" & Campos(9) & ","
                sSQL &= "@" & Campos(10) & ","
                sSQL &= "@" & Campos(11) & ","
                sSQL &= "@" & Campos(12)
                sSQL &= ")"
            Else
                ' The update also writes ID_CP, which receives the same msIdCP it is matched on.
                sSQL = "update [CP ADICIONALES] SET "
                sSQL &= "[" & Campos(1) & "]=@" & Campos(1) & ","
                sSQL &= "[" & Campos(2) & "]=@" & Campos(2) & ","
                sSQL &= "[" & Campos(3) & "]=@" & Campos(3) & ","
                sSQL &= "[" & Campos(4) & "]=@" & Campos(4) & ","
                sSQL &= "[" & Campos(5) & "]=@" & Campos(5) & ","
                sSQL &= "[" & Campos(6) & "]=@" & Campos(6) & ","
                sSQL &= "[" & Campos(7) & "]=@" & Campos(7) & ","
                sSQL &= "[" & Campos(8) & "]=@" & Campos(8) & ","
                sSQL &= "[" & Campos(9) & "]=@" & Campos(9) & ","
                sSQL &= "[" & Campos(10) & "]=@" & Campos(10) & ","
                sSQL &= "[" & Campos(11) & "]=@" & Campos(11) & ","
                sSQL &= "[" & Campos(12) & "]=@" & Campos(12)
            End If

            If mbAddNewFlag Then

            Else
                ' The update affects every row whose ID_CP equals msIdCP.
                sSQL &= " WHERE " & Campos(1) & "=@" & Campos(1)
            End If

            ' If Open fails, the error goes straight to the outer Catch, which shows the message
            ' and returns False.
            sqlConnection1.Open()
            Try
            cmd = New SqlClient.SqlCommand(sSQL, sqlConnection1)
            ' msIdCP supplies the key. The pickers supply their EditValue, the text boxes their
            ' Text, and KMS its Value; AddWithValue infers each SQL type from the .NET value.
            cmd.Parameters.AddWithValue("@" & Campos(1), msIdCP)
            cmd.Parameters.AddWithValue("@" & Campos(2), GridLookUpEditVEHICULOS.EditValue)
            cmd.Parameters.AddWithValue("@" & Campos(3), Me.txtNroSiniestro.Text)
            cmd.Parameters.AddWithValue("@" & Campos(4), Me.txtNroPoliza.Text)
            cmd.Parameters.AddWithValue("@" & Campos(5), Me.txtNroCarpeta.Text)
            cmd.Parameters.AddWithValue("@" & Campos(6), GridLookUpEditPERITOS.EditValue)
            cmd.Parameters.AddWithValue("@" & Campos(7), GridLookUpEditAGENCIAS.EditValue)
            cmd.Parameters.AddWithValue("@" & Campos(8), Me.txtEntregadoA.Text)
            cmd.Parameters.AddWithValue("@" & Campos(9), GridLookUpEditLocalidades.EditValue)
            cmd.Parameters.AddWithValue("@" & Campos(10), Me.txtTelefonos.Text)
            cmd.Parameters.AddWithValue("@" & Campos(11), Me.txtRemitos.Text)
            cmd.Parameters.AddWithValue("@" & Campos(12), Me.txtKMS.Value)
            ' Executing the reader runs the INSERT or UPDATE.
            reader = cmd.ExecuteReader()
            Finally
                ' The connection is closed whether or not execution throws; any exception then
                ' reaches the outer Catch.
                sqlConnection1.Close()
            End Try
            Return True

        Catch ex As Exception
            ' Any failure is shown to the user, and returning False keeps the form open.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Button index 1 on the picker opens the add dialog; index 0 does nothing here.
    ''' </summary>
    Private Sub GridLookUpEditPERITOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditPERITOS.ButtonClick
        If e.Button.Index = 0 Then

        ElseIf e.Button.Index = 1 Then
            ADD_ITEM("PERITOS")
        End If
    End Sub

    ''' <summary>
    ''' Keys.Add is the numeric-keypad plus key; it opens the same add dialog as button 1.
    ''' </summary>
    Private Sub GridLookUpEditPERITOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditPERITOS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("PERITOS")
        End If
    End Sub

    ''' <summary>
    ''' Index 1 adds an agency; index 0 is left to the editor's default behaviour.
    ''' </summary>
    Private Sub GridLookUpEditAGENCIAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditAGENCIAS.ButtonClick
        If e.Button.Index = 0 Then

        ElseIf e.Button.Index = 1 Then
            ADD_ITEM("AGENCIAS")
        End If
    End Sub

    ''' <summary>
    ''' The keypad plus key adds an agency.
    ''' </summary>
    Private Sub GridLookUpEditAGENCIAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditAGENCIAS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("AGENCIAS")
        End If
    End Sub

    ''' <summary>
    ''' Index 1 adds a locality; index 0 is left to the editor's default behaviour.
    ''' </summary>
    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick
        If e.Button.Index = 0 Then

        ElseIf e.Button.Index = 1 Then
            ADD_ITEM("LOCALIDADES")
        End If
    End Sub

    ''' <summary>
    ''' The keypad plus key adds a locality.
    ''' </summary>
    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("LOCALIDADES")
        End If
    End Sub

    ''' <summary>
    ''' The keypad plus key adds a vehicle.
    ''' </summary>
    Private Sub GridLookUpEditVEHICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVEHICULOS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("VEHICULOS")
        End If
    End Sub

    ''' <summary>
    ''' Index 1 adds a vehicle; index 0 is left to the editor's default behaviour.
    ''' </summary>
    Private Sub GridLookUpEditVEHICULOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVEHICULOS.ButtonClick
        If e.Button.Index = 0 Then

        ElseIf e.Button.Index = 1 Then
            ADD_ITEM("VEHICULOS")
        End If
    End Sub

    ''' <summary>
    ''' Buttons are matched by their caption text, so renaming a button in the designer breaks this
    ''' dispatch.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the form's F11/F12 handling for when the button strip has focus.
    ''' </summary>
    Private Sub BOTONERA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BOTONERA.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.F11
                GUARDAR()
            Case Is = Keys.F12
                CERRAR()
        End Select
    End Sub

End Class
