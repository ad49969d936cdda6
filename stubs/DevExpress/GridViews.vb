' Stand-in for DevExpress.XtraGrid.Views.Base, .Views.Grid and .Views.Grid.ViewInfo (DevExpress
' WinForms): the views of a grid. A view shows its rows in a DataGridView in virtual mode; cells
' are edited through the columns' repository editors laid over the cell, and the view raises the
' row, cell and editor events the program handles.
Imports System.Collections.ObjectModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedRow
        ShowForFocusedCell
        ShowOnlyInEditor
        ShowForEditors
    End Enum

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class ColumnViewOptionsView
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property AllowHtmlDrawHeaders As Boolean
        Public Property ShowButtonMode As ShowButtonModeEnum
    End Class

    Public Class ColumnViewOptionsBehavior
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowFixedGroups As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowIncrementalSearch As Boolean
        Public Property AutoSelectAllInEditor As Boolean = True
        Public Property Editable As Boolean = True
        Public Property EditorShowMode As EditorShowMode
        Public Property ImmediateUpdateRowPosition As Boolean = True
        Public Property KeepFocusedRowOnUpdate As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class ColumnViewOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class

    Public Class ColumnViewOptionsFind
        Public Property AllowFindPanel As Boolean = True
        Public Property AlwaysVisible As Boolean
        Public Property FindDelay As Integer = 1000
        Public Property FindMode As FindMode
        Public Property ShowCloseButton As Boolean = True
    End Class

    ''' <summary>Base of the views of a grid.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private mGridControl As GridControl
        Friend Initializing As Boolean

        Public Property Name As String = ""
        Public Property ViewCaption As String = ""
        Public Property DetailHeight As Integer = 350
        Public Property ChildGridLevelName As String = ""
        Public Property BorderStyle As BorderStyles
        Public Property Tag As Object
        Public ReadOnly Property OptionsPrint As New ViewPrintOptions

        Public Event KeyDown As KeyEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event GotFocus As EventHandler
        Public Event LostFocus As EventHandler
        Public Event Layout As EventHandler

        ''' <summary>The grid that shows this view (Nothing for a lookup's view). The grid shows
        ''' the view when it is the grid's MainView.</summary>
        Public Property GridControl As GridControl
            Get
                Return mGridControl
            End Get
            Set(value As GridControl)
                If value Is mGridControl Then Return
                If value IsNot Nothing AndAlso value.MainView Is Me Then Return
                mGridControl = value
            End Set
        End Property

        Friend Overridable Sub Attach(grid As GridControl)
            mGridControl = grid
        End Sub

        Friend Overridable Sub Detach()
            mGridControl = Nothing
        End Sub

        Friend Overridable Sub OnDataSourceChanged()
        End Sub

        Friend Overridable Sub OnContextMenuChanged()
        End Sub

        Public Overridable Sub Focus()
        End Sub

        Public Overridable ReadOnly Property IsFocusedView As Boolean
            Get
                Return mGridControl IsNot Nothing AndAlso mGridControl.ContainsFocus
            End Get
        End Property

        Public Overridable Sub LayoutChanged()
        End Sub

        Public Overridable Sub RefreshData()
        End Sub

        ''' <summary>
        ''' BeginUpdate locks nothing in this stub, and EndUpdate only calls LayoutChanged. In
        ''' DevExpress, BeginUpdate holds off redrawing the view until the matching EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            LayoutChanged()
        End Sub

        ''' <summary>
        ''' BeginDataUpdate holds nothing back in this stub, and EndDataUpdate only reloads the
        ''' rows. In DevExpress, the view suspends its data processing (sorting, filtering,
        ''' grouping) between the two calls and rebuilds once at the end.
        ''' </summary>
        Public Sub BeginDataUpdate()
        End Sub

        Public Sub EndDataUpdate()
            RefreshData()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
            LayoutChanged()
        End Sub

        ''' <summary>Writes the view's layout (column order, widths, shown) under the registry key path.</summary>
        Public Overridable Sub SaveLayoutToRegistry(path As String)
        End Sub

        ''' <summary>Reads back a layout written by SaveLayoutToRegistry; a missing key changes nothing.</summary>
        Public Overridable Sub RestoreLayoutFromRegistry(path As String)
        End Sub

        Protected Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Protected Friend Sub RaiseKeyUp(e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

        Protected Friend Sub RaiseKeyPress(e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub

        Protected Friend Sub RaiseClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Protected Friend Sub RaiseDoubleClick(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Protected Friend Sub RaiseMouseDown(e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Protected Friend Sub RaiseMouseUp(e As MouseEventArgs)
            RaiseEvent MouseUp(Me, e)
        End Sub

        Protected Friend Sub RaiseGotFocus(e As EventArgs)
            RaiseEvent GotFocus(Me, e)
        End Sub

        Protected Friend Sub RaiseLostFocus(e As EventArgs)
            RaiseEvent LostFocus(Me, e)
        End Sub
    End Class

    Public Class ViewPrintOptions
        Public Property PrintDetails As Boolean
    End Class

    ' -------- event arguments --------

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevFocusedColumn As GridColumn, focusedColumn As GridColumn)
            Me.PrevFocusedColumn = prevFocusedColumn
            Me.FocusedColumn = focusedColumn
        End Sub

        Public ReadOnly Property PrevFocusedColumn As GridColumn
        Public ReadOnly Property FocusedColumn As GridColumn
    End Class

    Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object, displayText As String)
            Me.RowHandle = rowHandle
            ' ListSourceRowIndex gets the row handle here. In DevExpress it is the row's index in
            ' the data source, which differs from the handle as soon as the rows are sorted or
            ' filtered.
            Me.ListSourceRowIndex = rowHandle
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
    End Class

    Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)

    Public Class CustomColumnSortEventArgs
        Inherits EventArgs

        Public Sub New(column As GridColumn, value1 As Object, value2 As Object, sortOrder As ColumnSortOrder)
            Me.Column = column
            Me.Value1 = value1
            Me.Value2 = value2
            Me.SortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value1 As Object
        Public ReadOnly Property Value2 As Object
        Public ReadOnly Property SortOrder As ColumnSortOrder
        Public Property ListSourceRowIndex1 As Integer
        Public Property ListSourceRowIndex2 As Integer
        Public Property Result As Integer
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub CustomColumnSortEventHandler(sender As Object, e As CustomColumnSortEventArgs)

    Public Class InvalidRowExceptionEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, row As Object, errorText As String)
            Me.RowHandle = rowHandle
            Me.Row = row
            Me.ErrorText = errorText
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
        Public Property ErrorText As String
        Public Property WindowCaption As String = "Error"
        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
        Public Property Exception As Exception
    End Class

    Public Delegate Sub InvalidRowExceptionEventHandler(sender As Object, e As InvalidRowExceptionEventArgs)

    Public Class RowObjectEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, row As Object)
            Me.RowHandle = rowHandle
            Me.Row = row
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
    End Class

    Public Delegate Sub RowObjectEventHandler(sender As Object, e As RowObjectEventArgs)

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs

        Public Sub New(rowHandle As Integer, row As Object)
            MyBase.New(rowHandle, row)
        End Sub

        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class

    Public Delegate Sub ValidateRowEventHandler(sender As Object, e As ValidateRowEventArgs)

    Public Class RowFilterEventArgs
        Inherits EventArgs

        Public Sub New(listSourceRow As Integer)
            Me.ListSourceRow = listSourceRow
        End Sub

        Public ReadOnly Property ListSourceRow As Integer
        Public Property Visible As Boolean = True
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub RowFilterEventHandler(sender As Object, e As RowFilterEventArgs)

    Public Class CustomDrawEventArgs
        Inherits EventArgs

        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject)
            Me.Graphics = graphics
            Me.Bounds = bounds
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property Handled As Boolean
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits CustomDrawEventArgs

        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, rowHandle As Integer, column As GridColumn, cellValue As Object, displayText As String)
            MyBase.New(graphics, bounds, appearance)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.DisplayText = displayText
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Property DisplayText As String
    End Class

    Public Delegate Sub RowCellCustomDrawEventHandler(sender As Object, e As RowCellCustomDrawEventArgs)

    Public Class RowObjectCustomDrawEventArgs
        Inherits CustomDrawEventArgs

        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, rowHandle As Integer)
            MyBase.New(graphics, bounds, appearance)
            Me.RowHandle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public Property Info As Object
    End Class

    Public Delegate Sub RowObjectCustomDrawEventHandler(sender As Object, e As RowObjectCustomDrawEventArgs)

    ''' <summary>Base of the views that show rows in columns: the data, the focused row and
    ''' column, editing, and the row and cell events.</summary>
    Public Class ColumnView
        Inherits BaseView

        Friend Const InvalidHandle As Integer = Integer.MinValue
        Friend Const NewItemHandle As Integer = Integer.MinValue + 1

        Friend ReadOnly Rows As New List(Of Object)
        Private mList As IList
        Private mDataView As DataView
        Private mFocusedColumn As GridColumn
        Private mActiveFilterString As String = ""
        Private mFindFilterText As String = ""
        Private ReadOnly mUnbound As New Dictionary(Of Object, Dictionary(Of String, Object))
        Private ReadOnly mColumnErrors As New Dictionary(Of GridColumn, String)
        Private mNewRow As Object
        Private mRowModified As Boolean
        Private mValidatingRow As Boolean

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            SortInfo = New GridColumnSortInfoCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As GridColumnSortInfoCollection
        Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior
        Public ReadOnly Property OptionsFilter As New ColumnViewOptionsFilter
        Public ReadOnly Property OptionsFind As New ColumnViewOptionsFind
        Public Property Images As Object

        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event ValidateRow As ValidateRowEventHandler
        Public Event InvalidRowException As InvalidRowExceptionEventHandler
        Public Event InitNewRow As InitNewRowEventHandler
        Public Event RowUpdated As RowObjectEventHandler
        Public Event ShowingEditor As CancelEventHandler
        Public Event ShownEditor As EventHandler
        Public Event HiddenEditor As EventHandler
        Public Event ValidatingEditor As BaseContainerValidateEditorEventHandler
        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event CustomRowFilter As RowFilterEventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event DataSourceChanged As EventHandler

        ' ---------------- data ----------------

        ''' <summary>The rows of the grid's data source, as the view reads them.</summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return mList
            End Get
        End Property

        Friend Overrides Sub OnDataSourceChanged()
            If mDataView IsNot Nothing Then RemoveHandler mDataView.ListChanged, AddressOf List_Changed
            If TypeOf mList Is IBindingList AndAlso mList IsNot mDataView Then RemoveHandler DirectCast(mList, IBindingList).ListChanged, AddressOf List_Changed
            mDataView = Nothing
            mList = Nothing
            mNewRow = Nothing
            mRowModified = False
            mUnbound.Clear()
            Dim grid = GridControl
            If grid IsNot Nothing AndAlso grid.DataSource IsNot Nothing Then
                Dim src = grid.DataSource
                If TypeOf src Is DataSet Then
                    Dim ds = DirectCast(src, DataSet)
                    If grid.DataMember <> "" AndAlso ds.Tables.Contains(grid.DataMember) Then src = ds.Tables(grid.DataMember) Else If ds.Tables.Count > 0 Then src = ds.Tables(0)
                End If
                If TypeOf src Is DataTable Then
                    ' A DataTable source is read through a new DataView made here. So a RowFilter
                    ' or Sort set on the table's DefaultView does not reach the rows shown. In
                    ' DevExpress, a bound DataTable is read through its DefaultView.
                    mDataView = New DataView(DirectCast(src, DataTable))
                    mList = mDataView
                ElseIf TypeOf src Is DataView Then
                    Dim dv = DirectCast(src, DataView)
                    ' A given DataView is copied rather than bound, so a RowFilter or Sort changed
                    ' on it later is not followed. In DevExpress, the grid shows that DataView's
                    ' own rows as it changes.
                    mDataView = New DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter)
                    mList = mDataView
                Else
                    mList = ListHelper.GetList(src, grid.DataMember)
                    If TypeOf mList Is DataView Then mDataView = DirectCast(mList, DataView)
                End If
                If mDataView IsNot Nothing Then
                    AddHandler mDataView.ListChanged, AddressOf List_Changed
                ElseIf TypeOf mList Is IBindingList Then
                    AddHandler DirectCast(mList, IBindingList).ListChanged, AddressOf List_Changed
                End If
                If Columns.Count = 0 AndAlso OptionsBehavior.AutoPopulateColumns Then PopulateColumns()
            End If
            ApplyFilterAndSort()
            OnRowsReloaded(True)
            RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Adds a shown column for each field of the data source.</summary>
        Public Sub PopulateColumns()
            Dim i = 0
            For Each n In ListHelper.GetFieldNames(mList)
                If Columns.ColumnByFieldName(n) Is Nothing Then
                    Dim c = Columns.AddField(n)
                    c.VisibleIndex = i
                    i += 1
                End If
            Next
        End Sub

        Private mReloading As Boolean

        ''' <summary>Set while a CustomDrawCell handler runs: data it writes does not redraw the grid.</summary>
        Friend InCustomDraw As Boolean

        Private Sub List_Changed(sender As Object, e As ListChangedEventArgs)
            If mReloading OrElse InCustomDraw Then Return
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged
                    If e.NewIndex >= 0 AndAlso e.NewIndex < mList.Count Then
                        Dim item = mList(e.NewIndex)
                        Dim h = Rows.IndexOf(item)
                        If h >= 0 Then
                            OnRowChanged(h)
                            Return
                        End If
                    End If
                    ReloadRows()
                Case Else
                    ' Rows cleared under a new row being entered take it with them: the new item
                    ' row starts over empty.
                    If TypeOf mNewRow Is DataRowView AndAlso DirectCast(mNewRow, DataRowView).Row.RowState = DataRowState.Detached AndAlso Not DirectCast(mNewRow, DataRowView).IsNew Then
                        mNewRow = Nothing
                        mRowModified = False
                    End If
                    ReloadRows()
            End Select
        End Sub

        ''' <summary>Reads the rows again after the data changed, keeping the focused row.</summary>
        Friend Sub ReloadRows()
            ' A new row that the data dropped (its table cleared) is no longer being added.
            If TypeOf mNewRow Is DataRowView AndAlso Not DirectCast(mNewRow, DataRowView).IsNew AndAlso DirectCast(mNewRow, DataRowView).Row.RowState = DataRowState.Detached Then
                mNewRow = Nothing
                mRowModified = False
            End If
            mReloading = True
            Try
                ApplyFilterAndSort()
            Finally
                mReloading = False
            End Try
            OnRowsReloaded(False)
        End Sub

        ''' <summary>Fills Rows with the list's rows that pass the filters, in the view's order.</summary>
        Private Sub ApplyFilterAndSort()
            Dim was = mReloading
            mReloading = True
            Try
                ApplyFilterAndSortCore()
            Finally
                mReloading = was
            End Try
        End Sub

        Private Sub ApplyFilterAndSortCore()
            Rows.Clear()
            If mList Is Nothing Then Return
            ' ActiveFilterString and SortInfo take effect in this stub only when the source is a
            ' DataView. For any other list the filter string is ignored, and only a header-click
            ' sort column orders the rows. DevExpress filters and sorts any bound list.
            If mDataView IsNot Nothing Then
                Dim filter = mActiveFilterString
                Try
                    ' The copied view's RowFilter is replaced by ActiveFilterString, even when
                    ' that is empty. This drops any filter the bound DataView carried, and a
                    ' filter expression the DataView rejects leaves no filter at all. In
                    ' DevExpress, the grid's filter is applied on top of the list's own rows and
                    ' is written in DevExpress's criteria language rather than DataView RowFilter
                    ' syntax.
                    If mDataView.RowFilter <> filter Then mDataView.RowFilter = filter
                Catch ex As Exception
                    mDataView.RowFilter = ""
                End Try
                Dim sort = String.Join(", ", SortInfo.Where(Function(s) s.Column IsNot Nothing AndAlso s.Column.FieldName <> "" AndAlso mDataView.Table.Columns.Contains(s.Column.FieldName)).
                                       Select(Function(s) "[" & s.Column.FieldName & "]" & If(s.SortOrder = ColumnSortOrder.Descending, " DESC", "")))
                ' Once a header click has set a sort column, it replaces every SortInfo entry, so
                ' a single column orders the rows. This holds even when SortInfo is changed in
                ' code afterwards. DevExpress sorts by all the columns in SortInfo.
                If mSortColumn IsNot Nothing AndAlso mDataView.Table.Columns.Contains(mSortColumn.FieldName) Then
                    sort = "[" & mSortColumn.FieldName & "]" & If(mSortDescending, " DESC", "")
                End If
                ' The copied view's Sort is replaced as well, so with no SortInfo the rows lose
                ' the order the bound DataView had. In DevExpress, an unsorted grid keeps the
                ' list's own order.
                If mDataView.Sort <> sort Then mDataView.Sort = sort
            End If
            Dim find = mFindFilterText.Trim()
            For i = 0 To mList.Count - 1
                Dim item = mList(i)
                If item Is mNewRow OrElse (mDataView IsNot Nothing AndAlso DirectCast(item, DataRowView).IsNew) Then Continue For
                Dim fe As New RowFilterEventArgs(i)
                RaiseEvent CustomRowFilter(Me, fe)
                If fe.Handled AndAlso Not fe.Visible Then Continue For
                ' The whole trimmed find text is matched as one substring of some shown cell. The
                ' DevExpress find panel splits the text into space-separated words, each of which
                ' must match.
                If find <> "" AndAlso Not RowMatchesFind(item, find) Then Continue For
                Rows.Add(item)
            Next
            ' Rows from a list that is not a DataView are sorted only by the header-click column,
            ' using Comparer(Of Object).Default. SortInfo entries set in code leave such rows in
            ' list order here, unlike DevExpress.
            If mDataView Is Nothing AndAlso mSortColumn IsNot Nothing Then
                Dim col = mSortColumn
                Dim sorted = If(mSortDescending, Rows.OrderByDescending(Function(r) GetRowValue(r, col), Comparer(Of Object).Default).ToList(),
                                Rows.OrderBy(Function(r) GetRowValue(r, col), Comparer(Of Object).Default).ToList())
                Rows.Clear()
                Rows.AddRange(sorted)
            End If
        End Sub

        Private Function RowMatchesFind(item As Object, find As String) As Boolean
            For Each c In VisibleColumnsList()
                Dim t = GetDisplayText(item, c, -1)
                If t IsNot Nothing AndAlso t.IndexOf(find, StringComparison.CurrentCultureIgnoreCase) >= 0 Then Return True
            Next
            Return False
        End Function

        Friend mSortColumn As GridColumn
        Friend mSortDescending As Boolean

        ''' <summary>Orders the rows by a column (as a header click does).</summary>
        Friend Sub SortBy(column As GridColumn)
            If column Is mSortColumn Then
                mSortDescending = Not mSortDescending
            Else
                mSortColumn = column
                mSortDescending = False
            End If
            ReloadRows()
        End Sub

        Friend Sub OnSortChanged()
            If mList IsNot Nothing Then ReloadRows()
        End Sub

        ''' <summary>Called when the rows were read again; the grid view redraws.</summary>
        Protected Overridable Sub OnRowsReloaded(dataSourceChanged As Boolean)
        End Sub

        ''' <summary>Called when one row's values changed.</summary>
        Protected Overridable Sub OnRowChanged(rowHandle As Integer)
        End Sub

        Friend Overridable Sub OnColumnsChanged()
        End Sub

        Public Overrides Sub RefreshData()
            ReloadRows()
        End Sub

        ' ---------------- rows and values ----------------

        Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
            Return (rowHandle >= 0 AndAlso rowHandle < Rows.Count) OrElse (rowHandle = NewItemHandle AndAlso mNewRow IsNot Nothing)
        End Function

        Public Function IsNewItemRow(rowHandle As Integer) As Boolean
            Return rowHandle = NewItemHandle
        End Function

        Public Function IsDataRow(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < Rows.Count
        End Function

        ''' <summary>The data item (DataRowView or list object) of a row handle, or Nothing.</summary>
        Public Function GetRow(rowHandle As Integer) As Object
            If rowHandle = NewItemHandle Then Return mNewRow
            If rowHandle >= 0 AndAlso rowHandle < Rows.Count Then Return Rows(rowHandle)
            Return Nothing
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim r = GetRow(rowHandle)
            If TypeOf r Is DataRowView Then Return DirectCast(r, DataRowView).Row
            Return TryCast(r, DataRow)
        End Function

        ''' <summary>Number of rows the view shows.</summary>
        Public Overridable ReadOnly Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Function GetRowHandle(dataSourceIndex As Integer) As Integer
            If mList Is Nothing OrElse dataSourceIndex < 0 OrElse dataSourceIndex >= mList.Count Then Return InvalidHandle
            Dim h = Rows.IndexOf(mList(dataSourceIndex))
            Return If(h < 0, InvalidHandle, h)
        End Function

        Public Function GetVisibleRowHandle(rowVisibleIndex As Integer) As Integer
            If rowVisibleIndex >= 0 AndAlso rowVisibleIndex < Rows.Count Then Return rowVisibleIndex
            Return InvalidHandle
        End Function

        Friend Function GetRowValue(item As Object, column As GridColumn) As Object
            If item Is Nothing OrElse column Is Nothing Then Return Nothing
            Dim field = column.FieldName
            If IsBoundField(field) Then
                Return ListHelper.GetValue(item, field)
            End If
            Dim d As Dictionary(Of String, Object) = Nothing
            If mUnbound.TryGetValue(item, d) Then
                Dim v As Object = Nothing
                If d.TryGetValue(If(field, column.Name), v) Then Return v
            End If
            Return Nothing
        End Function

        Private Function IsBoundField(field As String) As Boolean
            If String.IsNullOrEmpty(field) OrElse mList Is Nothing Then Return False
            If mDataView IsNot Nothing Then Return mDataView.Table.Columns.Contains(field)
            Return ListHelper.GetFieldNames(mList).Contains(field)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            If rowHandle = FocusedRowHandle AndAlso column Is FocusedColumn AndAlso ActiveEditor IsNot Nothing AndAlso EditorIsModified Then
                Return ActiveEditor.EditValue
            End If
            Return GetRowValue(GetRow(rowHandle), column)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim col = Columns.ColumnByFieldName(fieldName)
            If col Is Nothing Then Return ListHelper.GetValue(GetRow(rowHandle), fieldName)
            Return GetRowCellValue(rowHandle, col)
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        ''' <summary>The text a cell shows: the column editor's or format's text for the value,
        ''' after CustomColumnDisplayText.</summary>
        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            If column Is Nothing Then Return ""
            Return GetDisplayText(GetRow(rowHandle), column, rowHandle)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Dim col = Columns.ColumnByFieldName(fieldName)
            If col Is Nothing Then
                Dim v = ListHelper.GetValue(GetRow(rowHandle), fieldName)
                Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
            End If
            Return GetRowCellDisplayText(rowHandle, col)
        End Function

        Public Function GetFocusedRowCellDisplayText(column As GridColumn) As String
            Return GetRowCellDisplayText(FocusedRowHandle, column)
        End Function

        Public Function GetFocusedRowCellDisplayText(fieldName As String) As String
            Return GetRowCellDisplayText(FocusedRowHandle, fieldName)
        End Function

        Friend Function GetDisplayText(item As Object, column As GridColumn, rowHandle As Integer) As String
            Dim value = GetRowValue(item, column)
            Dim text As String
            If column.ColumnEdit IsNot Nothing Then
                If column.DisplayFormat.FormatType <> FormatType.None AndAlso column.DisplayFormat.FormatString <> "" AndAlso Not TypeOf column.ColumnEdit Is RepositoryItemGridLookUpEdit AndAlso Not TypeOf column.ColumnEdit Is RepositoryItemImageComboBox Then
                    text = column.DisplayFormat.GetDisplayText(value)
                Else
                    text = column.ColumnEdit.GetDisplayText(value)
                End If
            ElseIf column.DisplayFormat.FormatType <> FormatType.None Then
                text = column.DisplayFormat.GetDisplayText(value)
            ElseIf value Is Nothing OrElse IsDBNull(value) Then
                text = ""
            ElseIf TypeOf value Is Date AndAlso DirectCast(value, Date).TimeOfDay = TimeSpan.Zero Then
                text = DirectCast(value, Date).ToShortDateString()
            Else
                text = value.ToString()
            End If
            Dim e As New CustomColumnDisplayTextEventArgs(rowHandle, column, value, text)
            RaiseEvent CustomColumnDisplayText(Me, e)
            Return If(e.DisplayText, "")
        End Function

        ''' <summary>Writes a cell; CellValueChanged follows. The focused row is written inside its
        ''' edit (BeginEdit), which UpdateCurrentRow ends and CancelUpdateCurrentRow cancels.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing Then Return
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return
            Dim field = column.FieldName
            If IsBoundField(field) Then
                If TypeOf item Is DataRowView Then
                    Dim drv = DirectCast(item, DataRowView)
                    Dim col = drv.Row.Table.Columns(field)
                    Dim v = ListHelper.ConvertTo(value, col.DataType)
                    If Object.Equals(drv(field), v) Then
                        RaiseCellValueChanged(rowHandle, column, value)
                        Return
                    End If
                    mReloading = True
                    Try
                        If rowHandle = FocusedRowHandle Then drv.BeginEdit()
                        drv(field) = v
                    Finally
                        mReloading = False
                    End Try
                Else
                    ListHelper.SetValue(item, field, value)
                End If
            Else
                Dim d As Dictionary(Of String, Object) = Nothing
                If Not mUnbound.TryGetValue(item, d) Then
                    d = New Dictionary(Of String, Object)
                    mUnbound(item) = d
                End If
                d(If(field, column.Name)) = value
            End If
            If rowHandle = FocusedRowHandle OrElse item Is mNewRow Then mRowModified = True
            OnRowChanged(rowHandle)
            RaiseCellValueChanged(rowHandle, column, value)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim col = Columns.ColumnByFieldName(fieldName)
            If col Is Nothing Then
                Dim item = GetRow(rowHandle)
                If item Is Nothing Then Return
                If rowHandle = FocusedRowHandle AndAlso TypeOf item Is DataRowView Then DirectCast(item, DataRowView).BeginEdit()
                ListHelper.SetValue(item, fieldName, value)
                If rowHandle = FocusedRowHandle Then mRowModified = True
                OnRowChanged(rowHandle)
                Return
            End If
            SetRowCellValue(rowHandle, col, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(FocusedRowHandle, fieldName, value)
        End Sub

        Private Sub RaiseCellValueChanged(rowHandle As Integer, column As GridColumn, value As Object)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Friend Sub RaiseCellValueChanging(rowHandle As Integer, column As GridColumn, value As Object)
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        ' ---------------- focus ----------------

        Private mFocusedRowHandle As Integer = InvalidHandle

        ''' <summary>The focused row; setting it validates and posts the row being left first.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Return mFocusedRowHandle
            End Get
            Set(value As Integer)
                If value = NewItemHandle Then
                    If mNewRow Is Nothing AndAlso Not CanAddRows() Then Return
                ElseIf value <> InvalidHandle Then
                    If Rows.Count = 0 Then value = InvalidHandle Else value = Math.Max(0, Math.Min(Rows.Count - 1, value))
                End If
                If value = mFocusedRowHandle Then Return
                If Not CloseEditor() Then Return
                If Not LeaveRow() Then Return
                SetFocusedRowCore(value)
            End Set
        End Property

        ''' <summary>Moves the focus without validation and raises FocusedRowChanged.</summary>
        Friend Sub SetFocusedRowCore(value As Integer, Optional raiseChanged As Boolean = True)
            Dim prev = mFocusedRowHandle
            mFocusedRowHandle = value
            mColumnErrors.Clear()
            OnFocusedRowMoved()
            If prev <> value AndAlso raiseChanged Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, value))
        End Sub

        ''' <summary>Raises FocusedRowChanged for the row focused since fromHandle.</summary>
        Friend Sub RaiseFocusedRowChanged(fromHandle As Integer)
            If fromHandle <> mFocusedRowHandle Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(fromHandle, mFocusedRowHandle))
        End Sub

        ''' <summary>Shows the focus where FocusedRowHandle / FocusedColumn now point.</summary>
        Protected Overridable Sub OnFocusedRowMoved()
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                If mFocusedColumn Is Nothing Then mFocusedColumn = VisibleColumnsList().FirstOrDefault()
                Return mFocusedColumn
            End Get
            Set(value As GridColumn)
                If value Is mFocusedColumn Then Return
                If Not CloseEditor() Then Return
                Dim prev = mFocusedColumn
                mFocusedColumn = value
                OnFocusedRowMoved()
                RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(prev, value))
            End Set
        End Property

        Friend Sub SetFocusedColumnCore(value As GridColumn)
            If value Is mFocusedColumn Then Return
            Dim prev = mFocusedColumn
            mFocusedColumn = value
            RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(prev, value))
        End Sub

        ''' <summary>The shown columns in their order.</summary>
        Friend Function VisibleColumnsList() As List(Of GridColumn)
            Return Columns.Cast(Of GridColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function

        Friend Function ExportColumns() As List(Of GridColumn)
            Return VisibleColumnsList()
        End Function

        Public Sub MoveNext()
            If IsDataRow(FocusedRowHandle) Then FocusedRowHandle = FocusedRowHandle + 1 Else FocusedRowHandle = 0
        End Sub

        Public Sub MovePrev()
            If IsDataRow(FocusedRowHandle) Then FocusedRowHandle = FocusedRowHandle - 1
        End Sub

        Public Sub MoveLast()
            FocusedRowHandle = Rows.Count - 1
        End Sub

        Public Sub MoveLastVisible()
            MoveLast()
        End Sub

        ' ---------------- selection ----------------

        Protected ReadOnly SelectedRowsSet As New HashSet(Of Integer)

        Public Overridable Sub SelectRow(rowHandle As Integer)
            SelectedRowsSet.Add(rowHandle)
            OnSelectionChanged()
        End Sub

        Public Overridable Sub ClearSelection()
            SelectedRowsSet.Clear()
            OnSelectionChanged()
        End Sub

        Public Sub SelectAll()
            For i = 0 To Rows.Count - 1
                SelectedRowsSet.Add(i)
            Next
            OnSelectionChanged()
        End Sub

        Public Overridable Function GetSelectedRows() As Integer()
            Dim s = SelectedRowsSet.Where(Function(h) IsValidRowHandle(h)).OrderBy(Function(h) h).ToList()
            If s.Count = 0 AndAlso IsValidRowHandle(FocusedRowHandle) Then s.Add(FocusedRowHandle)
            Return s.ToArray()
        End Function

        Protected Overridable Sub OnSelectionChanged()
        End Sub

        ' ---------------- filters ----------------

        ''' <summary>Filter on the rows, in the data view's expression syntax ([FIELD] = 'X' ...).</summary>
        Public Property ActiveFilterString As String
            Get
                Return mActiveFilterString
            End Get
            Set(value As String)
                mActiveFilterString = If(value, "")
                ReloadRows()
                RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Text of the find panel: only rows whose shown text contains it stay.</summary>
        Public Property FindFilterText As String
            Get
                Return mFindFilterText
            End Get
            Set(value As String)
                ApplyFindFilter(value)
            End Set
        End Property

        Public Overridable Sub ApplyFindFilter(filter As String)
            mFindFilterText = If(filter, "")
            ReloadRows()
            OnFindTextChanged()
        End Sub

        Protected Overridable Sub OnFindTextChanged()
        End Sub

        Public Overridable Sub ShowFindPanel()
        End Sub

        Public Overridable Sub HideFindPanel()
        End Sub

        ' ---------------- new rows, deleting, posting ----------------

        Public Property Editable As Boolean
            Get
                Return OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly
            End Get
            Set(value As Boolean)
                OptionsBehavior.Editable = value
            End Set
        End Property

        ''' <summary>Adds a row to the data, focuses it and raises InitNewRow.</summary>
        Public Overridable Sub AddNewRow()
            If mList Is Nothing Then Return
            If Not CloseEditor() Then Return
            If Not LeaveRow() Then Return
            Dim item As Object
            mReloading = True
            Try
                If mDataView IsNot Nothing Then
                    item = mDataView.AddNew()
                ElseIf TypeOf mList Is IBindingList AndAlso DirectCast(mList, IBindingList).AllowNew Then
                    item = DirectCast(mList, IBindingList).AddNew()
                Else
                    Return
                End If
            Finally
                mReloading = False
            End Try
            mNewRow = item
            ReloadRows()
            mRowModified = True
            SetFocusedRowCore(NewItemHandle)
            RaiseEvent InitNewRow(Me, New InitNewRowEventArgs(NewItemHandle))
            ' The row just focused, with its initial values only, is not yet changed by the user
            ' (FocusedRowModified): leaving it untouched raises no ValidateRow.
            mRowModified = False
            OnRowChanged(NewItemHandle)
        End Sub

        ''' <summary>Deletes a row from the data.</summary>
        Public Overridable Sub DeleteRow(rowHandle As Integer)
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return
            HideEditor()
            If item Is mNewRow Then
                mNewRow = Nothing
                mRowModified = False
            ElseIf rowHandle = FocusedRowHandle Then
                mRowModified = False
            End If
            mReloading = True
            Try
                If TypeOf item Is DataRowView Then
                    DirectCast(item, DataRowView).Delete()
                ElseIf mList IsNot Nothing AndAlso Not mList.IsReadOnly AndAlso Not mList.IsFixedSize Then
                    mList.Remove(item)
                End If
            Finally
                mReloading = False
            End Try
            mUnbound.Remove(item)
            SelectedRowsSet.Clear()
            ApplyFilterAndSort()
            Dim h = If(rowHandle < 0, Rows.Count - 1, Math.Min(rowHandle, Rows.Count - 1))
            If Rows.Count = 0 Then h = InvalidHandle
            OnRowsReloaded(False)
            If h <> mFocusedRowHandle Then SetFocusedRowCore(h) Else OnFocusedRowMoved()
        End Sub

        ''' <summary>Validates the focused row if it changed (ValidateRow) and saves it to the data;
        ''' False when it stays invalid.</summary>
        Public Function UpdateCurrentRow() As Boolean
            If Not CloseEditor() Then Return False
            Return LeaveRow()
        End Function

        ''' <summary>Drops the focused row's changes (a new row goes away).</summary>
        Public Sub CancelUpdateCurrentRow()
            HideEditor()
            Dim item = GetRow(FocusedRowHandle)
            mRowModified = False
            mColumnErrors.Clear()
            If TypeOf item Is DataRowView Then
                mReloading = True
                Try
                    DirectCast(item, DataRowView).CancelEdit()
                Finally
                    mReloading = False
                End Try
            End If
            If item IsNot Nothing AndAlso item Is mNewRow Then
                mNewRow = Nothing
                ReloadRows()
                If Not CanAddRows() Then SetFocusedRowCore(If(Rows.Count = 0, InvalidHandle, Rows.Count - 1)) Else OnFocusedRowMoved()
            Else
                ReloadRows()
            End If
        End Sub

        ''' <summary>Runs ValidateRow for the changed focused row and ends its edit; on failure
        ''' raises InvalidRowException and acts on its ExceptionMode.</summary>
        Friend Function LeaveRow() As Boolean
            If Not mRowModified Then Return True
            Dim h = mFocusedRowHandle
            Dim item = GetRow(h)
            If item Is Nothing Then
                mRowModified = False
                Return True
            End If
            ' A ValidateRow handler that saves the row itself (UpdateCurrentRow) is not validated again.
            If mValidatingRow Then Return True
            Dim ve As New ValidateRowEventArgs(h, item)
            Try
                mValidatingRow = True
                RaiseEvent ValidateRow(Me, ve)
            Catch ex As Exception
                ve.Valid = False
                ve.ErrorText = ex.Message
            Finally
                mValidatingRow = False
            End Try
            If ve.Valid Then
                Try
                    mReloading = True
                    Try
                        If TypeOf item Is DataRowView Then DirectCast(item, DataRowView).EndEdit()
                        If TypeOf item Is IEditableObject AndAlso Not TypeOf item Is DataRowView Then DirectCast(item, IEditableObject).EndEdit()
                    Finally
                        mReloading = False
                    End Try
                Catch ex As Exception
                    ve.Valid = False
                    ve.ErrorText = ex.Message
                End Try
            End If
            If ve.Valid Then
                mRowModified = False
                Dim wasNew = (item Is mNewRow)
                If wasNew Then mNewRow = Nothing
                ' RowUpdated sees the saved row among the view's rows.
                ApplyFilterAndSort()
                Dim nh = Rows.IndexOf(item)
                RaiseEvent RowUpdated(Me, New RowObjectEventArgs(If(wasNew AndAlso nh >= 0, nh, h), item))
                If wasNew Then
                    ' The saved new row keeps the focus in its place among the rows.
                    SetFocusedRowCore(If(nh >= 0, nh, If(Rows.Count > 0, Rows.Count - 1, InvalidHandle)))
                End If
                OnRowsReloaded(False)
                Return True
            End If
            Dim ie As New InvalidRowExceptionEventArgs(h, item, ve.ErrorText)
            RaiseEvent InvalidRowException(Me, ie)
            Select Case ie.ExceptionMode
                Case ExceptionMode.Ignore
                    CancelUpdateCurrentRow()
                    Return True
                Case ExceptionMode.NoAction
                    Return False
                Case ExceptionMode.ThrowException
                    Throw If(ie.Exception, New Exception(ie.ErrorText))
                Case Else
                    If MessageBox.Show(ie.ErrorText & vbCrLf & vbCrLf & "¿Desea corregir el valor?", ie.WindowCaption,
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.No Then
                        CancelUpdateCurrentRow()
                        Return True
                    End If
                    Return False
            End Select
        End Function

        Friend ReadOnly Property RowModified As Boolean
            Get
                Return mRowModified
            End Get
        End Property

        Public Sub SetColumnError(column As GridColumn, errorText As String)
            SetColumnError(column, errorText, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Default)
        End Sub

        Public Sub SetColumnError(column As GridColumn, errorText As String, errorType As DevExpress.XtraEditors.DXErrorProvider.ErrorType)
            If column Is Nothing Then Return
            If String.IsNullOrEmpty(errorText) Then mColumnErrors.Remove(column) Else mColumnErrors(column) = errorText
            OnRowChanged(mFocusedRowHandle)
        End Sub

        Public Function GetColumnError(column As GridColumn) As String
            Dim t As String = Nothing
            If column IsNot Nothing AndAlso mColumnErrors.TryGetValue(column, t) Then Return t
            Return ""
        End Function

        Public Sub ClearColumnErrors()
            mColumnErrors.Clear()
            OnRowChanged(mFocusedRowHandle)
        End Sub

        ''' <summary>Focuses the first row whose column shows text, from startRowHandle; returns the
        ''' row handle or InvalidRowHandle.</summary>
        Public Function LocateByDisplayText(startRowHandle As Integer, column As GridColumn, text As String) As Integer
            For h = Math.Max(0, startRowHandle) To Rows.Count - 1
                If GetRowCellDisplayText(h, column) = text Then Return h
            Next
            Return InvalidHandle
        End Function

        Public Function LocateByValue(startRowHandle As Integer, column As GridColumn, value As Object) As Integer
            For h = Math.Max(0, startRowHandle) To Rows.Count - 1
                If ListHelper.ValuesEqual(GetRowCellValue(h, column), value) Then Return h
            Next
            Return InvalidHandle
        End Function

        Public Function LocateByValue(fieldName As String, value As Object) As Integer
            Return LocateByValue(0, Columns.ColumnByFieldName(fieldName), value)
        End Function

        ' ---------------- in-place editor ----------------

        Private mActiveEditor As BaseEdit
        Private ReadOnly mEditors As New Dictionary(Of RepositoryItem, BaseEdit)
        Private mEditorModified As Boolean
        Private mEditorRowHandle As Integer
        Private mEditorColumn As GridColumn
        ' DevExpress gives an in-place editor a copy of its repository item's settings, so a lookup
        ' list that ShownEditor narrows (edit.Properties.DataSource) lasts while that editor is open.
        Private mEditorLookup As RepositoryItemGridLookUpEdit
        Private mEditorLookupSource As Object

        ''' <summary>The editor open in the focused cell, or Nothing.</summary>
        Public ReadOnly Property ActiveEditor As BaseEdit
            Get
                Return mActiveEditor
            End Get
        End Property

        Friend ReadOnly Property EditorIsModified As Boolean
            Get
                Return mEditorModified
            End Get
        End Property

        ''' <summary>The repository item that edits cells of the column: its ColumnEdit, or one made
        ''' for the column's data type.</summary>
        Friend Function GetColumnItem(column As GridColumn) As RepositoryItem
            If column.ColumnEdit IsNot Nothing Then Return column.ColumnEdit
            Dim t As Type = Nothing
            If mDataView IsNot Nothing AndAlso mDataView.Table.Columns.Contains(column.FieldName) Then t = mDataView.Table.Columns(column.FieldName).DataType
            Dim key = "default:" & If(t Is Nothing, "", t.Name)
            If Not mDefaultItems.ContainsKey(key) Then
                Dim item As RepositoryItem
                If t Is GetType(Boolean) Then
                    item = New RepositoryItemCheckEdit()
                ElseIf t Is GetType(Date) Then
                    item = New RepositoryItemDateEdit()
                Else
                    item = New RepositoryItemTextEdit()
                End If
                mDefaultItems(key) = item
            End If
            Return mDefaultItems(key)
        End Function

        Private ReadOnly mDefaultItems As New Dictionary(Of String, RepositoryItem)

        Friend Function CanEditCell(rowHandle As Integer, column As GridColumn) As Boolean
            If column Is Nothing OrElse Not Editable Then Return False
            If Not column.OptionsColumn.AllowEdit OrElse Not column.OptionsColumn.AllowFocus Then Return False
            Return IsValidRowHandle(rowHandle) OrElse (rowHandle = NewItemHandle AndAlso CanAddRows())
        End Function

        Friend Overridable Function CanAddRows() As Boolean
            Return False
        End Function

        ''' <summary>Opens the focused cell's editor (after ShowingEditor allows it).</summary>
        Public Overridable Sub ShowEditor()
            If mActiveEditor IsNot Nothing Then Return
            Dim h = FocusedRowHandle
            Dim col = FocusedColumn
            If Not CanEditCell(h, col) Then Return
            Dim ce As New CancelEventArgs
            RaiseEvent ShowingEditor(Me, ce)
            If ce.Cancel Then Return
            Dim item = GetColumnItem(col)
            Dim ed As BaseEdit = Nothing
            If Not mEditors.TryGetValue(item, ed) OrElse ed.IsDisposed Then
                ' The view takes a key after the repository item's KeyDown handlers, which see it
                ' with the editor still open (an Enter that ends a scanned code).
                If ed Is Nothing Then AddHandler item.KeyDown, AddressOf Editor_KeyDown
                ed = item.CreateEditor()
                mEditors(item) = ed
                AddHandler ed.EditValueChanged, AddressOf Editor_EditValueChanged
                AddHandler ed.KeyPress, AddressOf Editor_KeyPress
                AddHandler ed.Leave, AddressOf Editor_Leave
            End If
            item.OwnerEdit = ed
            mEditorRowHandle = h
            mEditorColumn = col
            Dim v = GetRowCellValue(h, col)
            ed.LoadEditValue(If(IsDBNull(v), Nothing, v))
            mEditorModified = False
            mActiveEditor = ed
            PlaceEditor(ed)
            mEditorLookup = TryCast(item, RepositoryItemGridLookUpEdit)
            If mEditorLookup IsNot Nothing Then mEditorLookupSource = mEditorLookup.DataSource
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Lays the editor over the focused cell and focuses it.</summary>
        Protected Overridable Sub PlaceEditor(editor As BaseEdit)
        End Sub

        ''' <summary>Takes the editor off the cell.</summary>
        Protected Overridable Sub RemoveEditor(editor As BaseEdit)
        End Sub

        Private Sub Editor_EditValueChanged(sender As Object, e As EventArgs)
            If sender IsNot mActiveEditor OrElse mActiveEditor.Updating Then Return
            mEditorModified = True
            RaiseCellValueChanging(mEditorRowHandle, mEditorColumn, mActiveEditor.EditValue)
            If TypeOf mActiveEditor Is CheckEdit OrElse (TypeOf mActiveEditor Is PopupBaseEdit AndAlso Not DirectCast(mActiveEditor, PopupBaseEdit).Properties.TextEditStyle = TextEditStyles.Standard) OrElse TypeOf mActiveEditor Is GridLookUpEdit OrElse TypeOf mActiveEditor Is ComboBoxEdit AndAlso DirectCast(mActiveEditor, ComboBoxEdit).IsPopupOpen = False AndAlso Not mActiveEditor.Focused Then
                ' A value chosen from a list or a check goes to the cell at once.
                PostEditor()
            End If
        End Sub

        Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
            If sender IsNot mActiveEditor Then Return
            If GridControl IsNot Nothing Then GridControl.RaiseEditorKeyDown(e)
            If e.Handled Then Return
            OnEditorKeyDown(e)
        End Sub

        Private Sub Editor_KeyPress(sender As Object, e As KeyPressEventArgs)
            If sender IsNot mActiveEditor Then Return
            If GridControl IsNot Nothing Then GridControl.RaiseEditorKeyPress(e)
        End Sub

        ''' <summary>Keys in the editor that close it or move in the grid.</summary>
        Protected Overridable Sub OnEditorKeyDown(e As KeyEventArgs)
        End Sub

        Private Sub Editor_Leave(sender As Object, e As EventArgs)
            If sender IsNot mActiveEditor Then Return
            If TypeOf sender Is PopupBaseEdit AndAlso DirectCast(sender, PopupBaseEdit).IsPopupOpen Then Return
            CloseEditor()
        End Sub

        ''' <summary>Writes the editor's value to the cell (after ValidatingEditor); False when invalid.</summary>
        Public Function PostEditor() As Boolean
            Dim ed = mActiveEditor
            If ed Is Nothing Then Return True
            If Not mEditorModified Then Return True
            ' A value typed in the new item row starts the new row (InitNewRow) before it is validated.
            Dim h = mEditorRowHandle
            If h = NewItemHandle AndAlso mNewRow Is Nothing Then
                mActiveEditor = Nothing
                AddNewRow()
                h = FocusedRowHandle
                mEditorRowHandle = h
                mActiveEditor = ed
            End If
            Dim ve As New BaseContainerValidateEditorEventArgs(ed.EditValue)
            RaiseEvent ValidatingEditor(Me, ve)
            If Not ve.Valid Then
                ed.ErrorText = ve.ErrorText
                If ve.ErrorText <> "" Then MessageBox.Show(ve.ErrorText, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            mEditorModified = False
            SetRowCellValue(h, mEditorColumn, ve.Value)
            Return True
        End Function

        ''' <summary>Posts the editor's value and closes it; False (editor stays) when invalid.</summary>
        Public Function CloseEditor() As Boolean
            If mActiveEditor Is Nothing Then Return True
            If Not PostEditor() Then Return False
            HideEditor()
            Return True
        End Function

        ''' <summary>Closes the editor without posting its value.</summary>
        Public Sub HideEditor()
            Dim ed = mActiveEditor
            If ed Is Nothing Then Return
            mActiveEditor = Nothing
            mEditorModified = False
            If TypeOf ed Is PopupBaseEdit Then DirectCast(ed, PopupBaseEdit).ClosePopup()
            RemoveEditor(ed)
            If mEditorLookup IsNot Nothing AndAlso mEditorLookup.DataSource IsNot mEditorLookupSource Then mEditorLookup.DataSource = mEditorLookupSource
            mEditorLookup = Nothing
            mEditorLookupSource = Nothing
            RaiseEvent HiddenEditor(Me, EventArgs.Empty)
        End Sub

        ' ---------------- layout ----------------

        Public Overrides Sub SaveLayoutToRegistry(path As String)
            ' Only VisibleIndex, Width and Visible of each column are written here, as one value
            ' per column under the key. DevExpress saves the full view layout, including sorting,
            ' grouping and filters, and RestoreLayoutFromRegistry here reads back only this
            ' per-column format.
            Dim key = OpenRegistryKey(path, True)
            If key Is Nothing Then Return
            Using key
                For Each c In Columns
                    If c.Name = "" AndAlso c.FieldName = "" Then Continue For
                    key.SetValue(If(c.Name <> "", c.Name, c.FieldName), String.Join(";", c.VisibleIndex, c.Width, If(c.Visible, 1, 0)))
                Next
            End Using
        End Sub

        Public Overrides Sub RestoreLayoutFromRegistry(path As String)
            Dim key = OpenRegistryKey(path, False)
            If key Is Nothing Then Return
            Using key
                For Each c In Columns
                    Dim v = TryCast(key.GetValue(If(c.Name <> "", c.Name, c.FieldName)), String)
                    If v Is Nothing Then Continue For
                    Dim parts = v.Split(";"c)
                    If parts.Length < 3 Then Continue For
                    Dim idx, w, vis As Integer
                    If Integer.TryParse(parts(0), idx) AndAlso Integer.TryParse(parts(1), w) AndAlso Integer.TryParse(parts(2), vis) Then
                        c.Width = w
                        If vis = 1 Then c.VisibleIndex = Math.Max(0, idx) Else c.Visible = False
                    End If
                Next
            End Using
            LayoutChanged()
        End Sub

        ''' <summary>The key of a path such as "HKEY_CURRENT_USER\Software\X" (a path with no hive
        ''' is taken under HKEY_CURRENT_USER).</summary>
        Private Shared Function OpenRegistryKey(path As String, create As Boolean) As Microsoft.Win32.RegistryKey
            If String.IsNullOrEmpty(path) Then Return Nothing
            Dim root = Microsoft.Win32.Registry.CurrentUser
            Dim rest = path.TrimStart("\"c)
            Dim hives As New Dictionary(Of String, Microsoft.Win32.RegistryKey)(StringComparer.OrdinalIgnoreCase) From {
                {"HKEY_CURRENT_USER", Microsoft.Win32.Registry.CurrentUser}, {"HKCU", Microsoft.Win32.Registry.CurrentUser},
                {"HKEY_LOCAL_MACHINE", Microsoft.Win32.Registry.LocalMachine}, {"HKLM", Microsoft.Win32.Registry.LocalMachine}}
            Dim first = rest.Split("\"c)(0)
            If hives.ContainsKey(first) Then
                root = hives(first)
                rest = If(rest.Length > first.Length, rest.Substring(first.Length + 1), "")
            End If
            Try
                If create Then Return root.CreateSubKey(rest)
                Return root.OpenSubKey(rest)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
        CheckBoxRowSelect
    End Enum

    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
        VisibleAlways
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Class InitNewRowEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle As Integer
    End Class

    Public Delegate Sub InitNewRowEventHandler(sender As Object, e As InitNewRowEventArgs)

    Public Class RowCellStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject, cellValue As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
            Me.CellValue = cellValue
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property CellValue As Object
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    Public Class RowStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    Public Class GridOptionsView
        Inherits Base.ColumnViewOptionsView

        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowIndicator As Boolean = True
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ColumnAutoWidth As Boolean = True
        Public Property NewItemRowPosition As NewItemRowPosition
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property ShowChildrenInGroupPanel As Boolean
        Public Property ShowGroupedColumns As Boolean
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
        Public Property AllowRowSizing As Boolean
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
        Public Property ShowAddNewSummaryItem As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowAutoFilterRowItem As Boolean = True
        Public Property ShowDateTimeGroupIntervalItems As Boolean = True
        Public Property ShowGroupSortSummaryItems As Boolean = True
        Public Property ShowGroupSummaryEditorItem As Boolean
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
        Public Property AutoMoveRowFocus As Boolean = True
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
        Public Property InvertSelection As Boolean
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
    End Class

    ''' <summary>The appearance slots of a grid view; FocusedRow, SelectedRow, Row, EvenRow and
    ''' OddRow colour the rows, the others are kept.</summary>
    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Enum GridHitTest
        None
        RowCell
        Row
        RowIndicator
        Column
        ColumnButton
        EmptyRow
        Footer
    End Enum

    ''' <summary>What lies at a point of a grid view.</summary>
    Public Class GridHitInfo
        Public Sub New(hitTest As GridHitTest, rowHandle As Integer, column As GridColumn)
            Me.HitTest = hitTest
            Me.RowHandle = rowHandle
            Me.Column = column
        End Sub

        Public ReadOnly Property HitTest As GridHitTest
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn

        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.Row OrElse HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
            End Get
        End Property

        Public ReadOnly Property InRowCell As Boolean
            Get
                Return HitTest = GridHitTest.RowCell
            End Get
        End Property

    End Class
End Namespace
