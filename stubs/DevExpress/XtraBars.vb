' Stand-in for DevExpress.XtraBars, DevExpress.XtraBars.Ribbon (with .ViewInfo and .Gallery) and
' DevExpress.XtraBars.Alerter (DevExpress WinForms): bar items and the ribbon. The ribbon shows its
' pages as tabs, each group as a tool strip of its items; clicking an item raises ItemClick (or
' ListItemClick for a list item). Caption, Enabled and Visibility take effect at once.
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ListItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem, index As Integer)
            Me.Item = item
            Me.Index = index
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Index As Integer
    End Class

    Public Delegate Sub ListItemClickEventHandler(sender As Object, e As ListItemClickEventArgs)

    ''' <summary>A command of a bar or ribbon. Each link of it is shown as a button (or a menu
    ''' item inside a sub-item) that follows its Caption, Enabled and Visibility.</summary>
    Public Class BarItem
        Inherits Component

        Private mCaption As String = ""
        Private mEnabled As Boolean = True
        Private mVisibility As BarItemVisibility = BarItemVisibility.Always
        Friend ReadOnly Shown As New List(Of Control)
        Friend ReadOnly ShownMenu As New List(Of ToolStripItem)

        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property Glyph As Image
        Public Property LargeGlyph As Image
        ''' <summary>
        ''' Hint and SuperTip are only stored here, so no tooltip appears over the item's button.
        ''' DevExpress shows them when the pointer rests on a link.
        ''' </summary>
        Public Property Hint As String = ""
        Public Property SuperTip As SuperToolTip
        Public Property Tag As Object
        Public Property Alignment As BarItemLinkAlignment
        Public Property Width As Integer
        Public ReadOnly Property Appearance As New AppearanceObject

        ''' <summary>The ribbon (or manager) the item belongs to.</summary>
        Friend Property Owner As RibbonControl

        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "")
                ' Only the text of controls already shown changes. Their width was measured from
                ' the old caption in NewButton, so a longer caption can be cut off until the next
                ' rebuild. The DevExpress ribbon lays its items out again.
                For Each c In Shown
                    c.Text = mCaption
                Next
                For Each t In ShownMenu
                    t.Text = mCaption
                Next
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value
                For Each c In Shown
                    c.Enabled = value
                Next
                For Each t In ShownMenu
                    t.Enabled = value
                Next
            End Set
        End Property

        ''' <summary>Whether the item shows; the ribbon lays its group out again.</summary>
        Public Property Visibility As BarItemVisibility
            Get
                Return mVisibility
            End Get
            Set(value As BarItemVisibility)
                mVisibility = value
                For Each t In ShownMenu
                    t.Visible = IsShown
                Next
                If Owner IsNot Nothing Then Owner.RequestRebuild()
            End Set
        End Property

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return mVisibility = BarItemVisibility.Always OrElse mVisibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        ''' <summary>Acts as when the user clicks the item.</summary>
        Public Sub PerformClick()
            OnClick(Nothing)
        End Sub

        Protected Friend Overridable Sub OnClick(link As BarItemLink)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
            If Owner IsNot Nothing Then Owner.RaiseItemClick(New ItemClickEventArgs(Me, link))
        End Sub

        ''' <summary>The item's large (or else small) image from the ribbon's image lists.</summary>
        Friend Function ImageFor(small As ImageList, large As ImageList) As Image
            Dim img = If(LargeGlyph, ImageOf(large, LargeImageIndex))
            If img Is Nothing Then img = If(Glyph, ImageOf(small, ImageIndex))
            Return img
        End Function

        ''' <summary>A button standing for this item in a ribbon group.</summary>
        Friend Overridable Function CreateControl(link As BarItemLink, small As ImageList, large As ImageList) As Control
            Dim b = NewButton(small, large)
            AddHandler b.Click, Sub() OnClick(link)
            Return Track(b)
        End Function

        Friend Function NewButton(small As ImageList, large As ImageList) As Button
            Dim b As New Button With {.Text = mCaption, .Image = ImageFor(small, large), .TextImageRelation = TextImageRelation.ImageAboveText,
                                      .FlatStyle = FlatStyle.Flat, .Tag = Me}
            b.FlatAppearance.BorderSize = 0
            b.Size = New Size(Math.Max(56, TextRenderer.MeasureText(mCaption, b.Font).Width + 14), 64)
            Return b
        End Function

        ''' <summary>A menu item standing for this item in a sub-item's menu.</summary>
        Friend Overridable Function CreateMenuItem(link As BarItemLink, small As ImageList) As ToolStripItem
            Dim m As New ToolStripMenuItem(mCaption, If(Glyph, ImageOf(small, ImageIndex)))
            AddHandler m.Click, Sub() OnClick(link)
            Return TrackMenu(m)
        End Function

        Friend Function Track(c As Control) As Control
            c.Enabled = mEnabled
            Shown.Add(c)
            AddHandler c.Disposed, Sub() Shown.Remove(c)
            Return c
        End Function

        Friend Function TrackMenu(t As ToolStripItem) As ToolStripItem
            t.Enabled = mEnabled
            t.Visible = IsShown
            ShownMenu.Add(t)
            AddHandler t.Disposed, Sub() ShownMenu.Remove(t)
            Return t
        End Function

        Friend Shared Function ImageOf(images As ImageList, index As Integer) As Image
            If images Is Nothing OrElse index < 0 OrElse index >= images.Images.Count Then Return Nothing
            Return images.Images(index)
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        ''' <summary>
        ''' Both are only stored: the button never shows pressed and never drops down, unlike a
        ''' check or drop-down button in DevExpress.
        ''' </summary>
        Public Property ButtonStyle As Integer
        Public Property Down As Boolean
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        ''' <summary>
        ''' Both are only stored: the label is always centred and sized to its caption, whatever
        ''' alignment DevExpress would apply.
        ''' </summary>
        Public Property TextAlignment As StringAlignment
        Public Property AutoSize As Integer

        Friend Overrides Function CreateControl(link As BarItemLink, small As ImageList, large As ImageList) As Control
            Dim l As New Label With {.Text = Caption, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter}
            l.Size = New Size(TextRenderer.MeasureText(Caption, l.Font).Width + 12, 64)
            Return Track(l)
        End Function
    End Class

    ''' <summary>An item that drops down the items of its links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Friend Overrides Function CreateControl(link As BarItemLink, small As ImageList, large As ImageList) As Control
            Dim b = NewButton(small, large)
            AddHandler b.Click, Sub()
                                    Dim menu As New ContextMenuStrip
                                    For Each l In ItemLinks
                                        menu.Items.Add(l.Item.CreateMenuItem(l, small))
                                    Next
                                    menu.Show(b, New Point(0, b.Height))
                                End Sub
            Return Track(b)
        End Function

        Friend Overrides Function CreateMenuItem(link As BarItemLink, small As ImageList) As ToolStripItem
            Dim m As New ToolStripMenuItem(Caption, If(Glyph, ImageOf(small, ImageIndex)))
            For Each l In ItemLinks
                m.DropDownItems.Add(l.Item.CreateMenuItem(l, small))
            Next
            Return TrackMenu(m)
        End Function
    End Class

    ''' <summary>An item that drops down its Strings; choosing one raises ListItemClick.</summary>
    Public Class BarListItem
        Inherits BarItem

        Public ReadOnly Property Strings As New BarListItemStrings
        Public Property ItemIndex As Integer = -1

        Public Event ListItemClick As ListItemClickEventHandler

        Private Sub FillMenu(items As ToolStripItemCollection)
            items.Clear()
            For i = 0 To Strings.Count - 1
                Dim index = i
                items.Add(If(Strings(i), "").ToString(), Nothing, Sub() OnListItemClick(index))
            Next
        End Sub

        Friend Overrides Function CreateControl(link As BarItemLink, small As ImageList, large As ImageList) As Control
            Dim b = NewButton(small, large)
            AddHandler b.Click, Sub()
                                    Dim menu As New ContextMenuStrip
                                    FillMenu(menu.Items)
                                    menu.Show(b, New Point(0, b.Height))
                                End Sub
            Return Track(b)
        End Function

        Friend Overrides Function CreateMenuItem(link As BarItemLink, small As ImageList) As ToolStripItem
            Dim m As New ToolStripMenuItem(Caption, If(Glyph, ImageOf(small, ImageIndex)))
            m.DropDownItems.Add("")
            AddHandler m.DropDownOpening, Sub() FillMenu(m.DropDownItems)
            Return TrackMenu(m)
        End Function

        Public Sub OnListItemClick(index As Integer)
            ItemIndex = index
            RaiseEvent ListItemClick(Me, New ListItemClickEventArgs(Me, index))
        End Sub
    End Class

    Public Class BarListItemStrings
        Inherits Collection(Of Object)

        Public Sub AddRange(items As Object())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>An item that holds an editor (Edit) with its caption above it.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private mEditValue As Object
        Private ReadOnly mEditors As New List(Of DevExpress.XtraEditors.BaseEdit)

        Public Property Edit As RepositoryItem

        Public Event EditValueChanged As EventHandler

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(value As Object)
                mEditValue = value
                For Each ed In mEditors
                    If Not Object.Equals(ed.EditValue, value) Then ed.EditValue = value
                Next
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function CreateControl(link As BarItemLink, small As ImageList, large As ImageList) As Control
            Dim panel As New Panel With {.Size = New Size(If(Width > 0, Width, 100) + 8, 64)}
            panel.Controls.Add(New Label With {.Text = Caption, .AutoSize = True, .Location = New Point(4, 4)})
            If Edit IsNot Nothing Then
                Dim ed = Edit.CreateEditor()
                ed.Location = New Point(4, 24)
                ed.Width = If(Width > 0, Width, 100)
                ed.EditValue = mEditValue
                AddHandler ed.EditValueChanged, Sub() If Not Object.Equals(mEditValue, ed.EditValue) Then EditValue = ed.EditValue
                AddHandler ed.Disposed, Sub() mEditors.Remove(ed)
                mEditors.Add(ed)
                panel.Controls.Add(ed)
            End If
            Return Track(panel)
        End Function
    End Class

    ''' <summary>A place of an item in a group, sub-menu or toolbar.</summary>
    Public Class BarItemLink
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
        ''' <summary>
        ''' This is only stored. Rebuild places items side by side with no separator, whereas
        ''' DevExpress draws one before a link that begins a group.
        ''' </summary>
        Public Property BeginGroup As Boolean
    End Class

    Public Class BarItemLinkCollection
        Inherits Collection(Of BarItemLink)

        Friend Event Changed As EventHandler

        Public Overloads Function Add(item As BarItem) As BarItemLink
            Dim l As New BarItemLink(item)
            MyBase.Add(l)
            Return l
        End Function

        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim l = Add(item)
            l.BeginGroup = beginGroup
            Return l
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As BarItemLink)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Enum RibbonControlStyle
        [Default]
        Office2007
        Office2010
        Office2013
        MacOffice
    End Enum

    Public Enum RibbonQuickAccessToolbarLocation
        [Default]
        Above
        Below
        Hidden
    End Enum

    Public Enum GallerySizeMode
        None
        Vertical
        Both
    End Enum

    Public Enum GalleryItemGroupCaptionAlignment
        Left
        Center
        Right
        Stretch
    End Enum

    Public Class RibbonPageGroup
        Inherits Component

        Private mText As String = ""
        Private mVisible As Boolean = True

        Public Sub New()
            AddHandler ItemLinks.Changed, Sub() Changed()
        End Sub

        Public Property Name As String = ""
        ''' <summary>
        ''' These are stored only: the group box shows no caption button and no glyph, unlike a
        ''' DevExpress ribbon group.
        ''' </summary>
        Public Property ShowCaptionButton As Boolean = True
        Public Property Glyph As Image
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Friend Property Page As RibbonPage

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If Page IsNot Nothing Then Page.Changed()
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component

        Private mText As String = ""
        Private mVisible As Boolean = True

        Public Sub New()
            Groups = New RibbonPageGroupCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Image As Image
        Public Property Tag As Object
        Public ReadOnly Property Groups As RibbonPageGroupCollection
        Friend Property Ribbon As RibbonControl
        Public Property Category As RibbonPageCategory

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Ribbon IsNot Nothing Then Ribbon.RequestRebuild()
        End Sub
    End Class

    Public Class RibbonPageGroupCollection
        Inherits Collection(Of RibbonPageGroup)

        Private ReadOnly mPage As RibbonPage

        Public Sub New(page As RibbonPage)
            mPage = page
        End Sub

        Public Sub AddRange(groups As RibbonPageGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPageGroup)
            MyBase.InsertItem(index, item)
            item.Page = mPage
            mPage.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            mPage.Changed()
        End Sub
    End Class

    Public Class RibbonPageCollection
        Inherits Collection(Of RibbonPage)

        Friend Event Changed As EventHandler

        Public Sub AddRange(pages As RibbonPage())
            For Each p In pages
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPage)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A set of pages shown after the ribbon's own pages.</summary>
    Public Class RibbonPageCategory
        Inherits Component

        Private mVisible As Boolean = True

        Public Sub New()
            AddHandler Pages.Changed, Sub()
                                          For Each p In Pages
                                              p.Category = Me
                                          Next
                                          If Ribbon IsNot Nothing Then Ribbon.RequestRebuild()
                                      End Sub
        End Sub

        Public Property Name As String = ""
        Public Property Text As String = ""
        ''' <summary>
        ''' Color and Text are only stored. A category's pages are appended as ordinary tabs with no
        ''' coloured header above them, unlike the DevExpress ribbon.
        ''' </summary>
        Public Property Color As Color
        Public ReadOnly Property Pages As New RibbonPageCollection
        Friend Property Ribbon As RibbonControl

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                If Ribbon IsNot Nothing Then Ribbon.RequestRebuild()
            End Set
        End Property
    End Class

    Public Class RibbonPageCategoryCollection
        Inherits Collection(Of RibbonPageCategory)

        Friend Event Changed As EventHandler

        Public Sub AddRange(categories As RibbonPageCategory())
            For Each c In categories
                Add(c)
            Next
        End Sub

        ''' <summary>
        ''' Neither this collection nor RibbonBarItems overrides RemoveItem, so removing a category
        ''' does not rebuild the tabs until something else requests it. The DevExpress ribbon
        ''' updates at once.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPageCategory)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RibbonBarItems
        Inherits Collection(Of BarItem)

        Friend Event Changed As EventHandler

        Public Sub AddRange(items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The quick access toolbar; its links are kept.</summary>
    Public Class RibbonQuickAccessToolbar
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    ''' <summary>The item that collapses the ribbon; kept only.</summary>
    Public Class RibbonExpandCollapseItem
        Inherits BarButtonItem
    End Class

    ''' <summary>The ribbon: a tab for each visible page (its own, then its categories'), the
    ''' page's groups side by side, each a tool strip of its items.</summary>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mTabs As TabControl
        Private mSelectedPage As RibbonPage
        Private mInitializing As Boolean
        Private mRebuildPending As Boolean
        Private mBuilding As Boolean

        Public Sub New()
            Dock = DockStyle.Top
            Height = 146
            mTabs = New TabControl With {.Dock = DockStyle.Fill}
            AddHandler mTabs.SelectedIndexChanged, AddressOf Tabs_SelectedIndexChanged
            AddHandler mTabs.MouseDown, Sub(s, e) OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, e.X + mTabs.Left, e.Y + mTabs.Top, e.Delta))
            Controls.Add(mTabs)
            AddHandler Pages.Changed, Sub() RequestRebuild()
            AddHandler PageCategories.Changed, Sub()
                                                   For Each c In PageCategories
                                                       c.Ribbon = Me
                                                   Next
                                                   RequestRebuild()
                                               End Sub
            AddHandler Items.Changed, Sub()
                                          For Each i In Items
                                              i.Owner = Me
                                          Next
                                      End Sub
        End Sub

        ''' <summary>Below the caption strip, where a RibbonForm shows its title (and PantallaPrincipal its
        ''' licence banner): the page tabs.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(0, 24, ClientSize.Width, Math.Max(0, ClientSize.Height - 24))
            End Get
        End Property

        Public ReadOnly Property Pages As New RibbonPageCollection
        Public ReadOnly Property PageCategories As New RibbonPageCategoryCollection
        Public ReadOnly Property Items As New RibbonBarItems
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public ReadOnly Property ExpandCollapseItem As New RibbonExpandCollapseItem
        ''' <summary>
        ''' This property and the application button, style, expand-collapse and toolbar settings
        ''' below are only stored. The tabs look the same whatever they hold, whereas DevExpress
        ''' changes the ribbon's look by them.
        ''' </summary>
        Public Property ApplicationButtonDropDownControl As Object
        Public Property ApplicationButtonText As String = ""
        Public Property ApplicationCaption As String = ""
        Public Property AutoSizeItems As Boolean
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property MaxItemId As Integer
        Public Property RibbonStyle As RibbonControlStyle
        Public Property ShowApplicationButton As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowExpandCollapseButton As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowToolbarCustomizeItem As Boolean = True
        Public Property ToolbarLocation As RibbonQuickAccessToolbarLocation
        Public Property TransparentEditors As Boolean
        ''' <summary>
        ''' This is only stored: the ribbon keeps its height and shows its groups. A minimized
        ''' DevExpress ribbon shows just the page tabs.
        ''' </summary>
        Public Property Minimized As Boolean

        Public Event SelectedPageChanged As EventHandler
        Public Event ItemClick As ItemClickEventHandler

        Friend Sub RaiseItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ''' <summary>Every page shown as a tab, in order.</summary>
        Private Function ShownPages() As List(Of RibbonPage)
            Dim all As New List(Of RibbonPage)
            all.AddRange(Pages.Where(Function(p) p.Visible))
            For Each c In PageCategories
                If c.Visible Then all.AddRange(c.Pages.Where(Function(p) p.Visible))
            Next
            Return all
        End Function

        Public Property SelectedPage As RibbonPage
            Get
                Return mSelectedPage
            End Get
            Set(value As RibbonPage)
                If value Is mSelectedPage Then Return
                mSelectedPage = value
                If Not mBuilding Then
                    Dim i = ShownPages().IndexOf(value)
                    If i >= 0 AndAlso i < mTabs.TabPages.Count AndAlso mTabs.SelectedIndex <> i Then mTabs.SelectedIndex = i
                End If
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Tabs_SelectedIndexChanged(sender As Object, e As EventArgs)
            If mBuilding Then Return
            Dim pages = ShownPages()
            If mTabs.SelectedIndex >= 0 AndAlso mTabs.SelectedIndex < pages.Count Then SelectedPage = pages(mTabs.SelectedIndex)
        End Sub

        ''' <summary>What lies at a point of the ribbon (a page header or nothing).</summary>
        Public Function CalcHitInfo(pt As Point) As ViewInfo.RibbonHitInfo
            Dim p = New Point(pt.X - mTabs.Left, pt.Y - mTabs.Top)
            Dim pages = ShownPages()
            For i = 0 To Math.Min(pages.Count, mTabs.TabPages.Count) - 1
                If mTabs.GetTabRect(i).Contains(p) Then Return New ViewInfo.RibbonHitInfo(ViewInfo.RibbonHitTest.Page, pages(i))
            Next
            Return New ViewInfo.RibbonHitInfo(ViewInfo.RibbonHitTest.None, Nothing)
        End Function

        Friend Sub RequestRebuild()
            If mInitializing Then Return
            If mRebuildPending Then Return
            mRebuildPending = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Rebuild)) Else Rebuild()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Rebuild()
        End Sub

        ''' <summary>Builds the tabs, groups and item buttons again from the pages.</summary>
        Private Sub Rebuild()
            mRebuildPending = False
            mBuilding = True
            ' Mono's tab control focuses itself when a page is selected as it is added: disabled, it
            ' leaves the focus where it is (a grid that lost it would post and validate its row). Only
            ' this sets its Enabled, so it is enabled again after (the getter would also read False while
            ' the form is disabled under a modal dialog, and keeping that left the tabs dead).
            If Not mTabs.ContainsFocus Then mTabs.Enabled = False
            Try
                For Each tp As TabPage In mTabs.TabPages
                    For Each c As Control In tp.Controls
                        c.Dispose()
                    Next
                Next
                mTabs.TabPages.Clear()
                ' Only an ImageList is used. An image collection of another kind set as Images or
                ' LargeImages, which DevExpress accepts, gives no images here.
                Dim small = TryCast(Images, ImageList)
                Dim large = TryCast(LargeImages, ImageList)
                For Each page In ShownPages()
                    Dim tp As New TabPage(page.Text) With {.Tag = page}
                    Dim content As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
                    Dim x = 2
                    Dim groupHeight = Math.Max(70, DisplayRectangle.Height - 34)
                    For Each g In page.Groups
                        If Not g.Visible Then Continue For
                        Dim box As New GroupBox With {.Text = g.Text, .Location = New Point(x, 0), .Height = groupHeight}
                        Dim ix = 6
                        For Each l In g.ItemLinks
                            If l.Item Is Nothing OrElse Not l.Item.IsShown Then Continue For
                            l.Item.Owner = Me
                            Dim c = l.Item.CreateControl(l, small, large)
                            c.Location = New Point(ix, 16)
                            If c.Height > groupHeight - 20 Then c.Height = groupHeight - 20
                            box.Controls.Add(c)
                            ix += c.Width + 2
                        Next
                        box.Width = Math.Max(ix + 4, TextRenderer.MeasureText(g.Text, box.Font).Width + 20)
                        content.Controls.Add(box)
                        x += box.Width + 4
                    Next
                    tp.Controls.Add(content)
                    mTabs.TabPages.Add(tp)
                Next
                Dim pages = ShownPages()
                Dim i = pages.IndexOf(mSelectedPage)
                If i < 0 AndAlso pages.Count > 0 Then
                    mSelectedPage = pages(0)
                    i = 0
                End If
                If i >= 0 AndAlso i < mTabs.TabPages.Count Then mTabs.SelectedIndex = i
            Finally
                mTabs.Enabled = True
                mBuilding = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            For Each p In Pages
                p.Ribbon = Me
            Next
            For Each c In PageCategories
                c.Ribbon = Me
                For Each p In c.Pages
                    p.Ribbon = Me
                Next
            Next
            RequestRebuild()
        End Sub
    End Class

    ''' <summary>The application button's menu; kept with its ribbon.</summary>
    Public Class ApplicationMenu
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Ribbon As RibbonControl
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' -------- gallery --------

    Public Class GalleryItemClickEventArgs
        Inherits EventArgs

        Public Sub New(gallery As GalleryControlGallery, item As GalleryItem)
            Me.Gallery = gallery
            Me.Item = item
        End Sub

        Public ReadOnly Property Gallery As GalleryControlGallery
        Public ReadOnly Property Item As GalleryItem
    End Class

    Public Delegate Sub GalleryItemClickEventHandler(sender As Object, e As GalleryItemClickEventArgs)

    Public Class GalleryItem
        Private mChecked As Boolean

        Public Sub New()
        End Sub

        Public Sub New(image As Image, caption As String, description As String)
            Me.Image = image
            Me.Caption = caption
            Me.Description = description
        End Sub

        Public Property Image As Image
        Public Property Caption As String = ""
        Public Property Description As String = ""
        Public Property Hint As String = ""
        Public Property Tag As Object
        Friend Event CheckedChanged As EventHandler

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                mChecked = value
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class GalleryItemCollection
        Inherits Collection(Of GalleryItem)

        Friend Event Changed As EventHandler

        Public Sub AddRange(items As GalleryItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GalleryItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class GalleryItemGroup
        Public Sub New()
            AddHandler Items.Changed, Sub() RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Caption As String = ""
        Public Property CaptionAlignment As GalleryItemGroupCaptionAlignment
        Public Property CaptionControl As Control
        Public ReadOnly Property Items As New GalleryItemCollection
        Friend Event Changed As EventHandler
    End Class

    Public Class GalleryItemGroupCollection
        Inherits Collection(Of GalleryItemGroup)

        Friend Event Changed As EventHandler

        Public Sub AddRange(groups As GalleryItemGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GalleryItemGroup)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf GroupChanged
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).Changed, AddressOf GroupChanged
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each g In Me
                RemoveHandler g.Changed, AddressOf GroupChanged
            Next
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub GroupChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class GalleryAppearances
        Public ReadOnly Property ItemCaption As New AppearanceObject
    End Class

    ''' <summary>The gallery of a GalleryControl: its groups of items and the click events.</summary>
    Public Class GalleryControlGallery
        Private ReadOnly mOwner As GalleryControl

        Friend Sub New(owner As GalleryControl)
            mOwner = owner
            AddHandler Groups.Changed, Sub() mOwner.RequestRebuild()
        End Sub

        Public ReadOnly Property Groups As New GalleryItemGroupCollection
        Public ReadOnly Property Appearance As New GalleryAppearances
        ''' <summary>
        ''' Of the gallery's settings, only Orientation, BackColor, ImageSize and ShowItemText
        ''' change what Rebuild shows. Hover images, check drawing and image layout are stored only,
        ''' and pictures are always zoomed.
        ''' </summary>
        Public Property AllowHoverImages As Boolean
        Public Property AllowMarqueeSelection As Boolean
        Public Property AutoSize As GallerySizeMode
        Public Property BackColor As Color
        Public Property CheckDrawMode As Gallery.CheckDrawMode
        Public Property FirstItemVertAlignment As Gallery.GalleryItemAlignment
        Public Property FixedHoverImageSize As Boolean = True
        Public Property ImageSize As Size = New Size(64, 64)
        Public Property ItemCheckMode As Gallery.ItemCheckMode
        Public Property ItemImageLayout As Utils.Drawing.ImageLayoutMode
        Public Property Orientation As Orientation = Orientation.Vertical
        Public Property ShowItemText As Boolean = True

        Public Event ItemClick As GalleryItemClickEventHandler
        Public Event ItemDoubleClick As GalleryItemClickEventHandler

        Public Function GetAllItems() As List(Of GalleryItem)
            Return Groups.SelectMany(Function(g) g.Items).ToList()
        End Function

        Friend Sub RaiseItemClick(item As GalleryItem)
            ' Only Multiple toggles the item here; for the single-check and radio modes the stub
            ' checks nothing. DevExpress checks the clicked item and unchecks the others in its
            ' scope.
            If ItemCheckMode = Gallery.ItemCheckMode.Multiple Then item.Checked = Not item.Checked
            RaiseEvent ItemClick(mOwner, New GalleryItemClickEventArgs(Me, item))
        End Sub

        Friend Sub RaiseItemDoubleClick(item As GalleryItem)
            RaiseEvent ItemDoubleClick(mOwner, New GalleryItemClickEventArgs(Me, item))
        End Sub
    End Class

    ''' <summary>A strip of pictures with captions, one for each gallery item.</summary>
    Public Class GalleryControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mGallery As GalleryControlGallery
        Private ReadOnly mFlow As FlowLayoutPanel
        Private mPending As Boolean

        Public Sub New()
            mGallery = New GalleryControlGallery(Me)
            mFlow = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .WrapContents = False}
            Controls.Add(mFlow)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Gallery As GalleryControlGallery
            Get
                Return mGallery
            End Get
        End Property

        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
        Public Property DesignGalleryGroupIndex As Integer
        Public Property DesignGalleryItemIndex As Integer

        Friend Sub RequestRebuild()
            If mPending Then Return
            mPending = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Rebuild)) Else Rebuild()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Rebuild()
        End Sub

        Private Sub Rebuild()
            mPending = False
            For Each c As Control In mFlow.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            mFlow.WrapContents = (mGallery.Orientation = Orientation.Vertical)
            If Not mGallery.BackColor.IsEmpty Then mFlow.BackColor = mGallery.BackColor
            Dim sz = mGallery.ImageSize
            For Each item In mGallery.GetAllItems()
                Dim it = item
                Dim pb As New PictureBox With {.Image = it.Image, .SizeMode = PictureBoxSizeMode.Zoom, .Size = sz,
                                               .BorderStyle = If(it.Checked, Windows.Forms.BorderStyle.FixedSingle, Windows.Forms.BorderStyle.None)}
                Dim panel As New Panel With {.Size = New Size(sz.Width + 6, sz.Height + If(mGallery.ShowItemText, 22, 6))}
                pb.Location = New Point(3, 3)
                panel.Controls.Add(pb)
                If mGallery.ShowItemText Then
                    Dim lbl As New Label With {.Text = it.Caption, .AutoSize = False, .Location = New Point(0, sz.Height + 4),
                                               .Size = New Size(sz.Width + 6, 18), .TextAlign = ContentAlignment.MiddleCenter}
                    If mGallery.Appearance.ItemCaption.Options.UseForeColor Then lbl.ForeColor = mGallery.Appearance.ItemCaption.ForeColor
                    panel.Controls.Add(lbl)
                End If
                AddHandler it.CheckedChanged, Sub() If Not pb.IsDisposed Then pb.BorderStyle = If(it.Checked, Windows.Forms.BorderStyle.FixedSingle, Windows.Forms.BorderStyle.None)
                AddHandler pb.Click, Sub() mGallery.RaiseItemClick(it)
                AddHandler pb.DoubleClick, Sub() mGallery.RaiseItemDoubleClick(it)
                mFlow.Controls.Add(panel)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RequestRebuild()
        End Sub
    End Class

    ''' <summary>The client area of a GalleryControl in the designer; nothing to show.</summary>
    Public Class GalleryControlClient
        Inherits Control

        Public Property GalleryControl As GalleryControl
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon.Gallery
    Public Enum CheckDrawMode
        [Default]
        ImageAndText
        OnlyImage
        OnlyText
        SelectedOnly
    End Enum

    Public Enum GalleryItemAlignment
        Near
        Center
        Far
    End Enum

    Public Enum ItemCheckMode
        None
        SingleCheck
        SingleRadio
        Multiple
        SingleCheckInGroup
    End Enum
End Namespace

Namespace DevExpress.XtraBars.Ribbon.ViewInfo
    Public Enum RibbonHitTest
        None
        Page
        PageGroup
        Item
    End Enum

    Public Class RibbonHitInfo
        Public Sub New(hitTest As RibbonHitTest, page As RibbonPage)
            Me.HitTest = hitTest
            Me.Page = page
        End Sub

        Public ReadOnly Property HitTest As RibbonHitTest
        Public ReadOnly Property Page As RibbonPage
    End Class
End Namespace

Namespace DevExpress.XtraBars.Alerter
    Public Enum AlertButtonStyle
        Button
        CheckButton
    End Enum

    Public Class AlertButton
        Public Property Name As String = ""
        Public Property Hint As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property ImageDownIndex As Integer = -1
        Public Property Style As AlertButtonStyle
    End Class

    ''' <summary>Pop-up alerts; the program only sets its buttons.</summary>
    Public Class AlertControl
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Buttons As New Collection(Of AlertButton)
    End Class
End Namespace
