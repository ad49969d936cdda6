Imports KRN_FuncionesGenerales
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Storage
Imports KRN_INI
Imports System.Data.SqlClient

Public Class Turnos

    ''' <summary>
    ''' The dataset holds the "Appointments" and "Resources" tables that the scheduler storage is
    ''' bound to. The appointment adapter also writes storage edits back. INICIAR_CALENDARIO
    ''' replaces all three on every call.
    ''' </summary>
    Dim DXSchedulerDataset As DataSet, AppointmentDataAdapter As SqlDataAdapter, ResourceDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Both adapters use this connection, and so does the identity query in
    ''' AppointmentDataAdapter_RowUpdated, which has to run on the insert's connection to read its
    ''' identity value.
    ''' </summary>
    Dim DXSchedulerConn As SqlConnection
    ''' <summary>
    ''' Set by DateNavigator1_MouseMove from the hit test under the pointer; only
    ''' DateNavigator1_MouseDown reads it.
    ''' </summary>
    Dim EsNroSemana As Boolean = False
    ''' <summary>
    ''' Tick counter for TimerREFRESH, set back to zero each time it reaches SegundosRefresco.
    ''' </summary>
    Dim IntervaloSegundos As Long = 0
    ''' <summary>
    ''' Read once at load from the REF_TUR parameter; zero turns the automatic refresh check off.
    ''' </summary>
    Dim SegundosRefresco As Integer
    ''' <summary>
    ''' Budget key found in SchedulerControl1_InitNewAppointment and reused by CONTROL_PAÑOS and by
    ''' the label update after the assign dialog; it holds "..." when the budget lookup finds
    ''' nothing.
    ''' </summary>
    Dim IdPre As String
    ''' <summary>
    ''' Only CERRAR sets this, which lets Turnos_FormClosing allow a close started by the user.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Every insert, change or delete in the storage goes through OnApptChangedInsertedDeleted,
    ''' which saves the Appointments table to the database at once.
    ''' </summary>
    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        AddHandler SchedulerStorage1.AppointmentsInserted, AddressOf OnApptChangedInsertedDeleted
        AddHandler SchedulerStorage1.AppointmentsChanged, AddressOf OnApptChangedInsertedDeleted
        AddHandler SchedulerStorage1.AppointmentsDeleted, AddressOf OnApptChangedInsertedDeleted

    End Sub

    Private Sub Turnos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close started by the user (title bar button, Alt+F4) is cancelled unless it came
        ' through CERRAR. Closes for other reasons are not blocked.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub Turnos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F12 takes the same path as the "(F12) Salir" button.
            Case System.Windows.Forms.Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub Turnos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim HoraDESDE As Integer, HoraHASTA As Integer
        Dim mAppointmentId As String
        Dim mCadenaB_APPOINTMENTS As String
        Dim Colores As String

        ' Number of timer ticks between refresh checks in TimerREFRESH_Tick.
        SegundosRefresco = PARAMETRO_SISTEMA("REF_TUR")

        ' PañosPermitidos is the weekly limit that SETEAR_NRO_PAÑOS and CONTROL_PAÑOS compare
        ' against.
        PañosPermitidos = CDbl(PARAMETRO_SISTEMA("PAÑOS"))

        ' Labels 0 to 5 take their color from the SUCURSALES row whose CALENDARIO equals the label
        ' index. A result of "..." is treated as no row and keeps the label's current color.
        ' BeginUpdate/EndUpdate batch the six changes.
        SchedulerStorage1.BeginUpdate()

        Colores = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=0", "COLCALENDARIO")
        If Colores <> "..." Then
            ' The string is converted implicitly to an Integer ARGB value, so COLCALENDARIO must
            ' hold a whole number.
            SchedulerStorage1.Appointments.Labels(0).Color = Color.FromArgb(Colores)
        End If

        Colores = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=1", "COLCALENDARIO")
        If Colores <> "..." Then
            SchedulerStorage1.Appointments.Labels(1).Color = Color.FromArgb(Colores)
        End If

        Colores = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=2", "COLCALENDARIO")
        If Colores <> "..." Then
            SchedulerStorage1.Appointments.Labels(2).Color = Color.FromArgb(Colores)
        End If

        Colores = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=3", "COLCALENDARIO")
        If Colores <> "..." Then
            SchedulerStorage1.Appointments.Labels(3).Color = Color.FromArgb(Colores)
        End If

        Colores = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=4", "COLCALENDARIO")
        If Colores <> "..." Then
            SchedulerStorage1.Appointments.Labels(4).Color = Color.FromArgb(Colores)
        End If

        Colores = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,COLCALENDARIO from [SUCURSALES] where CALENDARIO=5", "COLCALENDARIO")
        If Colores <> "..." Then
            SchedulerStorage1.Appointments.Labels(5).Color = Color.FromArgb(Colores)
        End If

        SchedulerStorage1.EndUpdate()

        ' Data is loaded and bound before the views are set up and before the start date is looked
        ' up.
        INICIAR_CALENDARIO()

        HoraDESDE = PARAMETRO_SISTEMA("TUR_D")
        HoraHASTA = PARAMETRO_SISTEMA("TUR_H")

        ' The day view and the work-week view both show, and treat as working time, the whole
        ' hours from TUR_D to TUR_H; for example 8 and 20 give 08:00 to 20:00.
        SchedulerControl1.Views.DayView.VisibleTime.Start = New TimeSpan(HoraDESDE, 0, 0)
        SchedulerControl1.Views.DayView.VisibleTime.End = New TimeSpan(HoraHASTA, 0, 0)
        SchedulerControl1.Views.DayView.WorkTime.Start = New TimeSpan(HoraDESDE, 0, 0)
        SchedulerControl1.Views.DayView.WorkTime.End = New TimeSpan(HoraHASTA, 0, 0)

        CType(SchedulerControl1.Views.WorkWeekView, DayView).VisibleTime.Start = New TimeSpan(HoraDESDE, 0, 0)
        CType(SchedulerControl1.Views.WorkWeekView, DayView).VisibleTime.End = New TimeSpan(HoraHASTA, 0, 0)
        CType(SchedulerControl1.Views.WorkWeekView, DayView).WorkTime.Start = New TimeSpan(HoraDESDE, 0, 0)
        CType(SchedulerControl1.Views.WorkWeekView, DayView).WorkTime.End = New TimeSpan(HoraHASTA, 0, 0)

        ' These handlers are added after the first INICIAR_CALENDARIO, so they filter later
        ' reloads of the bound lists.
        AddHandler SchedulerStorage1.AppointmentCollectionAutoReloading, AddressOf OnCollectionAutoReloading
        AddHandler SchedulerStorage1.ResourceCollectionAutoReloading, AddressOf OnCollectionAutoReloading

        'ENFOCA AL INICIO

        mAppointmentId = BUSCAR_ID_PRE(Presupuestos.txtNroTalonario.Text, Presupuestos.txtNroComprobante.Text)
        ' If the budget open on Presupuestos already has an appointment, the calendar starts on
        ' its StartDate; otherwise it starts on the current time.
        mCadenaB_APPOINTMENTS = DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "StartDate", mAppointmentId, False)

        If mCadenaB_APPOINTMENTS = "..." Then
            SchedulerControl1.Start = System.DateTime.Now

        Else
            SchedulerControl1.Start = System.Convert.ToDateTime(DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "StartDate", mAppointmentId, False))

        End If

        SETEAR_NRO_SEMANA_ACTUAL()
        SETEAR_NRO_PAÑOS()

        ' Forces the active view to lay out again with the new start date and hours.
        SchedulerControl1.ActiveView.LayoutChanged()
    End Sub

    ''' <summary>
    ''' Parameterized lookup of the budget key by booklet and number. It returns "..." for no row, a
    ''' NULL value or a SqlException; other exceptions reach the caller.
    ''' </summary>
    Private Function BUSCAR_ID_PRE(ByVal Talonario As String, ByVal Nro As String) As String
        Try
            Using cn As New SqlConnection(CadenaConexionSQLWindows)
                Using cmd As New SqlCommand("Select ID_PRE from [PRE] where TALONARIO=@TALONARIO AND NRO=@NRO", cn)
                    cmd.Parameters.AddWithValue("@TALONARIO", Talonario)
                    cmd.Parameters.AddWithValue("@NRO", Nro)
                    cn.Open()
                    Dim r As Object = cmd.ExecuteScalar()
                    If r Is Nothing OrElse IsDBNull(r) Then Return "..."
                    Return r.ToString()
                End Using
            End Using
        Catch ex As SqlException
            Return "..."
        End Try
    End Function

    ''' <summary>
    ''' Returns the first loaded appointment that RequiredApt accepts, that is, the first one whose
    ''' Patente field contains the plate of the vehicle selected on Presupuestos.
    ''' </summary>
    Public Function BuscarAppointment() As Appointment
        Dim appt As New Appointment

        appt = SchedulerControl1.Storage.Appointments.Items.Find(New System.Predicate(Of Appointment)(AddressOf RequiredApt))

        Return appt
    End Function

    Private Function RequiredApt(ByVal apt As Appointment) As Boolean

        If apt.CustomFields("Patente") Is Nothing Then
            Return False
        Else
            Dim vehiculoCaption As Object = apt.CustomFields("Patente")

            ' Contains is a substring test, resolved late on the field's runtime value, so the
            ' field must hold a string; a field with more text around the plate still matches. The
            ' plate query runs once for each appointment tested.
            If vehiculoCaption.Contains(DEVOLUCION_PRIMARIA_SQL("Select ID_VEHICULO,PATENTE from [VEHICULOS] where ID_VEHICULO=" & Presupuestos.GridLookUpEditVEHICULOS.EditValue, "PATENTE")) Then
                Return True

            End If
            Return False

        End If
    End Function

    ''' <summary>
    ''' Ties storage properties to Appointments column names, and these columns must exist in what
    ''' SELECT * returns. Custom fields are read elsewhere by their first mapping name (Patente,
    ''' IdPre, IdVehiculo), not by column name.
    ''' </summary>
    Private Sub MapAppointmentData()
        SchedulerStorage1.Appointments.Mappings.AllDay = "AllDay"
        SchedulerStorage1.Appointments.Mappings.Description = "Description"
        SchedulerStorage1.Appointments.Mappings.End = "EndDate"
        SchedulerStorage1.Appointments.Mappings.Label = "Label"
        SchedulerStorage1.Appointments.Mappings.Location = "Location"
        SchedulerStorage1.Appointments.Mappings.RecurrenceInfo = "RecurrenceInfo"
        SchedulerStorage1.Appointments.Mappings.ReminderInfo = "ReminderInfo"
        SchedulerStorage1.Appointments.Mappings.Start = "StartDate"
        SchedulerStorage1.Appointments.Mappings.Status = "Status"
        SchedulerStorage1.Appointments.Mappings.Subject = "Subject"
        SchedulerStorage1.Appointments.Mappings.Type = "Type"
        SchedulerStorage1.Appointments.Mappings.ResourceId = "ResourceIDs"

        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping("UsuarioActivo", "USUARIO"))
        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping("IdVehiculo", "ID_VEHICULO"))
        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping("IdPre", "ID_PRE"))
        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping("NroPaños", "PAÑOS"))
        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping("Patente", "PATENTE"))

    End Sub

    Private Sub MapResourceData()
        ' Specify the resource field mappings.
        SchedulerStorage1.Resources.Mappings.Id = "ResourceID"
        ' The ResourceID and ResourceName columns of the resources table feed the resource id and
        ' caption.
        SchedulerStorage1.Resources.Mappings.Caption = "ResourceName"
    End Sub

    ''' <summary>
    ''' After each inserted row is sent, this reads the new identity on the shared connection and
    ''' writes it into UniqueID. The in-memory row then carries the database key that later update
    ''' and delete commands use. The adapter keeps the connection open during Update, so the query
    ''' can run here.
    ''' </summary>
    Private Sub AppointmentDataAdapter_RowUpdated(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs)

        'Identity Column Appointments Layout
        If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then

            Dim newAppointmentId As Integer = 0
            Using cmd As New SqlCommand("SELECT @@IDENTITY", DXSchedulerConn)
                newAppointmentId = Convert.ToInt32(cmd.ExecuteScalar())

            End Using
            e.Row("UniqueID") = newAppointmentId
        End If
    End Sub

    Private Sub SchedulerControl1_AppointmentDrag(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentDragEventArgs) Handles SchedulerControl1.AppointmentDrag
        ' Refrescar.Visible also acts as the pause switch for TimerREFRESH. It is hidden while
        ' dragging, while creating and after the assign dialog, and shown again on drop or focus.
        Refrescar.Visible = False
    End Sub

    Private Sub SchedulerControl1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedulerControl1.GotFocus
        Refrescar.Visible = True
    End Sub

    ''' <summary>
    ''' Cancels storage reloads caused by moved items or by schema changes in the bound list.
    ''' Additions, deletions, item changes and resets still reload.
    ''' </summary>
    Private Sub OnCollectionAutoReloading(ByVal sender As Object, ByVal e As CancelListChangedEventArgs)

        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemMoved Or e.ListChangedType = System.ComponentModel.ListChangedType.PropertyDescriptorAdded Or e.ListChangedType = System.ComponentModel.ListChangedType.PropertyDescriptorChanged Or e.ListChangedType = System.ComponentModel.ListChangedType.PropertyDescriptorDeleted Then
            e.Cancel = True

        End If

    End Sub

    Private Sub schedulerStorage1_FilterResource(ByVal sender As Object, ByVal e As PersistentObjectCancelEventArgs)

        Dim r As Resource
        Dim storage As SchedulerStorage = CType(sender, SchedulerStorage)
        r = CType(e.Object, Resource)

    End Sub

    ''' <summary>
    ''' Appointments without a budget or vehicle show only their subject. That covers either field
    ''' missing, IdPre "0", or an empty IdVehiculo. Others keep the text the control built, and
    ''' empty text is left as it is.
    ''' </summary>
    Private Sub SchedulerControl1_InitAppointmentDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentDisplayTextEventArgs) Handles SchedulerControl1.InitAppointmentDisplayText
        If e.Text <> "" Then
            If IsNothing(e.Appointment.CustomFields("IdPre")) Or IsNothing(e.Appointment.CustomFields("IdVehiculo")) Then

                e.Text = e.Appointment.Subject.ToString()
            Else

                ' Prefixing "" keeps both checks below as string comparisons.
                Dim vDatoA As String = "" & e.Appointment.CustomFields("IdPre").ToString()
                Dim vDatoB As String = "" & e.Appointment.CustomFields("IdVehiculo").ToString()

                If vDatoA = "0" Or vDatoB = "" Then
                    e.Text = e.Appointment.Subject.ToString()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Update sends the pending rows with the builder commands. AcceptChanges then marks them
    ''' unchanged so they are not sent again. On any failure the error is shown, and AcceptChanges,
    ''' the paños recount and the refresh stamp are all skipped.
    ''' </summary>
    Private Sub OnApptChangedInsertedDeleted(ByVal sender As Object, ByVal e As PersistentObjectsEventArgs)
        Try
            AppointmentDataAdapter.Update(DXSchedulerDataset.Tables("Appointments"))
            DXSchedulerDataset.AcceptChanges()
            SETEAR_NRO_PAÑOS()

            ' After a save the table stamp moves ahead, so a process whose ini stamp is older sees
            ' the gap and reloads. This machine's own ini gets the same value, so it sees no gap.
            SETEAR_ULTIMO_REFRESCO()

        Catch
            MsgBox(Err.Description)
            MsgBox("OnApptChangedInsertedDeleted Error")

            Return
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the data layer from scratch: a new dataset, connection and adapters, then rebinds
    ''' the storage. Calling it again, as Refrescar_Click does, replaces the previous data.
    ''' </summary>
    Private Sub INICIAR_CALENDARIO()
        Dim scb As SqlCommandBuilder, selectCommand As String
        Dim selectCommand2 As String

        SchedulerStorage1.Appointments.ResourceSharing = True
        SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = UsedAppointmentType.None
        SchedulerControl1.OptionsCustomization.AllowInplaceEditor = UsedAppointmentType.None
        SchedulerControl1.OptionsCustomization.AllowAppointmentCreate = CType(5, UsedAppointmentType)

        DXSchedulerDataset = New DataSet()

        ' Only the 500 appointments with the highest UniqueID are loaded; older ones do not appear
        ' in the calendar.
        selectCommand = "SELECT TOP 500 * FROM Appointments ORDER BY UniqueID DESC"
        selectCommand2 = "SELECT * FROM resources"
        DXSchedulerConn = New SqlConnection(CadenaConexionSQLWindows)

        DXSchedulerConn.Open()
        AppointmentDataAdapter = New SqlDataAdapter(selectCommand, DXSchedulerConn)
        AddHandler AppointmentDataAdapter.RowUpdated, AddressOf AppointmentDataAdapter_RowUpdated
        AppointmentDataAdapter.Fill(DXSchedulerDataset, "Appointments")

        ResourceDataAdapter = New SqlDataAdapter(selectCommand2, DXSchedulerConn)
        ResourceDataAdapter.Fill(DXSchedulerDataset, "Resources")

        MapAppointmentData()
        MapResourceData()

        ' The command builder derives the insert, update and delete statements from the
        ' appointment select. Update and delete need a key or unique column in its result.
        scb = New SqlCommandBuilder(AppointmentDataAdapter)

        AppointmentDataAdapter.InsertCommand = scb.GetInsertCommand()
        AppointmentDataAdapter.DeleteCommand = scb.GetDeleteCommand()
        AppointmentDataAdapter.UpdateCommand = scb.GetUpdateCommand()

        ' The adapters reopen the connection themselves on later Update calls.
        DXSchedulerConn.Close()

        ' Binding comes last, after the mappings, so the storage reads columns by the mapped
        ' names.
        SchedulerStorage1.Appointments.DataSource = DXSchedulerDataset
        SchedulerStorage1.Appointments.DataMember = "Appointments"
        SchedulerStorage1.Resources.DataSource = DXSchedulerDataset
        SchedulerStorage1.Resources.DataMember = "Resources"

    End Sub

    ''' <summary>
    ''' Shows the week number for the first date selected in the navigator. Weeks start on Sunday,
    ''' the first full week counts as week 1, and one is added. A raw week of 10 shows 11; a raw 52
    ''' gives 53, which is shown as 1.
    ''' </summary>
    Private Sub SETEAR_NRO_SEMANA_ACTUAL()
        Dim calendario As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim numeroSemana As Integer = calendario.Calendar.GetWeekOfYear(DateNavigator1.Selection(0), Globalization.CalendarWeekRule.FirstFullWeek, DayOfWeek.Sunday) + 1

        If numeroSemana = 53 Then
            numeroSemana = 1

        End If

        lblNroSemana.Text = numeroSemana.ToString

    End Sub

    ''' <summary>
    ''' Manual and timer-driven reload: it rebinds the data, recomputes the labels and shows the
    ''' server time of the reload.
    ''' </summary>
    Private Sub Refrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Refrescar.Click

        INICIAR_CALENDARIO()
        SETEAR_NRO_SEMANA_ACTUAL()

        SETEAR_NRO_PAÑOS()

        Dim f As FuncionesGenerales = New FuncionesGenerales
        ULT_ACTUALIZACION.Text = "Ult.Act: " & f.DEVOLVER_FECHA_SERVER(True)
        f = Nothing

    End Sub

    ''' <summary>
    ''' Counts ticks only while Refrescar is visible and SegundosRefresco is not zero. On every
    ''' SegundosRefresco-th counted tick it compares the local ini stamp with the TURNOS stamp in
    ''' REFRESCOS; with REF_TUR 30, the check runs on the 30th counted tick.
    ''' </summary>
    Private Sub TimerREFRESH_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerREFRESH.Tick
        Dim ultimo As Date, refresco As Date
        Dim Archivo

        If Not Refrescar.Visible Then

            Exit Sub

        End If

        If SegundosRefresco = 0 Then

            Exit Sub

        End If

        IntervaloSegundos = IntervaloSegundos + 1

        If IntervaloSegundos >= SegundosRefresco Then

            Dim f As FuncionesGenerales = New FuncionesGenerales

            Archivo = New ArchivosIni(PathPRG & "config.ini")
            ' The literal is the value used when the ini has no stamp yet.
            ultimo = Archivo.GetString("CLOCK", "ULTIMO", "01/01/2013 00:00:00")
            refresco = DEVOLUCION_PRIMARIA_SQL("Select NOMBRE,ULTIMO from [REFRESCOS] where NOMBRE='TURNOS'", "ULTIMO")

            ' Reloads only if the table stamp is more than 2 seconds after the local stamp. Local
            ' 10:00:00 and table 10:00:05 give 5 and reload; table 10:00:02 gives 2 and does not.
            ' Both stamps then get the same server time, so the next check sees no gap until the
            ' table moves again.
            If DateDiff(DateInterval.Second, ultimo, refresco) > 2 Then
                Me.Refrescar_Click(Nothing, Nothing)
                If Not EJECUTAR_SQL("update [REFRESCOS] set ULTIMO='" & f.DEVOLVER_FECHA_SERVER(True) & "' where NOMBRE='TURNOS'") Then Stop
                Archivo.WriteString("CLOCK", "ULTIMO", f.DEVOLVER_FECHA_SERVER(True))
            End If

            f = Nothing
            Archivo = Nothing
            IntervaloSegundos = 0
        End If
    End Sub

    Private Sub SchedulerControl1_AppointmentDrop(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentDragEventArgs) Handles SchedulerControl1.AppointmentDrop
        Refrescar.Visible = True

    End Sub

    ''' <summary>
    ''' Rejects a booking when the week's booked paños, without the current budget, plus PañosNuevos
    ''' exceed PañosPermitidos. With limit 40 and 35 booked, 6 new gives 41 and is rejected, while 5
    ''' gives 40 and passes. CInt(IdPre) needs a numeric IdPre, which holds because the caller tests
    ''' CancelaCambiosTurno first.
    ''' </summary>
    Private Function CONTROL_PAÑOS(ByVal PañosNuevos As Double) As Boolean


        If PañosPermitidos < DEVOLUCION_NRO_PAÑOS_SIN_PRE_ACTUAL(SchedulerControl1.SelectedInterval.Start, lblNroSemana.Text, CInt(IdPre)) + PañosNuevos Then

            DevExpress.XtraEditors.XtraMessageBox.Show("El número de paños por semana es superado, cambie la cantidad de paños y reintente la operación.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes one server time to both the TURNOS row and the local ini, so this machine's timer
    ''' sees no gap for its own change.
    ''' </summary>
    Public Sub SETEAR_ULTIMO_REFRESCO()
        Dim ultimo As Date
        Dim Archivo
        Dim f As FuncionesGenerales

        f = New FuncionesGenerales

        Archivo = New ArchivosIni(PathPRG & "config.ini")

        ultimo = f.DEVOLVER_FECHA_SERVER(True)
        If Not EJECUTAR_SQL("update [REFRESCOS] set ULTIMO='" & ultimo & "' where NOMBRE='TURNOS'") Then Stop

        Archivo.WriteString("CLOCK", "ULTIMO", ultimo)

        f = Nothing
        Archivo = Nothing

    End Sub

    Private Sub SchedulerStorage1_FilterAppointment(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectCancelEventArgs) Handles SchedulerStorage1.FilterAppointment

    End Sub

    ''' <summary>
    ''' When the selected interval ends before the server's current time, the user must confirm, and
    ''' answering No blocks the creation. Otherwise e.Allow keeps the value the control supplied.
    ''' </summary>
    Private Sub SchedulerControl1_AllowAppointmentCreate(ByVal sender As Object, ByVal e As AppointmentOperationEventArgs) Handles SchedulerControl1.AllowAppointmentCreate

        Dim f As FuncionesGenerales

        f = New FuncionesGenerales

        If SchedulerControl1.SelectedInterval.End < f.DEVOLVER_FECHA_SERVER(True) Then

            If DevExpress.XtraEditors.XtraMessageBox.Show("Atención: El turno ingresado corresponde a una fecha anterior a la fecha actual, desea continuar?", "Validación", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then

                e.Allow = False

            Else

                e.Allow = True

            End If


        End If

        f = Nothing

    End Sub

    Private Sub SchedulerControl1_AllowAppointmentCopy(ByVal sender As Object, ByVal e As AppointmentOperationEventArgs) Handles SchedulerControl1.AllowAppointmentCopy
        ' Copying is refused in every case, on top of the copy option set in INICIAR_CALENDARIO.
        e.Allow = False
    End Sub


    ''' <summary>
    ''' Paints light green every appointment whose IdVehiculo equals the vehicle selected on
    ''' Presupuestos. Both sides are concatenated with "", so Nothing becomes an empty string. With
    ''' no vehicle selected, appointments that lack IdVehiculo match and are highlighted.
    ''' </summary>
    Private Sub SchedulerControl1_AppointmentViewInfoCustomizing(ByVal sender As Object, ByVal e As AppointmentViewInfoCustomizingEventArgs) Handles SchedulerControl1.AppointmentViewInfoCustomizing

        Dim Porciones As String

        Dim vViewInfo As DevExpress.XtraScheduler.Drawing.AppointmentViewInfo

        vViewInfo = e.ViewInfo

        '1)Obtengo el valor de los appointment cuyo "IdVehiculo" está seleccionado en el GridLookUpEditVEHICULO
        Porciones = "" & vViewInfo.Appointment.CustomFields("IdVehiculo")

        'SELECCIONAR VEHICULO
        If Porciones = "" & Presupuestos.GridLookUpEditVEHICULOS.EditValue Then

            vViewInfo.Appearance.Options.UseBackColor = True
            vViewInfo.Appearance.BackColor = Color.LightGreen

        End If

    End Sub

    Private Sub DateNavigator1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateNavigator1.MouseDown

        If EsNroSemana Then

        End If

    End Sub

    ''' <summary>
    ''' EsNroSemana comes from a fixed hit-type comparison. The week and paños labels are recomputed
    ''' on every move, so they follow the navigator selection.
    ''' </summary>
    Private Sub DateNavigator1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateNavigator1.MouseMove
        Dim ci As DevExpress.XtraEditors.Calendar.CalendarHitInfo

        ci = DateNavigator1.GetHitInfo(e)
        EsNroSemana = (ci.InfoType = 7)

        SETEAR_NRO_SEMANA_ACTUAL()
        SETEAR_NRO_PAÑOS()

    End Sub

    ''' <summary>
    ''' Shows the limit and the count for the selected navigator date. LabelLIMITE is shown only
    ''' when the count strictly exceeds the limit: with limit 40, a count of 40 hides it and 41
    ''' shows it. Returns False in the exceeded case.
    ''' </summary>
    Private Function SETEAR_NRO_PAÑOS() As Boolean

        ' The number is converted implicitly to label text.
        lblMaxPaños.Text = PañosPermitidos

        If PañosPermitidos < DEVOLUCION_NRO_PAÑOS2(DateNavigator1.Selection(0).Date) Then

            LabelLIMITE.Visible = True
            LabelLIMITE.Refresh()

            lblNroPaños.Text = DEVOLUCION_NRO_PAÑOS2(DateNavigator1.Selection(0).Date).ToString

            Return False

        Else

            LabelLIMITE.Visible = False
            LabelLIMITE.Refresh()

            lblNroPaños.Text = DEVOLUCION_NRO_PAÑOS2(DateNavigator1.Selection(0).Date).ToString

            Return True

        End If
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by their exact caption text.
        Select Case e.Button.Caption

            Case "(F12) Salir"

                CERRAR()

        End Select

    End Sub

    Private Sub CERRAR()

        ' The flag must be set before Close so that Turnos_FormClosing does not cancel it.
        m_cancelar = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs when the control starts a new appointment. When the hit test matches the expected cell
    ''' type, it stores the date, hour and minute of the cell under the mouse in shared variables;
    ''' otherwise they keep their earlier values. It then sets IdPre and the CancelaCambiosTurno
    ''' flag that EditAppointmentFormShowing reads next.
    ''' </summary>
    Private Sub SchedulerControl1_InitNewAppointment(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentEventArgs) Handles SchedulerControl1.InitNewAppointment

        Dim mClickedDate As Date

        Dim mPoint As System.Drawing.Point

        Dim ViewInfo As DevExpress.XtraScheduler.Drawing.SchedulerHitInfo

        ' CalcHitInfo expects control coordinates, so the screen mouse position is converted
        ' first.
        mPoint = SchedulerControl1.PointToClient(MousePosition)

        ViewInfo = SchedulerControl1.ActiveView.ViewInfo.CalcHitInfo(mPoint, True)

        If ViewInfo.HitTest = CType(2, DevExpress.XtraScheduler.Drawing.SchedulerHitTest) Then

            mClickedDate = ViewInfo.ViewInfo.Interval.Start.Date
            mFechaTurno = mClickedDate
            mHoraTurno = ViewInfo.ViewInfo.Interval.Start.Hour
            mMinutosTurno = ViewInfo.ViewInfo.Interval.Start.Minute

        End If

        IdPre = BUSCAR_ID_PRE(Presupuestos.txtNroTalonario.Text, Presupuestos.txtNroComprobante.Text)
        ' A budget that is not found (deleted meanwhile, or a failed lookup: "...") gets no appointment.
        If IdPre = "..." Then CancelaCambiosTurno = True : Exit Sub

        ' A budget keeps a single appointment: an existing one is deleted from the database
        ' directly, then the new one is assigned. This branch leaves Refrescar visible.
        If CANTIDAD_REGISTROS("Select ID_PRE from [Appointments] where ID_PRE=" & IdPre) > 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("El presupuesto ya fué asignado a un turno en el calendario, el mismo se eliminará para asignar el nuevo turno.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            EJECUTAR_SQL("Delete from [Appointments] where ID_PRE=" & IdPre)
            ' The new appointment is still assigned: the assign form opens next.
            CancelaCambiosTurno = False

            Exit Sub

        End If

        Refrescar.Visible = False
        CancelaCambiosTurno = False


    End Sub

    ''' <summary>
    ''' Replaces the built-in edit form with AsignarTurno. If creation was cancelled or the paños
    ''' check fails, the built-in form is suppressed and the flag cleared. Otherwise it sets
    ''' msTurnoCalendario to -1 and shows the dialog. It then writes the Label of the budget's
    ''' appointment from the SUCURSALES row for the chosen calendar, logs the event and reloads.
    ''' </summary>
    Private Sub SchedulerControl1_EditAppointmentFormShowing(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentFormEventArgs) Handles SchedulerControl1.EditAppointmentFormShowing
        'PARA GUARDAR
        Dim sc As DevExpress.XtraScheduler.SchedulerControl

        Dim f As AsignarTurno

        ' OrElse skips CONTROL_PAÑOS while the flag is set, which is the case when IdPre is "...".
        ' txtNroPaños.Text is converted implicitly to Double.
        If CancelaCambiosTurno OrElse Not CONTROL_PAÑOS(Presupuestos.txtNroPaños.Text) Then
            e.Handled = True
            AsignarTurno.Dispose()
            CancelaCambiosTurno = False
            Exit Sub
        End If

        msTurnoCalendario = -1

        sc = CType(sender, DevExpress.XtraScheduler.SchedulerControl)
        f = New AsignarTurno
        f.Agenda = sc

        Try

            e.DialogResult = f.ShowDialog()

            ' A True flag after the dialog ends the handler without writing, logging or reloading.
            If CancelaCambiosTurno Then e.Handled = True : CancelaCambiosTurno = False : Exit Sub

            SETEAR_NRO_SEMANA_ACTUAL()
            SETEAR_NRO_PAÑOS()

            'PISAR DATOS EN TABLAS APP

            If Not EJECUTAR_SQL("update [Appointments] set Label='" & DEVOLUCION_PRIMARIA("SUCURSALES", "ID_SUCURSAL", "CALENDARIO", msTurnoCalendario, False) & "' where ID_PRE=" & IdPre) Then Stop

            INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text, "Se asignó Turno")

            ' Handled stops the control's own form; the flag stays True after a completed
            ' assignment.
            e.Handled = True
            CancelaCambiosTurno = True

            Refrescar_Click(Nothing, Nothing)

        Finally
            ' Runs on every path: it disposes the dialog and hides Refrescar, which pauses the
            ' timer until the scheduler gets focus again.
            f.Dispose()

            Refrescar.Visible = False

        End Try

    End Sub

    Private Sub SchedulerControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedulerControl1.DoubleClick

        MsgBox("hhh")

    End Sub

End Class
