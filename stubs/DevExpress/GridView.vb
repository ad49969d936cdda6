' Stand-in for DevExpress.XtraGrid.Views.Grid.GridView (DevExpress WinForms): a grid view shown as
' a DataGridView (virtual mode) inside its GridControl, with a find box above and a footer with
' the column summaries below. The view decides every change of the focused cell, so leaving a
' changed row runs ValidateRow first.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits ColumnView

        Private mGrid As ViewGrid
        Private mFocusOnShow As Boolean
        Private mFocusOnShowFrom As Integer
        Private mFind As Controls.FindControl
        Private mFooter As FooterPanel
        Private mSyncing As Boolean
        Private mFindVisible As Boolean

        Public Sub New()
        End Sub

        Public Sub New(grid As GridControl)
            grid.MainView = Me
        End Sub

        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property GroupSummary As New GridSummaryItemCollection
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property GroupFormat As String = "{0}: [#image]{1} {2}"
        Public Property HorzScrollVisibility As ScrollVisibility = ScrollVisibility.Auto
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property CustomizationFormBounds As Rectangle
        Public Property RowHeight As Integer = -1

        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event RowStyle As RowStyleEventHandler
        Public Event CustomDrawCell As RowCellCustomDrawEventHandler
        ''' <summary>
        ''' This event and CustomColumnGroup are declared but never raised in this stub, which shows
        ''' no group rows; DevExpress raises CustomDrawGroupRow when it paints a group row and
        ''' CustomColumnGroup when it groups by a column whose sort mode is Custom.
        ''' </summary>
        Public Event CustomDrawGroupRow As RowObjectCustomDrawEventHandler
        Public Event CustomColumnGroup As CustomColumnSortEventHandler

        Private mGroupCount As Integer

        ''' <summary>Number of grouped columns (rows are shown ungrouped).</summary>
        Public Property GroupCount As Integer
            Get
                Return Math.Max(mGroupCount, Columns.Cast(Of GridColumn)().Count(Function(c) c.GroupIndex >= 0))
            End Get
            Set(value As Integer)
                mGroupCount = value
            End Set
        End Property

        Public ReadOnly Property VisibleColumns As GridColumnReadOnlyCollection
            Get
                Return New GridColumnReadOnlyCollection(VisibleColumnsList())
            End Get
        End Property

        ''' <summary>
        ''' Always False in this stub, as it never builds group rows; DevExpress returns True for
        ''' the handle of a group row.
        ''' </summary>
        Public Function IsGroupRow(rowHandle As Integer) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Always InvalidHandle in this stub; DevExpress returns the handle of the child at the
        ''' given index within a group row.
        ''' </summary>
        Public Function GetChildRowHandle(rowHandle As Integer, childIndex As Integer) As Integer
            Return InvalidHandle
        End Function

        ''' <summary>
        ''' Always InvalidHandle in this stub; DevExpress returns the handle of the group row that
        ''' contains a grouped row.
        ''' </summary>
        Public Function GetParentRowHandle(rowHandle As Integer) As Integer
            Return InvalidHandle
        End Function

        ''' <summary>
        ''' An empty body in this stub; DevExpress expands the given group row.
        ''' </summary>
        Public Sub ExpandGroupRow(rowHandle As Integer)
        End Sub

        ''' <summary>
        ''' An empty body in this stub; DevExpress collapses every group row.
        ''' </summary>
        Public Sub CollapseAllGroups()
        End Sub

        ''' <summary>
        ''' An empty body in this stub, so column widths stay as set; DevExpress resizes the shown
        ''' columns to fit their content.
        ''' </summary>
        Public Sub BestFitColumns()
        End Sub

        ' ---------------- the DataGridView ----------------

        Friend Overrides Sub Attach(grid As GridControl)
            MyBase.Attach(grid)
            mGrid = New ViewGrid(Me)
            mFind = New Controls.FindControl With {.Dock = DockStyle.Top, .Visible = False}
            Dim findEdit = mFind.FindEdit
            mFooter = New FooterPanel(Me) With {.Dock = DockStyle.Bottom, .Height = 20, .Visible = False}
            AddHandler findEdit.TextChanged, Sub() ApplyFindFilter(findEdit.Text)
            AddHandler findEdit.KeyDown, Sub(s, e)
                                             If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
                                                 mGrid.Focus()
                                                 e.Handled = True
                                             ElseIf e.KeyCode = Keys.Escape Then
                                                 findEdit.Text = ""
                                             End If
                                         End Sub
            grid.Controls.Add(mGrid)
            grid.Controls.Add(mFooter)
            grid.Controls.Add(mFind)
            mGrid.BringToFront()
            OnContextMenuChanged()
            LayoutChanged()
            If grid.DataSource IsNot Nothing Then OnDataSourceChanged()
        End Sub

        Friend Overrides Sub Detach()
            If mGrid IsNot Nothing AndAlso GridControl IsNot Nothing Then
                GridControl.Controls.Remove(mGrid)
                GridControl.Controls.Remove(mFind)
                GridControl.Controls.Remove(mFooter)
            End If
            mGrid = Nothing
            MyBase.Detach()
        End Sub

        Friend Overrides Sub OnContextMenuChanged()
            If mGrid IsNot Nothing AndAlso GridControl IsNot Nothing Then mGrid.ContextMenuStrip = GridControl.ContextMenuStrip
        End Sub

        Public Overrides Sub Focus()
            If mGrid IsNot Nothing AndAlso mGrid.CanFocus Then mGrid.Focus()
        End Sub

        Public Overrides ReadOnly Property IsFocusedView As Boolean
            Get
                Return mGrid IsNot Nothing AndAlso mGrid.ContainsFocus
            End Get
        End Property

        Friend Overrides Function CanAddRows() As Boolean
            Return OptionsView.NewItemRowPosition <> NewItemRowPosition.None AndAlso Editable AndAlso OptionsBehavior.AllowAddRows <> DefaultBoolean.False AndAlso DataSource IsNot Nothing
        End Function

        ''' <summary>True when the grid shows a row for the new item (the placeholder or a row
        ''' being added).</summary>
        Private ReadOnly Property ShowsNewItemRow As Boolean
            Get
                Return CanAddRows() OrElse GetRow(NewItemHandle) IsNot Nothing
            End Get
        End Property

        ''' <summary>The rows shown, plus one for the new item row at the bottom, or for a row being
        ''' added when there is no new item row (as GridView counts them).</summary>
        Public Overrides ReadOnly Property RowCount As Integer
            Get
                If OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom OrElse (OptionsView.NewItemRowPosition = NewItemRowPosition.None AndAlso GetRow(NewItemHandle) IsNot Nothing) Then Return Rows.Count + 1
                Return Rows.Count
            End Get
        End Property

        Private ReadOnly Property NewRowOnTop As Boolean
            Get
                Return OptionsView.NewItemRowPosition = NewItemRowPosition.Top
            End Get
        End Property

        ''' <summary>Row handle of a DataGridView row.</summary>
        Friend Function HandleOfGridRow(index As Integer) As Integer
            If index < 0 Then Return InvalidHandle
            If ShowsNewItemRow Then
                If NewRowOnTop Then
                    If index = 0 Then Return NewItemHandle
                    index -= 1
                ElseIf index = Rows.Count Then
                    Return NewItemHandle
                End If
            End If
            If index < Rows.Count Then Return index
            Return InvalidHandle
        End Function

        ''' <summary>DataGridView row of a row handle, or -1.</summary>
        Friend Function GridRowOfHandle(rowHandle As Integer) As Integer
            If rowHandle = NewItemHandle Then
                If Not ShowsNewItemRow Then Return -1
                Return If(NewRowOnTop, 0, Rows.Count)
            End If
            If rowHandle < 0 OrElse rowHandle >= Rows.Count Then Return -1
            Return If(ShowsNewItemRow AndAlso NewRowOnTop, rowHandle + 1, rowHandle)
        End Function

        Friend Function ColumnOfGridColumn(index As Integer) As GridColumn
            If mGrid Is Nothing OrElse index < 0 OrElse index >= mGrid.Columns.Count Then Return Nothing
            Return TryCast(mGrid.Columns(index).Tag, GridColumn)
        End Function

        Private Function GridColumnIndexOf(column As GridColumn) As Integer
            If mGrid Is Nothing OrElse column Is Nothing Then Return -1
            For i = 0 To mGrid.Columns.Count - 1
                If mGrid.Columns(i).Tag Is column Then Return i
            Next
            Return -1
        End Function

        Friend Function IsCheckColumn(column As GridColumn) As Boolean
            If TypeOf column.ColumnEdit Is RepositoryItemCheckEdit Then Return True
            If column.ColumnEdit IsNot Nothing Then Return False
            Dim dv = TryCast(DataSource, DataView)
            Return dv IsNot Nothing AndAlso dv.Table.Columns.Contains(column.FieldName) AndAlso dv.Table.Columns(column.FieldName).DataType Is GetType(Boolean)
        End Function

        ''' <summary>Builds the DataGridView's columns from the shown GridColumns.</summary>
        Public Overrides Sub LayoutChanged()
            If mGrid Is Nothing OrElse Initializing Then Return
            HideEditor()
            mSyncing = True
            Try
                mGrid.Columns.Clear()
                For Each c In VisibleColumnsList()
                    Dim dc As DataGridViewColumn
                    If IsCheckColumn(c) Then
                        dc = New DataGridViewCheckBoxColumn With {.ThreeState = True}
                    Else
                        dc = New DataGridViewTextBoxColumn
                    End If
                    dc.Tag = c
                    dc.Name = If(c.Name <> "", c.Name, c.FieldName)
                    dc.HeaderText = If(c.OptionsColumn.ShowCaption, c.GetCaption(), "")
                    dc.Width = Math.Max(c.MinWidth, Math.Max(10, c.Width))
                    If c.MinWidth > 2 Then dc.MinimumWidth = c.MinWidth
                    dc.SortMode = If(OptionsCustomization.AllowSort AndAlso c.OptionsColumn.AllowSort <> DefaultBoolean.False, DataGridViewColumnSortMode.Programmatic, DataGridViewColumnSortMode.NotSortable)
                    dc.Resizable = If(c.OptionsColumn.AllowSize AndAlso Not c.OptionsColumn.FixedWidth, DataGridViewTriState.True, DataGridViewTriState.False)
                    Select Case c.AppearanceCell.TextOptions.HAlignment
                        Case HorzAlignment.Center : dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Case HorzAlignment.Far : dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case HorzAlignment.Near : dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End Select
                    Select Case c.AppearanceHeader.TextOptions.HAlignment
                        Case HorzAlignment.Center : dc.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Case HorzAlignment.Far : dc.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select
                    If c.AppearanceCell.Font IsNot Nothing Then dc.DefaultCellStyle.Font = c.AppearanceCell.Font
                    If c.AppearanceCell.Options.UseBackColor AndAlso Not c.AppearanceCell.BackColor.IsEmpty Then dc.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor
                    If c.AppearanceCell.Options.UseForeColor AndAlso Not c.AppearanceCell.ForeColor.IsEmpty Then dc.DefaultCellStyle.ForeColor = c.AppearanceCell.ForeColor
                    If c Is mSortColumn Then dc.HeaderCell.SortGlyphDirection = If(mSortDescending, SortOrder.Descending, SortOrder.Ascending)
                    mGrid.Columns.Add(dc)
                Next
                mGrid.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                If OptionsView.ColumnAutoWidth Then
                    For Each dc As DataGridViewColumn In mGrid.Columns
                        dc.FillWeight = Math.Max(1, dc.Width)
                    Next
                End If
                mGrid.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
                mGrid.RowHeadersVisible = OptionsView.ShowIndicator
                mGrid.MultiSelect = OptionsSelection.MultiSelect
                mGrid.SelectionMode = If(FocusRectStyle = DrawFocusRectStyle.CellFocus AndAlso Editable, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
                mGrid.ScrollBars = If(HorzScrollVisibility = ScrollVisibility.Never, ScrollBars.Vertical, ScrollBars.Both)
                If RowHeight > 0 Then mGrid.RowTemplate.Height = RowHeight
                ApplyViewAppearance()
            Finally
                mSyncing = False
            End Try
            mFindVisible = mFindVisible OrElse OptionsFind.AlwaysVisible
            mFind.Visible = mFindVisible
            mFooter.Visible = OptionsView.ShowFooter
            SyncRowCount()
            SyncCurrentCell()
            mFooter.Recalculate()
        End Sub

        Private Sub ApplyViewAppearance()
            Dim a = Appearance
            If a.Row.Options.UseBackColor AndAlso Not a.Row.BackColor.IsEmpty Then mGrid.DefaultCellStyle.BackColor = a.Row.BackColor
            If a.Row.Options.UseForeColor AndAlso Not a.Row.ForeColor.IsEmpty Then mGrid.DefaultCellStyle.ForeColor = a.Row.ForeColor
            If a.Row.Font IsNot Nothing Then mGrid.DefaultCellStyle.Font = a.Row.Font
            If OptionsView.EnableAppearanceOddRow AndAlso a.OddRow.Options.UseBackColor AndAlso Not a.OddRow.BackColor.IsEmpty Then
                mGrid.AlternatingRowsDefaultCellStyle.BackColor = a.OddRow.BackColor
            ElseIf OptionsView.EnableAppearanceEvenRow AndAlso a.EvenRow.Options.UseBackColor AndAlso Not a.EvenRow.BackColor.IsEmpty Then
                mGrid.AlternatingRowsDefaultCellStyle.BackColor = a.EvenRow.BackColor
            End If
            If a.FocusedRow.Options.UseBackColor AndAlso Not a.FocusedRow.BackColor.IsEmpty Then mGrid.DefaultCellStyle.SelectionBackColor = a.FocusedRow.BackColor
            If a.FocusedRow.Options.UseForeColor AndAlso Not a.FocusedRow.ForeColor.IsEmpty Then mGrid.DefaultCellStyle.SelectionForeColor = a.FocusedRow.ForeColor
            If a.Empty.Options.UseBackColor AndAlso Not a.Empty.BackColor.IsEmpty Then mGrid.BackgroundColor = a.Empty.BackColor
        End Sub

        Friend Overrides Sub OnColumnsChanged()
            If Not Initializing Then LayoutChanged()
        End Sub

        Protected Overrides Sub OnRowsReloaded(dataSourceChanged As Boolean)
            If mGrid Is Nothing Then Return
            HideEditor()
            SyncRowCount()
            If dataSourceChanged OrElse Not IsValidRowHandle(FocusedRowHandle) Then
                Dim target = If(Rows.Count > 0, 0, If(CanAddRows(), NewItemHandle, InvalidHandle))
                ' A grid bound in its form's Load is initialized after Load, as DevExpress does: the
                ' FocusedRowChanged of its first row waits till then.
                Dim form = TryCast(mGrid.FindForm(), XtraForm)
                If dataSourceChanged AndAlso form IsNot Nothing AndAlso form.Loading Then
                    If Not mFocusOnShow Then
                        mFocusOnShowFrom = FocusedRowHandle
                        AddHandler form.Loaded, AddressOf Form_Loaded
                    End If
                    mFocusOnShow = True
                    SetFocusedRowCore(target, False)
                ElseIf dataSourceChanged OrElse target <> FocusedRowHandle Then
                    SetFocusedRowCore(target)
                End If
            Else
                SyncCurrentCell()
            End If
            mGrid.Invalidate()
            mFooter.Recalculate()
        End Sub

        Private Sub Form_Loaded(sender As Object, e As EventArgs)
            RemoveHandler DirectCast(sender, XtraForm).Loaded, AddressOf Form_Loaded
            mFocusOnShow = False
            RaiseFocusedRowChanged(mFocusOnShowFrom)
        End Sub

        Protected Overrides Sub OnRowChanged(rowHandle As Integer)
            If mGrid Is Nothing OrElse InCustomDraw Then Return
            Dim r = GridRowOfHandle(rowHandle)
            If r >= 0 AndAlso r < mGrid.RowCount Then mGrid.InvalidateRow(r)
            mFooter.Recalculate()
        End Sub

        Private Sub SyncRowCount()
            If mGrid Is Nothing Then Return
            If mGrid.InCellChange Then
                If mGrid.IsHandleCreated Then mGrid.BeginInvoke(New MethodInvoker(AddressOf SyncRowCount))
                Return
            End If
            Dim n = If(mGrid.Columns.Count = 0, 0, Rows.Count + If(ShowsNewItemRow, 1, 0))
            mSyncing = True
            Try
                If mGrid.RowCount <> n Then
                    If n = 0 Then mGrid.Rows.Clear() Else mGrid.RowCount = n
                End If
            Finally
                mSyncing = False
            End Try
            mGrid.Invalidate()
        End Sub

        Protected Overrides Sub OnFocusedRowMoved()
            SyncCurrentCell()
        End Sub

        ''' <summary>Puts the DataGridView's current cell on the focused row and column.</summary>
        Private Sub SyncCurrentCell()
            If mGrid Is Nothing OrElse mGrid.Columns.Count = 0 Then Return
            If mGrid.InCellChange Then
                If mGrid.IsHandleCreated Then mGrid.BeginInvoke(New MethodInvoker(AddressOf SyncCurrentCell))
                Return
            End If
            Dim r = GridRowOfHandle(FocusedRowHandle)
            Dim c = GridColumnIndexOf(FocusedColumn)
            If c < 0 Then c = 0
            mSyncing = True
            Try
                If r < 0 OrElse r >= mGrid.RowCount Then
                    If mGrid.CurrentCell IsNot Nothing Then mGrid.CurrentCell = Nothing
                ElseIf mGrid.CurrentCell Is Nothing OrElse mGrid.CurrentCell.RowIndex <> r OrElse mGrid.CurrentCell.ColumnIndex <> c Then
                    mGrid.CurrentCell = mGrid.Rows(r).Cells(c)
                End If
                If mGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect AndAlso r >= 0 AndAlso r < mGrid.RowCount AndAlso Not OptionsSelection.MultiSelect Then
                    mGrid.ClearSelection()
                    mGrid.Rows(r).Selected = True
                End If
            Catch ex As InvalidOperationException
            Finally
                mSyncing = False
            End Try
        End Sub

        ''' <summary>The DataGridView asks to move its current cell: the editor is posted and, when
        ''' the row changes, the row being left is validated. False keeps the cell where it is.</summary>
        Friend Function AllowCellChange(columnIndex As Integer, rowIndex As Integer) As Boolean
            If mSyncing Then Return True
            If Not CloseEditor() Then Return False
            If rowIndex >= 0 AndAlso HandleOfGridRow(rowIndex) <> FocusedRowHandle Then
                If Not LeaveRow() Then Return False
                ' Saving the row may have changed the rows; the view has placed the cell then.
                If rowIndex >= mGrid.RowCount OrElse columnIndex >= mGrid.Columns.Count Then Return False
            End If
            Return True
        End Function

        ''' <summary>The DataGridView moved its current cell: the view's focus follows (after the
        ''' DataGridView has finished, so handlers may move the focus again).</summary>
        Friend Sub OnGridCurrentCellChanged()
            If mSyncing OrElse mGrid Is Nothing Then Return
            If mGrid.IsHandleCreated Then
                mGrid.BeginInvoke(New MethodInvoker(AddressOf ApplyGridCurrentCell))
            Else
                ApplyGridCurrentCell()
            End If
        End Sub

        Private Sub ApplyGridCurrentCell()
            If mGrid Is Nothing OrElse mGrid.CurrentCell Is Nothing Then Return
            Dim h = HandleOfGridRow(mGrid.CurrentCell.RowIndex)
            Dim col = ColumnOfGridColumn(mGrid.CurrentCell.ColumnIndex)
            If col IsNot Nothing Then SetFocusedColumnCore(col)
            If h <> FocusedRowHandle Then SetFocusedRowCore(h)
        End Sub

        ' ---------------- cells ----------------

        Friend Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            Dim h = HandleOfGridRow(e.RowIndex)
            Dim col = ColumnOfGridColumn(e.ColumnIndex)
            If col Is Nothing Then Return
            Dim item = GetRow(h)
            If item Is Nothing Then
                e.Value = If(IsCheckColumn(col), CObj(CheckState.Unchecked), Nothing)
                Return
            End If
            If IsCheckColumn(col) Then
                Dim v = GetRowValue(item, col)
                Dim ci = TryCast(col.ColumnEdit, RepositoryItemCheckEdit)
                If ci IsNot Nothing Then
                    If ListHelper.ValuesEqual(v, ci.ValueChecked) Then
                        e.Value = CheckState.Checked
                    ElseIf ListHelper.ValuesEqual(v, ci.ValueUnchecked) OrElse ((v Is Nothing OrElse IsDBNull(v)) AndAlso ci.NullStyle = StyleIndeterminate.Unchecked) Then
                        e.Value = CheckState.Unchecked
                    Else
                        e.Value = CheckState.Indeterminate
                    End If
                Else
                    e.Value = If(v Is Nothing OrElse IsDBNull(v), CheckState.Indeterminate, If(CBool(v), CheckState.Checked, CheckState.Unchecked))
                End If
                Return
            End If
            e.Value = GetDisplayText(item, col, h)
        End Sub

        Friend Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            Dim h = HandleOfGridRow(e.RowIndex)
            Dim col = ColumnOfGridColumn(e.ColumnIndex)
            If col Is Nothing OrElse GetRow(h) Is Nothing Then Return
            Dim a As New AppearanceObject
            ' RowStyle is raised here once for each cell as the cell is formatted, each time with
            ' a new appearance; DevExpress raises it once per row when it paints the row.
            If HasRowStyleHandlers Then RaiseEvent RowStyle(Me, New RowStyleEventArgs(h, a))
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(h, col, a, GetRowCellValue(h, col)))
            If Not a.BackColor.IsEmpty Then
                e.CellStyle.BackColor = a.BackColor
                If Not OptionsSelection.EnableAppearanceFocusedRow OrElse (Appearance.FocusedRow.BackColor.IsEmpty) Then e.CellStyle.SelectionBackColor = ControlPaint.Dark(a.BackColor, 0.1F)
            End If
            If Not a.ForeColor.IsEmpty Then
                e.CellStyle.ForeColor = a.ForeColor
                e.CellStyle.SelectionForeColor = a.ForeColor
            End If
            If a.Font IsNot Nothing Then e.CellStyle.Font = a.Font
            ' A column error on the focused row only tints the cell here; DevExpress draws an
            ' error icon in the cell.
            Dim err = If(h = FocusedRowHandle, GetColumnError(col), "")
            If err <> "" Then e.CellStyle.BackColor = Color.MistyRose
        End Sub

        Private ReadOnly Property HasRowStyleHandlers As Boolean
            Get
                Return RowStyleEvent IsNot Nothing
            End Get
        End Property

        Friend Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            If CustomDrawCellEvent Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim h = HandleOfGridRow(e.RowIndex)
            Dim col = ColumnOfGridColumn(e.ColumnIndex)
            If col Is Nothing OrElse GetRow(h) Is Nothing Then Return
            Dim a As New AppearanceObject
            Dim ce As New RowCellCustomDrawEventArgs(e.Graphics, e.CellBounds, a, h, col, GetRowCellValue(h, col), CStr(If(TypeOf e.FormattedValue Is String, e.FormattedValue, "")))
            InCustomDraw = True
            Try
                RaiseEvent CustomDrawCell(Me, ce)
            Finally
                InCustomDraw = False
            End Try
            If ce.Handled Then
                e.Handled = True
                Return
            End If
            If Not a.BackColor.IsEmpty Then e.CellStyle.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.ForeColor
        End Sub

        Friend Sub OnHeaderClick(columnIndex As Integer)
            Dim col = ColumnOfGridColumn(columnIndex)
            If col Is Nothing OrElse mGrid.Columns(columnIndex).SortMode = DataGridViewColumnSortMode.NotSortable Then Return
            If Not CloseEditor() OrElse Not LeaveRow() Then Return
            SortBy(col)
            LayoutChanged()
        End Sub

        ' ---------------- editing over the DataGridView ----------------

        Protected Overrides Sub PlaceEditor(editor As BaseEdit)
            If mGrid Is Nothing Then Return
            Dim r = GridRowOfHandle(FocusedRowHandle)
            Dim c = GridColumnIndexOf(FocusedColumn)
            If r < 0 OrElse c < 0 Then Return
            mGrid.FirstDisplayedCell = If(mGrid.Rows(r).Cells(c).Displayed, mGrid.FirstDisplayedCell, mGrid.Rows(r).Cells(c))
            editor.Bounds = mGrid.GetCellDisplayRectangle(c, r, False)
            If editor.Parent IsNot mGrid Then mGrid.Controls.Add(editor)
            editor.Visible = True
            editor.BringToFront()
            editor.Focus()
            If OptionsBehavior.AutoSelectAllInEditor AndAlso editor.IsHandleCreated Then editor.BeginInvoke(New MethodInvoker(AddressOf editor.SelectAll))
        End Sub

        Protected Overrides Sub RemoveEditor(editor As BaseEdit)
            Dim hadFocus = editor.ContainsFocus
            editor.Visible = False
            If mGrid IsNot Nothing Then
                mGrid.InvalidateRow(Math.Max(0, GridRowOfHandle(FocusedRowHandle)))
                If hadFocus Then mGrid.Focus()
            End If
        End Sub

        Protected Overrides Sub OnEditorKeyDown(e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Escape
                    e.Handled = True
                    HideEditor()
                Case Keys.Enter
                    e.Handled = True
                    e.SuppressKeyPress = True
                    If CloseEditor() AndAlso OptionsNavigation.EnterMoveNextColumn Then MoveFocusedColumn(1)
                Case Keys.Tab
                    e.Handled = True
                    e.SuppressKeyPress = True
                    If CloseEditor() Then MoveFocusedColumn(If(e.Shift, -1, 1))
                Case Keys.Up, Keys.Down
                    If (TypeOf ActiveEditor Is PopupBaseEdit AndAlso DirectCast(ActiveEditor, PopupBaseEdit).IsPopupOpen) OrElse TypeOf ActiveEditor Is MemoEdit Then Return
                    e.Handled = True
                    If Not CloseEditor() Then Return
                    If FocusedRowHandle = NewItemHandle AndAlso e.KeyCode = Keys.Down Then
                        PostNewItemRow()
                    Else
                        Dim h = HandleOfGridRow(GridRowOfHandle(FocusedRowHandle) + If(e.KeyCode = Keys.Up, -1, 1))
                        If h <> InvalidHandle Then FocusedRowHandle = h
                    End If
            End Select
        End Sub

        ''' <summary>Down in the new item row saves the row being added and moves to a new one.</summary>
        Private Sub PostNewItemRow()
            If UpdateCurrentRow() AndAlso CanAddRows() Then FocusedRowHandle = NewItemHandle
        End Sub

        ''' <summary>Moves the focus to the next (or previous) shown column, wrapping to the next row.</summary>
        Private Sub MoveFocusedColumn(delta As Integer)
            Dim cols = VisibleColumnsList().Where(Function(c) c.OptionsColumn.AllowFocus).ToList()
            If cols.Count = 0 Then Return
            Dim i = cols.IndexOf(FocusedColumn) + delta
            If i >= cols.Count Then
                ' The next row shown: the next line, or the new item row below the last one; the new
                ' item row's own line is posted and a new one begins, as Down does.
                Dim h = HandleOfGridRow(GridRowOfHandle(FocusedRowHandle) + 1)
                If OptionsNavigation.AutoMoveRowFocus AndAlso FocusedRowHandle = NewItemHandle AndAlso RowModified Then
                    PostNewItemRow()
                    i = 0
                ElseIf OptionsNavigation.AutoMoveRowFocus AndAlso IsDataRow(FocusedRowHandle) AndAlso h <> InvalidHandle Then
                    FocusedRowHandle = h
                    i = 0
                Else
                    i = cols.Count - 1
                End If
            ElseIf i < 0 Then
                i = 0
            End If
            FocusedColumn = cols(i)
        End Sub

        ''' <summary>A key pressed in the grid (no editor open): raised as the view's and grid's
        ''' KeyDown, then F2/Enter open the editor, Tab moves to the next cell and Escape drops the
        ''' focused row's changes.</summary>
        Friend Sub OnGridKeyDown(e As KeyEventArgs)
            RaiseKeyDown(e)
            If Not e.Handled AndAlso GridControl IsNot Nothing Then GridControl.RaiseKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.F2 OrElse (e.KeyCode = Keys.Enter AndAlso Editable) Then
                If CanEditCell(FocusedRowHandle, FocusedColumn) Then
                    ShowEditor()
                    e.Handled = True
                    e.SuppressKeyPress = True
                End If
            ElseIf e.KeyCode = Keys.Tab AndAlso Editable Then
                MoveFocusedColumn(If(e.Shift, -1, 1))
                e.Handled = True
            ElseIf e.KeyCode = Keys.Down AndAlso FocusedRowHandle = NewItemHandle AndAlso RowModified Then
                PostNewItemRow()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape AndAlso RowModified Then
                CancelUpdateCurrentRow()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Space AndAlso FocusedColumn IsNot Nothing AndAlso IsCheckColumn(FocusedColumn) Then
                ToggleCheck()
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub

        Friend Sub OnGridKeyPress(e As KeyPressEventArgs)
            RaiseKeyPress(e)
            If Not e.Handled AndAlso GridControl IsNot Nothing Then GridControl.RaiseKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) OrElse FocusedColumn Is Nothing OrElse IsCheckColumn(FocusedColumn) Then Return
            If Not CanEditCell(FocusedRowHandle, FocusedColumn) Then Return
            ShowEditor()
            Dim ed = ActiveEditor
            If ed Is Nothing Then Return
            e.Handled = True
            If TypeOf ed Is GridLookUpEdit OrElse TypeOf ed Is ImageComboBoxEdit Then
                ed.Focus()
                SendKeys.Send(e.KeyChar.ToString())
            ElseIf TypeOf ed Is TextEdit AndAlso Not DirectCast(ed, TextEdit).Properties.ReadOnly Then
                Dim te = DirectCast(ed, TextEdit)
                If TypeOf ed Is ButtonEdit AndAlso DirectCast(ed, ButtonEdit).Properties.TextEditStyle <> TextEditStyles.Standard Then Return
                ' The key replaces the text as typed: a numeric editor does not format it yet.
                te.SelectAll()
                te.SelectedText = e.KeyChar.ToString()
                Dim caretToEnd As MethodInvoker = Sub()
                                                   te.SelectionStart = te.Text.Length
                                                   te.SelectionLength = 0
                                               End Sub
                caretToEnd()
                ' Again after the SelectAll that PlaceEditor has posted, or the next key would replace this one.
                If te.IsHandleCreated Then te.BeginInvoke(caretToEnd)
            End If
        End Sub

        Friend Sub OnGridCellClick(rowIndex As Integer, columnIndex As Integer, wasCurrent As Boolean)
            If rowIndex < 0 OrElse columnIndex < 0 Then Return
            ApplyGridCurrentCell()
            Dim col = ColumnOfGridColumn(columnIndex)
            If col Is Nothing OrElse HandleOfGridRow(rowIndex) <> FocusedRowHandle OrElse col IsNot FocusedColumn Then Return
            If IsCheckColumn(col) Then
                ToggleCheck()
            ElseIf wasCurrent OrElse OptionsBehavior.EditorShowMode = EditorShowMode.MouseDown OrElse OptionsBehavior.EditorShowMode = EditorShowMode.Click Then
                ShowEditor()
            End If
        End Sub

        ''' <summary>Flips the focused check cell through its CheckEdit, as a click on it does.</summary>
        Private Sub ToggleCheck()
            If Not CanEditCell(FocusedRowHandle, FocusedColumn) Then Return
            ShowEditor()
            Dim ce = TryCast(ActiveEditor, CheckEdit)
            If ce Is Nothing Then Return
            ce.Checked = Not ce.Checked
            CloseEditor()
        End Sub

        ' ---------------- other calls ----------------

        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            If mGrid Is Nothing OrElse GridControl Is Nothing Then Return New GridHitInfo(GridHitTest.None, InvalidHandle, Nothing)
            Dim p = mGrid.PointToClient(GridControl.PointToScreen(pt))
            Dim ht = mGrid.HitTest(p.X, p.Y)
            Select Case ht.Type
                Case DataGridViewHitTestType.Cell
                    Return New GridHitInfo(GridHitTest.RowCell, HandleOfGridRow(ht.RowIndex), ColumnOfGridColumn(ht.ColumnIndex))
                Case DataGridViewHitTestType.RowHeader
                    Return New GridHitInfo(GridHitTest.RowIndicator, HandleOfGridRow(ht.RowIndex), Nothing)
                Case DataGridViewHitTestType.ColumnHeader
                    Return New GridHitInfo(GridHitTest.Column, InvalidHandle, ColumnOfGridColumn(ht.ColumnIndex))
                Case Else
                    ' The footer, the find panel and any other spot outside cells and headers all
                    ' report EmptyRow in this stub; DevExpress reports their own hit types, for
                    ' example Footer.
                    Return New GridHitInfo(GridHitTest.EmptyRow, InvalidHandle, Nothing)
            End Select
        End Function

        Public Function CalcHitInfo(x As Integer, y As Integer) As GridHitInfo
            Return CalcHitInfo(New Point(x, y))
        End Function

        Public Sub MakeRowVisible(rowHandle As Integer)
            MakeRowVisible(rowHandle, False)
        End Sub

        Public Sub MakeRowVisible(rowHandle As Integer, invalidate As Boolean)
            If mGrid Is Nothing Then Return
            Dim r = GridRowOfHandle(rowHandle)
            If r < 0 OrElse r >= mGrid.RowCount Then Return
            If Not mGrid.Rows(r).Displayed Then
                Try
                    mGrid.FirstDisplayedScrollingRowIndex = r
                Catch ex As InvalidOperationException
                End Try
            End If
        End Sub

        Public Property TopRowIndex As Integer
            Get
                If mGrid Is Nothing OrElse mGrid.RowCount = 0 Then Return 0
                Return Math.Max(0, mGrid.FirstDisplayedScrollingRowIndex)
            End Get
            Set(value As Integer)
                If mGrid Is Nothing OrElse value < 0 OrElse value >= mGrid.RowCount Then Return
                Try
                    mGrid.FirstDisplayedScrollingRowIndex = value
                Catch ex As InvalidOperationException
                End Try
            End Set
        End Property

        Public Overrides Sub ShowFindPanel()
            mFindVisible = True
            If mFind IsNot Nothing Then
                mFind.Visible = True
                mFind.FocusFindEdit()
            End If
        End Sub

        Public Overrides Sub HideFindPanel()
            mFindVisible = False
            If mFind IsNot Nothing Then mFind.Visible = False
            ApplyFindFilter("")
        End Sub

        Protected Overrides Sub OnFindTextChanged()
            If mFind IsNot Nothing AndAlso mFind.FindEdit.Text <> FindFilterText Then mFind.FindEdit.Text = FindFilterText
        End Sub

        Protected Overrides Sub OnSelectionChanged()
            If mGrid Is Nothing OrElse mGrid.SelectionMode <> DataGridViewSelectionMode.FullRowSelect Then Return
            mSyncing = True
            Try
                For Each h In SelectedRowsSet
                    Dim r = GridRowOfHandle(h)
                    If r >= 0 AndAlso r < mGrid.RowCount Then mGrid.Rows(r).Selected = True
                Next
            Finally
                mSyncing = False
            End Try
        End Sub

        Public Overrides Function GetSelectedRows() As Integer()
            If mGrid IsNot Nothing AndAlso OptionsSelection.MultiSelect Then
                Dim s As New HashSet(Of Integer)(SelectedRowsSet)
                For Each r As DataGridViewRow In mGrid.SelectedRows
                    Dim h = HandleOfGridRow(r.Index)
                    If IsValidRowHandle(h) Then s.Add(h)
                Next
                For Each c As DataGridViewCell In mGrid.SelectedCells
                    Dim h = HandleOfGridRow(c.RowIndex)
                    If IsValidRowHandle(h) Then s.Add(h)
                Next
                If s.Count > 0 Then Return s.OrderBy(Function(x) x).ToArray()
            End If
            Return MyBase.GetSelectedRows()
        End Function

        ''' <summary>Summaries of the shown rows for the footer.</summary>
        Friend Function FooterText(column As GridColumn) As String
            Dim parts As New List(Of String)
            For Each s In column.Summary
                Dim field = If(s.FieldName <> "", s.FieldName, column.FieldName)
                Dim col = If(Columns.ColumnByFieldName(field), column)
                Dim values = Rows.Select(Function(r) GetRowValue(r, col)).ToList()
                parts.Add(s.GetDisplayText(s.Compute(values)))
            Next
            Return String.Join(" ", parts)
        End Function

        Friend ReadOnly Property Grid As ViewGrid
            Get
                Return mGrid
            End Get
        End Property
    End Class

    Public Class GridColumnReadOnlyCollection
        Inherits ObjectModel.ReadOnlyCollection(Of GridColumn)

        Public Sub New(list As IList(Of GridColumn))
            MyBase.New(list)
        End Sub
    End Class

    ''' <summary>The DataGridView that shows a GridView: virtual mode, no editing of its own; it
    ''' asks the view before moving its current cell and passes its events on.</summary>
    Friend Class ViewGrid
        Inherits DataGridView

        Private ReadOnly mView As GridView
        Private mClickWasCurrent As Boolean

        ''' <summary>True while the DataGridView moves its current cell.</summary>
        Friend InCellChange As Boolean

        Public Sub New(view As GridView)
            mView = view
            Dock = DockStyle.Fill
            VirtualMode = True
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AllowUserToOrderColumns = False
            EditMode = DataGridViewEditMode.EditProgrammatically
            BackgroundColor = SystemColors.Window
            BorderStyle = BorderStyle.None
            RowHeadersWidth = 24
            StandardTab = True
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            RowTemplate.Height = 20
        End Sub

        Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
            If Not mView.AllowCellChange(columnIndex, rowIndex) Then Return False
            InCellChange = True
            Try
                Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Finally
                InCellChange = False
            End Try
        End Function

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            mView.OnGridCurrentCellChanged()
        End Sub

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            mView.OnCellValueNeeded(e)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            mView.OnCellFormatting(e)
        End Sub

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            mView.OnCellPainting(e)
        End Sub

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            mClickWasCurrent = CurrentCell IsNot Nothing AndAlso e.RowIndex = CurrentCell.RowIndex AndAlso e.ColumnIndex = CurrentCell.ColumnIndex
            MyBase.OnCellMouseDown(e)
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.Button = MouseButtons.Left Then mView.OnGridCellClick(e.RowIndex, e.ColumnIndex, mClickWasCurrent)
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            If e.Button = MouseButtons.Left Then mView.OnHeaderClick(e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            mView.OnGridKeyDown(e)
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub

        ' Tab and Enter in the open editor are its keys (OnEditorKeyDown), as in DevExpress's
        ' in-place editors; as the dialog keys of its box they went past it, Tab to the form's next
        ' control and Enter to the grid, which left the editor open. With no editor open, Tab is the
        ' grid's key (OnGridKeyDown) before it is the form's.
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Tab, Keys.Tab Or Keys.Shift, Keys.Enter
                    If mView.ActiveEditor IsNot Nothing AndAlso mView.ActiveEditor.ContainsFocus Then Return False
                    If keyData <> Keys.Enter Then
                        Dim e As New KeyEventArgs(keyData)
                        mView.OnGridKeyDown(e)
                        If e.Handled Then Return True
                    End If
            End Select
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.F2 Then
                mView.OnGridKeyDown(e)
                If e.Handled Then Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            mView.OnGridKeyPress(e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            mView.RaiseKeyUp(e)
            If mView.GridControl IsNot Nothing Then mView.GridControl.RaiseKeyUp(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            mView.RaiseClick(e)
            If mView.GridControl IsNot Nothing Then mView.GridControl.RaiseClick(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            mView.RaiseDoubleClick(e)
            If mView.GridControl IsNot Nothing Then mView.GridControl.RaiseDoubleClick(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            mView.RaiseMouseDown(e)
            If mView.GridControl IsNot Nothing Then mView.GridControl.RaiseMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            mView.RaiseMouseUp(e)
            If mView.GridControl IsNot Nothing Then mView.GridControl.RaiseMouseUp(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            mView.RaiseGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            mView.RaiseLostFocus(e)
        End Sub

        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            ' Mono's re-layout on a resize raises a scroll with no old value: that is no scroll.
            If e.OldValue <> -1 Then mView.CloseEditor()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            Dim col = TryCast(e.Column.Tag, GridColumn)
            If col IsNot Nothing AndAlso Not mView.OptionsView.ColumnAutoWidth Then col.Width = e.Column.Width
            If Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    If TypeOf c Is FooterPanel Then c.Invalidate()
                Next
            End If
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
    End Class

    ''' <summary>The footer under a grid view: each column's summaries under the column.</summary>
    Friend Class FooterPanel
        Inherits Panel

        Private ReadOnly mView As GridView
        Private ReadOnly mTexts As New Dictionary(Of GridColumn, String)

        Public Sub New(view As GridView)
            mView = view
            DoubleBuffered = True
            BackColor = SystemColors.Control
        End Sub

        Public Sub Recalculate()
            mTexts.Clear()
            If Not Visible Then Return
            For Each c In mView.Columns
                If c.Visible AndAlso c.Summary.Count > 0 Then mTexts(c) = mView.FooterText(c)
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then Recalculate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = mView.Grid
            If g Is Nothing Then Return
            For i = 0 To g.Columns.Count - 1
                Dim col = TryCast(g.Columns(i).Tag, GridColumn)
                Dim t As String = Nothing
                If col Is Nothing OrElse Not mTexts.TryGetValue(col, t) Then Continue For
                Dim r = g.GetColumnDisplayRectangle(i, False)
                If r.Width <= 0 Then Continue For
                TextRenderer.DrawText(e.Graphics, t, Font, New Rectangle(r.X, 0, r.Width - 2, Height), ForeColor,
                                      TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub
    End Class
End Namespace
