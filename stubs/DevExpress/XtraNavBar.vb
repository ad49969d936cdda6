' Stand-in for DevExpress.XtraNavBar (DevExpress WinForms): a side bar showing its active group's
' caption and the group's control container (the program puts its menu tree there).
Imports System.Collections.ObjectModel
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraNavBar

    Public Enum NavBarDragDrop
        [Default]
        None
        AllowDrag
        AllowDrop
    End Enum

    Public Enum NavBarGroupStyle
        [Default]
        LargeIconsText
        SmallIconsText
        LargeIconsList
        SmallIconsList
        ControlContainer
    End Enum

    Public Enum NavBarImage
        [Default]
        Small
        Large
    End Enum

    Public Enum NavBarViewKind
        [Default]
        ExplorerBar
        SideBar
        NavigationPane
    End Enum

    Public Class NavBarItem
        Inherits Component

        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property SmallImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property Visible As Boolean = True
    End Class

    Public Class NavBarGroupControlContainer
        Inherits Panel
    End Class

    Public Class NavBarGroup
        Inherits Component

        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property ControlContainer As NavBarGroupControlContainer
        Public Property DragDropFlags As NavBarDragDrop
        Public Property Expanded As Boolean
        Public Property GroupCaptionUseImage As NavBarImage
        Public Property GroupClientHeight As Integer
        Public Property GroupStyle As NavBarGroupStyle
        Public Property LargeImageIndex As Integer = -1
        Public Property SmallImageIndex As Integer = -1
        Public Property Visible As Boolean = True
    End Class

    Public Class NavBarGroupCollection
        Inherits Collection(Of NavBarGroup)

        Public Sub AddRange(groups As NavBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub
    End Class

    Public Class NavBarItemCollection
        Inherits Collection(Of NavBarItem)

        Public Sub AddRange(items As NavBarItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class OptionsNavPane
        Public Property ExpandedWidth As Integer
    End Class

    ''' <summary>The bar: a caption strip with the active group's caption, the group's control
    ''' container filling the rest.</summary>
    Public Class NavBarControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mCaption As Label
        Private mActiveGroup As NavBarGroup

        Public Sub New()
            mCaption = New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft,
                                       .BackColor = SystemColors.ControlDark, .ForeColor = SystemColors.ControlLightLight,
                                       .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
            Controls.Add(mCaption)
        End Sub

        ''' <summary>
        ''' Groups and Items are only stored, and nothing here reads Expanded, GroupStyle, the image
        ''' properties or PaintStyleKind. This bar shows just the active group's caption and control
        ''' container, whereas DevExpress's NavBarControl draws each visible group with its links in
        ''' the chosen view.
        ''' </summary>
        Public ReadOnly Property Groups As New NavBarGroupCollection
        Public ReadOnly Property Items As New NavBarItemCollection
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property OptionsNavPane As New OptionsNavPane
        Public Property AllowSelectedLink As Boolean
        Public Property ContentButtonHint As String
        Public Property EachGroupHasSelectedLink As Boolean
        Public Property LargeImages As Object
        Public Property SmallImages As Object
        Public Property NavigationPaneGroupClientHeight As Integer
        Public Property NavigationPaneMaxVisibleGroups As Integer
        Public Property PaintStyleKind As NavBarViewKind
        Public Property View As ViewInfo.BaseViewInfoRegistrator

        Public Property ActiveGroup As NavBarGroup
            Get
                Return If(mActiveGroup, Groups.FirstOrDefault())
            End Get
            Set(value As NavBarGroup)
                mActiveGroup = value
                ShowActiveGroup()
            End Set
        End Property

        Private Sub ShowActiveGroup()
            Dim g = ActiveGroup
            mCaption.Text = If(g Is Nothing, "", g.Caption)
            For Each c As Control In Controls
                If TypeOf c Is NavBarGroupControlContainer Then c.Visible = (g IsNot Nothing AndAlso g.ControlContainer Is c)
            Next
            If g IsNot Nothing AndAlso g.ControlContainer IsNot Nothing Then
                g.ControlContainer.Dock = DockStyle.Fill
                g.ControlContainer.BringToFront()
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowActiveGroup()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo
    Public Class BaseViewInfoRegistrator
        Public Sub New(name As String)
            Me.ViewName = name
        End Sub

        Public ReadOnly Property ViewName As String
    End Class

    Public Class StandardSkinNavigationPaneViewInfoRegistrator
        Inherits BaseViewInfoRegistrator

        Public Sub New(skinName As String)
            MyBase.New(skinName)
        End Sub
    End Class
End Namespace
