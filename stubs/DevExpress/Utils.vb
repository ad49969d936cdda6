' Stand-in for DevExpress.Utils, DevExpress.Data, DevExpress.LookAndFeel, DevExpress.Skins and
' DevExpress.UserSkins (DevExpress WinForms): appearance, format, tooltip and skin settings that the
' program sets. Formats are applied to display text; appearance, skins and tooltips change nothing
' the user needs and are only kept.
Imports System.Drawing.Drawing2D

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum EditorShowMode
        [Default]
        MouseDown
        MouseUp
        Click
        MouseDownFocused
    End Enum

    Public Enum ToolTipIconType
        None
        Application
        Asterisk
        [Error]
        Exclamation
        Hand
        Information
        Question
        Warning
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
    End Class

    ''' <summary>Colours, font and alignment of a part; the stand-in's controls read the ones that
    ''' matter (colours, font, horizontal alignment).</summary>
    Public Class AppearanceObject
        Private ReadOnly mOptions As New AppearanceOptions
        Private ReadOnly mTextOptions As New TextOptions
        Private mBackColor As Color = Color.Empty
        Private mForeColor As Color = Color.Empty
        Private mFont As Font

        Public Event Changed As EventHandler

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return mOptions
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return mTextOptions
            End Get
        End Property

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(value As Color)
                mBackColor = value
                mOptions.UseBackColor = True
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mForeColor
            End Get
            Set(value As Color)
                mForeColor = value
                mOptions.UseForeColor = True
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(value As Font)
                mFont = value
                mOptions.UseFont = True
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor2 As Color
        ''' <summary>
        ''' In this stub BorderColor and Image only store their values. In DevExpress, setting them
        ''' also turns on Options.UseBorderColor or Options.UseImage and raises Changed, as the
        ''' colour and font setters above do.
        ''' </summary>
        Public Property BorderColor As Color
        Public Property GradientMode As LinearGradientMode
        Public Property Image As Image
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>Display or edit format: FormatString applied to values of FormatType.</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType

        ''' <summary>The value as text in this format ("n2", "{0:n2}", "dd/MM/yyyy", ...).</summary>
        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatType = FormatType.None OrElse String.IsNullOrEmpty(FormatString) Then Return value.ToString()
            Dim v As Object = value
            If FormatType = FormatType.Numeric AndAlso TypeOf v Is String AndAlso IsNumeric(v) Then v = CDec(v)
            If FormatType = FormatType.DateTime AndAlso TypeOf v Is String AndAlso IsDate(v) Then v = CDate(v)
            Try
                If FormatString.Contains("{0") Then Return String.Format(FormatString, v)
                If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(FormatString, Nothing)
            Catch ex As FormatException
            End Try
            Return v.ToString()
        End Function
    End Class

    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    Public Class ToolTipItem
        Public Property Text As String = ""
        Public Property LeftIndent As Integer
        Public Property Image As Image
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class SuperToolTip
        Implements IDisposable

        Public ReadOnly Property Items As New List(Of ToolTipItem)

        ''' <summary>The items' texts, one a line, as a plain tooltip shows them.</summary>
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Items.Select(Function(i) i.Text).Where(Function(t) t <> ""))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ToolTipController
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    Public Enum ImageLayoutMode
        [Default]
        TopLeft
        MiddleCenter
        Stretch
        ZoomInside
        ZoomOutside
    End Enum
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Decimal]
        DateTime
        [String]
        [Boolean]
        [Object]
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    ''' <summary>Look-and-feel settings; accepted and kept, they change nothing.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin

    End Class
End Namespace

Namespace DevExpress.Skins
    Public NotInheritable Class SkinManager
        ''' <summary>Form skins are not drawn by the stand-in; the call is accepted.</summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Public NotInheritable Class OfficeSkins
        ''' <summary>
        ''' This body is empty in this stub. In DevExpress the call registers the Office skins so
        ''' that a SkinName naming one of them takes effect.
        ''' </summary>
        Public Shared Sub Register()
        End Sub
    End Class
End Namespace
