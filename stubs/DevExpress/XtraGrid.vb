' Stand-in for DevExpress.XtraGrid and DevExpress.XtraGrid.Columns (DevExpress WinForms): the grid
' control, its columns, summaries and detail levels. The grid shows its main view, a
' DataGridView inside; it exports its rows to a real .xls (HTML table) or .pdf file.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Text
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>The grid: it holds the data source and shows its MainView.</summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
        Public Const AutoFilterRowHandle As Integer = Integer.MinValue + 2

        Private mMainView As BaseView
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mInitializing As Boolean

        Public Sub New()
            Size = New Size(400, 200)
        End Sub

        Public ReadOnly Property ViewCollection As New ViewCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property LevelTree As New GridLevelNode
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property ShowOnlyPredefinedDetails As Boolean
        Public Property UseDisabledStatePainter As Boolean = True

        ''' <summary>A key pressed in the grid's cell editor.</summary>
        Public Event EditorKeyDown As KeyEventHandler
        Public Event EditorKeyPress As KeyPressEventHandler

        Public Property MainView As BaseView
            Get
                Return mMainView
            End Get
            Set(value As BaseView)
                If value Is mMainView Then Return
                If mMainView IsNot Nothing Then mMainView.Detach()
                mMainView = value
                If value IsNot Nothing Then
                    If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                    value.Attach(Me)
                End If
            End Set
        End Property

        ''' <summary>The view that has focus: the main view.</summary>
        Public ReadOnly Property FocusedView As BaseView
            Get
                ' This stub always returns the main view, so a detail view that has focus is never
                ' reported; in DevExpress, FocusedView can be a detail view opened from a master
                ' row.
                Return mMainView
            End Get
        End Property

        Public Property DefaultView As BaseView
            Get
                Return mMainView
            End Get
            Set(value As BaseView)
                MainView = value
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                If Not mInitializing Then RefreshDataSource()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(value As String)
                mDataMember = If(value, "")
                If Not mInitializing Then RefreshDataSource()
            End Set
        End Property

        ''' <summary>Focus that leaves the grid posts the open editor and the changed focused row
        ''' (ValidateRow); a row that stays invalid keeps the focus in the grid. The focus given back
        ''' to the grid posts nothing, as on Windows (see OnLeave).</summary>
        Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
            MyBase.OnValidating(e)
            If mFocusGivenBack Then mFocusGivenBack = False : Return
            Dim v = TryCast(mMainView, ColumnView)
            If Not e.Cancel AndAlso v IsNot Nothing AndAlso Not v.UpdateCurrentRow() Then e.Cancel = True
        End Sub

        Private mFocusGivenBack As Boolean

        ''' <summary>Mono's window, activated again (after a message box), hands the focus back down
        ''' its active controls, from a form docked in it to the grid, and makes the grid leave and
        ''' validate on the way: a leave where the window's deepest active control is still in the
        ''' grid and the grid has not the focus (the box took it) gives the focus back. A real leave
        ''' starts with the focus in the grid, also when the open editor's leave has just focused the
        ''' grid again, so it posts the row.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            mFocusGivenBack = Contains(DeepestActiveControl(TopLevelControl)) AndAlso Not ContainsFocus
        End Sub

        ''' <summary>A window's deepest active control, down its containers' active controls.</summary>
        Friend Shared Function DeepestActiveControl(window As Control) As Control
            Dim c As Control = window
            Do While TypeOf c Is ContainerControl AndAlso DirectCast(c, ContainerControl).ActiveControl IsNot Nothing
                c = DirectCast(c, ContainerControl).ActiveControl
            Loop
            Return c
        End Function

        ''' <summary>Shows the data source again from the start.</summary>
        Public Sub RefreshDataSource()
            If mMainView IsNot Nothing Then mMainView.OnDataSourceChanged()
        End Sub

        Public Sub ForceInitialize()
            mInitializing = False
            RefreshDataSource()
        End Sub

        ''' <summary>
        ''' BeginUpdate and EndUpdate do nothing in this stub, so each change made between them
        ''' takes effect at once; in DevExpress, BeginUpdate holds back the grid's repaints until
        ''' the matching EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            RefreshDataSource()
        End Sub

        Friend Sub RaiseEditorKeyDown(e As KeyEventArgs)
            RaiseEvent EditorKeyDown(Me, e)
        End Sub

        Friend Sub RaiseEditorKeyPress(e As KeyPressEventArgs)
            RaiseEvent EditorKeyPress(Me, e)
        End Sub

        ' The grid's own events come from the view's DataGridView.
        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Friend Sub RaiseKeyUp(e As KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Friend Sub RaiseKeyPress(e As KeyPressEventArgs)
            OnKeyPress(e)
        End Sub

        Friend Sub RaiseClick(e As EventArgs)
            OnClick(e)
        End Sub

        Friend Sub RaiseDoubleClick(e As EventArgs)
            OnDoubleClick(e)
        End Sub

        Friend Sub RaiseMouseDown(e As MouseEventArgs)
            OnMouseDown(e)
        End Sub

        Friend Sub RaiseMouseUp(e As MouseEventArgs)
            OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If mMainView IsNot Nothing Then mMainView.Focus()
        End Sub

        Public Overrides Property ContextMenuStrip As ContextMenuStrip
            Get
                Return MyBase.ContextMenuStrip
            End Get
            Set(value As ContextMenuStrip)
                MyBase.ContextMenuStrip = value
                If mMainView IsNot Nothing Then mMainView.OnContextMenuChanged()
            End Set
        End Property

        ''' <summary>Writes the main view's rows as a spreadsheet (an HTML table Excel opens as .xls).</summary>
        Public Sub ExportToXls(filePath As String)
            ' DevExpress writes a native Excel workbook here. This stub writes an HTML table under
            ' the given path instead, with the caption row and each data row's display text, and
            ' no appearance, grouping or summary rows; if the main view is not a ColumnView, no
            ' file is written at all.
            Dim view = TryCast(mMainView, ColumnView)
            If view Is Nothing Then Return
            Dim cols = view.ExportColumns()
            Dim sb As New StringBuilder
            sb.AppendLine("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head><body><table border=""1"">")
            sb.Append("<tr>")
            For Each c In cols
                sb.Append("<th>").Append(Net.WebUtility.HtmlEncode(c.GetCaption())).Append("</th>")
            Next
            sb.AppendLine("</tr>")
            For h = 0 To view.RowCount - 1
                If Not view.IsDataRow(h) Then Continue For
                sb.Append("<tr>")
                For Each c In cols
                    sb.Append("<td>").Append(Net.WebUtility.HtmlEncode(view.GetRowCellDisplayText(h, c))).Append("</td>")
                Next
                sb.AppendLine("</tr>")
            Next
            sb.AppendLine("</table></body></html>")
            File.WriteAllText(filePath, sb.ToString(), Encoding.UTF8)
        End Sub

        ''' <summary>Writes the main view's rows as a plain PDF table (one text line a row).</summary>
        Public Sub ExportToPdf(filePath As String)
            ' DevExpress prints the view's layout into the PDF, with column widths, appearance and
            ' summaries. This stub writes only a caption line and one ' | '-joined text line per
            ' data row, through SimplePdf; if the main view is not a ColumnView, no file is
            ' written.
            Dim view = TryCast(mMainView, ColumnView)
            If view Is Nothing Then Return
            Dim cols = view.ExportColumns()
            Dim lines As New List(Of String)
            lines.Add(String.Join(" | ", cols.Select(Function(c) c.GetCaption())))
            For h = 0 To view.RowCount - 1
                If Not view.IsDataRow(h) Then Continue For
                Dim row = h
                lines.Add(String.Join(" | ", cols.Select(Function(c) view.GetRowCellDisplayText(row, c))))
            Next
            SimplePdf.Write(filePath, lines)
        End Sub
    End Class

    ''' <summary>Writes text lines to a minimal valid PDF (Helvetica, A4 landscape, as many pages as needed).</summary>
    Friend NotInheritable Class SimplePdf
        Public Shared Sub Write(path As String, lines As IList(Of String))
            Const perPage As Integer = 45
            Dim pages As New List(Of List(Of String))
            For i = 0 To Math.Max(0, lines.Count - 1) Step perPage
                pages.Add(lines.Skip(i).Take(perPage).ToList())
            Next
            If pages.Count = 0 Then pages.Add(New List(Of String))
            Dim objects As New List(Of String)
            ' 1 catalog, 2 pages, 3 font, then page/content pairs.
            Dim kids As New List(Of String)
            For p = 0 To pages.Count - 1
                kids.Add((4 + p * 2).ToString() & " 0 R")
            Next
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For p = 0 To pages.Count - 1
                Dim content As New StringBuilder("BT /F1 8 Tf 30 560 Td 11 TL" & vbLf)
                For Each l In pages(p)
                    content.Append("(").Append(Escape(l)).Append(") Tj T*").Append(vbLf)
                Next
                content.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 842 595] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + p * 2) & " 0 R >>")
                Dim bytesLen = Encoding.GetEncoding(1252).GetByteCount(content.ToString())
                objects.Add("<< /Length " & bytesLen & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next
            Dim enc = Encoding.GetEncoding(1252)
            Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                Dim put = Sub(s As String)
                              Dim b = enc.GetBytes(s)
                              fs.Write(b, 0, b.Length)
                          End Sub
                put("%PDF-1.4" & vbLf)
                For i = 0 To objects.Count - 1
                    offsets.Add(fs.Position)
                    put((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref = fs.Position
                put("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

        Private Shared Function Escape(s As String) As String
            Return If(s, "").Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function
    End Class

    Public Class ViewCollection
        Inherits Collection(Of BaseView)

        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class

    ''' <summary>A detail level: the view shown for a relation of the master rows (kept; the
    ''' stand-in shows master rows only).</summary>
    Public Class GridLevelNode
        Public Property LevelTemplate As BaseView
        Public Property RelationName As String = ""
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class GridLevelNodeCollection
        Inherits Collection(Of GridLevelNode)

        Public Sub AddRange(nodes As GridLevelNode())
            For Each n In nodes
                Add(n)
            Next
        End Sub
    End Class

    ''' <summary>A summary: Sum/Min/Max/Count/Average of FieldName, shown with DisplayFormat.</summary>
    Public Class GridSummaryItem
        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub

        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
        Public Property Tag As Object

        ''' <summary>The summary of the values.</summary>
        Public Function Compute(values As IEnumerable(Of Object)) As Object
            Dim nums = values.Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v)).Select(Function(v) CDec(v)).ToList()
            Select Case SummaryType
                Case SummaryItemType.Count : Return values.Count()
                Case SummaryItemType.Sum : Return nums.Sum()
                Case SummaryItemType.Min : Return If(nums.Count > 0, CObj(nums.Min()), Nothing)
                Case SummaryItemType.Max : Return If(nums.Count > 0, CObj(nums.Max()), Nothing)
                Case SummaryItemType.Average : Return If(nums.Count > 0, CObj(nums.Average()), Nothing)
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>The summary value as DisplayFormat shows it.</summary>
        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing Then Return ""
            If DisplayFormat = "" Then
                If SummaryType = SummaryItemType.Count Then Return value.ToString()
                Return String.Format("{0:n2}", value)
            End If
            If DisplayFormat.Contains("{0") Then Return String.Format(DisplayFormat, value)
            If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(DisplayFormat, Nothing)
            Return value.ToString()
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType)
            Me.SummaryType = summaryType
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String, tag As Object)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.Tag = tag
        End Sub
    End Class

    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, showInGroupColumnFooter As GridColumn, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.ShowInGroupColumnFooter = showInGroupColumnFooter
        End Sub

        Public Property ShowInGroupColumnFooter As GridColumn
    End Class

    Public Class GridSummaryItemCollection
        Inherits Collection(Of GridSummaryItem)

        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, displayFormat As String) As GridSummaryItem
            Dim item As New GridColumnSummaryItem(summaryType, fieldName, displayFormat)
            Add(item)
            Return item
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridSummaryItem)
            MyBase.InsertItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowIncrementalSearch As Boolean = True
        Public Property AllowMerge As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowMove As Boolean = True
        Public Property AllowShowHide As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property ShowCaption As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property ShowInExpressionEditor As Boolean = True
    End Class

    ''' <summary>A column of a view: the field it shows, its caption, place, width, format and
    ''' in-place editor.</summary>
    Public Class GridColumn
        Inherits Component

        Private mVisible As Boolean
        Private mVisibleIndex As Integer = -1
        Private mCaption As String = ""
        Private mWidth As Integer = 75
        Private mColumnEdit As RepositoryItem
        Private mGroupIndex As Integer = -1

        Public Sub New()
        End Sub

        Public Property View As ColumnView
        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Tag As Object
        Public Property MinWidth As Integer
        Public Property MaxWidth As Integer
        Public Property ImageIndex As Integer = -1
        Public Property ImageAlignment As StringAlignment
        Public Property UnboundType As UnboundColumnType
        Public Property SortOrder As ColumnSortOrder
        Public Property ToolTip As String = ""
        Public Property Fixed As Integer
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property Summary As New GridSummaryItemCollection

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                If value = mVisible Then Return
                mVisible = value
                If value AndAlso mVisibleIndex < 0 AndAlso View IsNot Nothing Then
                    mVisibleIndex = View.Columns.Cast(Of GridColumn)().Where(Function(c) c IsNot Me AndAlso c.Visible).Select(Function(c) c.VisibleIndex + 1).DefaultIfEmpty(0).Max()
                End If
                If Not value Then mVisibleIndex = -1
                Changed()
            End Set
        End Property

        ''' <summary>Place among the shown columns; -1 hides the column.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(value As Integer)
                mVisibleIndex = value
                mVisible = (value >= 0)
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(value As Integer)
                mWidth = value
                Changed()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return mColumnEdit
            End Get
            Set(value As RepositoryItem)
                mColumnEdit = value
                Changed()
            End Set
        End Property

        Public Property GroupIndex As Integer
            Get
                Return mGroupIndex
            End Get
            Set(value As Integer)
                ' Setting this only stores the value, and the view is not told, so rows are never
                ' grouped by it here; in DevExpress, a non-negative GroupIndex groups the view's
                ' rows by this column.
                mGroupIndex = value
            End Set
        End Property

        ''' <summary>Position in the view's Columns.</summary>
        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                If View Is Nothing Then Return -1
                Return View.Columns.IndexOf(Me)
            End Get
        End Property

        ''' <summary>The footer text of the column's summaries.</summary>
        Public ReadOnly Property SummaryText As String
            Get
                Dim gv = TryCast(View, GridView)
                If gv Is Nothing Then Return ""
                Return gv.FooterText(Me)
            End Get
        End Property

        Public Function GetCaption() As String
            If mCaption <> "" Then Return mCaption
            Return FieldName
        End Function

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function

        Private Sub Changed()
            If View IsNot Nothing Then View.OnColumnsChanged()
        End Sub
    End Class

    ''' <summary>The columns of a view, by position or by field name / column name.</summary>
    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Private ReadOnly mView As ColumnView

        Public Sub New(view As ColumnView)
            mView = view
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        ''' <summary>Adds a shown column for the field and returns it.</summary>
        Public Function AddField(fieldName As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName, .Name = "col" & fieldName}
            Add(c)
            Return c
        End Function

        Public Function AddVisible(fieldName As String) As GridColumn
            Dim c = AddField(fieldName)
            c.Visible = True
            Return c
        End Function

        Public Function AddVisible(fieldName As String, caption As String) As GridColumn
            Dim c = AddVisible(fieldName)
            c.Caption = caption
            Return c
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = mView
            If mView IsNot Nothing Then mView.OnColumnsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            If mView IsNot Nothing Then mView.OnColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            If mView IsNot Nothing Then mView.OnColumnsChanged()
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Public Sub New()
        End Sub

        Public Sub New(column As GridColumn, sortOrder As ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub

        Public Property Column As GridColumn
        Public Property SortOrder As ColumnSortOrder
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits Collection(Of GridColumnSortInfo)

        Private ReadOnly mView As ColumnView

        Public Sub New(view As ColumnView)
            mView = view
        End Sub

        Public Sub AddRange(items As GridColumnSortInfo())
            For Each i In items
                Add(i)
            Next
        End Sub

        ''' <summary>
        ''' Only an insert or a clear tells the view that sorting changed; removing a single item
        ''' leaves the view's row order as it was, whereas in DevExpress any change to SortInfo
        ''' re-sorts the rows.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As GridColumnSortInfo)
            MyBase.InsertItem(index, item)
            If mView IsNot Nothing Then mView.OnSortChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If mView IsNot Nothing Then mView.OnSortChanged()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Controls
    ''' <summary>The find panel above a grid view: a box whose text filters the rows.</summary>
    Public Class FindControl
        Inherits UserControl

        Public Sub New()
            Name = "FindControl"
            Height = 24
            FindEdit = New TextBox With {.Dock = DockStyle.Fill}
            Controls.Add(FindEdit)
            Controls.Add(New Label With {.Text = "Buscar:", .Dock = DockStyle.Left, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft})
            FindEdit.BringToFront()
        End Sub

        Public ReadOnly Property FindEdit As TextBox

        Public Sub FocusFindEdit()
            FindEdit.Focus()
            FindEdit.SelectAll()
        End Sub
    End Class
End Namespace
