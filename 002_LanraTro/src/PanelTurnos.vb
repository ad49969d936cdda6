Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler
Imports System.ComponentModel
Imports DevExpress.Utils

''' <summary>
''' PanelTurnos shows a DevExpress scheduler bound to an in-memory DataSet filled from the SQL
''' tables Appointments and resources. Changes made in the scheduler storage are written back
''' through the adapter as they happen. A timer compares a shared timestamp in the REFRESCOS table
''' with the copy kept in config.ini and reloads everything when the database copy is newer.
''' </summary>
Public Class PanelTurnos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilt from scratch on every INICIAR_CALENDARIO call. It holds the "Appointments" and
    ''' "Resources" tables that SchedulerStorage1 binds to.
    ''' </summary>
    Private DXSchedulerDataset As DataSet
    ''' <summary>
    ''' Fills the Appointments table and, with the commands generated by SqlCommandBuilder, sends
    ''' inserts, updates and deletes back in OnApptChangedInsertedDeleted.
    ''' </summary>
    Private AppointmentDataAdapter As SqlDataAdapter
    Private ResourceDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Opened only while INICIAR_CALENDARIO fills the tables, then closed in its Finally block.
    ''' During Update the data adapter opens it again, so the RowUpdated handler can run its own
    ''' command on it.
    ''' </summary>
    Private DXSchedulerConn As SqlConnection
    ''' <summary>
    ''' Set by DateNavigator1_MouseMove: True while the pointer is over the week-number column of
    ''' the navigator.
    ''' </summary>
    Private EsNroSemana As Boolean = False
    ''' <summary>
    ''' Counts timer ticks since the last timestamp check. It is reset to zero after each check.
    ''' </summary>
    Private IntervaloSegundos As Long = 0
    ''' <summary>
    ''' Loaded from the system parameter REF_TUR on load. A value of zero makes TimerREFRESH_Tick
    ''' exit at once, which turns automatic reloading off.
    ''' </summary>
    Private SegundosRefresco As Integer
    ''' <summary>
    ''' Field to search by ("Comentario" or "Patente"), copied from txtCampo by btnBuscar_Click
    ''' before RequiredApt runs.
    ''' </summary>
    Private CampoBusqueda As String
    ''' <summary>
    ''' Search text, already trimmed and upper-cased by btnBuscar_Click.
    ''' </summary>
    Private ValorBusqueda As String
    ''' <summary>
    ''' Holds the IDE/CALENDARIO choice across sessions. The timer and SETEAR_ULTIMO_REFRESCO open
    ''' their own instances of the same file for the CLOCK/ULTIMO key.
    ''' </summary>
    Private ArchivoINI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        AddHandler SchedulerStorage1.AppointmentsInserted, AddressOf OnApptChangedInsertedDeleted
        ' Together with the inserted handler above, every insert, change or delete in the storage
        ' calls OnApptChangedInsertedDeleted, so each edit is saved to the database immediately.
        AddHandler SchedulerStorage1.AppointmentsChanged, AddressOf OnApptChangedInsertedDeleted
        AddHandler SchedulerStorage1.AppointmentsDeleted, AddressOf OnApptChangedInsertedDeleted

    End Sub

#Region "MAPEOS CALENDARIOS"
    ''' <summary>
    ''' Links storage properties to the column names of the Appointments table. INICIAR_CALENDARIO
    ''' calls it before assigning the DataSource, so the storage reads rows with these mappings.
    ''' </summary>
    Private Sub MapAppointmentData()
        Me.SchedulerStorage1.Appointments.Mappings.AllDay = "AllDay"
        Me.SchedulerStorage1.Appointments.Mappings.Description = "Description"
        Me.SchedulerStorage1.Appointments.Mappings.End = "EndDate"
        Me.SchedulerStorage1.Appointments.Mappings.Label = "Label"
        Me.SchedulerStorage1.Appointments.Mappings.Location = "Location"
        Me.SchedulerStorage1.Appointments.Mappings.RecurrenceInfo = "RecurrenceInfo"
        Me.SchedulerStorage1.Appointments.Mappings.ReminderInfo = "ReminderInfo"
        Me.SchedulerStorage1.Appointments.Mappings.Start = "StartDate"
        Me.SchedulerStorage1.Appointments.Mappings.Status = "Status"
        Me.SchedulerStorage1.Appointments.Mappings.Subject = "Subject"
        Me.SchedulerStorage1.Appointments.Mappings.Type = "Type"
        ' ResourceSharing is switched on in INICIAR_CALENDARIO, so this column holds the
        ' appointment's list of resources rather than a single id.
        Me.SchedulerStorage1.Appointments.Mappings.ResourceId = "ResourceIDs"
        ' Runs on every reload. Clearing first keeps the same five custom mappings from being
        ' added again each time.
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Clear()
        ' The first argument is the key the rest of the form uses with CustomFields(...); the
        ' second is the Appointments column it reads and writes.
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("UsuarioActivo", "USUARIO"))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("IdVehiculo", "ID_VEHICULO"))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("IdPre", "ID_PRE"))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("NroPaños", "PAÑOS"))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Patente", "PATENTE"))

    End Sub

    Private Sub MapResourceData()
        ' Resource rows are identified by ResourceID and captioned with ResourceName from the
        ' resources table.
        Me.SchedulerStorage1.Resources.Mappings.Id = "ResourceID"
        Me.SchedulerStorage1.Resources.Mappings.Caption = "ResourceName"
    End Sub

    ''' <summary>
    ''' After each row is sent, a successful insert reads the identity value the database generated
    ''' and stores it in the row's UniqueID. The in-memory row then carries the real key, so later
    ''' update and delete commands can target it.
    ''' </summary>
    Private Sub AppointmentDataAdapter_RowUpdated( _
    ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs)
        If (e.Status = UpdateStatus.Continue _
            AndAlso e.StatementType = StatementType.Insert) Then

            'Obtengo el valor del Identity
            Dim newID As Integer = 0
            Using comm As SqlCommand = New SqlCommand _
            ("SELECT @@IDENTITY", DXSchedulerConn)
                newID = Convert.ToInt32(comm.ExecuteScalar())
            End Using

            e.Row("UniqueID") = newID
        End If

        ' Runs after every row sent, whatever the statement type. It shows the refresh button
        ' again, which also lets the timer poll again, since TimerREFRESH_Tick exits while the
        ' button is hidden.
        Refrescar.Visible = True
    End Sub

    ''' <summary>
    ''' Attached to both storage auto-reload events in PanelTurnos_Load. It cancels the reload for
    ''' item moves and column-schema notifications; other list changes still reload the storage.
    ''' </summary>
    Private Sub OnCollectionAutoReloading(sender As Object, e As CancelListChangedEventArgs)
        If (e.ListChangedType = ListChangedType.ItemMoved) Or _
               (e.ListChangedType = ListChangedType.PropertyDescriptorAdded) Or _
               (e.ListChangedType = ListChangedType.PropertyDescriptorChanged) Or _
               (e.ListChangedType = ListChangedType.PropertyDescriptorDeleted) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub schedulerStorage1_FilterResource(ByVal sender As Object, ByVal e As PersistentObjectCancelEventArgs)
        Dim storage As SchedulerStorage = DirectCast(sender, SchedulerStorage)
        Dim resource As Resource = CType(e.Object, Resource)
    End Sub

    ''' <summary>
    ''' Hides the refresh button during a drag so the timer cannot reload the data mid-drag;
    ''' AppointmentDrop shows it again. The drop is allowed only when the target interval ends after
    ''' the server's current time. For example, with server time 10:30 a slot ending at 10:00 is
    ''' refused.
    ''' </summary>
    Private Sub SchedulerControl1_AppointmentDrag(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentDragEventArgs) Handles SchedulerControl1.AppointmentDrag
        Refrescar.Visible = False
        Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales
        e.Allow = (Me.SchedulerControl1.SelectedInterval.End > FuncionesGenerales.DEVOLVER_FECHA_SERVER(True))
        FuncionesGenerales = Nothing
    End Sub

    Private Sub SchedulerControl1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedulerControl1.GotFocus
        Refrescar.Visible = True
    End Sub

    ''' <summary>
    ''' Runs when the scheduler creates a new appointment. The slot's start is passed to the
    ''' AsignarTurno dialog through globals, the dialog is shown modally, and its results are then
    ''' copied into the appointment's custom fields before the storage inserts it.
    ''' </summary>
    Private Sub SchedulerControl1_InitNewAppointment(sender As Object, e As AppointmentEventArgs) Handles SchedulerControl1.InitNewAppointment
        Refrescar.Visible = False

        'Asigno propiedades nuevas para el Insert del nuevo registro
        e.Appointment.CustomFields("UsuarioActivo") = USR_VariablesGlobalesProyecto.msUsuarioActivo

        'SETEOS PARA SELECCIONAR
        USR_VariablesGlobalesProyecto.CancelaCambiosTurno = False
        ' A slot starting at 14:30 gives mFechaTurno as that date, mHoraTurno 14 and mMinutosTurno
        ' 30.
        USR_VariablesGlobalesProyecto.mFechaTurno = e.Appointment.Start.Date
        USR_VariablesGlobalesProyecto.mHoraTurno = e.Appointment.Start.Hour
        USR_VariablesGlobalesProyecto.mMinutosTurno = e.Appointment.Start.Minute
        AsignarTurno.Agenda = SchedulerControl1
        AsignarTurno.ShowDialog()

        ' For TurnosViaPre, IdPre comes from the PRE row matching the talonario and number
        ' currently typed in the Presupuestos form, and NroPaños is 0. Otherwise NroPaños comes
        ' from the dialog and IdPre is 0. That 0 is what EditAppointmentFormShowing later tests to
        ' decide whether a PRE record is linked.
        If USR_VariablesGlobalesProyecto.TurnosViaPre = True Then

            'Asunto del Turno
            e.Appointment.LabelId = 1
            e.Appointment.CustomFields("NroPaños") = 0
            e.Appointment.CustomFields("IdPre") = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO=" & Val(Presupuestos.txtNroTalonario.Text) & " AND NRO=" & Val(Presupuestos.txtNroComprobante.Text), "ID_PRE")
        Else
            ' txtNroPaños must contain an integer; CInt raises an error on any other text.
            e.Appointment.CustomFields("NroPaños") = CInt(AsignarTurno.txtNroPaños.Text)
            e.Appointment.CustomFields("IdPre") = 0
        End If

        'Recalculo el Nro de Semana
        SETEAR_NRO_SEMANA_ACTUAL()
        SETEAR_NRO_PAÑOS()
        ' The flag was cleared before the dialog opened. If the dialog sets it, the vehicle fields
        ' stay empty, and EditAppointmentFormShowing then suppresses the edit form and resets the
        ' flag.
        If USR_VariablesGlobalesProyecto.CancelaCambiosTurno = False Then
            e.Appointment.CustomFields("IdVehiculo") = AsignarTurno.GridLookUpEditVEHICULOS.EditValue
            e.Appointment.CustomFields("Patente") = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_VEHICULO,PATENTE from [VEHICULOS] where ID_VEHICULO=" & AsignarTurno.GridLookUpEditVEHICULOS.EditValue, "PATENTE")
        End If
        Refrescar.Visible = True
    End Sub

    ''' <summary>
    ''' Three cases, and each one sets Handled so the default edit form never opens. When the dialog
    ''' was cancelled, only cleanup runs. When Subject is empty, the appointment was just created by
    ''' InitNewAppointment and gets its subject, label and location here. Otherwise an existing
    ''' appointment linked to a PRE record opens that record in Presupuestos.
    ''' </summary>
    Private Sub SchedulerControl1_EditAppointmentFormShowing(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentFormEventArgs) Handles SchedulerControl1.EditAppointmentFormShowing
        If USR_VariablesGlobalesProyecto.CancelaCambiosTurno Then
            e.Handled = True
            AsignarTurno.Dispose()
            USR_VariablesGlobalesProyecto.CancelaCambiosTurno = False
        Else
            Refrescar.Visible = False
            If e.Appointment.Subject = "" Then
                'AsignarTurno ya guardó el turno en este calendario
                e.Handled = True

                'Asunto del Turno
                e.Appointment.Subject = AsignarTurno.GridLookUpEditVEHICULOS.Text & " - Paño/s: " & CInt(AsignarTurno.txtNroPaños.Text).ToString

                e.Appointment.LabelId = 1

                If USR_VariablesGlobalesProyecto.TurnosViaPre = True Then
                    e.Appointment.Location = "Turno Taller vía Presupuesto"
                Else
                    e.Appointment.Location = "Turno Taller Directo"
                End If

                ' The dialog is disposed only after its vehicle text and pane count have been read
                ' for the subject above.
                AsignarTurno.Dispose()
                USR_VariablesGlobalesProyecto.CancelaCambiosTurno = False
                'Recalculo el Nro de Paños
                SETEAR_NRO_PAÑOS()
            Else

                e.Handled = True
                USR_VariablesGlobalesProyecto.CancelaCambiosTurno = False
                ' Direct appointments store IdPre as 0, so only those linked to a PRE record open
                ' Presupuestos. The record id is passed through IdRegistroActual.
                If e.Appointment.CustomFields("IdPre").ToString <> "0" Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.EsProveedor = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = e.Appointment.CustomFields("IdPre").ToString
                    Presupuestos.ShowDialog()
                    Presupuestos.Dispose()

                    ' Reloads everything after the modal Presupuestos dialog closes, since changes
                    ' made there are not in the in-memory DataSet.
                    Refrescar_Click(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the scheduler has text to draw, both branches replace it with the Subject alone, so the
    ''' location and other default parts are not shown on the appointment.
    ''' </summary>
    Private Sub SchedulerControl1_InitAppointmentDisplayText(ByVal sender As Object, ByVal e As AppointmentDisplayTextEventArgs) Handles SchedulerControl1.InitAppointmentDisplayText
        If e.Text <> "" Then
            If IsNothing(e.Appointment.CustomFields("IdPre")) Or IsNothing(e.Appointment.CustomFields("IdVehiculo")) Then
                e.Text = e.Appointment.Subject.ToString
            Else
                Dim dEstadoPRE As String = "" & e.Appointment.CustomFields("IdPre").ToString
                Dim dEstadoVeh As String = "" & e.Appointment.CustomFields("IdVehiculo").ToString
                e.Text = e.Appointment.Subject.ToString
            End If
        End If
    End Sub

#End Region

    Private Sub DateNavigator1_MouseDown(sender As Object, e As MouseEventArgs) Handles DateNavigator1.MouseDown
        If EsNroSemana = True Then

        Else

        End If
    End Sub

    ''' <summary>
    ''' Hit-tests the pointer against the navigator and recalculates the week and pane labels for
    ''' the current selection on every mouse move.
    ''' </summary>
    Private Sub DateNavigator1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DateNavigator1.MouseMove
        Dim hitInfo As DevExpress.XtraEditors.Calendar.CalendarHitInfo = Me.DateNavigator1.GetHitInfo(e)
        Me.EsNroSemana = hitInfo.InfoType = DevExpress.XtraEditors.Calendar.CalendarHitInfoType.WeekNumber
        SETEAR_NRO_PAÑOS()
    End Sub

#Region "INICIO DEL CALENDARIO"

    'Indica que hubo algún cambio en el calendario
    Private Sub OnApptChangedInsertedDeleted(ByVal sender As Object, ByVal e As PersistentObjectsEventArgs)
        ' Update sends the pending rows using the builder's commands. AcceptChanges then marks
        ' them unchanged so the next Update does not send them again. If Update raises an error,
        ' AcceptChanges and the timestamp update are skipped and only the messages are shown.
        Try
            Me.AppointmentDataAdapter.Update(DXSchedulerDataset.Tables("Appointments"))
            DXSchedulerDataset.AcceptChanges()

            'LUEGO DE INSERT|DELETE|UPDATE, BUSCO EL NRO DE PAÑOS
            SETEAR_NRO_PAÑOS()

            'Actualizo el ultimo refresco
            SETEAR_ULTIMO_REFRESCO()
        Catch
            MsgBox(Err.Description)
            MsgBox("OnApptChangedInsertedDeleted Error")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole binding in this order: permissions, query choice, filling both tables,
    ''' mappings, generated commands, closing the connection, and finally binding the storage. Every
    ''' call replaces the DataSet and both adapters with new ones.
    ''' </summary>
    Private Sub INICIAR_CALENDARIO()

        SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = UsedAppointmentType.None
        SchedulerControl1.OptionsCustomization.AllowInplaceEditor = UsedAppointmentType.None

        'DAR PERMISOS A FUTURO
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDelete = UsedAppointmentType.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCreate = UsedAppointmentType.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentEdit = UsedAppointmentType.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = UsedAppointmentType.Custom

        Me.SchedulerStorage1.Appointments.ResourceSharing = True

        'Creamos dataset para el Calendario
        DXSchedulerDataset = New DataSet
        Dim cadenaSql_Citas As String
        ' Index 0 keeps only rows whose LABEL equals the user's calendar. Either query loads just
        ' the 500 rows with the highest UniqueID, so older appointments are not in the scheduler.
        If RadioGroupCALENDARIO.SelectedIndex = 0 Then
            cadenaSql_Citas = "SELECT TOP 500 * FROM Appointments where LABEL=" & USR_VariablesGlobalesProyecto.msCalendarioUsuario & " ORDER BY UniqueID DESC"
        Else
            cadenaSql_Citas = "SELECT TOP 500 * FROM Appointments ORDER BY UniqueID DESC"
        End If
        Dim cadenaSql_Horarios As String = "SELECT * FROM resources"

        DXSchedulerConn = New SqlConnection(CadenaConexionSQLWindows)
        DXSchedulerConn.Open()
        Try

            Me.AppointmentDataAdapter = New SqlDataAdapter(cadenaSql_Citas, DXSchedulerConn)
            ' Attached to the new adapter created on this call, so RowUpdated can refill UniqueID
            ' for rows inserted through it.
            AddHandler Me.AppointmentDataAdapter.RowUpdated, AddressOf AppointmentDataAdapter_RowUpdated

            'Obtenemos el set de las citas desde la DB
            Me.AppointmentDataAdapter.Fill(DXSchedulerDataset, "Appointments")

            Me.ResourceDataAdapter = New SqlDataAdapter(cadenaSql_Horarios, DXSchedulerConn)
            'Obtenemos el set de recursos desde la DB
            Me.ResourceDataAdapter.Fill(DXSchedulerDataset, "Resources")

            ' Referenciamos los datos de Citas del Calendario con la entidad asignada
            Call MapAppointmentData()
            Call MapResourceData()

            'Configuramos los Comandos para Insert|Update|Delete
            Dim Bldr As SqlCommandBuilder = New SqlCommandBuilder(Me.AppointmentDataAdapter)
            Me.AppointmentDataAdapter.InsertCommand = Bldr.GetInsertCommand
            Me.AppointmentDataAdapter.DeleteCommand = Bldr.GetDeleteCommand
            Me.AppointmentDataAdapter.UpdateCommand = Bldr.GetUpdateCommand

            'Cerramos Conexión DB
            'ESTAMOS CERRANDO LA CONEXION, SE ESTA EJECUTANDO LA DEVOLUCION DEL DATASOURCE A SEGUIDA + TABLE SIN ESTAR ABIERTA LA CONEXION
        Finally
            ' Closes the connection even when a fill fails; the error still propagates to the
            ' caller.
            DXSchedulerConn.Close()
        End Try

        ' Relacionamos el almacen de citas con el set de datos
        Me.SchedulerStorage1.Appointments.DataSource = Me.DXSchedulerDataset
        Me.SchedulerStorage1.Appointments.DataMember = ("Appointments")

        ' Relacionamos el almacen de recursos con el set de datos
        Me.SchedulerStorage1.Resources.DataSource = Me.DXSchedulerDataset
        Me.SchedulerStorage1.Resources.DataMember = "Resources"

    End Sub

    ''' <summary>
    ''' Takes the first selected date in the navigator, computes its week with weeks starting on
    ''' Sunday and the first full week counting as week one, adds one, and turns 53 into 1. For
    ''' example, a raw week of 10 shows 11, and a raw week of 52 becomes 53 and shows 1.
    ''' </summary>
    Private Sub SETEAR_NRO_SEMANA_ACTUAL()
        Dim weekNumber As Integer
        Dim myCI As System.Globalization.CultureInfo = _
            System.Globalization.CultureInfo.CurrentCulture
        'Obtain the week's number associated with the date you specify.
        weekNumber = myCI.Calendar.GetWeekOfYear( _
            DateNavigator1.Selection(0), _
            System.Globalization.CalendarWeekRule.FirstFullWeek, System.DayOfWeek.Sunday) + 1
        If weekNumber = 53 Then
            weekNumber = 1
        End If

        lblNroSemana.Text = weekNumber.ToString
    End Sub

    ''' <summary>
    ''' Recalculates the week, then compares the allowed panes with the count USR_SQL returns for
    ''' the selected date. LabelLIMITE appears only when the count is strictly greater: with 20
    ''' allowed, 22 shows it and 20 hides it.
    ''' </summary>
    Private Sub SETEAR_NRO_PAÑOS()
        SETEAR_NRO_SEMANA_ACTUAL()
        If USR_VariablesGlobalesProyecto.PañosPermitidos < USR_SQL.DEVOLUCION_NRO_PAÑOS2(DateNavigator1.Selection(0).Date) Then
            LabelLIMITE.Visible = True
        Else
            LabelLIMITE.Visible = False
        End If
        ' Repaints the label at once instead of waiting for the next paint message.
        LabelLIMITE.Refresh()
        lblNroPaños.Text = USR_SQL.DEVOLUCION_NRO_PAÑOS2(DateNavigator1.Selection(0).Date).ToString
        lblMaxPaños.Text = USR_VariablesGlobalesProyecto.PañosPermitidos
    End Sub

    ''' <summary>
    ''' Checks the shared timestamp once every SegundosRefresco ticks. The INI CLOCK/ULTIMO value is
    ''' the last time this instance saw. The REFRESCOS row for TURNOS is the last time any instance
    ''' saved a change.
    ''' </summary>
    Private Sub TimerREFRESH_Tick(sender As Object, e As EventArgs) Handles TimerREFRESH.Tick
        'SI ESTA EN GUARDAR EL CALENDARIO NO REFRESCA
        If Refrescar.Visible = False Then Exit Sub
        ' A zero parameter turns polling off. The counter is not advanced either, so nothing is
        ' pending when polling is off.
        If SegundosRefresco = 0 Then Exit Sub

        IntervaloSegundos = IntervaloSegundos + 1
        If IntervaloSegundos >= SegundosRefresco Then
            Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales

            Dim ArchivoINI = New KRN_INI.ArchivosIni(PathPRG & "config.ini")

            ' The default is used when the INI key is missing; the first check then reloads as
            ' soon as the database time is later than it.
            Dim DateProgramador As Date = ArchivoINI.GetString("CLOCK", "ULTIMO", "01/01/2013 00:00:00")
            Dim DateSistema As Date = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select NOMBRE,ULTIMO from [REFRESCOS] where NOMBRE='TURNOS'", "ULTIMO")

            ' DateDiff gives the database time minus the INI time in seconds. For example, INI
            ' 10:00:00 and database 10:00:05 give 5, which is more than 2, so the data reloads and
            ' the INI takes the server's current time.
            If DateDiff(DateInterval.Second, DateProgramador, DateSistema) > 2 Then
                Refrescar_Click(Nothing, Nothing)
                ArchivoINI.WriteString("CLOCK", "ULTIMO", FuncionesGenerales.DEVOLVER_FECHA_SERVER(True))
            End If

            FuncionesGenerales = Nothing
            ArchivoINI = Nothing
            IntervaloSegundos = 0
        End If
    End Sub

    Private Sub SchedulerControl1_AppointmentDrop(sender As Object, e As AppointmentDragEventArgs) Handles SchedulerControl1.AppointmentDrop
        Refrescar.Visible = True
    End Sub

#End Region

    ''' <summary>
    ''' Full reload used by the button, the timer, the calendar radio group and the return from
    ''' Presupuestos. It only reads data and never writes the REFRESCOS timestamp.
    ''' </summary>
    Private Sub Refrescar_Click(sender As Object, e As EventArgs) Handles Refrescar.Click
        INICIAR_CALENDARIO()
        SETEAR_NRO_SEMANA_ACTUAL()
        SETEAR_NRO_PAÑOS()
        'Actualizo el ultimo refresco
        Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales
        ULT_ACTUALIZACION.Text = "Ult.Act: " & FuncionesGenerales.DEVOLVER_FECHA_SERVER(True)

        FuncionesGenerales = Nothing
    End Sub

    ''' <summary>
    ''' Writes the same server time to the REFRESCOS row and to this instance's INI. This instance's
    ''' timer then sees no gap over two seconds for its own save, while other instances, whose INI
    ''' holds an older time, reload.
    ''' </summary>
    Public Sub SETEAR_ULTIMO_REFRESCO()
        Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales

        Dim ArchivoINI = New KRN_INI.ArchivosIni(PathPRG & "config.ini")

        Dim FechaSistema As Date = FuncionesGenerales.DEVOLVER_FECHA_SERVER(True)
        USR_SQL.EJECUTAR_SQL("update [REFRESCOS] set ULTIMO='" & FechaSistema & "' where NOMBRE='TURNOS'")
        ArchivoINI.WriteString("CLOCK", "ULTIMO", FechaSistema)

        FuncionesGenerales = Nothing
        ArchivoINI = Nothing
    End Sub

#Region "BUSCAR APPOINTMENT"

    ''' <summary>
    ''' Find returns the first storage appointment accepted by RequiredApt, or Nothing when none
    ''' matches.
    ''' </summary>
    Private Function BuscarAppointment() As Appointment
        Dim apptEncontrado As New Appointment()
        ' Find the first appointment that satisfies our criterion: 

        apptEncontrado = SchedulerControl1.Storage.Appointments.Items.Find(New System.Predicate(Of Appointment)(AddressOf RequiredApt))

        Return apptEncontrado

    End Function

    ''' <summary>
    ''' "Comentario" upper-cases the Subject before looking for the search text, so the match
    ''' ignores case. "Patente" searches the stored plate as it is, so only upper-case plates can
    ''' match the upper-cased text. Any other field name returns the Boolean default, False.
    ''' </summary>
    Private Function RequiredApt(ByVal apt As Appointment) As Boolean
        Select Case CampoBusqueda
            Case "Comentario"
                If apt.Subject.ToUpper.Contains(ValorBusqueda) Then
                    Return True
                Else
                    Return False
                End If
            Case "Patente"
                If apt.CustomFields("Patente").Contains(ValorBusqueda) Then
                    Return True
                Else
                    Return False
                End If
        End Select
    End Function

    ''' <summary>
    ''' Copies the field and the trimmed, upper-cased text into the shared fields that RequiredApt
    ''' reads. The search runs once to test for a match and again to select the appointment found.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        CampoBusqueda = txtCampo.Text
        ValorBusqueda = txtCriterio.Text.Trim.ToUpper

        If BuscarAppointment() IsNot Nothing Then
            SchedulerControl1.ActiveView.SelectAppointment(BuscarAppointment())
        End If
    End Sub

#End Region

    Private Sub SchedulerStorage1_FilterAppointment(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectCancelEventArgs) Handles SchedulerStorage1.FilterAppointment
    End Sub

    ''' <summary>
    ''' When any appointment row carries this IdPre, the PRE record's TURNO_B is set to 0 before the
    ''' appointment goes. If that update reports failure, the deletion is cancelled so the two
    ''' tables stay consistent.
    ''' </summary>
    Private Sub SchedulerStorage1_AppointmentDeleting(ByVal sender As Object, ByVal e As PersistentObjectCancelEventArgs) Handles SchedulerStorage1.AppointmentDeleting
        Dim apt As Appointment = CType(e.Object, Appointment)
        'Si es un presupuesto
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE FROM [Appointments] where ID_PRE=" & apt.CustomFields("IdPre")) > 0 Then
            'Elimino el turno como seteado en el presupuesto
            If Not USR_SQL.EJECUTAR_SQL("update [PRE] set TURNO_B=0 where ID_PRE=" & apt.CustomFields("IdPre")) Then e.Cancel = True
        End If
    End Sub

    Private Function CanUserModifyThisAppointment(ByVal apt As Appointment) As Boolean

    End Function

    ''' <summary>
    ''' Same rule as dragging: a new appointment may only be created in a slot that ends after the
    ''' server's current time.
    ''' </summary>
    Private Sub SchedulerControl1_AllowAppointmentCreate(sender As Object, e As AppointmentOperationEventArgs) Handles SchedulerControl1.AllowAppointmentCreate
        Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales
        e.Allow = (Me.SchedulerControl1.SelectedInterval.End > FuncionesGenerales.DEVOLVER_FECHA_SERVER(True))
        FuncionesGenerales = Nothing
    End Sub

    ''' <summary>
    ''' Replaces the control's own conflict list with the one built by
    ''' FillConflictedAppointmentsCollection, which leaves out the appointment being moved or
    ''' edited.
    ''' </summary>
    Private Sub SchedulerControl1_AllowAppointmentConflicts(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentConflictEventArgs) Handles SchedulerControl1.AllowAppointmentConflicts

        e.Conflicts.Clear()

        ' Picks up all conflicts, with the exception of self conflicts.
        FillConflictedAppointmentsCollection(e.Conflicts, e.Interval, _
            CType(sender, SchedulerControl).Storage.Appointments.Items, _
            e.Appointment)

    End Sub

    ' Recursive method that picks up collisions in appointment collections, with the exception of self conflicts.
    Private Sub FillConflictedAppointmentsCollection(ByVal conflicts As AppointmentBaseCollection, _
        ByVal interval As TimeInterval, _
        ByVal collection As AppointmentBaseCollection, _
        ByVal currApt As Appointment)

        ' An appointment conflicts when its span intersects the interval and neither edge merely
        ' touches it to the minute. For example, 9:00–10:00 against 10:00–11:00 gives a DateDiff
        ' of 0 between end and start, so back-to-back bookings do not conflict.
        Dim apt As Appointment
        Dim appointmentCount As Integer = collection.Count
        Dim i As Integer = 0
        Do While i < appointmentCount
            apt = collection(i)
            If (CBool((New TimeInterval(apt.Start, apt.End)).IntersectsWith(interval))) _
                And (CInt(DateDiff(DateInterval.Minute, apt.End, interval.Start)) <> 0) _
                And (CInt(DateDiff(DateInterval.Minute, apt.Start, interval.End)) <> 0) Then
                If apt IsNot currApt Then
                    conflicts.Add(apt)
                End If
            End If
            ' For a recurring pattern, its exception occurrences are checked too by recursing into
            ' the collection from GetExceptions.
            If apt.Type = AppointmentType.Pattern Then
                FillConflictedAppointmentsCollection(conflicts, interval, apt.GetExceptions(), currApt)
            End If
            i += 1
        Loop
    End Sub

    Private Sub SchedulerControl1_AllowAppointmentEdit(sender As Object, e As AppointmentOperationEventArgs) Handles SchedulerControl1.AllowAppointmentEdit

    End Sub

    Private Sub SchedulerControl1_AllowAppointmentCopy(sender As Object, e As AppointmentOperationEventArgs) Handles SchedulerControl1.AllowAppointmentCopy
        ' Copying is always refused, whatever the permissions set in INICIAR_CALENDARIO.
        e.Allow = False
    End Sub

    ''' <summary>
    ''' Load order matters. Parameters and label colours are set first, inside
    ''' BeginUpdate/EndUpdate. The data is loaded next, then the auto-reload handlers are attached,
    ''' the saved layout is restored and the configured hours override it, and the calendar choice
    ''' is restored last.
    ''' </summary>
    Private Sub PanelTurnos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SegundosRefresco = USR_SQL.PARAMETRO_SISTEMA("REF_TUR")
        USR_VariablesGlobalesProyecto.PañosPermitidos = USR_SQL.PARAMETRO_SISTEMA("PAÑOS")

        SchedulerStorage1.BeginUpdate()

        'CELESTE
        Dim cColorEtiqueta As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=0", "COLCALENDARIO")
        ' Rows returning "..." keep the label's default colour. Any other value is converted to an
        ' integer and read as an ARGB colour.
        If cColorEtiqueta <> "..." Then
            SchedulerStorage1.Appointments.Labels.Item(0).Color = Color.FromArgb(cColorEtiqueta)
        End If

        'AMARILLO
        cColorEtiqueta = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=1", "COLCALENDARIO")
        If cColorEtiqueta <> "..." Then
            SchedulerStorage1.Appointments.Labels.Item(1).Color = Color.FromArgb(cColorEtiqueta)
        End If

        'ROJO
        cColorEtiqueta = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=2", "COLCALENDARIO")
        If cColorEtiqueta <> "..." Then
            SchedulerStorage1.Appointments.Labels.Item(2).Color = Color.FromArgb(cColorEtiqueta)
        End If

        'AZUL
        cColorEtiqueta = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=3", "COLCALENDARIO")
        If cColorEtiqueta <> "..." Then
            SchedulerStorage1.Appointments.Labels.Item(3).Color = Color.FromArgb(cColorEtiqueta)
        End If

        'VERDE
        cColorEtiqueta = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=4", "COLCALENDARIO")
        If cColorEtiqueta <> "..." Then
            SchedulerStorage1.Appointments.Labels.Item(4).Color = Color.FromArgb(cColorEtiqueta)
        End If

        'VIOLETA
        cColorEtiqueta = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=5", "COLCALENDARIO")
        If cColorEtiqueta <> "..." Then
            SchedulerStorage1.Appointments.Labels.Item(5).Color = Color.FromArgb(cColorEtiqueta)
        End If

        SchedulerStorage1.EndUpdate()

        'Ejecutamos el SP del Calendario
        INICIAR_CALENDARIO()

        'Sincronizamos con la DB
        AddHandler SchedulerStorage1.AppointmentCollectionAutoReloading, AddressOf OnCollectionAutoReloading
        AddHandler SchedulerStorage1.ResourceCollectionAutoReloading, AddressOf OnCollectionAutoReloading

        ' The layout is restored before the hours are set, so TUR_D and TUR_H win over any hours
        ' saved in the layout.
        SchedulerControl1.RestoreLayoutFromRegistry(USR_VariablesGlobalesProyecto.regKeysTurnos)

        Dim TurnoDesde As Integer = USR_SQL.PARAMETRO_SISTEMA("TUR_D")
        Dim TurnoHasta As Integer = USR_SQL.PARAMETRO_SISTEMA("TUR_H")

        ' TUR_D and TUR_H are whole hours. For example, 8 and 18 show and mark 08:00–18:00 as
        ' working time.
        SchedulerControl1.Views.DayView.VisibleTime.Start = New System.TimeSpan(TurnoDesde, 0, 0)
        SchedulerControl1.Views.DayView.VisibleTime.End = New System.TimeSpan(TurnoHasta, 0, 0)
        SchedulerControl1.Views.DayView.WorkTime.Start = New System.TimeSpan(TurnoDesde, 0, 0)
        SchedulerControl1.Views.DayView.WorkTime.End = New System.TimeSpan(TurnoHasta, 0, 0)

        ' The work-week view is handled through DayView so the same visible and working hours
        ' apply to it.
        DirectCast(SchedulerControl1.Views.WorkWeekView, DayView).VisibleTime.Start = New System.TimeSpan(TurnoDesde, 0, 0)
        DirectCast(SchedulerControl1.Views.WorkWeekView, DayView).VisibleTime.End = New System.TimeSpan(TurnoHasta, 0, 0)
        DirectCast(SchedulerControl1.Views.WorkWeekView, DayView).WorkTime.Start = New System.TimeSpan(TurnoDesde, 0, 0)
        DirectCast(SchedulerControl1.Views.WorkWeekView, DayView).WorkTime.End = New System.TimeSpan(TurnoHasta, 0, 0)

        SETEAR_NRO_SEMANA_ACTUAL()
        SETEAR_NRO_PAÑOS()
        SchedulerControl1.Start = DateTime.Today

        SchedulerControl1.OptionsCustomization.AllowInplaceEditor = UsedAppointmentType.None

        txtCampo.Text = "Patente"

        txtCriterio.Select()

        ' The INI string is compared numerically with 0; any other number selects index 1. If this
        ' changes the index, SelectedIndexChanged reloads the data again with the chosen query.
        If ArchivoINI.GetString("IDE", "CALENDARIO", "0") = 0 Then
            RadioGroupCALENDARIO.SelectedIndex = 0
        Else
            RadioGroupCALENDARIO.SelectedIndex = 1
        End If

    End Sub

    Private Sub PanelTurnos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Saves the layout under the same registry key that PanelTurnos_Load restores from.
            Me.SchedulerControl1.SaveLayoutToRegistry(USR_VariablesGlobalesProyecto.regKeysTurnos)
            ArchivoINI = Nothing
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    'SCHEDULER1
    Private Sub SchedulerControl1_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles SchedulerControl1.PopupMenuShowing
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewAppointment)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewRecurringAppointment)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.DayView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.WorkWeekView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.WeekView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.MonthView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.DayView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.TimelineView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.MonthView)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.SwitchViewMenu)
    End Sub

    'RadioButtons
    Private Sub RadioGroupCALENDARIO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroupCALENDARIO.SelectedIndexChanged
        ' Saves the choice so the next load restores it, then reloads, because INICIAR_CALENDARIO
        ' reads SelectedIndex to pick between the user-calendar query and the all-calendars query.
        ArchivoINI.WriteString("IDE", "CALENDARIO", RadioGroupCALENDARIO.SelectedIndex)
        Refrescar_Click(Nothing, Nothing)
    End Sub

End Class
