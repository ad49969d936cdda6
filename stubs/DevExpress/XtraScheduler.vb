' Stand-in for DevExpress.XtraScheduler and DevExpress.XtraScheduler.Drawing (DevExpress
' WinForms): appointments read from and written to the storage's data source through its
' mappings, a day / work-week view drawn plainly, and the date navigator. The view raises the
' appointment events the program handles when the user creates, opens, drags or deletes one.
Imports System.Collections.ObjectModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler.Drawing

Namespace DevExpress.XtraScheduler

    Public Enum AppointmentType
        Normal
        Pattern
        Occurrence
        ChangedOccurrence
        DeletedOccurrence
    End Enum

    Public Enum AppointmentStatusType
        Free
        Tentative
        Busy
        OutOfOffice
        WorkingElsewhere
        Custom
    End Enum

    Public Enum UsedAppointmentType
        None
        Recurring
        NonRecurring
        All
        Custom
    End Enum

    Public Enum AllowDisplayAppointmentForm
        Auto
        Always
        Never
    End Enum

    Public Enum SchedulerMenuItemId
        Custom
        NewAppointment
        NewAllDayEvent
        NewRecurringAppointment
        NewRecurringEvent
        OpenAppointment
        DeleteAppointment
        SwitchViewMenu
        DayView
        WorkWeekView
        WeekView
        MonthView
        TimelineView
        GotoToday
    End Enum

    ''' <summary>
    ''' Only Day and WorkWeek exist in this stub, so ActiveViewType can name no other view, unlike
    ''' DevExpress, whose enum also has Week, Month and Timeline among others.
    ''' </summary>
    Public Enum SchedulerViewType
        Day
        WorkWeek
    End Enum

    ''' <summary>A span of time.</summary>
    Public Class TimeInterval
        Public Sub New()
        End Sub

        Public Sub New(start As Date, [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public Property Start As Date

        Public Property [End] As Date

        Public Property Duration As TimeSpan
            Get
                Return [End] - Start
            End Get
            Set(value As TimeSpan)
                Try
                    [End] = Start + value
                Catch ex As ArgumentOutOfRangeException
                    [End] = Date.MaxValue
                End Try
            End Set
        End Property

        Public Function IntersectsWith(other As TimeInterval) As Boolean
            Return other IsNot Nothing AndAlso Start < other.End AndAlso other.Start < [End]
        End Function

        Public Function Contains(d As Date) As Boolean
            Return d >= Start AndAlso d < [End]
        End Function
    End Class

    ''' <summary>A span of the day (time rulers, visible and work time).</summary>
    Public Class TimeOfDayInterval
        Public Sub New(start As TimeSpan, [end] As TimeSpan)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public Property Start As TimeSpan
        Public Property [End] As TimeSpan
    End Class

    Public Class AppointmentLabel
        Public Sub New()
        End Sub

        Public Sub New(color As Color, displayName As String)
            Me.Color = color
            Me.DisplayName = displayName
            Me.MenuCaption = displayName
        End Sub

        Public Sub New(color As Color, displayName As String, menuCaption As String)
            Me.New(color, displayName)
            Me.MenuCaption = menuCaption
        End Sub

        Public Property Color As Color
        Public Property DisplayName As String = ""
        Public Property MenuCaption As String = ""
    End Class

    Public Class AppointmentStatus
        Public Sub New()
        End Sub

        Public Sub New(type As AppointmentStatusType, color As Color, displayName As String, menuCaption As String)
            Me.Type = type
            Me.Color = color
            Me.DisplayName = displayName
            Me.MenuCaption = menuCaption
        End Sub

        Public Property Type As AppointmentStatusType
        Public Property Color As Color
        Public Property DisplayName As String = ""
        Public Property MenuCaption As String = ""
    End Class

    Public Class AppointmentLabelCollection
        Inherits List(Of AppointmentLabel)
    End Class

    Public Class AppointmentStatusCollection
        Inherits List(Of AppointmentStatus)
    End Class

    Public Class AppointmentCustomFieldMapping
        Public Sub New(name As String, member As String)
            Me.Name = name
            Me.Member = member
        End Sub

        Public Property Name As String
        Public Property Member As String
    End Class

    Public Class AppointmentCustomFieldMappingCollection
        Inherits List(Of AppointmentCustomFieldMapping)

        Friend Function MemberOf(name As String) As String
            For Each m In Me
                If String.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase) Then Return m.Member
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Data source columns of the appointments' properties.</summary>
    Public Class AppointmentMappingInfo
        Public Property AllDay As String = ""
        Public Property Description As String = ""
        Public Property [End] As String = ""
        Public Property Label As String = ""
        Public Property Location As String = ""
        Public Property RecurrenceInfo As String = ""
        Public Property ReminderInfo As String = ""
        Public Property ResourceId As String = ""
        Public Property Start As String = ""
        Public Property Status As String = ""
        Public Property Subject As String = ""
        Public Property Type As String = ""

        Friend Function MemberOf(prop As String) As String
            Select Case prop
                Case "AllDay" : Return AllDay
                Case "Description" : Return Description
                Case "End" : Return [End]
                Case "LabelId" : Return Label
                Case "Location" : Return Location
                Case "ResourceId" : Return ResourceId
                Case "Start" : Return Start
                Case "StatusId" : Return Status
                Case "Subject" : Return Subject
                Case "Type" : Return Type
                Case Else : Return ""
            End Select
        End Function
    End Class

    Public Class ResourceMappingInfo
        Public Property Id As String = ""
        Public Property Caption As String = ""
    End Class

    ''' <summary>An appointment's custom fields by name (stored in the mapped columns when bound).</summary>
    Public Class CustomFieldCollection
        Private ReadOnly mOwner As Appointment

        Friend Sub New(owner As Appointment)
            mOwner = owner
        End Sub

        Default Public Property Item(name As String) As Object
            Get
                Return mOwner.GetField("#" & name)
            End Get
            Set(value As Object)
                mOwner.SetField("#" & name, value)
            End Set
        End Property
    End Class

    ''' <summary>An appointment. When it belongs to a storage bound to a table, each property reads
    ''' and writes its mapped column, and a change raises the storage's AppointmentsChanged.</summary>
    Public Class Appointment
        Private ReadOnly mValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend Storage As AppointmentStorage
        Friend Row As DataRow

        Public Sub New()
            CustomFields = New CustomFieldCollection(Me)
            mValues("Start") = Date.Today
            mValues("End") = Date.Today.AddMinutes(30)
            mValues("Type") = AppointmentType.Normal
        End Sub

        Public Sub New(type As AppointmentType)
            Me.New()
            mValues("Type") = type
        End Sub

        Public ReadOnly Property CustomFields As CustomFieldCollection

        ''' <summary>The column a property or custom field ("#name") is stored in, or Nothing.</summary>
        Private Function ColumnOf(key As String) As String
            If Row Is Nothing OrElse Storage Is Nothing Then Return Nothing
            Dim member = If(key.StartsWith("#"), Storage.CustomFieldMappings.MemberOf(key.Substring(1)), Storage.Mappings.MemberOf(key))
            If String.IsNullOrEmpty(member) OrElse Not Row.Table.Columns.Contains(member) Then Return Nothing
            Return member
        End Function

        Friend Function GetField(key As String) As Object
            Dim col = ColumnOf(key)
            If col IsNot Nothing AndAlso Row.RowState <> DataRowState.Deleted AndAlso Row.RowState <> DataRowState.Detached Then
                ' An empty column reads as DBNull for a custom field (its text is ""), as
                ' Nothing for the appointment's own properties.
                Dim v = Row(col)
                If IsDBNull(v) AndAlso Not key.StartsWith("#") Then Return Nothing
                Return v
            End If
            Dim o As Object = Nothing
            mValues.TryGetValue(key, o)
            Return o
        End Function

        Friend Sub SetField(key As String, value As Object)
            Dim col = ColumnOf(key)
            If col IsNot Nothing Then
                Dim v = ListHelper.ConvertTo(value, Row.Table.Columns(col).DataType)
                If Object.Equals(Row(col), v) Then Return
                Dim r = Row
                Storage.WithWriting(Sub() r(col) = v)
            Else
                mValues(key) = value
            End If
            If mUpdateLevel > 0 Then
                mChangedInUpdate = True
            ElseIf Storage IsNot Nothing Then
                Storage.OnAppointmentChanged(Me)
            End If
        End Sub

        ''' <summary>Keeps the row's values in the appointment and lets go of the row (before
        ''' the row is deleted).</summary>
        Friend Sub Detach()
            If Row Is Nothing Then Return
            For Each key In {"Subject", "Description", "Location", "Start", "End", "AllDay", "LabelId", "StatusId", "ResourceId", "Type"}
                mValues(key) = GetField(key)
            Next
            If Storage IsNot Nothing Then
                For Each m In Storage.CustomFieldMappings
                    mValues("#" & m.Name) = GetField("#" & m.Name)
                Next
            End If
            Row = Nothing
        End Sub

        ''' <summary>Writes every value held so far into the bound row (when it is added).</summary>
        Friend Sub CopyValuesToRow()
            For Each kv In mValues.ToList()
                Dim col = ColumnOf(kv.Key)
                If col Is Nothing OrElse kv.Value Is Nothing Then Continue For
                Dim v As Object = kv.Value
                If TypeOf v Is [Enum] Then v = CInt(v)
                Row(col) = ListHelper.ConvertTo(v, Row.Table.Columns(col).DataType)
            Next
        End Sub

        Private Function GetDate(key As String) As Date
            Dim v = GetField(key)
            If TypeOf v Is Date Then Return DirectCast(v, Date)
            If v IsNot Nothing AndAlso IsDate(v) Then Return CDate(v)
            Return Date.MinValue
        End Function

        Private Function GetText(key As String) As String
            Dim v = GetField(key)
            Return If(v Is Nothing, "", v.ToString())
        End Function

        Public Property Subject As String
            Get
                Return GetText("Subject")
            End Get
            Set(value As String)
                SetField("Subject", value)
            End Set
        End Property

        Public Property Description As String
            Get
                Return GetText("Description")
            End Get
            Set(value As String)
                SetField("Description", value)
            End Set
        End Property

        Public Property Location As String
            Get
                Return GetText("Location")
            End Get
            Set(value As String)
                SetField("Location", value)
            End Set
        End Property

        Public Property Start As Date
            Get
                Return GetDate("Start")
            End Get
            Set(value As Date)
                SetField("Start", value)
            End Set
        End Property

        Public Property [End] As Date
            Get
                Return GetDate("End")
            End Get
            Set(value As Date)
                SetField("End", value)
            End Set
        End Property

        Public Property Duration As TimeSpan
            Get
                Return [End] - Start
            End Get
            Set(value As TimeSpan)
                [End] = Start + value
            End Set
        End Property

        Public Property AllDay As Boolean
            Get
                Dim v = GetField("AllDay")
                Return v IsNot Nothing AndAlso CBool(v)
            End Get
            Set(value As Boolean)
                SetField("AllDay", value)
            End Set
        End Property

        Public Property LabelId As Integer
            Get
                Dim v = GetField("LabelId")
                Return If(v Is Nothing OrElse Not IsNumeric(v), 0, CInt(v))
            End Get
            Set(value As Integer)
                SetField("LabelId", value)
            End Set
        End Property

        Public Property StatusId As Integer
            Get
                Dim v = GetField("StatusId")
                Return If(v Is Nothing OrElse Not IsNumeric(v), 0, CInt(v))
            End Get
            Set(value As Integer)
                SetField("StatusId", value)
            End Set
        End Property

        Public Property ResourceId As Object
            Get
                Return GetField("ResourceId")
            End Get
            Set(value As Object)
                SetField("ResourceId", value)
            End Set
        End Property

        Public ReadOnly Property Type As AppointmentType
            Get
                Dim v = GetField("Type")
                If v Is Nothing OrElse Not IsNumeric(v) Then Return AppointmentType.Normal
                Return CType(CInt(v), AppointmentType)
            End Get
        End Property

        ''' <summary>Changed occurrences of a recurring appointment (the stand-in keeps none).</summary>
        Public Function GetExceptions() As AppointmentBaseCollection
            Return New AppointmentBaseCollection
        End Function

        Private mUpdateLevel As Integer
        Private mChangedInUpdate As Boolean

        ''' <summary>Changes until EndUpdate raise one AppointmentsChanged.</summary>
        Public Sub BeginUpdate()
            mUpdateLevel += 1
        End Sub

        Public Sub EndUpdate()
            mUpdateLevel = Math.Max(0, mUpdateLevel - 1)
            If mUpdateLevel = 0 AndAlso mChangedInUpdate Then
                mChangedInUpdate = False
                If Storage IsNot Nothing Then Storage.OnAppointmentChanged(Me)
            End If
        End Sub

        Public Sub Delete()
            If Storage IsNot Nothing Then Storage.Remove(Me)
        End Sub
    End Class

    Public Class AppointmentBaseCollection
        Inherits List(Of Appointment)
    End Class

    Public Class AppointmentCollection
        Inherits AppointmentBaseCollection
    End Class

    Public Class Resource
        Public Property Id As Object
        Public Property Caption As String = ""
    End Class

    Public Class ResourceStorage
        Private ReadOnly mOwner As SchedulerStorage
        Private mDataSource As Object
        Private mDataMember As String = ""

        Friend Sub New(owner As SchedulerStorage)
            mOwner = owner
        End Sub

        Public ReadOnly Property Mappings As New ResourceMappingInfo
        Public ReadOnly Property Items As New List(Of Resource)

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Reload()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(value As String)
                mDataMember = If(value, "")
                Reload()
            End Set
        End Property

        Private Sub Reload()
            Items.Clear()
            Dim list = ListHelper.GetList(mDataSource, mDataMember)
            If list Is Nothing Then Return
            For Each r In list
                Dim res As New Resource With {.Id = ListHelper.GetValue(r, Mappings.Id), .Caption = If(ListHelper.GetValue(r, Mappings.Caption), "").ToString()}
                Dim pe As New PersistentObjectCancelEventArgs(res)
                mOwner.RaiseFilterResource(pe)
                If Not pe.Cancel Then Items.Add(res)
            Next
        End Sub
    End Class

    ''' <summary>The appointments of a storage and their data source.</summary>
    Public Class AppointmentStorage
        Private ReadOnly mOwner As SchedulerStorage
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mTable As DataTable
        Private mWriting As Boolean

        Friend Sub New(owner As SchedulerStorage)
            mOwner = owner
        End Sub

        Public ReadOnly Property Mappings As New AppointmentMappingInfo
        Public ReadOnly Property CustomFieldMappings As New AppointmentCustomFieldMappingCollection
        Public ReadOnly Property Labels As New AppointmentLabelCollection
        Public ReadOnly Property Statuses As New AppointmentStatusCollection
        Public ReadOnly Property Items As New AppointmentCollection
        Public Property ResourceSharing As Boolean

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Reload()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(value As String)
                mDataMember = If(value, "")
                Reload()
            End Set
        End Property

        ''' <summary>Reads the appointments again from the data source's rows.</summary>
        Friend Sub Reload()
            If mTable IsNot Nothing Then RemoveHandler mTable.DefaultView.ListChanged, AddressOf Table_ListChanged
            mTable = Nothing
            Items.Clear()
            Dim src = mDataSource
            If TypeOf src Is DataSet Then
                Dim ds = DirectCast(src, DataSet)
                src = If(mDataMember <> "" AndAlso ds.Tables.Contains(mDataMember), ds.Tables(mDataMember), Nothing)
            ElseIf TypeOf src Is DataView Then
                src = DirectCast(src, DataView).Table
            End If
            mTable = TryCast(src, DataTable)
            If mTable IsNot Nothing Then
                For Each r As DataRow In mTable.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim a As New Appointment With {.Storage = Me, .Row = r}
                    Dim pe As New PersistentObjectCancelEventArgs(a)
                    mOwner.RaiseFilterAppointment(pe)
                    If Not pe.Cancel Then Items.Add(a)
                Next
                AddHandler mTable.DefaultView.ListChanged, AddressOf Table_ListChanged
            End If
            mOwner.OnChanged()
        End Sub

        Private Sub Table_ListChanged(sender As Object, e As ListChangedEventArgs)
            If mWriting Then Return
            Dim ce As New CancelListChangedEventArgs(e.ListChangedType, e.NewIndex, e.OldIndex)
            mOwner.RaiseAppointmentCollectionAutoReloading(ce)
            If Not ce.Cancel Then Reload()
        End Sub

        ''' <summary>Adds an appointment (a new row of the data source when bound); raises
        ''' AppointmentsInserted.</summary>
        Public Function Add(apt As Appointment) As Integer
            apt.Storage = Me
            If mTable IsNot Nothing Then
                mWriting = True
                Try
                    Dim r = mTable.NewRow()
                    apt.Row = r
                    apt.CopyValuesToRow()
                    mTable.Rows.Add(r)
                Finally
                    mWriting = False
                End Try
            End If
            Items.Add(apt)
            mOwner.RaiseInserted(apt)
            Return Items.Count - 1
        End Function

        ''' <summary>Removes an appointment (deletes its row when bound) unless AppointmentDeleting
        ''' cancels it; raises AppointmentsDeleted.</summary>
        Public Sub Remove(apt As Appointment)
            If Not Items.Contains(apt) Then Return
            Dim pe As New PersistentObjectCancelEventArgs(apt)
            mOwner.RaiseAppointmentDeleting(pe)
            If pe.Cancel Then Return
            Items.Remove(apt)
            If apt.Row IsNot Nothing AndAlso apt.Row.RowState <> DataRowState.Deleted AndAlso apt.Row.RowState <> DataRowState.Detached Then
                Dim r = apt.Row
                apt.Detach()
                mWriting = True
                Try
                    r.Delete()
                Finally
                    mWriting = False
                End Try
            End If
            mOwner.RaiseDeleted(apt)
        End Sub

        Friend Sub OnAppointmentChanged(apt As Appointment)
            If Not Items.Contains(apt) Then Return
            mOwner.RaiseChanged(apt)
        End Sub

        Friend Function WithWriting(action As Action) As Boolean
            mWriting = True
            Try
                action()
            Finally
                mWriting = False
            End Try
            Return True
        End Function
    End Class

    Public Class PersistentObjectCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(obj As Object)
            Me.Object = obj
        End Sub

        Public ReadOnly Property [Object] As Object
    End Class

    Public Delegate Sub PersistentObjectCancelEventHandler(sender As Object, e As PersistentObjectCancelEventArgs)

    Public Class PersistentObjectsEventArgs
        Inherits EventArgs

        Public Sub New(objects As IList)
            Me.Objects = objects
        End Sub

        Public ReadOnly Property Objects As IList
    End Class

    Public Delegate Sub PersistentObjectsEventHandler(sender As Object, e As PersistentObjectsEventArgs)

    Public Class CancelListChangedEventArgs
        Inherits ListChangedEventArgs

        Public Sub New(listChangedType As ListChangedType, newIndex As Integer, oldIndex As Integer)
            MyBase.New(listChangedType, newIndex, oldIndex)
        End Sub

        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub CancelListChangedEventHandler(sender As Object, e As CancelListChangedEventArgs)

    ''' <summary>The storage of a scheduler: appointments and resources with their data sources.</summary>
    Public Class SchedulerStorage
        Inherits Component
        Implements ISupportInitialize

        Private mUpdating As Integer

        Public Sub New()
            Appointments = New AppointmentStorage(Me)
            Resources = New ResourceStorage(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Appointments As AppointmentStorage
        Public ReadOnly Property Resources As ResourceStorage

        Public Event AppointmentsInserted As PersistentObjectsEventHandler
        Public Event AppointmentsChanged As PersistentObjectsEventHandler
        Public Event AppointmentsDeleted As PersistentObjectsEventHandler
        Public Event AppointmentDeleting As PersistentObjectCancelEventHandler
        Public Event FilterAppointment As PersistentObjectCancelEventHandler
        Public Event FilterResource As PersistentObjectCancelEventHandler
        Public Event AppointmentCollectionAutoReloading As CancelListChangedEventHandler
        ''' <summary>
        ''' This stub never raises this event: ResourceStorage does not watch its data source, so
        ''' resources are read again only when DataSource or DataMember is set. DevExpress reloads
        ''' resources when their list changes and raises this event first.
        ''' </summary>
        Public Event ResourceCollectionAutoReloading As CancelListChangedEventHandler
        Friend Event StorageChanged As EventHandler

        Public Function CreateAppointment(type As AppointmentType) As Appointment
            Return New Appointment(type)
        End Function

        Public Sub BeginUpdate()
            mUpdating += 1
        End Sub

        Public Sub EndUpdate()
            mUpdating = Math.Max(0, mUpdating - 1)
            If mUpdating = 0 Then OnChanged()
        End Sub

        Friend Sub OnChanged()
            If mUpdating = 0 Then RaiseEvent StorageChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseInserted(apt As Appointment)
            RaiseEvent AppointmentsInserted(Me, New PersistentObjectsEventArgs(New Appointment() {apt}))
            OnChanged()
        End Sub

        Friend Sub RaiseChanged(apt As Appointment)
            RaiseEvent AppointmentsChanged(Me, New PersistentObjectsEventArgs(New Appointment() {apt}))
            OnChanged()
        End Sub

        Friend Sub RaiseDeleted(apt As Appointment)
            RaiseEvent AppointmentsDeleted(Me, New PersistentObjectsEventArgs(New Appointment() {apt}))
            OnChanged()
        End Sub

        Friend Sub RaiseAppointmentDeleting(e As PersistentObjectCancelEventArgs)
            RaiseEvent AppointmentDeleting(Me, e)
        End Sub

        Friend Sub RaiseFilterAppointment(e As PersistentObjectCancelEventArgs)
            RaiseEvent FilterAppointment(Me, e)
        End Sub

        Friend Sub RaiseFilterResource(e As PersistentObjectCancelEventArgs)
            RaiseEvent FilterResource(Me, e)
        End Sub

        Friend Sub RaiseAppointmentCollectionAutoReloading(e As CancelListChangedEventArgs)
            RaiseEvent AppointmentCollectionAutoReloading(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' -------- event arguments of the scheduler control --------

    Public Class AppointmentEventArgs
        Inherits EventArgs

        Public Sub New(apt As Appointment)
            Me.Appointment = apt
        End Sub

        Public ReadOnly Property Appointment As Appointment
    End Class

    Public Delegate Sub AppointmentEventHandler(sender As Object, e As AppointmentEventArgs)

    Public Class AppointmentOperationEventArgs
        Inherits AppointmentEventArgs

        Public Sub New(apt As Appointment)
            MyBase.New(apt)
        End Sub

        Public Property Allow As Boolean = True
        Public Property Recurring As Boolean
    End Class

    Public Delegate Sub AppointmentOperationEventHandler(sender As Object, e As AppointmentOperationEventArgs)

    Public Class AppointmentConflictEventArgs
        Inherits AppointmentEventArgs

        Public Sub New(apt As Appointment, interval As TimeInterval, conflicts As AppointmentBaseCollection)
            MyBase.New(apt)
            Me.Interval = interval
            Me.Conflicts = conflicts
        End Sub

        Public ReadOnly Property Interval As TimeInterval
        Public ReadOnly Property Conflicts As AppointmentBaseCollection
    End Class

    Public Delegate Sub AppointmentConflictEventHandler(sender As Object, e As AppointmentConflictEventArgs)

    Public Class AppointmentDragEventArgs
        Inherits EventArgs

        Public Sub New(source As Appointment, edited As TimeInterval)
            Me.SourceAppointment = source
            Me.HitInterval = edited
        End Sub

        Public ReadOnly Property SourceAppointment As Appointment
        Public ReadOnly Property HitInterval As TimeInterval
        Public Property Allow As Boolean = True
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub AppointmentDragEventHandler(sender As Object, e As AppointmentDragEventArgs)

    Public Class AppointmentDisplayTextEventArgs
        Inherits AppointmentEventArgs

        Public Sub New(apt As Appointment, text As String, description As String)
            MyBase.New(apt)
            Me.Text = text
            Me.Description = description
        End Sub

        Public Property Text As String
        Public Property Description As String
    End Class

    Public Delegate Sub AppointmentDisplayTextEventHandler(sender As Object, e As AppointmentDisplayTextEventArgs)

    Public Class AppointmentFormEventArgs
        Inherits CancelEventArgs

        Public Sub New(apt As Appointment)
            Me.Appointment = apt
        End Sub

        Public ReadOnly Property Appointment As Appointment
        Public Property Handled As Boolean
        Public Property DialogResult As DialogResult = DialogResult.None
        Public Property [ReadOnly] As Boolean
    End Class

    Public Delegate Sub AppointmentFormEventHandler(sender As Object, e As AppointmentFormEventArgs)

    Public Class AppointmentViewInfoCustomizingEventArgs
        Inherits EventArgs

        Public Sub New(viewInfo As AppointmentViewInfo)
            Me.ViewInfo = viewInfo
        End Sub

        Public ReadOnly Property ViewInfo As AppointmentViewInfo
    End Class

    Public Delegate Sub AppointmentViewInfoCustomizingEventHandler(sender As Object, e As AppointmentViewInfoCustomizingEventArgs)

    ''' <summary>The scheduler's context menu before it shows; items may be removed.</summary>
    Public Class SchedulerPopupMenu
        Friend ReadOnly Ids As New List(Of SchedulerMenuItemId)

        Public Sub RemoveMenuItem(id As SchedulerMenuItemId)
            Ids.Remove(id)
        End Sub
    End Class

    Public Class PopupMenuShowingEventArgs
        Inherits CancelEventArgs

        Public Sub New(menu As SchedulerPopupMenu)
            Me.Menu = menu
        End Sub

        Public ReadOnly Property Menu As SchedulerPopupMenu
    End Class

    Public Delegate Sub PopupMenuShowingEventHandler(sender As Object, e As PopupMenuShowingEventArgs)

    ' -------- views --------

    Public Class TimeRuler
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class TimeRulerCollection
        Inherits Collection(Of TimeRuler)
    End Class

    Public Class SchedulerViewBase
        Friend ReadOnly Control As SchedulerControl

        Friend Sub New(control As SchedulerControl)
            Me.Control = control
            ViewInfo = New SchedulerViewInfo(control)
        End Sub

        Public ReadOnly Property ViewInfo As SchedulerViewInfo

        Public Sub LayoutChanged()
            Control.Invalidate()
        End Sub

        Public Sub SelectAppointment(apt As Appointment)
            Control.SelectAppointment(apt)
        End Sub
    End Class

    ''' <summary>Days split in half-hour rows between VisibleTime.Start and End.</summary>
    Public Class DayView
        Inherits SchedulerViewBase

        Friend Sub New(control As SchedulerControl)
            MyBase.New(control)
        End Sub

        Public ReadOnly Property TimeRulers As New TimeRulerCollection
        Public ReadOnly Property VisibleTime As New TimeOfDayInterval(TimeSpan.Zero, TimeSpan.FromHours(24))
        Public ReadOnly Property WorkTime As New TimeOfDayInterval(TimeSpan.FromHours(8), TimeSpan.FromHours(17))
        Public Property AllDayAreaScrollBarVisible As Boolean
    End Class

    Public Class WorkWeekView
        Inherits DayView

        Friend Sub New(control As SchedulerControl)
            MyBase.New(control)
        End Sub
    End Class

    Public Class SchedulerViewRepository
        Friend Sub New(control As SchedulerControl)
            DayView = New DayView(control)
            WorkWeekView = New WorkWeekView(control)
        End Sub

        Public ReadOnly Property DayView As DayView
        Public ReadOnly Property WorkWeekView As WorkWeekView
    End Class

    Public Class SchedulerOptionsCustomization
        Public Property AllowAppointmentCopy As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentCreate As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDelete As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDrag As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDragBetweenResources As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentEdit As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowDisplayAppointmentForm As AllowDisplayAppointmentForm
        Public Property AllowInplaceEditor As UsedAppointmentType = UsedAppointmentType.All
    End Class

    ''' <summary>The scheduler: the days of its active view in columns, half-hour rows, and the
    ''' appointments of its storage as boxes in their label's colour. Double-click creates or
    ''' opens, a drag moves, Delete removes, the right button shows the menu.</summary>
    Public Class SchedulerControl
        Inherits Control
        Implements ISupportInitialize

        Private mStorage As SchedulerStorage
        Private mStart As Date = Date.Today
        Private mSelected As Appointment
        Private mDragging As Appointment
        Private mDragOrigin As Point
        Private mScroll As Integer
        Private ReadOnly mBoxes As New List(Of KeyValuePair(Of Rectangle, Appointment))
        Private Const RulerWidth As Integer = 52
        Private Const HeaderHeight As Integer = 22
        Private Const SlotMinutes As Integer = 30

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            Views = New SchedulerViewRepository(Me)
            SelectedInterval = New TimeInterval(mStart.AddHours(8), mStart.AddHours(8).AddMinutes(SlotMinutes))
        End Sub

        Public ReadOnly Property Views As SchedulerViewRepository
        Public ReadOnly Property OptionsCustomization As New SchedulerOptionsCustomization
        Public ReadOnly Property LimitInterval As New TimeInterval(Date.MinValue, Date.MaxValue)
        Public Property SelectedInterval As TimeInterval
        Public Property ActiveViewType As SchedulerViewType

        Public Event AllowAppointmentConflicts As AppointmentConflictEventHandler
        Public Event AllowAppointmentCopy As AppointmentOperationEventHandler
        Public Event AllowAppointmentCreate As AppointmentOperationEventHandler
        Public Event AllowAppointmentDelete As AppointmentOperationEventHandler
        Public Event AllowAppointmentEdit As AppointmentOperationEventHandler
        Public Event AllowAppointmentDrag As AppointmentOperationEventHandler
        Public Event AppointmentDrag As AppointmentDragEventHandler
        Public Event AppointmentDrop As AppointmentDragEventHandler
        Public Event AppointmentViewInfoCustomizing As AppointmentViewInfoCustomizingEventHandler
        Public Event EditAppointmentFormShowing As AppointmentFormEventHandler
        Public Event InitAppointmentDisplayText As AppointmentDisplayTextEventHandler
        Public Event InitNewAppointment As AppointmentEventHandler
        Public Event PopupMenuShowing As PopupMenuShowingEventHandler
        Friend Event StartChanged As EventHandler

        Public ReadOnly Property ActiveView As DayView
            Get
                Return If(ActiveViewType = SchedulerViewType.WorkWeek, Views.WorkWeekView, Views.DayView)
            End Get
        End Property

        Public Property Storage As SchedulerStorage
            Get
                Return mStorage
            End Get
            Set(value As SchedulerStorage)
                If mStorage IsNot Nothing Then RemoveHandler mStorage.StorageChanged, AddressOf Storage_Changed
                mStorage = value
                If value IsNot Nothing Then AddHandler value.StorageChanged, AddressOf Storage_Changed
                Invalidate()
            End Set
        End Property

        Private Sub Storage_Changed(sender As Object, e As EventArgs)
            If mSelected IsNot Nothing AndAlso (mStorage Is Nothing OrElse Not mStorage.Appointments.Items.Contains(mSelected)) Then mSelected = Nothing
            Invalidate()
        End Sub

        ''' <summary>The first day shown.</summary>
        Public Property Start As Date
            Get
                Return mStart
            End Get
            Set(value As Date)
                If value.Date = mStart Then Return
                mStart = value.Date
                Invalidate()
                RaiseEvent StartChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The days the active view shows.</summary>
        Friend Function ShownDays() As List(Of Date)
            If ActiveViewType = SchedulerViewType.WorkWeek Then
                Dim monday = mStart.AddDays(-((CInt(mStart.DayOfWeek) + 6) Mod 7))
                Return Enumerable.Range(0, 5).Select(Function(i) monday.AddDays(i)).ToList()
            End If
            Return New List(Of Date) From {mStart}
        End Function

        Private ReadOnly Property FirstMinute As Integer
            Get
                Return (CInt(ActiveView.VisibleTime.Start.TotalMinutes) \ SlotMinutes) * SlotMinutes
            End Get
        End Property

        Private ReadOnly Property SlotCount As Integer
            Get
                Dim last = CInt(Math.Ceiling(ActiveView.VisibleTime.End.TotalMinutes))
                If last <= FirstMinute Then last = 24 * 60
                Return Math.Max(1, (last - FirstMinute + SlotMinutes - 1) \ SlotMinutes)
            End Get
        End Property

        Private ReadOnly Property SlotHeight As Integer
            Get
                Return Math.Max(20, (Height - HeaderHeight) \ SlotCount)
            End Get
        End Property

        Private Function DayWidth(days As Integer) As Integer
            Return Math.Max(40, (Width - RulerWidth) \ Math.Max(1, days))
        End Function

        ''' <summary>The time of the slot at a point, or Nothing outside the slots.</summary>
        Friend Function SlotAt(pt As Point) As Date?
            Dim days = ShownDays()
            If pt.X < RulerWidth OrElse pt.Y < HeaderHeight Then Return Nothing
            Dim d = (pt.X - RulerWidth) \ DayWidth(days.Count)
            Dim s = (pt.Y - HeaderHeight + mScroll) \ SlotHeight
            If d >= days.Count OrElse s >= SlotCount Then Return Nothing
            Return days(d).AddMinutes(FirstMinute + s * SlotMinutes)
        End Function

        Friend Function AppointmentAt(pt As Point) As Appointment
            For i = mBoxes.Count - 1 To 0 Step -1
                If mBoxes(i).Key.Contains(pt) Then Return mBoxes(i).Value
            Next
            Return Nothing
        End Function

        Friend Sub SelectAppointment(apt As Appointment)
            mSelected = apt
            If apt IsNot Nothing Then
                Start = apt.Start.Date
                SelectedInterval = New TimeInterval(apt.Start, apt.End)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim maxScroll = Math.Max(0, SlotCount * SlotHeight - (Height - HeaderHeight))
            mScroll = Math.Max(0, Math.Min(maxScroll, mScroll - Math.Sign(e.Delta) * SlotHeight))
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim days = ShownDays()
            Dim dw = DayWidth(days.Count)
            Dim sh = SlotHeight
            Dim work = ActiveView.WorkTime
            ' header and slots
            For d = 0 To days.Count - 1
                Dim x = RulerWidth + d * dw
                g.FillRectangle(SystemBrushes.Control, x, 0, dw, HeaderHeight)
                g.DrawRectangle(SystemPens.ControlDark, x, 0, dw, HeaderHeight)
                TextRenderer.DrawText(g, days(d).ToString("dddd dd/MM/yyyy"), Font, New Rectangle(x, 0, dw, HeaderHeight), Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                For s = 0 To SlotCount - 1
                    Dim y = HeaderHeight + s * sh - mScroll
                    If y + sh < HeaderHeight OrElse y > Height Then Continue For
                    Dim t = days(d).AddMinutes(FirstMinute + s * SlotMinutes)
                    Dim isWork = t.TimeOfDay >= work.Start AndAlso t.TimeOfDay < work.End
                    Dim sel = SelectedInterval IsNot Nothing AndAlso SelectedInterval.Contains(t)
                    Using b As New SolidBrush(If(sel, Color.LightSteelBlue, If(isWork, Color.FromArgb(255, 255, 235), Color.FromArgb(250, 234, 180))))
                        g.FillRectangle(b, x, y, dw, sh)
                    End Using
                    g.DrawLine(If(t.Minute = 0, Pens.Silver, Pens.Gainsboro), x, y, x + dw, y)
                Next
                g.DrawLine(Pens.Gray, x, HeaderHeight, x, Height)
            Next
            ' ruler
            For s = 0 To SlotCount - 1
                Dim y = HeaderHeight + s * sh - mScroll
                If y + sh < HeaderHeight OrElse y > Height Then Continue For
                Dim minutes = FirstMinute + s * SlotMinutes
                g.FillRectangle(SystemBrushes.Control, 0, y, RulerWidth, sh)
                If minutes Mod 60 = 0 Then TextRenderer.DrawText(g, (minutes \ 60).ToString("00") & ":00", Font, New Rectangle(0, y, RulerWidth - 4, sh), Color.Black, TextFormatFlags.Right)
                g.DrawLine(Pens.Silver, 0, y, RulerWidth, y)
            Next
            ' appointments
            mBoxes.Clear()
            If mStorage Is Nothing Then Return
            For d = 0 To days.Count - 1
                Dim dayStart = days(d)
                Dim dayEnd = dayStart.AddDays(1)
                Dim apts = mStorage.Appointments.Items.Where(Function(a) a.Start < dayEnd AndAlso a.End > dayStart).OrderBy(Function(a) a.Start).ToList()
                ' lanes for overlapping appointments
                Dim laneEnds As New List(Of Date)
                Dim lanes As New Dictionary(Of Appointment, Integer)
                For Each a In apts
                    Dim lane = laneEnds.FindIndex(Function(t) t <= a.Start)
                    If lane < 0 Then
                        laneEnds.Add(a.End)
                        lane = laneEnds.Count - 1
                    Else
                        laneEnds(lane) = a.End
                    End If
                    lanes(a) = lane
                Next
                Dim laneCount = Math.Max(1, laneEnds.Count)
                For Each a In apts
                    Dim fromMin = Math.Max(FirstMinute, (If(a.Start < dayStart, dayStart, a.Start) - dayStart).TotalMinutes)
                    Dim toMin = Math.Min(FirstMinute + SlotCount * SlotMinutes, (If(a.End > dayEnd, dayEnd, a.End) - dayStart).TotalMinutes)
                    If toMin <= fromMin Then toMin = fromMin + SlotMinutes / 2
                    Dim y1 = HeaderHeight + CInt((fromMin - FirstMinute) / SlotMinutes * sh) - mScroll
                    Dim y2 = HeaderHeight + CInt((toMin - FirstMinute) / SlotMinutes * sh) - mScroll
                    Dim lw = (dw - 8) \ laneCount
                    Dim r As New Rectangle(RulerWidth + d * dw + 6 + lanes(a) * lw, y1 + 1, lw - 2, Math.Max(12, y2 - y1 - 2))
                    Dim info As New AppointmentViewInfo(a)
                    info.Appearance.BackColor = If(a.LabelId >= 0 AndAlso a.LabelId < mStorage.Appointments.Labels.Count, mStorage.Appointments.Labels(a.LabelId).Color, Color.White)
                    info.Appearance.Options.UseBackColor = False
                    RaiseEvent AppointmentViewInfoCustomizing(Me, New AppointmentViewInfoCustomizingEventArgs(info))
                    Dim back = If(info.Appearance.BackColor.IsEmpty OrElse info.Appearance.BackColor.A = 0, Color.White, info.Appearance.BackColor)
                    Using b As New SolidBrush(back)
                        g.FillRectangle(b, r)
                    End Using
                    g.DrawRectangle(If(a Is mSelected, New Pen(Color.Black, 2), Pens.DimGray), r)
                    Dim te As New AppointmentDisplayTextEventArgs(a, a.Subject, a.Description)
                    RaiseEvent InitAppointmentDisplayText(Me, te)
                    TextRenderer.DrawText(g, If(te.Text, ""), Font, Rectangle.Inflate(r, -3, -2), Color.Black, TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
                    mBoxes.Add(New KeyValuePair(Of Rectangle, Appointment)(r, a))
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            Dim apt = AppointmentAt(e.Location)
            Dim slot = SlotAt(e.Location)
            If apt IsNot Nothing Then
                mSelected = apt
                SelectedInterval = New TimeInterval(apt.Start, apt.End)
                If e.Button = MouseButtons.Left Then
                    mDragging = apt
                    mDragOrigin = e.Location
                End If
            ElseIf slot.HasValue Then
                mSelected = Nothing
                SelectedInterval = New TimeInterval(slot.Value, slot.Value.AddMinutes(SlotMinutes))
            End If
            Invalidate()
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Right Then ShowMenu(e.Location, apt)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim apt = mDragging
            mDragging = Nothing
            If apt Is Nothing OrElse Math.Abs(e.Y - mDragOrigin.Y) < SlotHeight \ 2 AndAlso Math.Abs(e.X - mDragOrigin.X) < 10 Then Return
            Dim target = SlotAt(e.Location)
            Dim origin = SlotAt(mDragOrigin)
            If Not target.HasValue OrElse Not origin.HasValue Then Return
            MoveAppointment(apt, apt.Start + (target.Value - origin.Value))
        End Sub

        ''' <summary>Moves an appointment as a drag does: AppointmentDrag may refuse, a conflict
        ''' (AllowAppointmentConflicts) stops it, then AppointmentDrop.</summary>
        Friend Sub MoveAppointment(apt As Appointment, newStart As Date)
            ' The stub checks this option only against None and never raises the
            ' AllowAppointmentDrag event. DevExpress raises that event when the option is Custom.
            If OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.None Then Return
            Dim duration = apt.End - apt.Start
            Dim interval As New TimeInterval(newStart, newStart + duration)
            SelectedInterval = interval
            Dim de As New AppointmentDragEventArgs(apt, interval)
            RaiseEvent AppointmentDrag(Me, de)
            If Not de.Allow Then
                Invalidate()
                Return
            End If
            If Not CheckConflicts(apt, interval) Then Return
            apt.BeginUpdate()
            apt.Start = newStart
            apt.End = newStart + duration
            apt.EndUpdate()
            RaiseEvent AppointmentDrop(Me, de)
            Invalidate()
        End Sub

        Private Function CheckConflicts(apt As Appointment, interval As TimeInterval) As Boolean
            If mStorage Is Nothing Then Return True
            Dim conflicts As New AppointmentBaseCollection
            conflicts.AddRange(mStorage.Appointments.Items.Where(Function(a) a IsNot apt AndAlso New TimeInterval(a.Start, a.End).IntersectsWith(interval)))
            Dim ce As New AppointmentConflictEventArgs(apt, interval, conflicts)
            ' The stub raises this event whenever conflicts are checked. DevExpress raises it only
            ' when its AllowAppointmentConflicts option is set to Custom.
            RaiseEvent AllowAppointmentConflicts(Me, ce)
            If ce.Conflicts.Count = 0 Then Return True
            MessageBox.Show("El turno se superpone con otro.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Function

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim pt = PointToClient(MousePosition)
            Dim apt = AppointmentAt(pt)
            If apt IsNot Nothing Then
                EditAppointment(apt)
            ElseIf SlotAt(pt).HasValue Then
                CreateAppointment()
            End If
        End Sub

        ''' <summary>Creates an appointment in the selected interval: AllowAppointmentCreate,
        ''' InitNewAppointment, then the form (EditAppointmentFormShowing may take it over).</summary>
        Public Sub CreateAppointment()
            ' AllowAppointmentCreate is raised for every option value except None. DevExpress
            ' raises it only when the option is Custom.
            If mStorage Is Nothing OrElse OptionsCustomization.AllowAppointmentCreate = UsedAppointmentType.None Then Return
            Dim oe As New AppointmentOperationEventArgs(Nothing)
            RaiseEvent AllowAppointmentCreate(Me, oe)
            If Not oe.Allow Then Return
            Dim apt = mStorage.CreateAppointment(AppointmentType.Normal)
            apt.Start = SelectedInterval.Start
            apt.End = SelectedInterval.End
            RaiseEvent InitNewAppointment(Me, New AppointmentEventArgs(apt))
            If ShowForm(apt) = DialogResult.OK AndAlso CheckConflicts(apt, New TimeInterval(apt.Start, apt.End)) Then
                mStorage.Appointments.Add(apt)
                mSelected = apt
            End If
            Invalidate()
        End Sub

        ''' <summary>Opens an appointment: AllowAppointmentEdit, then the form.</summary>
        Public Sub EditAppointment(apt As Appointment)
            Dim oe As New AppointmentOperationEventArgs(apt)
            RaiseEvent AllowAppointmentEdit(Me, oe)
            ' The stub raises AllowAppointmentEdit before it checks the option, so the event fires
            ' even when editing is set to None. DevExpress raises it only when the option is
            ' Custom.
            If Not oe.Allow OrElse OptionsCustomization.AllowAppointmentEdit = UsedAppointmentType.None Then Return
            ShowForm(apt)
            Invalidate()
        End Sub

        ''' <summary>EditAppointmentFormShowing, then (unless a handler took it) a plain form with
        ''' the subject, place and times; OK writes them to the appointment.</summary>
        Private Function ShowForm(apt As Appointment) As DialogResult
            Dim fe As New AppointmentFormEventArgs(apt)
            RaiseEvent EditAppointmentFormShowing(Me, fe)
            If fe.Handled OrElse fe.Cancel Then Return If(fe.DialogResult = DialogResult.None, DialogResult.Cancel, fe.DialogResult)
            If OptionsCustomization.AllowDisplayAppointmentForm = AllowDisplayAppointmentForm.Never Then Return DialogResult.OK
            Using f As New AppointmentForm(apt, mStorage)
                Return f.ShowDialog(FindForm())
            End Using
        End Function

        Public Sub DeleteAppointment(apt As Appointment)
            ' AllowAppointmentDelete is raised for every option value except None. DevExpress
            ' raises it only when the option is Custom.
            If apt Is Nothing OrElse mStorage Is Nothing OrElse OptionsCustomization.AllowAppointmentDelete = UsedAppointmentType.None Then Return
            Dim oe As New AppointmentOperationEventArgs(apt)
            RaiseEvent AllowAppointmentDelete(Me, oe)
            If Not oe.Allow Then Return
            mStorage.Appointments.Remove(apt)
            If mSelected Is apt Then mSelected = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            Select Case e.KeyCode
                Case Keys.Delete : DeleteAppointment(mSelected)
                Case Keys.Enter
                    If mSelected IsNot Nothing Then EditAppointment(mSelected) Else CreateAppointment()
            End Select
        End Sub

        Private Sub ShowMenu(pt As Point, apt As Appointment)
            Dim menu As New SchedulerPopupMenu
            If apt Is Nothing Then
                menu.Ids.AddRange({SchedulerMenuItemId.NewAppointment, SchedulerMenuItemId.GotoToday, SchedulerMenuItemId.SwitchViewMenu, SchedulerMenuItemId.DayView, SchedulerMenuItemId.WorkWeekView})
            Else
                menu.Ids.AddRange({SchedulerMenuItemId.OpenAppointment, SchedulerMenuItemId.DeleteAppointment})
            End If
            Dim pe As New PopupMenuShowingEventArgs(menu)
            RaiseEvent PopupMenuShowing(Me, pe)
            If pe.Cancel OrElse menu.Ids.Count = 0 Then Return
            Dim cms As New ContextMenuStrip
            For Each id In menu.Ids
                Select Case id
                    Case SchedulerMenuItemId.NewAppointment : cms.Items.Add("Nueva cita", Nothing, Sub() CreateAppointment())
                    Case SchedulerMenuItemId.GotoToday : cms.Items.Add("Ir a hoy", Nothing, Sub() Start = Date.Today)
                    Case SchedulerMenuItemId.DayView : cms.Items.Add("Vista día", Nothing, Sub()
                                                                                           ActiveViewType = SchedulerViewType.Day
                                                                                           Invalidate()
                                                                                       End Sub)
                    Case SchedulerMenuItemId.WorkWeekView : cms.Items.Add("Vista semana laboral", Nothing, Sub()
                                                                                                          ActiveViewType = SchedulerViewType.WorkWeek
                                                                                                          Invalidate()
                                                                                                      End Sub)
                    Case SchedulerMenuItemId.OpenAppointment : cms.Items.Add("Abrir", Nothing, Sub() EditAppointment(apt))
                    Case SchedulerMenuItemId.DeleteAppointment : cms.Items.Add("Eliminar", Nothing, Sub() DeleteAppointment(apt))
                End Select
            Next
            If cms.Items.Count > 0 Then cms.Show(Me, pt)
        End Sub

        Public Sub SaveLayoutToRegistry(path As String)
            Try
                Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegistryPath(path))
                    ' The stub writes only the active view type and swallows every exception.
                    ' DevExpress saves the control's whole layout to this key.
                    key.SetValue("ActiveViewType", CInt(ActiveViewType))
                End Using
            Catch ex As Exception
            End Try
        End Sub

        Public Sub RestoreLayoutFromRegistry(path As String)
            Try
                Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryPath(path))
                    If key Is Nothing Then Return
                    Dim v = key.GetValue("ActiveViewType")
                    If v IsNot Nothing Then ActiveViewType = CType(CInt(v), SchedulerViewType)
                End Using
            Catch ex As Exception
            End Try
        End Sub

        Private Shared Function RegistryPath(path As String) As String
            Dim p = If(path, "").TrimStart("\"c)
            For Each hive In {"HKEY_CURRENT_USER\", "HKCU\"}
                If p.StartsWith(hive, StringComparison.OrdinalIgnoreCase) Then Return p.Substring(hive.Length)
            Next
            Return p
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

    ''' <summary>The plain appointment form of the stand-in: subject, location, start and end.</summary>
    Friend Class AppointmentForm
        Inherits Form

        Public Sub New(apt As Appointment, storage As SchedulerStorage)
            Text = "Cita"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MinimizeBox = False
            MaximizeBox = False
            ClientSize = New Size(380, 190)
            Dim subject As New TextBox With {.Text = apt.Subject, .Location = New Point(90, 12), .Width = 275}
            Dim location As New TextBox With {.Text = apt.Location, .Location = New Point(90, 42), .Width = 275}
            Dim start As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy HH:mm", .Value = If(apt.Start = Date.MinValue, Date.Now, apt.Start), .Location = New Point(90, 72), .Width = 160}
            Dim [end] As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy HH:mm", .Value = If(apt.End = Date.MinValue, Date.Now, apt.End), .Location = New Point(90, 102), .Width = 160}
            Dim ok As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(200, 150)}
            Dim cancel As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(290, 150)}
            Controls.AddRange({New Label With {.Text = "Asunto:", .Location = New Point(10, 15), .AutoSize = True}, subject,
                               New Label With {.Text = "Lugar:", .Location = New Point(10, 45), .AutoSize = True}, location,
                               New Label With {.Text = "Inicio:", .Location = New Point(10, 75), .AutoSize = True}, start,
                               New Label With {.Text = "Fin:", .Location = New Point(10, 105), .AutoSize = True}, [end], ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
            AddHandler ok.Click, Sub()
                                     apt.BeginUpdate()
                                     If apt.Subject <> subject.Text Then apt.Subject = subject.Text
                                     If apt.Location <> location.Text Then apt.Location = location.Text
                                     If apt.Start <> start.Value Then apt.Start = start.Value
                                     If apt.End <> [end].Value Then apt.End = [end].Value
                                     apt.EndUpdate()
                                 End Sub
        End Sub
    End Class

    ''' <summary>A month calendar that moves its scheduler to the chosen day.</summary>
    Public Class DateNavigator
        Inherits DevExpress.XtraEditors.DateControl
        Implements ISupportInitialize

        Private mScheduler As SchedulerControl

        Public Property SchedulerControl As SchedulerControl
            Get
                Return mScheduler
            End Get
            Set(value As SchedulerControl)
                If mScheduler IsNot Nothing Then RemoveHandler mScheduler.StartChanged, AddressOf Scheduler_StartChanged
                mScheduler = value
                If value IsNot Nothing Then AddHandler value.StartChanged, AddressOf Scheduler_StartChanged
            End Set
        End Property

        ''' <summary>The selected days.</summary>
        Public ReadOnly Property Selection As List(Of Date)
            Get
                Dim l As New List(Of Date)
                Dim d = SelectionStart.Date
                While d <= SelectionEnd.Date
                    l.Add(d)
                    d = d.AddDays(1)
                End While
                Return l
            End Get
        End Property

        Private Sub Scheduler_StartChanged(sender As Object, e As EventArgs)
            If SelectionStart.Date <> mScheduler.Start Then SetDate(mScheduler.Start)
        End Sub

        Public Sub New()
            ShowWeekNumbers = True
        End Sub

        Protected Overrides Sub OnDateChanged()
            MyBase.OnDateChanged()
            If mScheduler IsNot Nothing Then mScheduler.Start = DateTime
        End Sub

        ''' <summary>What lies under the mouse: a week number or a day.</summary>
        Public Function GetHitInfo(e As MouseEventArgs) As DevExpress.XtraEditors.Calendar.CalendarHitInfo
            Dim d As Date = DateTime
            Dim kind = HitAt(e.X, e.Y, d)
            Return New DevExpress.XtraEditors.Calendar.CalendarHitInfo(d, kind)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraScheduler.Drawing

    Public Enum SchedulerHitTest
        None = 0
        AllDayArea = 1
        Cell = 2
        AppointmentContent = 3
        DayHeader = 4
        Ruler = 5
    End Enum

    Public Class AppointmentViewInfo
        Public Sub New(apt As Appointment)
            Me.Appointment = apt
        End Sub

        Public ReadOnly Property Appointment As Appointment
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    ''' <summary>A cell of the view (its time span).</summary>
    Public Class SelectableIntervalViewInfo
        Public Sub New(interval As TimeInterval)
            Me.Interval = interval
        End Sub

        Public ReadOnly Property Interval As TimeInterval
    End Class

    Public Class SchedulerHitInfo
        Public Sub New(hitTest As SchedulerHitTest, viewInfo As SelectableIntervalViewInfo)
            Me.HitTest = hitTest
            Me.ViewInfo = viewInfo
        End Sub

        Public ReadOnly Property HitTest As SchedulerHitTest
        Public ReadOnly Property ViewInfo As SelectableIntervalViewInfo
    End Class

    Public Class SchedulerViewInfo
        Private ReadOnly mControl As SchedulerControl

        Friend Sub New(control As SchedulerControl)
            mControl = control
        End Sub

        Public Function CalcHitInfo(pt As Point, layoutOnly As Boolean) As SchedulerHitInfo
            Dim apt = mControl.AppointmentAt(pt)
            If apt IsNot Nothing AndAlso Not layoutOnly Then Return New SchedulerHitInfo(SchedulerHitTest.AppointmentContent, New SelectableIntervalViewInfo(New TimeInterval(apt.Start, apt.End)))
            Dim slot = mControl.SlotAt(pt)
            If slot.HasValue Then Return New SchedulerHitInfo(SchedulerHitTest.Cell, New SelectableIntervalViewInfo(New TimeInterval(slot.Value, slot.Value.AddMinutes(30))))
            Return New SchedulerHitInfo(SchedulerHitTest.None, New SelectableIntervalViewInfo(New TimeInterval()))
        End Function
    End Class
End Namespace
