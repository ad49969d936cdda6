' Lets the user book a workshop appointment for a vehicle on the scheduler held in Agenda, which
' the caller must set before the form saves. On load it fills the vehicle and branch lookups from
' SQL views. In budget mode (TurnosViaPre) the vehicle and panel count are copied from the
' Presupuestos form and locked. GUARDAR checks the weekly panel limit and that the vehicle has no
' appointment yet, then CREAR_TURNO builds the appointment and adds it to Agenda's storage. The
' caller learns the outcome through the shared CancelaCambiosTurno flag, while m_cancelar decides
' whether FormClosing lets the form close.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors

Public Class AsignarTurno
    ''' <summary>
    ''' Local copy of the vehicle view bound to GridLookUpEditVEHICULOS; its columns are created
    ''' once and a refresh only replaces its rows.
    ''' </summary>
    Private tblVehiculos As New DataTable("VEHICULOS")
    Private tblEstados As New DataTable("ESTADOS")
    ''' <summary>
    ''' Stays False until CERRAR or GUARDAR is about to close the form, so FormClosing can tell a
    ''' deliberate close from the title-bar button.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Local copy of the branch view bound to GridLookUpEditSucursales, built the same way as
    ''' tblVehiculos.
    ''' </summary>
    Private tblSucursales As New DataTable("VISTA SUCURSALES")
    ' The scheduler that asked for the appointment (Turnos or PanelTurnos): GUARDAR adds it there.
    Public Agenda As SchedulerControl

    Public Sub New()
        ' Este llamado es exigido por el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' The form refuses a user close unless m_cancelar is set, so the title-bar close button does
    ''' nothing and only CERRAR or GUARDAR can close it.
    ''' </summary>
    Private Sub AsignarTurno_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar Then
            ' Any other close reason, such as the owner or the application shutting down, lets the
            ' close go ahead but reports the booking as cancelled.
            If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True Else CancelaCambiosTurno = True
        End If
    End Sub

    Private Sub AsignarTurno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F11 and F12 run the same actions as the matching BOTONERA buttons.
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub AsignarTurno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Adding the columns is outside the method's own error handling, so if it throws (for
            ' example because the columns already exist) the call is repeated as a refresh, which
            ' only clears and refills the rows.
            CreateDataTableVEHICULOS(False) 'CARGA EL COMBO DE VEHICULOS
        Catch
            CreateDataTableVEHICULOS(True)
        End Try
        CreateDataTableSUCURSALES(False) 'CARGA EL COMBO DE SUCURSALES

        ' In budget mode the vehicle and panel count come from the open Presupuestos form and are
        ' locked, so GUARDAR and CREAR_TURNO use exactly those values.
        If TurnosViaPre = True Then 'Son turnos de Presupuestos
            GridLookUpEditVEHICULOS.EditValue = Presupuestos.GridLookUpEditVEHICULOS.EditValue
            GridLookUpEditVEHICULOS.Enabled = False

            txtNroPaños.EditValue = Presupuestos.txtNroPaños.EditValue
            txtNroPaños.Enabled = False
        Else 'Son turnos Manuales
            GridLookUpEditVEHICULOS.Enabled = True
            ' The panel count is kept as text and parsed later with CInt and CDbl under the
            ' current culture, so this comma-decimal default reads as zero only where the comma is
            ' the decimal separator.
            txtNroPaños.Text = "0,00"
            GridLookUpEditVEHICULOS.Select()

        End If
        ' Preselects the user's branch from msSucursalUsuario; when the value changes,
        ' GridLookUpEditSucursales_EditValueChanged copies it into msTurnoCalendario.
        GridLookUpEditSucursales.EditValue = DEVOLUCION_PRIMARIA("SUCURSALES", "SUCURSAL", "ID_SUCURSAL", msSucursalUsuario, True)

    End Sub
    ''' <summary>
    ''' Maps a source row to the local table's column order, which must match the order of the
    ''' Columns.Add calls; an unknown table name gives Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "VEHICULOS"
                Return New Object() {dr("ID_VEHICULO"), dr("PATENTE"), dr("VEHICULOFULL")}
            Case "VISTA SUCURSALES"
                Return New Object() {dr("ID_SUCURSAL"), dr("SUCURSAL"), dr("LOCALIDAD")}

        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads the vehicle view into a DataSet, copies each row into tblVehiculos through CreateRow
    ''' and binds the table to the lookup. Errors go to PROCESAR_ERROR and the table is returned
    ''' anyway, possibly with no rows.
    ''' </summary>
    Public Function CreateDataTableVEHICULOS(ByVal Refrescar As Boolean) As DataTable
        Dim mSQLS As String
        Dim Conx As SqlClient.SqlConnection
        Dim dscommand As SqlClient.SqlDataAdapter
        Dim ds As DataSet

        If Not Refrescar Then
            tblVehiculos.Columns.Add("ID_VEHICULO", GetType(System.String))
            tblVehiculos.Columns.Add("PATENTE", GetType(System.String))
            tblVehiculos.Columns.Add("VEHICULOFULL", GetType(System.String))
        Else
            tblVehiculos.Rows.Clear()
        End If

        mSQLS = "Select ID_VEHICULO,PATENTE,VEHICULOFULL from [VISTA VEHICULOS] order by PATENTE"
        Conx = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        dscommand = New SqlClient.SqlDataAdapter(mSQLS, Conx)
        ds = New DataSet("consulta")
        Try
            Try
                ' A failed open is reported. The table is then left empty, or with its rows
                ' cleared on a refresh.
                Conx.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False)
            End Try
            ' When opening failed, filling is skipped and the lookup keeps its previous rows and
            ' binding.
            If Conx.State = ConnectionState.Open Then
                Try
                    Dim k As Integer
                    dscommand.Fill(ds, "consulta")
                    ' The connection is closed right after Fill because the rows are then held in
                    ' the DataSet.
                    Conx.Close()
                    For k = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblVehiculos.Rows.Add(CreateRow("VEHICULOS", ds.Tables("consulta").Rows(k)))
                    Next
                    If Not Refrescar Then
                        Dim col As DevExpress.XtraGrid.Columns.GridColumn

                        ' Grid columns are added only on the first build; a refresh reuses them.
                        ' The ID column stays in the view but hidden.
                        col = CType(Me.GridLookUpEditVEHICULOS.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("ID_VEHICULO") ' <-- ADD de columnas
                        col.VisibleIndex = 0
                        col.Caption = "?"
                        col.Visible = False

                        col = CType(Me.GridLookUpEditVEHICULOS.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("PATENTE") ' <-- ADD de columnas
                        col.VisibleIndex = 1
                        col.Caption = "Patente"
                        col.Width = 100

                        col = CType(Me.GridLookUpEditVEHICULOS.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("VEHICULOFULL") ' <-- ADD de columnas
                        col.VisibleIndex = 1
                        col.Caption = "Vehículo"
                        col.Width = 300

                    End If
                    With Me.GridLookUpEditVEHICULOS.Properties
                        .DataSource = tblVehiculos
                        .NullText = "[Elija un Item]"
                        ' EditValue is therefore the vehicle ID, used in the SQL filters, while
                        ' Text is VEHICULOFULL, which goes into the appointment subject and the
                        ' empty check in GUARDAR.
                        .ValueMember = "ID_VEHICULO"
                        .DisplayMember = "VEHICULOFULL"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If
            Conx.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblVehiculos
    End Function

    Private Sub GridLookUpEditVEHICULOS_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditVEHICULOS.EditValueChanged
        Try
            ' Empty text, or text starting with "[" such as the NullText "[Elija un Item]", means
            ' no vehicle is chosen and the detail label shows "...".
            If CType(Me.GridLookUpEditVEHICULOS, DevExpress.XtraEditors.TextEdit).Text = "" Or CType(Me.GridLookUpEditVEHICULOS, DevExpress.XtraEditors.TextEdit).Text.StartsWith("[") = True Then
                Me.lblDetalleVehiculos.Text = "..."
            Else
                Me.lblDetalleVehiculos.Text = DEVOLUCION_DETALLE_VEHICULO(Me.GridLookUpEditVEHICULOS.EditValue)
            End If
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub GridLookUpEditVEHICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVEHICULOS.ButtonClick
        ' Button 0 is handled by the editor itself; button 1 opens the add-vehicle dialog.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("VEHICULOS")
        End Select
    End Sub

    Private Sub GridLookUpEditVEHICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVEHICULOS.KeyDown
        ' Keys.Add is the numeric keypad plus key, a shortcut for the same add dialog.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("VEHICULOS")
        End If
    End Sub
    ''' <summary>
    ''' Same load-and-bind pattern as CreateDataTableVEHICULOS, without an ORDER BY and with
    ''' captions also set on the DataTable columns.
    ''' </summary>
    Public Function CreateDataTableSUCURSALES(ByVal Refrescar As Boolean) As DataTable
        Dim mSQLS As String
        Dim Conx As SqlClient.SqlConnection
        Dim dscommand As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        If Not Refrescar Then
            tblSucursales.Columns.Add("ID_SUCURSAL", GetType(System.String))
            tblSucursales.Columns("ID_SUCURSAL").Caption = "?"
            tblSucursales.Columns.Add("SUCURSAL", GetType(System.String))
            tblSucursales.Columns("SUCURSAL").Caption = "Sucursal"
            tblSucursales.Columns.Add("LOCALIDAD", GetType(System.String))
            tblSucursales.Columns("LOCALIDAD").Caption = "Localidad"
        Else
            tblSucursales.Rows.Clear()
        End If

        mSQLS = "Select ID_SUCURSAL,SUCURSAL,LOCALIDAD from [VISTA SUCURSALES]"
        Conx = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        dscommand = New SqlClient.SqlDataAdapter(mSQLS, Conx)
        ds = New DataSet("consulta")
        Try
            Try
                Conx.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableSUCURSALES", Err.Number, ex.Message, True, False)
            End Try
            If Conx.State = ConnectionState.Open Then
                Try
                    Dim k As Integer
                    dscommand.Fill(ds, "consulta")
                    Conx.Close()
                    For k = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblSucursales.Rows.Add(CreateRow("VISTA SUCURSALES", ds.Tables("consulta").Rows(k)))
                    Next
                    If Not Refrescar Then
                        Dim col As DevExpress.XtraGrid.Columns.GridColumn

                        col = CType(Me.GridLookUpEditSucursales.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("ID_SUCURSAL") ' <-- ADD de columnas
                        col.VisibleIndex = 0
                        col.Caption = "?"
                        col.Visible = False

                        col = CType(Me.GridLookUpEditSucursales.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("SUCURSAL") ' <-- ADD de columnas
                        col.VisibleIndex = 1
                        col.Caption = "Sucursal"

                        col = CType(Me.GridLookUpEditSucursales.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns.AddField("LOCALIDAD") ' <-- ADD de columnas
                        col.VisibleIndex = 2
                        col.Caption = "Localidad"

                    End If
                    With Me.GridLookUpEditSucursales.Properties
                        .DataSource = tblSucursales
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_SUCURSAL"
                        ' EditValue is the branch ID, which the RadioGroup handler and
                        ' msTurnoCalendario rely on.
                        .DisplayMember = "SUCURSAL"
                        .View.BestFitColumns()

                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableSUCURSALES", Err.Number, ex.Message, True, False)
                End Try
            End If
            Conx.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableSUCURSALES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblSucursales
    End Function
    ''' <summary>
    ''' Uses the shared ValorNuevoSimple, ModoEdicionSimple and ModoAddSimple values to talk to the
    ''' AbmVehiculos dialog. An empty ValorNuevoSimple after the dialog closes means nothing was
    ''' added and the lookup is left unchanged; otherwise the list is refreshed and the returned
    ''' value is selected. Only "VEHICULOS", in any letter case, opens a dialog.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        'Nueva implementacion Dic 2010
        ValorNuevoSimple = "" 'Inicializamos la var de valor retornado por el combo
        ModoEdicionSimple = True 'Con esto decimos que estamos en modo de edicion
        Select Case UCase(TablaCombo)
            Case "VEHICULOS"
                ModoAddSimple = True 'Modo Alta 
                If ValorNuevoSimple <> "" Then
                    Exit Sub
                End If
                ValorNuevoSimple = "" 'Inicializamos la var de valor retornado por el combo
                AbmVehiculos.ShowDialog()
                ' Disposing the default form instance means the next use of AbmVehiculos starts
                ' from a fresh form.
                AbmVehiculos.Dispose()
                ModoAddSimple = False 'No es Modo Alta
                If ValorNuevoSimple = "" Then
                    Exit Sub
                End If
                CreateDataTableVEHICULOS(True) 'Refrescando combo
                If ValorNuevoSimple IsNot Nothing Then
                    GridLookUpEditVEHICULOS.EditValue = ValorNuevoSimple  'Y Reasignamos el valor agregado para que se vea en pantalla
                End If
                ValorNuevoSimple = "" 'Y se resetea siempre el valor que retorna el combo

        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so changing a caption in the designer disconnects
        ' that button.
        Select Case e.Button.Caption

            Case "(F12) Salir"
                CERRAR()
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
        End Select

    End Sub
    Private Sub CERRAR()
        ' m_cancelar must be set before Close, or FormClosing would block a user-initiated close.
        m_cancelar = True
        CancelaCambiosTurno = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs its checks in order and stops at the first one that fails, leaving the form open with
    ''' focus on the field to correct; only when all pass is the appointment created and the form
    ''' closed as saved.
    ''' </summary>
    Private Sub GUARDAR()
        ''Valida Existencia de Datos''

        'CODIGO NUEVO
        Dim fechaA As Date
        If GridLookUpEditVEHICULOS.Text = "" Then
            CancelaCambiosTurno = True
            ' With no vehicle no appointment is made: the form closes as cancelled.
            CERRAR()
            Exit Sub
        Else
            Dim miPañosPermitidos As Double = PañosPermitidos
            fechaA = Agenda.Start
            ' The value DEVOLUCION_NRO_PAÑOS2 returns for the scheduler's start date, plus the
            ' panels entered, must not exceed PañosPermitidos. With 20 allowed and 18 returned,
            ' entering 3 gives 21 and is rejected, while entering 2 gives 20 and passes. CInt
            ' rounds a fractional entry to the nearest integer, halves to even.
            If miPañosPermitidos < DEVOLUCION_NRO_PAÑOS2(fechaA.Date) + CInt(Me.txtNroPaños.Text) Then
                XtraMessageBox.Show("El número de paños por semana es superado, cambie la cantidad de paños y reintente la operación.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtNroPaños.Select()
                Exit Sub
            ElseIf CANTIDAD_REGISTROS("Select ID_VEHICULO from [Appointments] where ID_VEHICULO=" & LiteralSQL(GridLookUpEditVEHICULOS.EditValue)) > 0 Then
                XtraMessageBox.Show("El vehículo que intenta ingresar ya se encuentra en el calendario.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridLookUpEditVEHICULOS.Select()
                Exit Sub

            End If

        End If
        'DATOS_CORRECTOS OK
        'FIN CODIGO NUEVO

        m_cancelar = True
        ' Start and end are both built from mFechaTurno, mHoraTurno and mMinutosTurno, for example
        ' hour 9 and minutes 30 give the date followed by " 9:30", parsed by Convert.ToDateTime
        ' under the current culture.
        CREAR_TURNO(mFechaTurno & " " & mHoraTurno & ":" & mMinutosTurno, mFechaTurno & " " & mHoraTurno & ":" & mMinutosTurno, "Titulo aaaa", "Descripcion", 1)
        Agenda.Refresh()
        ' False tells the caller the appointment was saved; m_cancelar was already set, so
        ' FormClosing lets the close through.
        CancelaCambiosTurno = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates a Normal appointment from Agenda's storage, fills its custom fields, label and
    ''' subject from the form and database lookups, and adds it to the storage's Appointments
    ''' collection so the scheduler shows it.
    ''' </summary>
    Public Sub CREAR_TURNO(ByVal Desde As String, ByVal Hasta As String, ByVal Titulo As String, ByVal Descripcion As String, ByVal Id As String)
        Dim iStart As Date = Convert.ToDateTime(Desde)
        Dim iEnd As Date = Convert.ToDateTime(Hasta)
        Dim apt As Appointment = Agenda.Storage.CreateAppointment(AppointmentType.Normal)
        apt.CustomFields("UsuarioActivo") = msUsuarioActivo
        apt.CustomFields("IdVehiculo") = GridLookUpEditVEHICULOS.EditValue
        apt.CustomFields("NroPaños") = CDbl(txtNroPaños.Text)
        apt.CustomFields("Patente") = DEVOLUCION_PRIMARIA_SQL("Select ID_VEHICULO,PATENTE from [VEHICULOS] where ID_VEHICULO=" & LiteralSQL(GridLookUpEditVEHICULOS.EditValue), "PATENTE")
        If TurnosViaPre = True Then
            ' In budget mode the budget ID is looked up from the talonario and number shown on the
            ' Presupuestos form; manual bookings store 0.
            apt.CustomFields("IdPre") = DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO=" & LiteralSQL(Presupuestos.txtNroTalonario.Text) & " AND NRO=" & LiteralSQL(Presupuestos.txtNroComprobante.Text), "ID_PRE")
            apt.Location = "Turno Taller vía Presupuesto"
        Else
            apt.CustomFields("IdPre") = 0
            apt.Location = "Turno Taller Directo"
        End If
        ' The label, which sets the appointment's colour category, is the CALENDARIO value of the
        ' branch in IdSucursalActiva.
        apt.LabelId = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,CALENDARIO from [SUCURSALES] where ID_SUCURSAL=" & IdSucursalActiva, "CALENDARIO")

        ' Subject reads as vehicle text, the CONTROL value of the linked budget and the panel
        ' count, separated by " - ".
        apt.Subject = GridLookUpEditVEHICULOS.Text & " - " & DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,CONTROL from [VISTA PRE] where ID_PRE=" & apt.CustomFields("IdPre"), "CONTROL") & " - Paño/s: " & CDbl(txtNroPaños.Text).ToString
        apt.Description = ""
        apt.Start = iStart
        apt.End = iEnd
        apt.AllDay = False
        Agenda.Storage.Appointments.Add(apt)

    End Sub

    ''' <summary>
    ''' Wraps a value in single quotes and doubles any quote inside it, so AB'1 becomes 'AB''1' and
    ''' stays one SQL string literal.
    ''' </summary>
    Private Shared Function LiteralSQL(ByVal valor As Object) As String
        Return "'" & Convert.ToString(valor).Replace("'", "''") & "'"
    End Function


    Private Sub RadioGroupCALENDARIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupCALENDARIO.SelectedIndexChanged
        ' Index 0 hides the branch choice and resets it to the branch whose CALENDARIO matches
        ' msCalendarioUsuario; any other index shows it for manual selection.
        If RadioGroupCALENDARIO.SelectedIndex = 0 Then
            lblSucursal.Visible = False
            GridLookUpEditSucursales.Visible = False
            GridLookUpEditSucursales.EditValue = DEVOLUCION_PRIMARIA("SUCURSALES", "CALENDARIO", "ID_SUCURSAL", msCalendarioUsuario, False) 'Dejamos siempre por defecto la sucursal actual

        Else
            lblSucursal.Visible = True
            GridLookUpEditSucursales.Visible = True
        End If
    End Sub

    Private Sub GridLookUpEditSucursales_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditSucursales.EditValueChanged
        ' Values whose text starts with "[Se" are ignored and leave msTurnoCalendario unchanged;
        ' any other selection updates it.
        If GridLookUpEditSucursales.EditValue.ToString.StartsWith("[Se") = True Then Exit Sub
        msTurnoCalendario = GridLookUpEditSucursales.EditValue
    End Sub

End Class
