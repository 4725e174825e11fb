' Stand-in for the DevExpress editors (not served by any registry): XtraEditors (TextEdit, MemoEdit,
' ComboBoxEdit, DateEdit, LookUpEdit, CheckEdit, LabelControl, SimpleButton, GroupControl,
' XtraMessageBox), their repository items, Controls and Mask helper types, and the LookAndFeel,
' Skins and UserSkins entry points. Built on the WinForms TextBox, ComboBox, CheckBox, Label,
' Button and GroupBox.
Imports System.Collections.ObjectModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Shows the plain WinForms MessageBox, so no DevExpress skin reaches the dialog, unlike
        ''' the real XtraMessageBox, which draws its own skinned form.
        ''' </summary>
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Enum ImageLocation
        [Default]
        MiddleCenter
        MiddleLeft
        BottomCenter
    End Enum

    ''' <summary>A text box. Text is kept verbatim (masks are not applied).</summary>
    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _codeSet As Boolean

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _properties = CreateProperties()
            AddHandler _properties.Changed, AddressOf PropertiesChanged
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>True once the user changes the text while the editor has focus; reset after Validated or by code.</summary>
        Public Property IsModified As Boolean

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                _codeSet = True
                Try
                    MyBase.Text = value
                Finally
                    _codeSet = False
                End Try
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                Else
                    Text = CStr(value)
                End If
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _codeSet AndAlso Focused Then IsModified = True
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If _properties.CharacterCasing = CharacterCasing.Upper Then e.KeyChar = Char.ToUpper(e.KeyChar)
            If _properties.CharacterCasing = CharacterCasing.Lower Then e.KeyChar = Char.ToLower(e.KeyChar)
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnValidated(e As EventArgs)
            MyBase.OnValidated(e)
            IsModified = False
        End Sub

        Private Sub PropertiesChanged(sender As Object, e As EventArgs)
            MyBase.ReadOnly = _properties.ReadOnly
            ' A MaxLength of 0 or less becomes the TextBox default of 32767 characters here,
            ' whereas in DevExpress a MaxLength of 0 means the length is not limited.
            MyBase.MaxLength = If(_properties.MaxLength > 0, _properties.MaxLength, 32767)
            MyBase.PasswordChar = _properties.PasswordChar
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Public Property UseOptimizedRendering As Boolean
    End Class

    ''' <summary>A text box holding a date as free text (dd/MM/yyyy under it-IT).</summary>
    Public Class DateEdit
        Inherits TextEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        ''' <summary>The Text as a date; Date.MinValue when the Text is not a date.</summary>
        Public ReadOnly Property DateTime As Date
            Get
                If IsDate(Text) Then Return CDate(Text)
                Return Date.MinValue
            End Get
        End Property
    End Class

    ''' <summary>A drop-down of fixed strings (Properties.Items). DisableTextEditor/HideTextEditor make it pick-only.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private ReadOnly _properties As New RepositoryItemComboBox
        Private _inText As Boolean

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
            AddHandler _properties.Items.Changed, AddressOf ItemsChanged
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property

        Private Sub ItemsChanged(sender As Object, e As EventArgs)
            BeginUpdate()
            Items.Clear()
            For Each it In _properties.Items
                Items.Add(it)
            Next
            EndUpdate()
        End Sub

        Private ReadOnly Property PickOnly As Boolean
            Get
                Return _properties.ReadOnly OrElse _properties.TextEditStyle <> TextEditStyles.Standard
            End Get
        End Property

        ''' <summary>An index outside the items selects nothing.</summary>
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Items.Count Then value = -1
                MyBase.SelectedIndex = value
            End Set
        End Property

        ''' <summary>Selects the item equal to the text; any other text is kept and shown with no item selected.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If _inText Then
                    MyBase.Text = value
                    Return
                End If
                _inText = True
                Try
                    Dim v = If(value, "")
                    Dim idx = Items.IndexOf(v)
                    If idx >= 0 Then
                        SelectedIndex = idx
                    Else
                        SelectedIndex = -1
                        MyBase.Text = v
                    End If
                Finally
                    _inText = False
                End Try
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                Else
                    Text = CStr(value)
                End If
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If PickOnly Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If PickOnly AndAlso (e.KeyCode = Keys.Delete OrElse (e.Control AndAlso e.KeyCode = Keys.V) OrElse (e.Shift AndAlso e.KeyCode = Keys.Insert)) Then e.SuppressKeyPress = True : e.Handled = True
            If _properties.ReadOnly AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.PageUp OrElse e.KeyCode = Keys.PageDown) Then e.Handled = True
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            If _properties.ReadOnly Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
        End Sub
    End Class

    ''' <summary>A value picker over Properties.DataSource (a DataTable): shows DisplayMember, returns ValueMember.</summary>
    Public Class LookUpEdit
        Inherits ComboBox

        Private ReadOnly _properties As New RepositoryItemLookUpEdit
        Private ReadOnly _values As New List(Of Object)
        Private _editValue As Object
        Private _sync As Boolean

        Public Event EditValueChanged As EventHandler
        Public Event CloseUp As CloseUpEventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            AddHandler _properties.Changed, AddressOf Rebind
        End Sub

        Public ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property MenuManager As Object

        ''' <summary>Refills the list from the data source and reselects the row of the current EditValue.</summary>
        Private Sub Rebind(sender As Object, e As EventArgs)
            _values.Clear()
            Dim texts As New List(Of Object)
            ' Only a DataTable is read; any other source that DevExpress accepts, such as a list
            ' or a BindingSource, leaves the list empty here.
            Dim tb = TryCast(_properties.DataSource, DataTable)
            If tb IsNot Nothing Then
                For Each r As DataRow In tb.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    _values.Add(If(tb.Columns.Contains(_properties.ValueMember), r(_properties.ValueMember), Nothing))
                    texts.Add(If(tb.Columns.Contains(_properties.DisplayMember), r(_properties.DisplayMember).ToString, ""))
                Next
            End If
            _sync = True
            Try
                BeginUpdate()
                Items.Clear()
                Items.AddRange(texts.ToArray)
                EndUpdate()
                MyBase.SelectedIndex = IndexOfValue(_editValue)
            Finally
                _sync = False
            End Try
        End Sub

        Private Function IndexOfValue(value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return -1
            Dim s = value.ToString
            For i = 0 To _values.Count - 1
                If _values(i) IsNot Nothing AndAlso Not IsDBNull(_values(i)) AndAlso _values(i).ToString = s Then Return i
            Next
            Return -1
        End Function

        Private Sub SelectRow(index As Integer)
            _sync = True
            Try
                MyBase.SelectedIndex = index
            Finally
                _sync = False
            End Try
        End Sub

        ''' <summary>The ValueMember of the selected row; setting it selects the row with that value (an unmatched value is kept, with no row shown).</summary>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                Dim changed = Not Object.Equals(_editValue, value)
                _editValue = value
                SelectRow(IndexOfValue(value))
                If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The selected row's index; setting it selects that row (-1 clears).</summary>
        Public Property ItemIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _values.Count Then
                    EditValue = _values(value)
                Else
                    EditValue = Nothing
                End If
            End Set
        End Property

        ''' <summary>The DisplayMember text of the selected row; setting it selects the row with that text ("" or an unknown text clears).</summary>
        Public Overrides Property Text As String
            Get
                If MyBase.SelectedIndex >= 0 AndAlso MyBase.SelectedIndex < Items.Count Then Return CStr(Items(MyBase.SelectedIndex))
                Return ""
            End Get
            Set(value As String)
                If _sync Then
                    MyBase.Text = value
                    Return
                End If
                Dim idx = If(String.IsNullOrEmpty(value), -1, Items.IndexOf(value))
                ItemIndex = idx
            End Set
        End Property

        ''' <summary>A selection made by the user: CloseUp may refuse it (AcceptValue = False), else it becomes the EditValue.</summary>
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _sync Then Return
            Dim idx = MyBase.SelectedIndex
            Dim newValue = If(idx >= 0 AndAlso idx < _values.Count, _values(idx), Nothing)
            Dim args As New CloseUpEventArgs(newValue, True)
            RaiseEvent CloseUp(Me, args)
            If args.AcceptValue Then
                EditValue = args.Value
            Else
                SelectRow(IndexOfValue(_editValue))
            End If
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _properties As New RepositoryItemCheckEdit

        Public Sub New()
            AddHandler _properties.Changed, Sub() Text = _properties.Caption
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property MenuManager As Object
    End Class

    ''' <summary>Sized as DevExpress sizes it: to its text (AutoSizeMode Default, Horizontal), to its
    ''' text wrapped at its width (Vertical), or as the designer set it (None).</summary>
    Public Class LabelControl
        Inherits Label

        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
        End Sub

        ''' <summary>
        ''' Stored only: its settings never reach the label's font or colours here, while DevExpress
        ''' applies them when painting.
        ''' </summary>
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property ToolTip As String = ""

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                AutoSize = value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal
                FitHeight()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub

        Private Sub FitHeight()
            If _autoSizeMode = LabelAutoSizeMode.Vertical Then Height = GetPreferredSize(New Size(Width, 0)).Height
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        ''' <summary>
        ''' These settings are stored only and do not change how this button paints, unlike
        ''' DevExpress.
        ''' </summary>
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property ImageLocation As ImageLocation
        Public Property ButtonStyle As BorderStyles
        Public Property AutoWidthInLayoutControl As Boolean

        Private _disegno As Boolean

        ''' <summary>Empty while the base button paints: its caption is drawn by OnPaint.</summary>
        Public Overrides Property Text As String
            Get
                Return If(_disegno, "", MyBase.Text)
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>Mono's Button draws no caption when the button is lower than 22 px (a form
        ''' scaled down by AutoScaleMode Font): the base paints the button, the caption is drawn
        ''' here, centred and not clipped, at any size.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _disegno = True
            Try
                MyBase.OnPaint(e)
            Finally
                _disegno = False
            End Try
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoClipping)
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements System.ComponentModel.ISupportInitialize
        ''' <summary>
        ''' Empty bodies, so nothing is deferred while the designer initialises the control; each
        ''' property takes effect as soon as it is set.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer
        Private _passwordChar As Char

        ''' <summary>Raised when a setting that the owning editor applies changes.</summary>
        Friend Event Changed As EventHandler

        Protected Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Shadows Property [ReadOnly] As Boolean
            Get
                Return MyBase.ReadOnly
            End Get
            Set(value As Boolean)
                MyBase.ReadOnly = value
                OnChanged()
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnChanged()
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return _passwordChar
            End Get
            Set(value As Char)
                _passwordChar = value
                OnChanged()
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal
        Public ReadOnly Property Mask As New MaskProperties
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    ''' <summary>Base of the items with editor buttons.</summary>
    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New EditorButtonCollection
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property TextEditStyle As TextEditStyles = TextEditStyles.Standard
        Public Property AutoComplete As Boolean = True
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property EditFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Private _dataSource As Object
        Private _displayMember As String = ""
        Private _valueMember As String = ""

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                OnChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection

        ''' <summary>One column for each column of the DataTable data source.</summary>
        Public Sub PopulateColumns()
            Columns.Clear()
            Dim tb = TryCast(_dataSource, DataTable)
            If tb Is Nothing Then Return
            For Each c As DataColumn In tb.Columns
                Columns.Add(New LookUpColumnInfo(c.ColumnName, c.Caption))
            Next
        End Sub

        ''' <summary>
        ''' Empty, so each DataSource, DisplayMember or ValueMember setter still raises Changed and
        ''' refills the owning LookUpEdit at once, unlike DevExpress, which defers updates between
        ''' BeginUpdate and EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub
        Public Sub EndUpdate()
        End Sub

        ''' <summary>
        ''' Stored only: the popup is the plain ComboBox list, with no header, footer, shadow or set
        ''' width, and DropDownRows does not set its height.
        ''' </summary>
        Public Property ShowHeader As Boolean = True
        Public Property ShowFooter As Boolean = True
        Public Property ShowPopupShadow As Boolean = True
        Public Property DropDownRows As Integer = 7
        Public Property PopupWidth As Integer
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = ""

        Friend Event Changed As EventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Stored only: the owning CheckEdit gives its state as the Boolean Checked and never maps
        ''' it to these values, unlike DevExpress, whose EditValue gives ValueChecked or
        ''' ValueUnchecked.
        ''' </summary>
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property NullStyle As StyleIndeterminate
        Public Property GlyphAlignment As DevExpress.Utils.HorzAlignment
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Public Property IsFloatValue As Boolean = True
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public Property Columns As Integer
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        HotFlat
        Office2003
    End Enum

    Public Enum StyleIndeterminate
        Inactive
        Unchecked
    End Enum

    Public Class EditorButton
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines = ButtonPredefines.Combo
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    ''' <summary>The strings of a combo box; the owning ComboBoxEdit follows every change.</summary>
    Public Class ComboBoxItemCollection
        Inherits Collection(Of Object)

        Friend Event Changed As EventHandler

        Public Sub AddRange(items As Object())
            For Each it In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As Object)
            MyBase.SetItem(index, item)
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

    Public Class LookUpColumnInfo
        Public Sub New()
        End Sub
        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits Collection(Of LookUpColumnInfo)

        Public Sub AddRange(columns As LookUpColumnInfo())
            For Each c In columns
                Add(c)
            Next
        End Sub

        ''' <summary>The column for a field; Nothing if there is none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As LookUpColumnInfo
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class CloseUpEventArgs
        Inherits EventArgs
        Public Sub New(value As Object, acceptValue As Boolean)
            Me.Value = value
            Me.AcceptValue = acceptValue
        End Sub
        Public Property Value As Object
        Public Property AcceptValue As Boolean
    End Class

    Public Delegate Sub CloseUpEventHandler(sender As Object, e As CloseUpEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
        RegEx
    End Enum

    Public Enum AutoCompleteType
        [Default]
        None
    End Enum

    ''' <summary>Input mask settings: stored only, the editors keep their Text verbatim.</summary>
    Public Class MaskProperties
        Public Property MaskType As MaskType
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property ShowPlaceHolders As Boolean = True
        Public Property IgnoreMaskBlank As Boolean = True
        Public Property AutoComplete As AutoCompleteType
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Shared ReadOnly Property [Default] As New UserLookAndFeel
        Public Property SkinName As String = ""
        ''' <summary>
        ''' Only records the name; no skin is applied to any control, unlike DevExpress, which
        ''' repaints its controls in the chosen skin.
        ''' </summary>
        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        Private Sub New()
        End Sub
        ''' <summary>
        ''' Empty, so forms keep the native title bar; in DevExpress this turns on skinned title
        ''' bars for its own forms.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class BonusSkins
        Private Sub New()
        End Sub
        ''' <summary>
        ''' Empty: no extra skins are registered here, unlike DevExpress, where this makes the bonus
        ''' skins available to SetSkinStyle.
        ''' </summary>
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
