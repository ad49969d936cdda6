' Stand-in for DevExpress.XtraEditors.Repository (DevExpress WinForms): the settings of each kind
' of editor ("Properties" of a standalone editor, or an in-place editor of a grid column). An
' editor raises its events through its item too, with the editor as sender.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private mReadOnly As Boolean
        Private mNullText As String = ""
        Private mBorderStyle As BorderStyles

        ''' <summary>The standalone editor these settings belong to (Nothing for a grid's
        ''' repository item until one of its cells is edited).</summary>
        Public Property OwnerEdit As BaseEdit

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property UseParentBackground As Boolean
        Public Property Tag As Object
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(value As Boolean)
                mReadOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property NullText As String
            Get
                Return mNullText
            End Get
            Set(value As String)
                mNullText = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(value As BorderStyles)
                mBorderStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Event Validating As CancelEventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event Click As EventHandler

        ''' <summary>A new editor that uses these settings (and raises its events through them).</summary>
        Public Overridable Function CreateEditor() As BaseEdit
            Return New TextEdit(Me)
        End Function

        ''' <summary>Tells the owning editor that a setting changed.</summary>
        Protected Sub OnPropertiesChanged()
            ' Only the owning standalone editor hears of a change here. The DevExpress item also
            ' raises a PropertiesChanged event that a grid or any other user of the item can
            ' handle, and this stub has no such event.
            If OwnerEdit IsNot Nothing Then OwnerEdit.OnPropertiesChanged()
        End Sub

        ''' <summary>The text a cell or the editor shows for value.</summary>
        Public Overridable Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return DisplayFormat.GetDisplayText(value)
        End Function

        Friend Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub

        Friend Sub RaiseEditValueChanging(sender As Object, e As ChangingEventArgs)
            RaiseEvent EditValueChanging(sender, e)
        End Sub

        Friend Sub RaiseValidating(sender As Object, e As CancelEventArgs)
            RaiseEvent Validating(sender, e)
        End Sub

        Friend Sub RaiseKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(sender, e)
        End Sub

        Friend Sub RaiseKeyPress(sender As Object, e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub

        Friend Sub RaiseEnter(sender As Object, e As EventArgs)
            RaiseEvent Enter(sender, e)
        End Sub

        Friend Sub RaiseLeave(sender As Object, e As EventArgs)
            RaiseEvent Leave(sender, e)
        End Sub

        Friend Sub RaiseClick(sender As Object, e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        ''' <summary>Between BeginInit and EndInit (the designer's InitializeComponent) an editor
        ''' takes its EditValue without raising its change events.</summary>
        Friend Initializing As Boolean

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
            OnPropertiesChanged()
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits ObservableItems(Of RepositoryItem)

        ''' <summary>Adds a new repository item for the editor named (TextEdit, CalcEdit,
        ''' CheckEdit, DateEdit, MemoEdit, ImageComboBoxEdit...) and returns it.</summary>
        Public Overloads Function Add(editorName As String) As RepositoryItem
            Dim item As RepositoryItem
            Select Case editorName
                Case "CalcEdit" : item = New RepositoryItemCalcEdit()
                Case "CheckEdit" : item = New RepositoryItemCheckEdit()
                Case "DateEdit" : item = New RepositoryItemDateEdit()
                Case "MemoEdit" : item = New RepositoryItemMemoEdit()
                Case "MemoExEdit" : item = New RepositoryItemMemoExEdit()
                Case "ImageComboBoxEdit" : item = New RepositoryItemImageComboBox()
                Case "ComboBoxEdit" : item = New RepositoryItemComboBox()
                Case "SpinEdit" : item = New RepositoryItemSpinEdit()
                Case "ButtonEdit" : item = New RepositoryItemButtonEdit()
                Case "GridLookUpEdit" : item = New RepositoryItemGridLookUpEdit()
                Case "PictureEdit" : item = New RepositoryItemPictureEdit()
                Case "RadioGroup" : item = New RepositoryItemRadioGroup()
                ' Any name not listed, such as TrackBarControl or LookUpEdit, gives a plain
                ' text-edit item in this stub, whereas DevExpress makes the item of the named
                ' editor. A RepositoryItemTrackBar therefore has to be made with New rather than
                ' through this method.
                Case Else : item = New RepositoryItemTextEdit()
            End Select
            Add(item)
            Return item
        End Function
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private mMaxLength As Integer
        Private mCharacterCasing As CharacterCasing
        Private mPasswordChar As Char

        Public ReadOnly Property Mask As New MaskProperties

        ''' <summary>Mask.EditMask under its short name.</summary>
        Public Property EditMask As String
            Get
                Return Mask.EditMask
            End Get
            Set(value As String)
                Mask.EditMask = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return mMaxLength
            End Get
            Set(value As Integer)
                mMaxLength = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return mCharacterCasing
            End Get
            Set(value As CharacterCasing)
                mCharacterCasing = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return mPasswordChar
            End Get
            Set(value As Char)
                mPasswordChar = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return New TextEdit(Me)
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If DisplayFormat.FormatType = FormatType.None AndAlso Mask.UseMaskAsDisplayFormat AndAlso Mask.MaskType = MaskType.Numeric Then
                Return New FormatInfo With {.FormatType = FormatType.Numeric, .FormatString = Mask.EditMask}.GetDisplayText(value)
            End If
            Return MyBase.GetDisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Public Property LinesCount As Integer

        Public Overrides Function CreateEditor() As BaseEdit
            Return New MemoEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private mTextEditStyle As TextEditStyles

        Public ReadOnly Property Buttons As New EditorButtonCollection

        Public Property TextEditStyle As TextEditStyles
            Get
                Return mTextEditStyle
            End Get
            Set(value As TextEditStyles)
                mTextEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public Sub New()
            AddHandler Buttons.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub

        Public Overrides Function CreateEditor() As BaseEdit
            Return New ButtonEdit(Me)
        End Function

        Friend Sub RaiseButtonPressed(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonPressed(sender, e)
        End Sub

        Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub
    End Class

    ''' <summary>Settings shared by editors that drop down a list or calendar.</summary>
    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Property PopupFormSize As Size
        Public Property PopupFormMinSize As Size
        Public Property ShowDropDown As ShowDropDown
        Public Property CloseUpKey As KeyShortcut
        Public Property ImmediatePopup As Boolean
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default

        Public Event Popup As EventHandler
        Public Event CloseUp As EventHandler

        Friend Sub RaisePopup(sender As Object, e As EventArgs)
            RaiseEvent Popup(sender, e)
        End Sub

        Friend Sub RaiseCloseUp(sender As Object, e As EventArgs)
            RaiseEvent CloseUp(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property DropDownRows As Integer = 7
        Public Property Sorted As Boolean

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        Public Overrides Function CreateEditor() As BaseEdit
            Return New ComboBoxEdit(Me)
        End Function

        Friend Sub RaiseSelectedIndexChanged(sender As Object, e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
            RaiseEvent SelectedValueChanged(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New ImageComboBoxItemCollection
        Public Property SmallImages As Object
        Public Property LargeImages As Object
        Public Property GlyphAlignment As HorzAlignment
        Public Property Sorted As Boolean

        Public Overrides Function CreateEditor() As BaseEdit
            Return New ImageComboBoxEdit(Me)
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            Dim item = Items.GetItem(value)
            If item IsNot Nothing Then Return item.Description
            Return MyBase.GetDisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public Property NullDate As Object = DateTime.MinValue
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit

        Public Sub New()
            DisplayFormat.FormatType = FormatType.DateTime
            DisplayFormat.FormatString = "d"
            EditFormat.FormatType = FormatType.DateTime
            EditFormat.FormatString = "d"
        End Sub

        Public Overrides Function CreateEditor() As BaseEdit
            Return New DateEdit(Me)
        End Function
    End Class

    ''' <summary>Time part of a date editor; its settings are kept.</summary>
    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Public Property MaxValue As Decimal
        Public Property MinValue As Decimal
        Public Property IsFloatValue As Boolean = True
        Public Property Increment As Decimal = 1D

        Private ReadOnly mBotonSpin As New EditorButton()

        ''' <summary>A spin editor made in code has its spin button; a designer's initialisation
        ''' (BeginInit) sets its own buttons instead.</summary>
        Public Sub New()
            Buttons.Add(mBotonSpin)
        End Sub

        Public Overrides Sub BeginInit()
            MyBase.BeginInit()
            If Buttons.Count = 1 AndAlso Buttons(0) Is mBotonSpin Then Buttons.Clear()
        End Sub

        Public Overrides Function CreateEditor() As BaseEdit
            Return New SpinEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase

        Public Property Precision As Integer = 6

        Public Overrides Function CreateEditor() As BaseEdit
            Return New CalcEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemPopupBase

        Public Property ShowIcon As Boolean = True

        Public Overrides Function CreateEditor() As BaseEdit
            Return New MemoExEdit(Me)
        End Function
    End Class

    ''' <summary>Settings of a lookup that lists the rows of DataSource in the columns of View.</summary>
    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemPopupBase

        Private mDataSource As Object
        Private mView As GridView

        Private mDisplayMember As String = ""
        Private mValueMember As String = ""
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection

        ''' <summary>A lookup editor's null value shows "[EditValue is null]" until NullText is set
        ''' (the program takes a text starting with "[" for no choice).</summary>
        Public Sub New()
            NullText = "[EditValue is null]"
        End Sub

        ''' <summary>The editor shows its value anew when the members change, as with DataSource.</summary>
        Public Property DisplayMember As String
            Get
                Return mDisplayMember
            End Get
            Set(value As String)
                mDisplayMember = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return mValueMember
            End Get
            Set(value As String)
                mValueMember = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property View As GridView
            Get
                If mView Is Nothing Then mView = New GridView()
                Return mView
            End Get
            Set(value As GridView)
                mView = value
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return New GridLookUpEdit(Me)
        End Function

        ''' <summary>The row of DataSource whose ValueMember equals value, or Nothing.</summary>
        Public Function GetRowByKeyValue(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Dim list = Data.ListHelper.GetList(mDataSource)
            If list Is Nothing Then Return Nothing
            For Each row In list
                Dim key = Data.ListHelper.GetValue(row, ValueMember)
                If Data.ListHelper.ValuesEqual(key, value) Then Return row
            Next
            Return Nothing
        End Function

        ''' <summary>The DisplayMember text of the row whose ValueMember equals value, or Nothing.</summary>
        Public Function GetDisplayValueByKeyValue(value As Object) As Object
            Dim row = GetRowByKeyValue(value)
            If row Is Nothing Then Return Nothing
            Return Data.ListHelper.GetValue(row, If(DisplayMember = "", ValueMember, DisplayMember))
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            Dim shown = GetDisplayValueByKeyValue(value)
            If shown IsNot Nothing Then Return shown.ToString()
            If mDataSource IsNot Nothing AndAlso ValueMember <> "" Then Return NullText
            Return value.ToString()
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private mCaption As String = ""

        Public Property CheckStyle As CheckStyles
        Public Property NullStyle As StyleIndeterminate
        Public Property ImageIndexChecked As Integer = -1
        Public Property ImageIndexUnchecked As Integer = -1
        Public Property Images As Object
        Public Property PictureChecked As Image
        Public Property PictureUnchecked As Image
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property ValueGrayed As Object

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Public Overrides Function CreateEditor() As BaseEdit
            Return New CheckEdit(Me)
        End Function

        Friend Sub RaiseCheckStateChanged(sender As Object, e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
            RaiseEvent CheckStateChanged(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public ReadOnly Property Items As New RadioGroupItemCollection
        Public Property Columns As Integer

        Public Sub New()
            AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub

        Public Overrides Function CreateEditor() As BaseEdit
            Return New RadioGroup(Me)
        End Function
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Private mSizeMode As PictureSizeMode

        Public Property ZoomAccelerationFactor As Double = 1

        Public Property SizeMode As PictureSizeMode
            Get
                Return mSizeMode
            End Get
            Set(value As PictureSizeMode)
                mSizeMode = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return New PictureEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem

        Private mMaximum As Integer = 10
        Private mMinimum As Integer

        Public Property Maximum As Integer
            Get
                Return mMaximum
            End Get
            Set(value As Integer)
                mMaximum = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return mMinimum
            End Get
            Set(value As Integer)
                mMinimum = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return New TrackBarControl(Me)
        End Function
    End Class
End Namespace
