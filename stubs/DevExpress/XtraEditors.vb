' Stand-in for DevExpress.XtraEditors (DevExpress WinForms): the editors, labels, buttons and
' panels the program's forms hold, each over the plain WinForms control it stands for, and
' XtraForm and XtraMessageBox. Editors keep EditValue and Text in step and raise EditValueChanging,
' EditValueChanged, ButtonClick and the usual control events.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Enum FindMode
        [Default]
        Always
        FindClick
    End Enum

    ''' <summary>A form; Appearance and LookAndFeel are accepted and change nothing.</summary>
    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        ''' <summary>True while Load runs; Loaded follows it (the grids bound in Load initialize then).</summary>
        Friend Property Loading As Boolean
        Friend Event Loaded As EventHandler

        Protected Overrides Sub OnLoad(e As EventArgs)
            Loading = True
            Try
                MyBase.OnLoad(e)
            Finally
                Loading = False
            End Try
            RaiseEvent Loaded(Me, EventArgs.Empty)
        End Sub

        ''' <summary>True while the form handles WM_CLOSE.</summary>
        Private mCerrando As Boolean

        ''' <summary>A dialog's Close() inside its own FormClosing leaves the outer close to decide, as
        ''' on Windows; Mono hid the dialog there and, when the outer close was cancelled, never
        ''' enabled again the windows under it.</summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = &H10 AndAlso mCerrando AndAlso Modal Then Return
            Dim cerrando = mCerrando
            mCerrando = (m.Msg = &H10)
            MyBase.WndProc(m)
            mCerrando = cerrando
        End Sub

        ''' <summary>Mono validates every child before it closes a form, and a failed validation
        ''' reaches FormClosing as Cancel, which the forms' handlers do not read. Closing a dialog
        ''' (ShowDialog) only has the grid with the focus post its open editor and changed row before
        ''' FormClosing saves (the F11 key leaves them there); a line that is not valid stays unposted
        ''' and keeps nothing open.</summary>
        Public Overrides Function ValidateChildren() As Boolean
            If Not (mCerrando AndAlso Modal) Then Return MyBase.ValidateChildren()
            Dim c = DevExpress.XtraGrid.GridControl.DeepestActiveControl(Me)
            Do While c IsNot Nothing AndAlso Not TypeOf c Is DevExpress.XtraGrid.GridControl
                c = c.Parent
            Loop
            Dim v = If(c Is Nothing, Nothing, TryCast(DirectCast(c, DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Base.ColumnView))
            If v IsNot Nothing Then v.UpdateCurrentRow()
            Return True
        End Function
    End Class

    ''' <summary>Shows a message box and returns the user's answer.</summary>
    Public NotInheritable Class XtraMessageBox
        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String) As DialogResult
            Return MessageBox.Show(owner, text)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String) As DialogResult
            Return MessageBox.Show(owner, text, caption)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    ' ---------------------------------------------------------------------------------------
    ' Editors
    ' ---------------------------------------------------------------------------------------

    ''' <summary>Base of all editors: a control holding one inner WinForms control, with an
    ''' EditValue, the settings in Properties, and the events raised through both.</summary>
    Public Class BaseEdit
        Inherits Control

        Private ReadOnly mProperties As RepositoryItem
        Private mInner As Control
        Private mEditValue As Object
        Private mToolTip As String = ""
        Private Shared ReadOnly sToolTips As New ToolTip

        ''' <summary>Set while the stand-in itself updates the inner control, so its change events
        ''' are not taken for the user's.</summary>
        Protected Friend Updating As Boolean

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            mProperties = If(item, CreateRepositoryItem())
            mProperties.OwnerEdit = Me
            SetStyle(ControlStyles.Selectable, True)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overridable Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItem()
        End Function

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return mProperties
            End Get
        End Property

        Public Property EnterMoveNextControl As Boolean
        ''' <summary>
        ''' ToolTipTitle, ToolTipIconType, ToolTipController and SuperTip are only stored in this
        ''' stub, and the tooltip shows just the ToolTip text, while DevExpress also shows the
        ''' title, the icon and a super tip.
        ''' </summary>
        Public Property ToolTipTitle As String = ""
        Public Property ToolTipIconType As ToolTipIconType
        Public Property ToolTipController As ToolTipController
        Public Property SuperTip As SuperToolTip
        ''' <summary>
        ''' Setting ErrorText shows nothing in this stub, unlike DevExpress, where a non-empty
        ''' ErrorText puts an error icon beside the editor with the text as its hint.
        ''' </summary>
        Public Property ErrorText As String = ""
        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mProperties.LookAndFeel
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return mToolTip
            End Get
            Set(value As String)
                mToolTip = If(value, "")
                sToolTips.SetToolTip(Me, mToolTip)
                If mInner IsNot Nothing Then sToolTips.SetToolTip(mInner, mToolTip)
            End Set
        End Property

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        ''' <summary>The WinForms control inside the editor; its events are raised as the editor's.</summary>
        Protected Property InnerControl As Control
            Get
                Return mInner
            End Get
            Set(value As Control)
                mInner = value
                If value Is Nothing Then Return
                AddHandler value.KeyDown, AddressOf Inner_KeyDown
                AddHandler value.KeyPress, AddressOf Inner_KeyPress
                AddHandler value.KeyUp, AddressOf Inner_KeyUp
                AddHandler value.GotFocus, AddressOf Inner_GotFocus
                AddHandler value.LostFocus, AddressOf Inner_LostFocus
                AddHandler value.Click, AddressOf Inner_Click
                AddHandler value.DoubleClick, AddressOf Inner_DoubleClick
                AddHandler value.MouseDown, AddressOf Inner_MouseDown
                AddHandler value.MouseUp, AddressOf Inner_MouseUp
                AddHandler value.MouseClick, AddressOf Inner_MouseClick
                AddHandler value.MouseHover, AddressOf Inner_MouseHover
                AddHandler value.MouseLeave, AddressOf Inner_MouseLeave
                AddHandler value.MouseEnter, AddressOf Inner_MouseEnter
                Controls.Add(value)
            End Set
        End Property

        ''' <summary>The editor's value; setting it raises EditValueChanging (which may cancel it)
        ''' and EditValueChanged, and shows it.</summary>
        Public Overridable Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        ''' <summary>Stores a new value; False when a handler of EditValueChanging cancelled it.</summary>
        Protected Function SetEditValue(value As Object, show As Boolean) As Boolean
            value = ConvertEditValue(value)
            If ValuesSame(mEditValue, value) Then
                If show Then UpdateDisplay()
                Return True
            End If
            If mProperties.Initializing Then
                LoadEditValue(value)
                Return True
            End If
            Dim e As New ChangingEventArgs(mEditValue, value)
            OnEditValueChanging(e)
            If e.Cancel Then
                UpdateDisplay()
                Return False
            End If
            mEditValue = e.NewValue
            If show Then UpdateDisplay()
            OnEditValueChanged(EventArgs.Empty)
            Return True
        End Function

        ''' <summary>Sets the value and shows it without raising the change events (a grid
        ''' loading a cell into its editor).</summary>
        Friend Sub LoadEditValue(value As Object)
            mEditValue = ConvertEditValue(value)
            UpdateDisplay()
        End Sub

        Private Shared Function ValuesSame(a As Object, b As Object) As Boolean
            If a Is Nothing Then Return b Is Nothing
            If b Is Nothing Then Return False
            If a.GetType() IsNot b.GetType() Then Return False
            Return a.Equals(b)
        End Function

        ''' <summary>The value as this editor keeps it (a number for a spin edit, a date...).</summary>
        Protected Overridable Function ConvertEditValue(value As Object) As Object
            Return value
        End Function

        ''' <summary>Shows the current value in the inner control.</summary>
        Protected Overridable Sub UpdateDisplay()
        End Sub

        ''' <summary>Applies the settings of Properties to the inner control.</summary>
        Protected Friend Overridable Sub OnPropertiesChanged()
            UpdateDisplay()
        End Sub

        Protected Overridable Sub OnEditValueChanging(e As ChangingEventArgs)
            RaiseEvent EditValueChanging(Me, e)
            mProperties.RaiseEditValueChanging(Me, e)
        End Sub

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
            mProperties.RaiseEditValueChanged(Me, e)
        End Sub

        ''' <summary>The text the editor shows for its value.</summary>
        Public Overridable ReadOnly Property DisplayText As String
            Get
                Return mProperties.GetDisplayText(mEditValue)
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return DisplayText
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property

        Public Overridable Sub SelectAll()
        End Sub

        Public Overridable Sub Reset()
            EditValue = Nothing
        End Sub

        Public Overrides ReadOnly Property Focused As Boolean
            Get
                Return MyBase.Focused OrElse (mInner IsNot Nothing AndAlso mInner.ContainsFocus)
            End Get
        End Property

        ' Focus given to the editor goes on to its inner control; the editor's GotFocus/LostFocus
        ' are raised when the inner control gets or loses it.
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If mInner IsNot Nothing AndAlso mInner.CanFocus Then
                mInner.Focus()
                Return
            End If
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            If mInner IsNot Nothing AndAlso mInner.CanFocus Then Return
            MyBase.OnLostFocus(e)
        End Sub

        ' Selecting a hidden or disabled editor does nothing, as on Windows; Mono made it the form's
        ' active control, which can't take the focus, so no key reached the form's KeyPreview.
        Protected Overrides Sub [Select](directed As Boolean, forward As Boolean)
            If CanSelect Then MyBase.Select(directed, forward)
        End Sub

        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            mProperties.RaiseValidating(Me, e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            mProperties.RaiseEnter(Me, e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            mProperties.RaiseLeave(Me, e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled Then mProperties.RaiseKeyDown(Me, e)
            If Not e.Handled AndAlso EnterMoveNextControl AndAlso e.KeyCode = Keys.Enter AndAlso Not e.Control AndAlso Not e.Alt Then
                e.Handled = True
                e.SuppressKeyPress = True
                ' Forward, the search starts after the inner control so it does not land back in it.
                Dim host As Control = If(CType(FindForm(), Control), Parent)
                If host IsNot Nothing Then host.SelectNextControl(If(e.Shift OrElse mInner Is Nothing, Me, mInner), Not e.Shift, True, True, True)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            mProperties.RaiseKeyPress(Me, e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            mProperties.RaiseClick(Me, e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            If mInner IsNot Nothing Then mInner.Font = Font
        End Sub

        Private Sub Inner_KeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Private Sub Inner_KeyPress(sender As Object, e As KeyPressEventArgs)
            OnKeyPress(e)
        End Sub

        Private Sub Inner_KeyUp(sender As Object, e As KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Private Sub Inner_GotFocus(sender As Object, e As EventArgs)
            OnInnerGotFocus()
            MyBase.OnGotFocus(e)
        End Sub

        Private Sub Inner_LostFocus(sender As Object, e As EventArgs)
            OnInnerLostFocus()
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overridable Sub OnInnerGotFocus()
        End Sub

        Protected Overridable Sub OnInnerLostFocus()
        End Sub

        Private Sub Inner_Click(sender As Object, e As EventArgs)
            OnClick(e)
        End Sub

        Private Sub Inner_DoubleClick(sender As Object, e As EventArgs)
            OnDoubleClick(e)
        End Sub

        Private Sub Inner_MouseDown(sender As Object, e As MouseEventArgs)
            OnMouseDown(e)
        End Sub

        Private Sub Inner_MouseUp(sender As Object, e As MouseEventArgs)
            OnMouseUp(e)
        End Sub

        Private Sub Inner_MouseClick(sender As Object, e As MouseEventArgs)
            OnMouseClick(e)
        End Sub

        Private Sub Inner_MouseHover(sender As Object, e As EventArgs)
            OnMouseHover(e)
        End Sub

        Private Sub Inner_MouseLeave(sender As Object, e As EventArgs)
            OnMouseLeave(e)
        End Sub

        Private Sub Inner_MouseEnter(sender As Object, e As EventArgs)
            OnMouseEnter(e)
        End Sub

        ''' <summary>Colours and font from Properties.Appearance (or AppearanceDisabled when the
        ''' editor is disabled) for the inner control.</summary>
        Protected Sub ApplyAppearance(target As Control)
            If target Is Nothing Then Return
            Dim a = mProperties.Appearance
            Dim d = mProperties.AppearanceDisabled
            If Not Enabled AndAlso d.Options.UseBackColor AndAlso Not d.BackColor.IsEmpty Then
                target.BackColor = d.BackColor
            ElseIf a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty Then
                target.BackColor = a.BackColor
            End If
            If Not Enabled AndAlso d.Options.UseForeColor AndAlso Not d.ForeColor.IsEmpty Then
                target.ForeColor = d.ForeColor
            ElseIf a.Options.UseForeColor AndAlso Not a.ForeColor.IsEmpty Then
                target.ForeColor = a.ForeColor
            End If
            If a.Options.UseFont AndAlso a.Font IsNot Nothing Then target.Font = a.Font
        End Sub
    End Class

    ''' <summary>A one-line text editor over a TextBox. A numeric mask keeps a Decimal as its value,
    ''' a date mask a Date; MaxLength, CharacterCasing and ReadOnly apply to the box.</summary>
    Public Class TextEdit
        Inherits BaseEdit

        Private ReadOnly mBox As TextBox
        Private mShowingEditText As Boolean

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            mBox = New TextBox With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.FixedSingle}
            AddHandler mBox.TextChanged, AddressOf Box_TextChanged
            InnerControl = mBox
            Size = New Size(100, 20)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTextEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        ''' <summary>The TextBox inside the editor.</summary>
        Protected ReadOnly Property Box As TextBox
            Get
                Return mBox
            End Get
        End Property

        Public Property SelectionStart As Integer
            Get
                Return mBox.SelectionStart
            End Get
            Set(value As Integer)
                mBox.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return mBox.SelectionLength
            End Get
            Set(value As Integer)
                mBox.SelectionLength = value
            End Set
        End Property

        Public Property SelectedText As String
            Get
                Return mBox.SelectedText
            End Get
            Set(value As String)
                mBox.SelectedText = value
            End Set
        End Property

        Public Property IsModified As Boolean

        Public Overrides Sub SelectAll()
            mBox.SelectAll()
        End Sub

        Public Sub DeselectAll()
            mBox.DeselectAll()
        End Sub

        Public Overrides Property Text As String
            Get
                Return mBox.Text
            End Get
            Set(value As String)
                EditValue = ParseText(If(value, ""))
                If Not TypeOf EditValue Is String Then Return
                If mBox.Text <> EditValue.ToString() Then ShowText(EditValue.ToString())
            End Set
        End Property

        Public Overrides ReadOnly Property DisplayText As String
            Get
                Return FormatValue(EditValue, False)
            End Get
        End Property

        ''' <summary>True when the mask makes the value a number.</summary>
        Protected ReadOnly Property IsNumericMask As Boolean
            Get
                Return Properties.Mask.MaskType = MaskType.Numeric
            End Get
        End Property

        ''' <summary>True when the mask makes the value a date.</summary>
        Protected ReadOnly Property IsDateMask As Boolean
            Get
                Return Properties.Mask.MaskType = MaskType.DateTime OrElse Properties.Mask.MaskType = MaskType.DateTimeAdvancingCaret
            End Get
        End Property

        ''' <summary>The value that text stands for in this editor.</summary>
        Protected Overridable Function ParseText(text As String) As Object
            If IsNumericMask Then
                Dim d As Decimal
                If Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return d
                If text.Trim() = "" Then Return Nothing
                Return EditValue
            End If
            If IsDateMask Then
                Dim t As Date
                If Date.TryParse(text, t) Then Return t
                If text.Trim() = "" Then Return Nothing
                Return EditValue
            End If
            Return text
        End Function

        Protected Overrides Function ConvertEditValue(value As Object) As Object
            If IsNumericMask AndAlso value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Not TypeOf value Is Decimal AndAlso IsNumeric(value) Then Return CDec(value)
            Return value
        End Function

        ''' <summary>The text for value: the edit format while the user edits, else the display format.</summary>
        Protected Overridable Function FormatValue(value As Object, forEditing As Boolean) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return If(forEditing, "", Properties.NullText)
            If forEditing AndAlso TypeOf value Is String Then Return DirectCast(value, String)
            Dim f = If(forEditing, Properties.EditFormat, Properties.DisplayFormat)
            If f.FormatType <> FormatType.None AndAlso f.FormatString <> "" Then Return f.GetDisplayText(value)
            ' Unfocused, the mask formats the text only when UseMaskAsDisplayFormat says so (a year
            ' under "n0" reads 2026, not 2.026).
            If IsNumericMask AndAlso Properties.Mask.EditMask <> "" AndAlso TypeOf value Is IFormattable AndAlso (forEditing OrElse Properties.Mask.UseMaskAsDisplayFormat) Then
                Return New FormatInfo With {.FormatType = FormatType.Numeric, .FormatString = Properties.Mask.EditMask}.GetDisplayText(value)
            End If
            If IsDateMask AndAlso Properties.Mask.EditMask <> "" AndAlso TypeOf value Is Date Then
                Return New FormatInfo With {.FormatType = FormatType.DateTime, .FormatString = Properties.Mask.EditMask}.GetDisplayText(value)
            End If
            If Not forEditing AndAlso f.FormatString <> "" Then Return f.GetDisplayText(value)
            Return value.ToString()
        End Function

        Protected Sub ShowText(text As String)
            Updating = True
            Try
                mBox.Text = text
            Finally
                Updating = False
            End Try
        End Sub

        Protected Overrides Sub UpdateDisplay()
            If mBox Is Nothing Then Return
            Dim t = FormatValue(EditValue, mShowingEditText)
            If mBox.Text <> t Then ShowText(t)
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If mBox Is Nothing Then Return
            Dim p = Properties
            mBox.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            mBox.CharacterCasing = p.CharacterCasing
            mBox.PasswordChar = p.PasswordChar
            mBox.ReadOnly = p.ReadOnly OrElse IsTextReadOnly()
            mBox.BackColor = If(p.ReadOnly OrElse Not Enabled, SystemColors.Control, SystemColors.Window)
            mBox.Visible = Not IsTextHidden()
            mBox.BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
            Select Case p.Appearance.TextOptions.HAlignment
                Case HorzAlignment.Center : mBox.TextAlign = HorizontalAlignment.Center
                Case HorzAlignment.Far : mBox.TextAlign = HorizontalAlignment.Right
                Case HorzAlignment.Near : mBox.TextAlign = HorizontalAlignment.Left
                Case Else : mBox.TextAlign = If(IsNumericMask, HorizontalAlignment.Right, HorizontalAlignment.Left)
            End Select
            ApplyAppearance(mBox)
            MyBase.OnPropertiesChanged()
        End Sub

        ''' <summary>True when the user may not type in the box (a combo that only lists).</summary>
        Protected Overridable Function IsTextReadOnly() As Boolean
            Return False
        End Function

        ''' <summary>True when the box is hidden (a button edit showing only its buttons).</summary>
        Protected Overridable Function IsTextHidden() As Boolean
            Return False
        End Function

        ' Keys the mask does not let through are dropped: a numeric mask takes digits, signs
        ' and separators, a date mask digits and date separators, a regular expression only the
        ' characters its parts can match.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) Then Return
            If Not MaskAllows(e.KeyChar) Then e.Handled = True
        End Sub

        ''' <summary>
        ''' Only each typed character is checked here. Pasted text and the order of characters are
        ''' not, and any other mask type lets every key through, while DevExpress masks hold the
        ''' whole text to the mask's format.
        ''' </summary>
        Private Function MaskAllows(c As Char) As Boolean
            Dim m = Properties.Mask
            Select Case m.MaskType
                Case MaskType.Numeric
                    Dim nf = Globalization.CultureInfo.CurrentCulture.NumberFormat
                    Return Char.IsDigit(c) OrElse c = "-"c OrElse nf.NumberDecimalSeparator.Contains(c) OrElse nf.NumberGroupSeparator.Contains(c) OrElse (c = "."c OrElse c = ","c)
                Case MaskType.DateTime, MaskType.DateTimeAdvancingCaret
                    Return Char.IsDigit(c) OrElse "/-.: ".Contains(c)
                Case MaskType.RegEx, MaskType.Regular
                    If m.EditMask = "" Then Return True
                    If mMaskChars Is Nothing OrElse mMaskCharsOf <> m.EditMask Then
                        mMaskCharsOf = m.EditMask
                        mMaskChars = MaskCharRegex(m.EditMask)
                    End If
                    Return mMaskChars Is Nothing OrElse mMaskChars.IsMatch(c.ToString())
                Case Else
                    Return True
            End Select
        End Function

        Private mMaskChars As System.Text.RegularExpressions.Regex
        Private mMaskCharsOf As String

        ''' <summary>A pattern matching any single character that some part (class, escape or
        ''' literal) of a regular expression mask matches.</summary>
        Private Shared Function MaskCharRegex(mask As String) As System.Text.RegularExpressions.Regex
            Dim atoms As New List(Of String)
            Dim i = 0
            While i < mask.Length
                Dim c = mask(i)
                If c = "\"c AndAlso i + 1 < mask.Length Then
                    atoms.Add(mask.Substring(i, 2))
                    i += 2
                ElseIf c = "["c Then
                    Dim j = mask.IndexOf("]"c, i + 1)
                    If j < 0 Then Return Nothing
                    atoms.Add(mask.Substring(i, j - i + 1))
                    i = j + 1
                ElseIf c = "{"c Then
                    Dim j = mask.IndexOf("}"c, i + 1)
                    i = If(j < 0, mask.Length, j + 1)
                ElseIf "()|?*+^$".Contains(c) Then
                    i += 1
                ElseIf c = "."c Then
                    Return Nothing
                Else
                    atoms.Add(System.Text.RegularExpressions.Regex.Escape(c.ToString()))
                    i += 1
                End If
            End While
            If atoms.Count = 0 Then Return Nothing
            Try
                Return New System.Text.RegularExpressions.Regex("^(?:" & String.Join("|", atoms) & ")$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        Private Sub Box_TextChanged(sender As Object, e As EventArgs)
            If Updating Then Return
            IsModified = True
            OnUserTextChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub

        ''' <summary>The user changed the text: the value follows it as it is typed.</summary>
        Protected Overridable Sub OnUserTextChanged()
            If Not SetEditValue(ParseText(mBox.Text), False) Then Return
        End Sub

        Protected Overrides Sub OnInnerGotFocus()
            mShowingEditText = True
            UpdateDisplay()
            mBox.SelectAll()
        End Sub

        Protected Overrides Sub OnInnerLostFocus()
            mShowingEditText = False
            UpdateDisplay()
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            Box.Multiline = True
            Box.ScrollBars = ScrollBars.Vertical
            Box.AcceptsReturn = True
            Size = New Size(100, 96)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemMemoEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Public Property Lines As String()
            Get
                Return Box.Lines
            End Get
            Set(value As String())
                Text = String.Join(vbCrLf, value)
            End Set
        End Property
    End Class

    ''' <summary>A text editor with the buttons of Properties.Buttons beside the box; pressing one
    ''' raises ButtonPressed and ButtonClick with it.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly mButtonControls As New List(Of Button)

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            RebuildButtons()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Friend Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            RebuildButtons()
        End Sub

        Protected Overrides Function IsTextReadOnly() As Boolean
            Return Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        End Function

        Protected Overrides Function IsTextHidden() As Boolean
            Return Properties.TextEditStyle = TextEditStyles.HideTextEditor
        End Function

        ''' <summary>One WinForms button for each visible EditorButton, laid out beside the box; the
        ''' old ones are disposed once the message that changed the properties is handled (it may be
        ''' one's own mouse-down or click).</summary>
        Private Sub RebuildButtons()
            If Box Is Nothing OrElse mButtonControls Is Nothing Then Return
            Dim buttons = ButtonsToShow()
            SuspendLayout()
            For Each b In mButtonControls
                Controls.Remove(b)
                If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf b.Dispose)) Else b.Dispose()
            Next
            mButtonControls.Clear()
            For i = buttons.Count - 1 To 0 Step -1
                Dim eb = buttons(i)
                If Not eb.Visible Then Continue For
                Dim b As New Button With {.Tag = eb, .Enabled = eb.Enabled, .TabStop = False, .FlatStyle = FlatStyle.System,
                                          .Dock = If(eb.IsLeft, DockStyle.Left, DockStyle.Right), .Text = eb.DisplayText(),
                                          .Image = eb.Image, .Margin = Padding.Empty}
                If eb.Image IsNot Nothing AndAlso b.Text <> "" Then b.TextImageRelation = TextImageRelation.ImageBeforeText
                Dim w = eb.Width
                If w <= 0 Then
                    w = If(b.Text = "" OrElse b.Text.Length <= 2, 20, TextRenderer.MeasureText(b.Text, Font).Width + 16)
                    If eb.Image IsNot Nothing Then w += eb.Image.Width + 4
                End If
                b.Width = w
                AddHandler b.MouseDown, AddressOf Button_MouseDown
                AddHandler b.Click, AddressOf Button_Click
                mButtonControls.Add(b)
                Controls.Add(b)
            Next
            ' Docked controls lay out in reverse z-order: the box, added first, fills what is left.
            Box.SendToBack()
            For Each b In mButtonControls
                b.BringToFront()
            Next
            Box.BringToFront()
            ResumeLayout()
        End Sub

        ''' <summary>The buttons drawn beside the box (Properties.Buttons).</summary>
        Protected Overridable Function ButtonsToShow() As IList(Of EditorButton)
            Return Properties.Buttons
        End Function

        Private Sub Button_MouseDown(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            Dim eb = DirectCast(DirectCast(sender, Button).Tag, EditorButton)
            OnButtonPressed(New ButtonPressedEventArgs(eb))
        End Sub

        Private Sub Button_Click(sender As Object, e As EventArgs)
            Dim eb = DirectCast(DirectCast(sender, Button).Tag, EditorButton)
            PerformClick(eb)
        End Sub

        ''' <summary>Acts as when the user clicks the button.</summary>
        Public Sub PerformClick(button As EditorButton)
            OnClickButton(button)
        End Sub

        Protected Overridable Sub OnClickButton(button As EditorButton)
            OnButtonClick(New ButtonPressedEventArgs(button))
        End Sub

        Protected Overridable Sub OnButtonPressed(e As ButtonPressedEventArgs)
            RaiseEvent ButtonPressed(Me, e)
            Properties.RaiseButtonPressed(Me, e)
        End Sub

        Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
            Properties.RaiseButtonClick(Me, e)
        End Sub
    End Class

    ''' <summary>Base of the editors that drop a list or a calendar down under the box.</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Private mPopup As PopupForm

        Public Event Popup As EventHandler
        Public Event CloseUp As EventHandler

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPopupBase()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return mPopup IsNot Nothing AndAlso Not mPopup.IsDisposed
            End Get
        End Property

        Protected Overrides Sub OnClickButton(button As EditorButton)
            MyBase.OnClickButton(button)
            If Properties.ReadOnly Then Return
            If button.Kind = ButtonPredefines.Combo OrElse button.Kind = ButtonPredefines.DropDown Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Properties.ReadOnly Then Return
            If (e.KeyCode = Keys.Down AndAlso e.Alt) OrElse e.KeyCode = Keys.F4 Then
                ShowPopup()
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If IsTextReadOnly() AndAlso Not Properties.ReadOnly AndAlso e.Button = MouseButtons.Left AndAlso Properties.ShowDropDown <> ShowDropDown.Never AndAlso Not IsPopupOpen Then ShowPopup()
        End Sub

        ''' <summary>The control shown in the drop-down; Nothing when there is nothing to list.</summary>
        Protected Overridable Function CreatePopupContent() As Control
            Return Nothing
        End Function

        ''' <summary>Called after the drop-down is shown, to focus and preselect its content.</summary>
        Protected Overridable Sub OnPopupShown(content As Control)
            content.Focus()
        End Sub

        Public Sub ShowPopup()
            If IsPopupOpen OrElse Not Visible OrElse Not Enabled Then Return
            Dim content = CreatePopupContent()
            If content Is Nothing Then Return
            Dim size = Properties.PopupFormSize
            If size.Width <= 0 Then size.Width = Math.Max(Width, content.Width)
            If size.Height <= 0 Then size.Height = content.Height
            size.Width = Math.Max(size.Width, Properties.PopupFormMinSize.Width)
            size.Height = Math.Max(size.Height, Properties.PopupFormMinSize.Height)
            mPopup = New PopupForm(content, size)
            AddHandler mPopup.FormClosed, AddressOf Popup_Closed
            RaiseEvent Popup(Me, EventArgs.Empty)
            Properties.RaisePopup(Me, EventArgs.Empty)
            Dim p = PointToScreen(New Point(0, Height))
            Dim wa = Screen.FromControl(Me).WorkingArea
            If p.Y + size.Height > wa.Bottom Then p.Y = Math.Max(wa.Top, PointToScreen(Point.Empty).Y - size.Height)
            If p.X + size.Width > wa.Right Then p.X = Math.Max(wa.Left, wa.Right - size.Width)
            mPopup.Location = p
            mPopup.Show(FindForm())
            OnPopupShown(content)
        End Sub

        Public Sub ClosePopup()
            If mPopup IsNot Nothing Then
                Dim p = mPopup
                mPopup = Nothing
                p.Close()
            End If
        End Sub

        Private Sub Popup_Closed(sender As Object, e As FormClosedEventArgs)
            If sender Is mPopup Then mPopup = Nothing
            RaiseEvent CloseUp(Me, EventArgs.Empty)
            Properties.RaiseCloseUp(Me, EventArgs.Empty)
            If Not IsDisposed AndAlso CanFocus Then Focus()
        End Sub
    End Class

    ''' <summary>The borderless window a popup editor drops down; it closes when it loses focus
    ''' or on Escape.</summary>
    Friend Class PopupForm
        Inherits Form

        Public Sub New(content As Control, size As Size)
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            KeyPreview = True
            ClientSize = size
            content.Dock = DockStyle.Fill
            Controls.Add(content)
        End Sub

        Protected Overrides Sub OnDeactivate(e As EventArgs)
            MyBase.OnDeactivate(e)
            If Not IsDisposed Then BeginInvoke(New MethodInvoker(AddressOf Close))
        End Sub

        ''' <summary>Mono's Close() does nothing to a form while another, modal form is the active
        ''' one (Form.WmClose), as a dialog is when its editor's drop-down is driven by keys (Enter on
        ''' the chosen row, Escape) and never activated: the drop-down is then closed here.</summary>
        Public Shadows Sub Close()
            If IsDisposed Then Return
            MyBase.Close()
            If Not IsDisposed AndAlso Visible Then
                OnFormClosed(New FormClosedEventArgs(CloseReason.UserClosing))
                Dispose()
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Escape Then
                e.Handled = True
                Close()
            End If
        End Sub
    End Class

    ''' <summary>A text editor whose drop-down lists Properties.Items; the value is the chosen item.</summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemComboBox()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return IndexOfValue(EditValue)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Properties.Items.Count Then
                    EditValue = Properties.Items(value)
                ElseIf value = -1 Then
                    EditValue = Nothing
                End If
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                If i < 0 Then Return Nothing
                Return Properties.Items(i)
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Private Function IndexOfValue(value As Object) As Integer
            If value Is Nothing Then Return -1
            Dim items = Properties.Items
            For i = 0 To items.Count - 1
                If Object.Equals(items(i), value) Then Return i
            Next
            For i = 0 To items.Count - 1
                If items(i) IsNot Nothing AndAlso items(i).ToString() = value.ToString() Then Return i
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Typed text becomes the value as it stands and no item is completed from it, unlike
        ''' DevExpress, whose combo completes typed text from its Items (AutoComplete).
        ''' </summary>
        Protected Overrides Function IsTextReadOnly() As Boolean
            Return MyBase.IsTextReadOnly() OrElse Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        End Function

        ''' <summary>
        ''' These events, and Properties' SelectedIndexChanged, follow every change of EditValue in
        ''' this stub, even typed text that matches no item, while DevExpress raises
        ''' SelectedIndexChanged only when the selected index changes.
        ''' </summary>
        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent SelectedIndexChanged(Me, e)
            RaiseEvent SelectedValueChanged(Me, e)
            Properties.RaiseSelectedIndexChanged(Me, e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Properties.ReadOnly OrElse e.Alt Then Return
            Dim n = Properties.Items.Count
            If n = 0 Then Return
            If e.KeyCode = Keys.Down Then
                SelectedIndex = Math.Min(n - 1, SelectedIndex + 1)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up Then
                SelectedIndex = Math.Max(0, SelectedIndex - 1)
                e.Handled = True
            End If
        End Sub

        Protected Overrides Function CreatePopupContent() As Control
            If Properties.Items.Count = 0 Then Return Nothing
            Dim list As New ListBox With {.IntegralHeight = False, .BorderStyle = BorderStyle.FixedSingle}
            For Each i In Properties.Items
                list.Items.Add(If(i, ""))
            Next
            list.Height = Math.Min(Properties.Items.Count, Math.Max(1, Properties.DropDownRows)) * list.ItemHeight + 4
            list.SelectedIndex = SelectedIndex
            AddHandler list.MouseClick, Sub(s, ev)
                                            Dim idx = list.IndexFromPoint(ev.Location)
                                            If idx >= 0 Then Choose(idx)
                                        End Sub
            AddHandler list.KeyDown, Sub(s, ev)
                                         If ev.KeyCode = Keys.Enter AndAlso list.SelectedIndex >= 0 Then
                                             ev.Handled = True
                                             Choose(list.SelectedIndex)
                                         End If
                                     End Sub
            Return list
        End Function

        Private Sub Choose(index As Integer)
            ClosePopup()
            SelectedIndex = index
        End Sub
    End Class

    ''' <summary>A combo whose items have a description shown and a value kept.</summary>
    Public Class ImageComboBoxEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemImageComboBox()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides Function IsTextReadOnly() As Boolean
            Return True
        End Function

        Protected Overrides Function FormatValue(value As Object, forEditing As Boolean) As String
            Return Properties.GetDisplayText(value)
        End Function

        ''' <summary>
        ''' The drop-down lists the items' text with no images, shows at most ten rows whatever
        ''' DropDownRows says, and a row is chosen only by mouse click, unlike DevExpress, which
        ''' shows the items' images and also chooses a row with Enter.
        ''' </summary>
        Protected Overrides Function CreatePopupContent() As Control
            If Properties.Items.Count = 0 Then Return Nothing
            Dim list As New ListBox With {.IntegralHeight = False}
            For Each i In Properties.Items
                list.Items.Add(i)
            Next
            list.Height = Math.Min(Properties.Items.Count, 10) * list.ItemHeight + 4
            list.SelectedItem = Properties.Items.GetItem(EditValue)
            AddHandler list.MouseClick, Sub(s, ev)
                                            Dim idx = list.IndexFromPoint(ev.Location)
                                            If idx >= 0 Then
                                                ClosePopup()
                                                EditValue = Properties.Items(idx).Value
                                            End If
                                        End Sub
            Return list
        End Function
    End Class

    ''' <summary>A date editor: its value is a Date (or Nothing); the drop-down is a calendar.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemDateEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        ''' <summary>The date shown; DateTime.MinValue when empty.</summary>
        Public Property DateTime As Date
            Get
                If TypeOf EditValue Is Date Then Return DirectCast(EditValue, Date)
                Return Date.MinValue
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertEditValue(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) OrElse TypeOf value Is Date Then Return value
            If TypeOf value Is String Then
                Dim d As Date
                If Date.TryParse(DirectCast(value, String), d) Then Return d
                Return Nothing
            End If
            Return value
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Date
            If text.Trim() = "" Then Return Nothing
            If Date.TryParse(text, d) Then Return d
            Return EditValue
        End Function

        Protected Overrides Function FormatValue(value As Object, forEditing As Boolean) As String
            If TypeOf value Is Date Then
                Dim d = DirectCast(value, Date)
                ' A date is shown as empty only when it equals NullDate and is also Date.MinValue,
                ' while DevExpress shows any value equal to NullDate as its null text.
                If Properties.NullDate IsNot Nothing AndAlso TypeOf Properties.NullDate Is Date AndAlso d = DirectCast(Properties.NullDate, Date) AndAlso d = Date.MinValue Then Return ""
                Dim f = If(forEditing, Properties.EditFormat, Properties.DisplayFormat)
                If Properties.Mask.EditMask <> "" AndAlso forEditing Then Return d.ToString(Properties.Mask.EditMask)
                Return f.GetDisplayText(d)
            End If
            Return MyBase.FormatValue(value, forEditing)
        End Function

        ' While the user types, the value follows only text that reads as a whole date.
        Protected Overrides Sub OnUserTextChanged()
            Dim d As Date
            If Box.Text.Trim() = "" Then
                SetEditValue(Nothing, False)
            ElseIf Date.TryParse(Box.Text, d) AndAlso Box.Text.Trim().Length >= 6 Then
                SetEditValue(d, False)
            End If
        End Sub

        ''' <summary>
        ''' The drop-down is the calendar alone, without the Today and Clear buttons that DevExpress
        ''' puts under a DateEdit's calendar.
        ''' </summary>
        Protected Overrides Function CreatePopupContent() As Control
            Dim cal As New DateControl
            If TypeOf EditValue Is Date Then cal.SetDate(DirectCast(EditValue, Date))
            AddHandler cal.DateSelected, Sub(s, ev)
                                             ClosePopup()
                                             EditValue = cal.DateTime
                                         End Sub
            Return cal
        End Function
    End Class

    ''' <summary>A numeric editor: its value is a Decimal kept between MinValue and MaxValue (when
    ''' they are set); Up and Down step it.</summary>
    Public Class SpinEdit
        Inherits ButtonEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            LoadEditValue(0D)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemSpinEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Public Property Value As Decimal
            Get
                If EditValue Is Nothing OrElse IsDBNull(EditValue) Then Return 0D
                Return CDec(EditValue)
            End Get
            Set(v As Decimal)
                EditValue = v
            End Set
        End Property

        Protected Overrides Function ConvertEditValue(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return value
            Dim d As Decimal
            If TypeOf value Is Decimal Then
                d = DirectCast(value, Decimal)
            ElseIf TypeOf value Is String Then
                If Not Decimal.TryParse(DirectCast(value, String), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then
                    If DirectCast(value, String).Trim() = "" Then Return Nothing
                    Return EditValue
                End If
            ElseIf IsNumeric(value) Then
                d = CDec(value)
            Else
                Return value
            End If
            Dim p = Properties
            If p.MaxValue <> 0D OrElse p.MinValue <> 0D Then
                If d > p.MaxValue AndAlso p.MaxValue > p.MinValue Then d = p.MaxValue
                If d < p.MinValue Then d = p.MinValue
            End If
            If Not p.IsFloatValue Then d = Decimal.Truncate(d)
            Return d
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Decimal
            If Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return d
            If text.Trim() = "" Then Return Nothing
            Return EditValue
        End Function

        Protected Overrides Function FormatValue(value As Object, forEditing As Boolean) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If Not forEditing AndAlso Properties.DisplayFormat.FormatType <> FormatType.None AndAlso Properties.DisplayFormat.FormatString <> "" Then
                Return Properties.DisplayFormat.GetDisplayText(value)
            End If
            ' A spin edit's mask is numeric unless it says otherwise (a regular expression is no
            ' number format).
            If Properties.Mask.EditMask <> "" AndAlso (Properties.Mask.MaskType = MaskType.None OrElse Properties.Mask.MaskType = MaskType.Numeric) AndAlso TypeOf value Is IFormattable Then
                Try
                    Return DirectCast(value, IFormattable).ToString(Properties.Mask.EditMask, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return value.ToString()
        End Function

        ' The value follows the text as it is typed, but the text is not reformatted until the
        ' editor loses focus.
        Protected Overrides Sub OnUserTextChanged()
            Dim d As Decimal
            If Box.Text.Trim() = "" Then
                SetEditValue(Nothing, False)
            ElseIf Decimal.TryParse(Box.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then
                SetEditValue(d, False)
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Properties.ReadOnly Then Return
            If e.KeyCode = Keys.Up Then
                Value += Properties.Increment
                e.Handled = True
            ElseIf e.KeyCode = Keys.Down Then
                Value -= Properties.Increment
                e.Handled = True
            End If
        End Sub

        Private ReadOnly mSpinButtons As EditorButton() = {New EditorButton(ButtonPredefines.SpinUp), New EditorButton(ButtonPredefines.SpinDown)}

        ''' <summary>The first button is the spin button: it shows as an up and a down button.</summary>
        Protected Overrides Function ButtonsToShow() As IList(Of EditorButton)
            If Properties.Buttons.Count = 0 OrElse mSpinButtons Is Nothing Then Return Properties.Buttons
            Dim l As New List(Of EditorButton)(mSpinButtons)
            l.AddRange(Properties.Buttons.Skip(1))
            Return l
        End Function

        Protected Overrides Sub OnClickButton(button As EditorButton)
            If Properties.ReadOnly Then Return
            If button.Kind = ButtonPredefines.SpinUp Then
                Value += Properties.Increment
            ElseIf button.Kind = ButtonPredefines.SpinDown Then
                Value -= Properties.Increment
            Else
                MyBase.OnClickButton(button)
            End If
        End Sub
    End Class

    ''' <summary>A numeric editor (grid cells); behaves as a SpinEdit without limits.</summary>
    Public Class CalcEdit
        Inherits PopupBaseEdit

        ''' <summary>
        ''' No drop-down content is built for this editor, so its drop-down button opens nothing,
        ''' unlike DevExpress, where a CalcEdit drops down a calculator.
        ''' </summary>
        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCalcEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCalcEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCalcEdit)
            End Get
        End Property

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Decimal
            If Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return d
            If text.Trim() = "" Then Return Nothing
            Return EditValue
        End Function

        Protected Overrides Function ConvertEditValue(value As Object) As Object
            If TypeOf value Is String Then Return ParseText(DirectCast(value, String))
            If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Not TypeOf value Is Decimal AndAlso IsNumeric(value) Then Return CDec(value)
            Return value
        End Function
    End Class

    ''' <summary>A memo shown in one line; its drop-down is a larger text box.</summary>
    Public Class MemoExEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemMemoExEdit()
        End Function

        Protected Overrides Function CreatePopupContent() As Control
            Dim box As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True,
                                         .Size = New Size(Math.Max(Width, 250), 120), .Text = If(EditValue, "").ToString(),
                                         .ReadOnly = Properties.ReadOnly}
            ' Each keystroke in the drop-down box is written to EditValue at once, and the
            ' drop-down has no OK or Cancel button, unlike DevExpress, whose MemoExEdit keeps the
            ' text only when the popup is closed with OK.
            AddHandler box.TextChanged, Sub() EditValue = box.Text
            Return box
        End Function
    End Class

    ''' <summary>A lookup: the drop-down lists the rows of Properties.DataSource in the columns of
    ''' Properties.View; the value is the chosen row's ValueMember, the text its DisplayMember.</summary>
    Public Class GridLookUpEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemGridLookUpEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemGridLookUpEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemGridLookUpEdit)
            End Get
        End Property

        Protected Overrides Function IsTextReadOnly() As Boolean
            Return True
        End Function

        ''' <summary>The editor's text: a value that is not in its list gives no text (a grid cell
        ''' shows NullText for it).</summary>
        Protected Overrides Function FormatValue(value As Object, forEditing As Boolean) As String
            If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Properties.DataSource IsNot Nothing AndAlso Properties.ValueMember <> "" AndAlso Properties.GetRowByKeyValue(value) Is Nothing Then Return ""
            Return Properties.GetDisplayText(value)
        End Function

        ''' <summary>The text shown for the value; set, it is the value (a key shows its row's
        ''' text).</summary>
        Public Overrides Property Text As String
            Get
                Return FormatValue(EditValue, False)
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property

        ''' <summary>The data row (DataRowView) of the current value, or Nothing.</summary>
        Public Function GetSelectedDataRow() As Object
            Return Properties.GetRowByKeyValue(EditValue)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Properties.ReadOnly Then Return
            If e.KeyCode = Keys.Down AndAlso Not e.Alt Then
                ShowPopup()
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Properties.ReadOnly OrElse Char.IsControl(e.KeyChar) Then Return
            mFindText = e.KeyChar.ToString()
            ShowPopup()
            e.Handled = True
        End Sub

        Private mFindText As String = ""

        Protected Overrides Function CreatePopupContent() As Control
            Dim list = Data.ListHelper.GetList(Properties.DataSource)
            If list Is Nothing Then Return Nothing
            Dim content As New LookUpPopupContent(Me, list, mFindText)
            mFindText = ""
            Return content
        End Function

        Protected Overrides Sub OnPopupShown(content As Control)
            DirectCast(content, LookUpPopupContent).FocusList()
        End Sub

        Friend Sub ChooseRow(row As Object)
            ClosePopup()
            If row Is Nothing Then Return
            EditValue = Data.ListHelper.GetValue(row, Properties.ValueMember)
        End Sub
    End Class

    ''' <summary>The drop-down of a GridLookUpEdit: a find box over a grid of the rows.</summary>
    Friend Class LookUpPopupContent
        Inherits Panel

        Private ReadOnly mEdit As GridLookUpEdit
        Private ReadOnly mFind As TextBox
        Private ReadOnly mGrid As DataGridView
        Private ReadOnly mRows As IList
        Private ReadOnly mColumns As List(Of KeyValuePair(Of String, String))

        Public Sub New(edit As GridLookUpEdit, rows As IList, findText As String)
            mEdit = edit
            mRows = rows
            Size = New Size(Math.Max(edit.Width, 300), 220)
            mFind = New TextBox With {.Dock = DockStyle.Top, .Text = findText}
            mGrid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                           .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .MultiSelect = False,
                                           .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoGenerateColumns = False,
                                           .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                                           .BackgroundColor = SystemColors.Window}
            mColumns = LookUpColumns(edit.Properties, rows)
            For Each c In mColumns
                mGrid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = c.Key, .HeaderText = c.Value, .SortMode = DataGridViewColumnSortMode.Automatic})
            Next
            Controls.Add(mGrid)
            Controls.Add(mFind)
            FillRows()
            AddHandler mFind.TextChanged, Sub() FillRows()
            AddHandler mFind.KeyDown, AddressOf Find_KeyDown
            AddHandler mGrid.CellClick, Sub(s, e) If e.RowIndex >= 0 Then Choose(e.RowIndex)
            AddHandler mGrid.KeyDown, AddressOf Grid_KeyDown
        End Sub

        ''' <summary>Field and caption of each column the lookup shows: the View's visible columns
        ''' in order, else the display member, else every field.</summary>
        Friend Shared Function LookUpColumns(p As RepositoryItemGridLookUpEdit, rows As IList) As List(Of KeyValuePair(Of String, String))
            Dim result As New List(Of KeyValuePair(Of String, String))
            Dim fields = Data.ListHelper.GetFieldNames(rows)
            Dim cols = p.View.Columns.Cast(Of XtraGrid.Columns.GridColumn)().Where(Function(c) c.Visible AndAlso c.FieldName <> "").OrderBy(Function(c) c.VisibleIndex).ToList()
            For Each c In cols
                If fields.Count = 0 OrElse fields.Contains(c.FieldName) Then result.Add(New KeyValuePair(Of String, String)(c.FieldName, If(c.Caption <> "", c.Caption, c.FieldName)))
            Next
            If result.Count = 0 AndAlso p.DisplayMember <> "" AndAlso (fields.Count = 0 OrElse fields.Contains(p.DisplayMember)) Then
                result.Add(New KeyValuePair(Of String, String)(p.DisplayMember, p.DisplayMember))
            End If
            If result.Count = 0 Then
                For Each f In fields
                    result.Add(New KeyValuePair(Of String, String)(f, f))
                Next
            End If
            Return result
        End Function

        Private Sub FillRows()
            mGrid.Rows.Clear()
            Dim find = mFind.Text.Trim()
            For Each row In mRows
                Dim values(mColumns.Count - 1) As Object
                Dim match = (find = "")
                For i = 0 To mColumns.Count - 1
                    values(i) = Data.ListHelper.GetValue(row, mColumns(i).Key)
                    If Not match AndAlso values(i) IsNot Nothing AndAlso values(i).ToString().IndexOf(find, StringComparison.CurrentCultureIgnoreCase) >= 0 Then match = True
                Next
                If Not match Then Continue For
                Dim n = mGrid.Rows.Add(values)
                mGrid.Rows(n).Tag = row
            Next
            If find <> "" Then SelectRow(0) Else SelectCurrent()
        End Sub

        ''' <summary>Puts the list's cursor on the editor's current row (else the first).</summary>
        Private Sub SelectCurrent()
            Dim current = mEdit.GetSelectedDataRow()
            Dim index = 0
            For i = 0 To mGrid.Rows.Count - 1
                If mGrid.Rows(i).Tag Is current OrElse (current IsNot Nothing AndAlso Object.Equals(mGrid.Rows(i).Tag, current)) Then index = i
            Next
            SelectRow(index)
        End Sub

        Private Sub SelectRow(index As Integer)
            If index < 0 OrElse index >= mGrid.Rows.Count OrElse mGrid.Columns.Count = 0 Then Return
            mGrid.CurrentCell = mGrid.Rows(index).Cells(0)
            mGrid.ClearSelection()
            mGrid.Rows(index).Selected = True
        End Sub

        Public Sub FocusList()
            SelectCurrent()
            If mFind.Text <> "" Then
                mFind.Focus()
                mFind.SelectionStart = mFind.Text.Length
            Else
                mGrid.Focus()
            End If
        End Sub

        Private Sub Choose(index As Integer)
            If index < 0 OrElse index >= mGrid.Rows.Count Then Return
            mEdit.ChooseRow(mGrid.Rows(index).Tag)
        End Sub

        Private Sub Find_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Down Then
                mGrid.Focus()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                If mGrid.CurrentRow IsNot Nothing Then Choose(mGrid.CurrentRow.Index)
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub

        Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                If mGrid.CurrentRow IsNot Nothing Then Choose(mGrid.CurrentRow.Index)
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub
    End Class

    ''' <summary>A check box editor; its value is ValueChecked / ValueUnchecked (True/False).</summary>
    Public Class CheckEdit
        Inherits BaseEdit

        Private ReadOnly mCheck As CheckBox

        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            mCheck = New CheckBox With {.Dock = DockStyle.Fill, .AutoSize = False, .UseVisualStyleBackColor = True}
            AddHandler mCheck.CheckStateChanged, AddressOf Check_CheckStateChanged
            InnerControl = mCheck
            Size = New Size(75, 19)
            LoadEditValue(Properties.ValueUnchecked)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCheckEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Return CheckState = CheckState.Checked
            End Get
            Set(value As Boolean)
                CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Dim v = EditValue
                If IsOf(v, Properties.ValueChecked) Then Return CheckState.Checked
                If IsOf(v, Properties.ValueUnchecked) Then Return CheckState.Unchecked
                If v Is Nothing OrElse IsDBNull(v) Then
                    Return If(Properties.NullStyle = StyleIndeterminate.Unchecked, CheckState.Unchecked, If(Properties.NullStyle = StyleIndeterminate.Checked, CheckState.Checked, CheckState.Indeterminate))
                End If
                Return CheckState.Indeterminate
            End Get
            Set(value As CheckState)
                Select Case value
                    Case CheckState.Checked : EditValue = Properties.ValueChecked
                    Case CheckState.Unchecked : EditValue = Properties.ValueUnchecked
                    Case Else : EditValue = Properties.ValueGrayed
                End Select
            End Set
        End Property

        Private Shared Function IsOf(v As Object, target As Object) As Boolean
            If v Is Nothing OrElse target Is Nothing Then Return v Is target
            If v.Equals(target) Then Return True
            If TypeOf target Is Boolean AndAlso Not IsDBNull(v) Then
                Try
                    Return CBool(v) = CBool(target)
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return v.ToString() = target.ToString()
        End Function

        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            If mCheck Is Nothing Then Return
            Updating = True
            Try
                mCheck.CheckState = CheckState
            Finally
                Updating = False
            End Try
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If mCheck Is Nothing Then Return
            mCheck.Text = Properties.Caption
            mCheck.AutoCheck = Not Properties.ReadOnly
            ApplyAppearance(mCheck)
            MyBase.OnPropertiesChanged()
        End Sub

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent CheckedChanged(Me, e)
            RaiseEvent CheckStateChanged(Me, e)
            Properties.RaiseCheckStateChanged(Me, e)
        End Sub

        Private Sub Check_CheckStateChanged(sender As Object, e As EventArgs)
            If Updating Then Return
            CheckState = mCheck.CheckState
        End Sub
    End Class

    ''' <summary>A group of radio buttons made from Properties.Items; the value is the chosen
    ''' item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit

        Private ReadOnly mPanel As TableLayoutPanel
        Private ReadOnly mButtons As New List(Of RadioButton)
        Private mSelectedIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            mPanel = New TableLayoutPanel With {.Dock = DockStyle.Fill, .Margin = Padding.Empty, .Padding = Padding.Empty}
            InnerControl = mPanel
            Size = New Size(100, 96)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemRadioGroup()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return mSelectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Properties.Items.Count Then value = -1
                If value = mSelectedIndex Then Return
                mSelectedIndex = value
                Dim v As Object = If(value >= 0, Properties.Items(value).Value, Nothing)
                If Not SetEditValue(v, False) Then Return
                UpdateDisplay()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                MyBase.EditValue = value
                Dim idx = -1
                For i = 0 To Properties.Items.Count - 1
                    If Object.Equals(Properties.Items(i).Value, value) OrElse (value IsNot Nothing AndAlso Properties.Items(i).Value IsNot Nothing AndAlso Properties.Items(i).Value.ToString() = value.ToString()) Then idx = i : Exit For
                Next
                If idx <> mSelectedIndex AndAlso (idx >= 0 OrElse value Is Nothing) Then
                    mSelectedIndex = idx
                    UpdateDisplay()
                    RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            Updating = True
            Try
                For i = 0 To mButtons.Count - 1
                    mButtons(i).Checked = (i = mSelectedIndex)
                Next
            Finally
                Updating = False
            End Try
        End Sub

        ' The items lie in one row when the group is wider than tall, else in one column.
        Protected Friend Overrides Sub OnPropertiesChanged()
            If mPanel Is Nothing Then Return
            Dim items = Properties.Items
            If items.Count <> mButtons.Count OrElse Enumerable.Range(0, items.Count).Any(Function(i) mButtons(i).Text <> items(i).Description) Then
                mPanel.SuspendLayout()
                mPanel.Controls.Clear()
                mButtons.Clear()
                ' Any Columns above zero puts every item in one row here, while DevExpress lays
                ' the items out in that many columns.
                Dim horizontal = Width > Height * 2 OrElse Properties.Columns > 0
                mPanel.ColumnStyles.Clear()
                mPanel.RowStyles.Clear()
                mPanel.ColumnCount = If(horizontal, Math.Max(1, items.Count), 1)
                mPanel.RowCount = If(horizontal, 1, Math.Max(1, items.Count))
                For i = 0 To items.Count - 1
                    If horizontal Then mPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / items.Count)) Else mPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F / items.Count))
                    Dim rb As New RadioButton With {.Text = items(i).Description, .Tag = i, .Dock = DockStyle.Fill, .Enabled = items(i).Enabled,
                                                    .AutoSize = False, .Margin = New Padding(2, 0, 0, 0)}
                    AddHandler rb.CheckedChanged, AddressOf Radio_CheckedChanged
                    AddHandler rb.KeyDown, Sub(s, e) OnKeyDown(e)
                    AddHandler rb.GotFocus, Sub(s, e) OnInnerGotFocus()
                    mButtons.Add(rb)
                    mPanel.Controls.Add(rb, If(horizontal, i, 0), If(horizontal, 0, i))
                Next
                mPanel.ResumeLayout()
                ' The item whose value is the editor's is the selected one: with no value set, the
                ' first item that has none (the designer's items have none).
                If mSelectedIndex < 0 Then mSelectedIndex = Enumerable.Range(0, items.Count).Where(Function(i) Object.Equals(items(i).Value, EditValue)).DefaultIfEmpty(-1).First()
                UpdateDisplay()
            End If
            ApplyAppearance(mPanel)
            For Each rb In mButtons
                rb.Enabled = Enabled AndAlso Not Properties.ReadOnly
            Next
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            Dim target = If(mSelectedIndex >= 0 AndAlso mSelectedIndex < mButtons.Count, mButtons(mSelectedIndex), mButtons.FirstOrDefault())
            If target IsNot Nothing Then target.Focus() Else MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If mPanel IsNot Nothing AndAlso mButtons.Count > 0 Then
                Dim horizontal = Width > Height * 2 OrElse Properties.Columns > 0
                If horizontal <> (mPanel.ColumnCount > 1 OrElse mButtons.Count = 1) Then
                    mButtons.Clear()
                    OnPropertiesChanged()
                End If
            End If
        End Sub

        Private Sub Radio_CheckedChanged(sender As Object, e As EventArgs)
            If Updating Then Return
            Dim rb = DirectCast(sender, RadioButton)
            If rb.Checked Then SelectedIndex = CInt(rb.Tag)
        End Sub
    End Class

    ''' <summary>A picture box editor; the value is the image (or its bytes).</summary>
    Public Class PictureEdit
        Inherits BaseEdit

        Private ReadOnly mBox As PictureBox

        Public Sub New()
            Me.New(Nothing)
        End Sub

        ''' <summary>
        ''' No context menu for loading, copying or clearing the picture is attached, unlike
        ''' DevExpress's PictureEdit, which offers one.
        ''' </summary>
        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            mBox = New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
            InnerControl = mBox
            Size = New Size(100, 96)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPictureEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Public Property Image As Image
            Get
                Return mBox.Image
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub UpdateDisplay()
            If mBox Is Nothing Then Return
            Dim v = EditValue
            If TypeOf v Is Image Then
                mBox.Image = DirectCast(v, Image)
            ElseIf TypeOf v Is Byte() Then
                Try
                    mBox.Image = Image.FromStream(New IO.MemoryStream(DirectCast(v, Byte())))
                Catch ex As ArgumentException
                    mBox.Image = Nothing
                End Try
            Else
                mBox.Image = Nothing
            End If
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If mBox Is Nothing Then Return
            Select Case Properties.SizeMode
                Case PictureSizeMode.Clip : mBox.SizeMode = PictureBoxSizeMode.Normal
                Case PictureSizeMode.Stretch, PictureSizeMode.StretchHorizontal, PictureSizeMode.StretchVertical : mBox.SizeMode = PictureBoxSizeMode.StretchImage
                Case Else : mBox.SizeMode = PictureBoxSizeMode.Zoom
            End Select
            ApplyAppearance(mBox)
            MyBase.OnPropertiesChanged()
        End Sub

        Public Overrides Property BackgroundImage As Image
            Get
                Return mBox.BackgroundImage
            End Get
            Set(value As Image)
                mBox.BackgroundImage = value
            End Set
        End Property

        Public Overrides Property BackgroundImageLayout As ImageLayout
            Get
                Return mBox.BackgroundImageLayout
            End Get
            Set(value As ImageLayout)
                mBox.BackgroundImageLayout = value
            End Set
        End Property
    End Class

    ''' <summary>A track bar editor; the value is the bar's position.</summary>
    Public Class TrackBarControl
        Inherits BaseEdit
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly mBar As TrackBar

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(item As RepositoryItem)
            MyBase.New(item)
            mBar = New TrackBar With {.Dock = DockStyle.Fill}
            AddHandler mBar.ValueChanged, Sub()
                                              If Not Updating Then EditValue = mBar.Value
                                          End Sub
            InnerControl = mBar
            Size = New Size(100, 45)
            OnPropertiesChanged()
            LoadEditValue(0)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTrackBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTrackBar)
            End Get
        End Property

        Public Property Value As Integer
            Get
                If EditValue Is Nothing OrElse IsDBNull(EditValue) Then Return 0
                Return CInt(EditValue)
            End Get
            Set(v As Integer)
                EditValue = v
            End Set
        End Property

        Protected Overrides Function ConvertEditValue(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return 0
            Return Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, CInt(value)))
        End Function

        Protected Overrides Sub UpdateDisplay()
            If mBar Is Nothing Then Return
            Updating = True
            Try
                mBar.Value = Math.Max(mBar.Minimum, Math.Min(mBar.Maximum, Value))
            Finally
                Updating = False
            End Try
        End Sub

        Protected Friend Overrides Sub OnPropertiesChanged()
            If mBar Is Nothing Then Return
            mBar.Minimum = Properties.Minimum
            mBar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum)
            MyBase.OnPropertiesChanged()
        End Sub
    End Class

    ' ---------------------------------------------------------------------------------------
    ' Labels, buttons, panels
    ' ---------------------------------------------------------------------------------------

    ''' <summary>A label; Appearance's font, colours and alignment apply.</summary>
    Public Class LabelControl
        Inherits Label

        Private ReadOnly mAppearance As New AppearanceObject
        Private mAutoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            AddHandler mAppearance.Changed, Sub() ApplyAppearance()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ''' <summary>
        ''' BorderStyle is only stored here and no border is drawn, unlike DevExpress, which draws
        ''' the chosen border around the label.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles

        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mAutoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                mAutoSizeMode = value
                ' Vertical just turns AutoSize off here, so the height stays fixed, while
                ' DevExpress keeps the width, wraps the text and grows the label's height to fit
                ' it.
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property

        Private Sub ApplyAppearance()
            If mAppearance.Font IsNot Nothing Then Font = mAppearance.Font
            If Not mAppearance.ForeColor.IsEmpty Then ForeColor = mAppearance.ForeColor
            If Not mAppearance.BackColor.IsEmpty Then BackColor = mAppearance.BackColor
            Select Case mAppearance.TextOptions.HAlignment
                Case HorzAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                Case HorzAlignment.Near : TextAlign = ContentAlignment.MiddleLeft
            End Select
        End Sub
    End Class

    ''' <summary>A push button; Appearance's font and colours apply.</summary>
    Public Class SimpleButton
        Inherits Button

        Private ReadOnly mAppearance As New AppearanceObject
        Private mImageLocation As ImageLocation
        Private mToolTip As String = ""
        Private Shared ReadOnly sToolTips As New ToolTip

        Public Sub New()
            AddHandler mAppearance.Changed, Sub() ApplyAppearance()
            UseVisualStyleBackColor = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property ButtonStyle As BorderStyles
        ''' <summary>
        ''' AllowFocus is only stored, so the button still takes the focus when it is clicked or
        ''' tabbed to, unlike DevExpress, where False keeps the focus away from it.
        ''' </summary>
        Public Property AllowFocus As Boolean = True
        Public Property ToolTipTitle As String = ""
        Public Property ToolTipController As ToolTipController
        Public Property SuperTip As SuperToolTip

        Public Property ToolTip As String
            Get
                Return mToolTip
            End Get
            Set(value As String)
                mToolTip = If(value, "")
                sToolTips.SetToolTip(Me, mToolTip)
            End Set
        End Property

        Public Property ImageLocation As ImageLocation
            Get
                Return mImageLocation
            End Get
            Set(value As ImageLocation)
                mImageLocation = value
                Select Case value
                    Case ImageLocation.TopCenter, ImageLocation.TopLeft, ImageLocation.TopRight
                        TextImageRelation = TextImageRelation.ImageAboveText
                        ImageAlign = ContentAlignment.TopCenter
                    Case ImageLocation.MiddleLeft
                        TextImageRelation = TextImageRelation.ImageBeforeText
                        ImageAlign = ContentAlignment.MiddleLeft
                    Case ImageLocation.MiddleRight
                        TextImageRelation = TextImageRelation.TextBeforeImage
                        ImageAlign = ContentAlignment.MiddleRight
                    ' The default and bottom locations lay the image over the text in the middle,
                    ' and the top-left and top-right ones above are centred, while DevExpress puts
                    ' the image in the corner or side named, with bottom locations below the text.
                    Case Else
                        TextImageRelation = TextImageRelation.Overlay
                        ImageAlign = ContentAlignment.MiddleCenter
                End Select
            End Set
        End Property

        Private Sub ApplyAppearance()
            If mAppearance.Font IsNot Nothing Then Font = mAppearance.Font
            If Not mAppearance.ForeColor.IsEmpty Then ForeColor = mAppearance.ForeColor
            If Not mAppearance.BackColor.IsEmpty Then
                BackColor = mAppearance.BackColor
                UseVisualStyleBackColor = False
            End If
        End Sub
    End Class

    ''' <summary>A push button that stays down (Checked) until pressed again.</summary>
    Public Class CheckButton
        Inherits SimpleButton

        Private mChecked As Boolean

        Public Event CheckedChanged As EventHandler

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                If value = mChecked Then Return
                mChecked = value
                FlatStyle = If(value, FlatStyle.Flat, FlatStyle.Standard)
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' GroupIndex is only stored, so checked buttons that share it do not uncheck one another,
        ''' unlike DevExpress, where one button of a group is checked at a time.
        ''' </summary>
        Public Property GroupIndex As Integer = -1

        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class

    ''' <summary>A panel; Appearance.BackColor applies.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mAppearance As New AppearanceObject
        Private mBorderStyle As BorderStyles

        Public Sub New()
            AddHandler mAppearance.Changed, Sub()
                                                If Not mAppearance.BackColor.IsEmpty Then BackColor = mAppearance.BackColor
                                                If mAppearance.Font IsNot Nothing Then Font = mAppearance.Font
                                                If Not mAppearance.ForeColor.IsEmpty Then ForeColor = mAppearance.ForeColor
                                            End Sub
            MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property UseDisabledStatePainter As Boolean = True
        ''' <summary>
        ''' ContentImage and its alignment are stored but never drawn here, while DevExpress paints
        ''' the image in the panel.
        ''' </summary>
        Public Property ContentImage As Image
        Public Property ContentImageAlignment As ContentAlignment

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(value As BorderStyles)
                mBorderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel with its caption (Text) in a bar along the top.</summary>
    Public Class GroupControl
        Inherits PanelControl

        Private mShowCaption As Boolean = True
        Private Const CaptionHeight As Integer = 20

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            Padding = New Padding(0, CaptionHeight, 0, 0)
        End Sub

        Public Property ShowCaption As Boolean
            Get
                Return mShowCaption
            End Get
            Set(value As Boolean)
                mShowCaption = value
                Padding = New Padding(0, If(value, CaptionHeight, 0), 0, 0)
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' AppearanceCaption is not read, and the caption bar is always drawn in the fixed system
        ''' colours below, while DevExpress applies its colours and font to the caption.
        ''' </summary>
        Public Property AppearanceCaption As New AppearanceObject

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not mShowCaption Then Return
            Dim r As New Rectangle(0, 0, ClientSize.Width, CaptionHeight)
            Using b As New SolidBrush(SystemColors.ControlDark)
                e.Graphics.FillRectangle(b, r)
            End Using
            TextRenderer.DrawText(e.Graphics, Text, New Font(Font, FontStyle.Bold), New Rectangle(4, 0, r.Width - 8, r.Height), SystemColors.ControlLightLight,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

    ''' <summary>Two panels with a splitter between them.</summary>
    Public Class SplitContainerControl
        Inherits SplitContainer

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                If value > 0 Then
                    Try
                        SplitterDistance = value
                    Catch ex As Exception
                    End Try
                End If
            End Set
        End Property

        Public Property Horizontal As Boolean
            Get
                Return Orientation = Windows.Forms.Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Windows.Forms.Orientation.Vertical, Windows.Forms.Orientation.Horizontal)
            End Set
        End Property

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public Class SplitterControl
        Inherits Splitter

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    ''' <summary>A list box.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        ''' <summary>
        ''' Appearance is accepted but never applied to the list, while DevExpress uses its colours
        ''' and font.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A month calendar drawn by the stand-in (Mono's MonthCalendar draws no days): a
    ''' header with the month and arrows, the week days, and six weeks of days (with week numbers
    ''' when ShowWeekNumbers). Clicking a day selects it; DateTime is the selected day.</summary>
    Public Class DateControl
        Inherits Control

        Private mDate As Date = Date.Today
        Private mMonth As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        Private Const HeaderHeight As Integer = 24

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Size = New Size(180, 170)
        End Sub

        Public Property HotDate As Date?
        Public Shadows Property BorderStyle As BorderStyles
        Public Property WeekNumberRule As WeekNumberRule
        Public Property ShowWeekNumbers As Boolean

        Public Event EditValueChanged As EventHandler
        Public Event DateTimeChanged As EventHandler
        ''' <summary>The user picked a day.</summary>
        Public Event DateSelected As EventHandler

        Public Property DateTime As Date
            Get
                Return mDate
            End Get
            Set(value As Date)
                SetDate(value)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return mDate
            End Get
            Set(value As Object)
                If TypeOf value Is Date Then SetDate(DirectCast(value, Date))
            End Set
        End Property

        Public ReadOnly Property SelectionStart As Date
            Get
                Return mDate
            End Get
        End Property

        Public ReadOnly Property SelectionEnd As Date
            Get
                Return mDate
            End Get
        End Property

        Public Sub SetDate(value As Date)
            value = value.Date
            mMonth = New Date(value.Year, value.Month, 1)
            Invalidate()
            If value = mDate Then Return
            mDate = value
            OnDateChanged()
        End Sub

        Protected Overridable Sub OnDateChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub

        Private ReadOnly Property FirstShown As Date
            Get
                Dim first = CInt(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek)
                Return mMonth.AddDays(-((CInt(mMonth.DayOfWeek) - first + 7) Mod 7))
            End Get
        End Property

        Private ReadOnly Property WeekColumnWidth As Integer
            Get
                Return If(ShowWeekNumbers, Math.Max(18, ClientSize.Width \ 9), 0)
            End Get
        End Property

        Private Function CellSize() As Size
            Return New Size(Math.Max(14, (ClientSize.Width - WeekColumnWidth) \ 7), Math.Max(12, Math.Min(22, (ClientSize.Height - HeaderHeight - 18) \ 6)))
        End Function

        ''' <summary>What lies at a point: a day, a week number or the header.</summary>
        Friend Function HitAt(x As Integer, y As Integer, ByRef day As Date) As Calendar.CalendarHitInfoType
            Dim cs = CellSize()
            Dim top = HeaderHeight + 18
            If y < HeaderHeight Then Return Calendar.CalendarHitInfoType.Header
            If y < top Then Return Calendar.CalendarHitInfoType.Unknown
            Dim row = (y - top) \ cs.Height
            If row > 5 Then Return Calendar.CalendarHitInfoType.Unknown
            If x < WeekColumnWidth Then
                day = FirstShown.AddDays(row * 7)
                Return Calendar.CalendarHitInfoType.WeekNumber
            End If
            Dim col = (x - WeekColumnWidth) \ cs.Width
            If col > 6 Then Return Calendar.CalendarHitInfoType.Unknown
            day = FirstShown.AddDays(row * 7 + col)
            Return Calendar.CalendarHitInfoType.Item
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If e.Button <> MouseButtons.Left Then Return
            If e.Y < HeaderHeight Then
                If e.X < 24 Then
                    mMonth = mMonth.AddMonths(-1)
                    Invalidate()
                ElseIf e.X > ClientSize.Width - 24 Then
                    mMonth = mMonth.AddMonths(1)
                    Invalidate()
                End If
                Return
            End If
            Dim d As Date
            If HitAt(e.X, e.Y, d) = Calendar.CalendarHitInfoType.Item Then
                SetDate(d)
                RaiseEvent DateSelected(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim delta = 0
            Select Case e.KeyCode
                Case Keys.Left : delta = -1
                Case Keys.Right : delta = 1
                Case Keys.Up : delta = -7
                Case Keys.Down : delta = 7
                Case Keys.Enter
                    RaiseEvent DateSelected(Me, EventArgs.Empty)
                    e.Handled = True
            End Select
            If delta <> 0 Then
                SetDate(mDate.AddDays(delta))
                e.Handled = True
            End If
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down : Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim w = ClientSize.Width
            g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, w, HeaderHeight)
            Dim flags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            TextRenderer.DrawText(g, mMonth.ToString("MMMM yyyy"), Font, New Rectangle(0, 0, w, HeaderHeight), SystemColors.ActiveCaptionText, flags)
            TextRenderer.DrawText(g, "<", Font, New Rectangle(0, 0, 24, HeaderHeight), SystemColors.ActiveCaptionText, flags)
            TextRenderer.DrawText(g, ">", Font, New Rectangle(w - 24, 0, 24, HeaderHeight), SystemColors.ActiveCaptionText, flags)
            Dim cs = CellSize()
            Dim wc = WeekColumnWidth
            Dim names = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortestDayNames
            Dim first = FirstShown
            For c = 0 To 6
                TextRenderer.DrawText(g, names(CInt(first.AddDays(c).DayOfWeek)), Font, New Rectangle(wc + c * cs.Width, HeaderHeight, cs.Width, 18), SystemColors.GrayText, flags)
            Next
            Dim top = HeaderHeight + 18
            Dim cal = Globalization.CultureInfo.CurrentCulture.Calendar
            For r = 0 To 5
                If wc > 0 Then
                    ' Week numbers always follow the first-four-day rule of the current culture,
                    ' and WeekNumberRule is not read, while DevExpress numbers weeks by that
                    ' property.
                    Dim wk = cal.GetWeekOfYear(first.AddDays(r * 7), Globalization.CalendarWeekRule.FirstFourDayWeek, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek)
                    TextRenderer.DrawText(g, wk.ToString(), Font, New Rectangle(0, top + r * cs.Height, wc, cs.Height), SystemColors.GrayText, flags)
                End If
                For c = 0 To 6
                    Dim d = first.AddDays(r * 7 + c)
                    Dim rect As New Rectangle(wc + c * cs.Width, top + r * cs.Height, cs.Width, cs.Height)
                    If d = mDate Then g.FillRectangle(SystemBrushes.Highlight, rect)
                    If d = Date.Today Then g.DrawRectangle(Pens.Red, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
                    Dim color = If(d = mDate, SystemColors.HighlightText, If(d.Month = mMonth.Month, ForeColor, SystemColors.GrayText))
                    TextRenderer.DrawText(g, d.Day.ToString(), Font, rect, color, flags)
                Next
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Calendar
    Public Enum CalendarHitInfoType
        Unknown
        Item
        WeekNumber
        Header
    End Enum

    Public Class CalendarHitInfo
        Public Sub New(hitDate As Date, infoType As CalendarHitInfoType)
            Me.HitDate = hitDate
            Me.InfoType = infoType
        End Sub

        Public ReadOnly Property HitDate As Date
        Public ReadOnly Property InfoType As CalendarHitInfoType
    End Class
End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider
    Public Enum ErrorType
        None
        [Default]
        Information
        Warning
        Critical
        User1
    End Enum
End Namespace
