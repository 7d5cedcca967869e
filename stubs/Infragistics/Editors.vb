' Stand-in for Infragistics.Win.UltraWinEditors (outside code): the text, combo, check, option,
' numeric, currency, date, colour, picture and track-bar editors and their editor buttons, each on
' the nearest WinForms control, showing and editing its value and raising the events the code handles.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit

Namespace Infragistics.Win.UltraWinEditors

    Public Enum NumericType
        [Integer] = 0
        [Double]
        [Decimal]
    End Enum

    Public Enum TrackBarButtonLocation
        [Default] = 0
        AtEnd
        Left
        Right
    End Enum

    Public Enum TickmarkLocation
        [Default] = 0
        None
        Near
        Far
        Both
        NearOrRight
    End Enum

    Public Enum TrackBarViewStyle
        [Default] = 0
        Normal
        Office
        Office2007
    End Enum

    ''' <summary>A button shown inside an editor (ButtonsRight / ButtonsLeft); a click raises the editor's EditorButtonClick.</summary>
    Public Class EditorButton
        Private mKey As String
        Private mText As String
        Private mVisible As Boolean = True
        Private mEnabled As Boolean = True
        Private mWidth As Integer
        Private WithEvents mAppearance As Appearance
        Private WithEvents mControl As Button
        Friend Owner As IEditorButtonOwner

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            mKey = key
        End Sub

        Public Property Key As String
            Get
                Return mKey
            End Get
            Set(ByVal value As String)
                mKey = value
            End Set
        End Property

        Public Property Tag As Object
        Public Property ButtonStyle As UIElementButtonStyle

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                Sync()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                Sync()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                Sync()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                Sync()
            End Set
        End Property

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                Sync()
            End Set
        End Property

        ''' <summary>The WinForms button that shows this editor button.</summary>
        Public ReadOnly Property Control As Button
            Get
                If mControl Is Nothing Then
                    mControl = New Button()
                    mControl.TabStop = False
                    mControl.Cursor = Cursors.Default
                    mControl.FlatStyle = FlatStyle.Flat
                    mControl.FlatAppearance.BorderSize = 0
                    AppearanceApplier.DrawWholeCaption(mControl)
                    Sync()
                End If
                Return mControl
            End Get
        End Property

        Private Sub Sync()
            If mControl Is Nothing Then Return
            mControl.Text = If(mText, String.Empty)
            mControl.Visible = mVisible
            mControl.Enabled = mEnabled
            Dim img As Image = Nothing
            If mAppearance IsNot Nothing Then
                img = mAppearance.GetImage(Nothing)
                If Not mAppearance.BackColor.IsEmpty Then mControl.BackColor = mAppearance.BackColor
                If Not mAppearance.ForeColor.IsEmpty Then mControl.ForeColor = mAppearance.ForeColor
            End If
            mControl.Image = img
            Dim w As Integer = mWidth
            If w <= 0 Then
                If Not String.IsNullOrEmpty(mText) Then
                    w = TextRenderer.MeasureText(mText, mControl.Font).Width + 8
                ElseIf img IsNot Nothing Then
                    w = img.Width + 6
                Else
                    w = 20
                End If
            End If
            mControl.Width = w
        End Sub

        Private Sub mAppearance_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mAppearance.Changed
            Sync()
        End Sub

        Private Sub mControl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mControl.Click
            PerformClick()
        End Sub

        ''' <summary>Clicks the button: the owning editor raises EditorButtonClick with this button.</summary>
        Public Sub PerformClick()
            If Not mEnabled Then Return
            If Owner IsNot Nothing Then Owner.OnEditorButtonClick(Me)
        End Sub
    End Class

    ''' <summary>An editor that shows editor buttons.</summary>
    Public Interface IEditorButtonOwner
        Sub OnEditorButtonClick(ByVal button As EditorButton)
    End Interface

    ''' <summary>The buttons on one side of an editor, by index or key.</summary>
    Public Class EditorButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Private ReadOnly mOwner As Control
        Private ReadOnly mDock As DockStyle

        Friend Sub New(ByVal owner As Control, ByVal dock As DockStyle)
            mOwner = owner
            mDock = dock
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As EditorButton
            Get
                For Each b As EditorButton In Me
                    If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return b
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads Property Item(ByVal index As Integer) As EditorButton
            Get
                Return MyBase.Item(index)
            End Get
            Set(ByVal value As EditorButton)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            For Each b As EditorButton In Me
                If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Public Overloads Function Add(ByVal key As String) As EditorButton
            Dim b As New EditorButton(key)
            MyBase.Add(b)
            Return b
        End Function

        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each b As EditorButton In buttons
                MyBase.Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As EditorButton)
            MyBase.InsertItem(index, item)
            item.Owner = TryCast(mOwner, IEditorButtonOwner)
            item.Control.Dock = mDock
            mOwner.Controls.Add(item.Control)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim b As EditorButton = Me(index)
            mOwner.Controls.Remove(b.Control)
            b.Owner = Nothing
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b As EditorButton In Me
                mOwner.Controls.Remove(b.Control)
                b.Owner = Nothing
            Next
            MyBase.ClearItems()
        End Sub
    End Class

    Public Class EditorButtonEventArgs
        Inherits EventArgs

        Private ReadOnly mButton As EditorButton
        Private ReadOnly mContext As Object

        Public Sub New(ByVal button As EditorButton, ByVal context As Object)
            mButton = button
            mContext = context
        End Sub

        Public ReadOnly Property Button As EditorButton
            Get
                Return mButton
            End Get
        End Property

        Public ReadOnly Property Context As Object
            Get
                Return mContext
            End Get
        End Property
    End Class

    Public Delegate Sub EditorButtonEventHandler(ByVal sender As Object, ByVal e As EditorButtonEventArgs)

    ''' <summary>A text box with optional editor buttons and a null text.</summary>
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize, IEditorButtonOwner

        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mButtonsRight As EditorButtonsCollection
        Private ReadOnly mButtonsLeft As EditorButtonsCollection
        Private mBorderStyle As UIElementBorderStyle

        Public Event EditorButtonClick As EditorButtonEventHandler
        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me, Sub(a) TextAlign = AppearanceApplier.ToHorizontalAlignment(a.TextHAlign, TextAlign))
            mButtonsRight = New EditorButtonsCollection(Me, DockStyle.Right)
            mButtonsLeft = New EditorButtonsCollection(Me, DockStyle.Left)
        End Sub

        ' A font given to an editor is kept for the program's life (one per kind): Mono lays an undisposed dialog that
        ' owned a message box out again in its finalizer, and the text box then measures with its font, which must not
        ' have been finalized before it.
        Private Shared ReadOnly KeptFonts As New Dictionary(Of Font, Font)

        Public Overrides Property Font As Font
            Get
                Return MyBase.Font
            End Get
            Set(ByVal value As Font)
                If value IsNot Nothing Then
                    SyncLock KeptFonts
                        Dim Kept As Font = Nothing
                        If KeptFonts.TryGetValue(value, Kept) Then value = Kept Else KeptFonts(value) = value
                    End SyncLock
                End If
                MyBase.Font = value
            End Set
        End Property

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public ReadOnly Property ButtonsRight As EditorButtonsCollection
            Get
                Return mButtonsRight
            End Get
        End Property

        Public ReadOnly Property ButtonsLeft As EditorButtonsCollection
            Get
                Return mButtonsLeft
            End Get
        End Property

        Public Shadows Property BorderStyle As UIElementBorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As UIElementBorderStyle)
                mBorderStyle = value
                Select Case value
                    Case UIElementBorderStyle.None
                        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
                    ' The rounded, dotted and dashed styles are all drawn as one plain single line
                    ' here, unlike Infragistics, which draws each style as named.
                    Case UIElementBorderStyle.Solid, UIElementBorderStyle.Rounded1, UIElementBorderStyle.Rounded4, UIElementBorderStyle.Dotted, UIElementBorderStyle.Dashed
                        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Case Else
                        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                End Select
            End Set
        End Property

        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse value Is DBNull.Value Then
                    Text = String.Empty
                Else
                    Text = value.ToString()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored only: an empty editor shows no text here, unlike Infragistics, which shows
        ''' NullText in an empty editor.
        ''' </summary>
        Public Property NullText As String
        Public Property NullTextAppearance As Appearance
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property AlwaysInEditMode As Boolean
        Public Property AlphaBlendMode As AlphaBlendMode
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Public Property ButtonStyle As UIElementButtonStyle

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub OnEditorButtonClick(ByVal button As EditorButton) Implements IEditorButtonOwner.OnEditorButtonClick
            RaiseEvent EditorButtonClick(Me, New EditorButtonEventArgs(button, Me))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A combo box whose items are ValueListItems (DataValue + DisplayText).</summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize, IEditorButtonOwner

        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mButtonsRight As EditorButtonsCollection
        Private ReadOnly mButtonsLeft As EditorButtonsCollection
        Private WithEvents mItems As ValueListItemsCollection
        Private mValueList As ValueList
        Private mDropDownStyle As DropDownStyle = DropDownStyle.DropDown
        Private mSyncing As Boolean
        Private mLastValue As Object

        Public Event EditorButtonClick As EditorButtonEventHandler
        Public Event ValueChanged As EventHandler
        Public Event BeforeDropDown As CancelEventHandler
        Public Event AfterCloseUp As EventHandler
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            mButtonsRight = New EditorButtonsCollection(Me, DockStyle.Right)
            mButtonsLeft = New EditorButtonsCollection(Me, DockStyle.Left)
            mValueList = New ValueList()
            mItems = mValueList.ValueListItems
        End Sub

        ''' <summary>Right buttons sit left of the drop-down arrow, which stays clickable.</summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim x As Integer = ClientSize.Width - SystemInformation.VerticalScrollBarWidth
            For Each b As EditorButton In mButtonsRight
                If b.Control.Dock <> DockStyle.None Then b.Control.Dock = DockStyle.None
                If Not b.Visible Then Continue For
                x -= b.Control.Width
                b.Control.SetBounds(x, 0, b.Control.Width, ClientSize.Height)
            Next
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public ReadOnly Property ButtonsRight As EditorButtonsCollection
            Get
                Return mButtonsRight
            End Get
        End Property

        Public ReadOnly Property ButtonsLeft As EditorButtonsCollection
            Get
                Return mButtonsLeft
            End Get
        End Property

        ''' <summary>The items; adding or removing refreshes the list shown.</summary>
        Public Shadows ReadOnly Property Items As ValueListItemsCollection
            Get
                Return mItems
            End Get
        End Property

        Public Property ValueList As ValueList
            Get
                Return mValueList
            End Get
            Set(ByVal value As ValueList)
                If value Is Nothing Then value = New ValueList()
                mValueList = value
                mItems = value.ValueListItems
                RebuildList()
            End Set
        End Property

        Public Shadows Property SelectedItem As ValueListItem
            Get
                Dim i As Integer = MyBase.SelectedIndex
                If i >= 0 AndAlso i < mItems.Count Then Return mItems(i)
                ' An editable box whose text is an item's text stands on that item (Mono drops the index).
                If MyBase.DropDownStyle = ComboBoxStyle.DropDown AndAlso Not String.IsNullOrEmpty(Text) Then
                    For Each it As ValueListItem In mItems
                        If it.DisplayText = Text Then Return it
                    Next
                End If
                Return Nothing
            End Get
            Set(ByVal value As ValueListItem)
                If value Is Nothing Then
                    SelectedIndex = -1
                Else
                    SelectedIndex = mItems.IndexOf(value)
                End If
            End Set
        End Property

        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                ' On an empty list any index leaves nothing selected (Struktura.GetList_* set 0 on an empty list).
                If MyBase.Items.Count = 0 Then value = -1
                If value >= MyBase.Items.Count Then
                    Throw New ArgumentOutOfRangeException(NameOf(value))
                End If
                MyBase.SelectedIndex = value
                If value < 0 AndAlso mDropDownStyle <> DropDownStyle.DropDownList Then MyBase.Text = String.Empty
            End Set
        End Property

        ''' <summary>The DataValue of the selected item, else the text typed (DropDown style), else Nothing.</summary>
        Public Property Value As Object
            Get
                Dim it As ValueListItem = SelectedItem
                If it IsNot Nothing Then Return it.DataValue
                If mDropDownStyle = DropDownStyle.DropDownList OrElse String.IsNullOrEmpty(MyBase.Text) Then Return Nothing
                Return MyBase.Text
            End Get
            Set(ByVal value As Object)
                Dim i As Integer = mItems.IndexOfDataValue(value)
                If i >= 0 Then
                    MyBase.SelectedIndex = i
                Else
                    MyBase.SelectedIndex = -1
                    If mDropDownStyle <> DropDownStyle.DropDownList Then
                        MyBase.Text = If(value Is Nothing OrElse value Is DBNull.Value, String.Empty, value.ToString())
                    End If
                End If
                CheckValueChanged()
            End Set
        End Property

        Public Shadows Property DropDownStyle As DropDownStyle
            Get
                Return mDropDownStyle
            End Get
            Set(ByVal value As DropDownStyle)
                mDropDownStyle = value
                MyBase.DropDownStyle = If(value = DropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows Property AutoCompleteMode As Infragistics.Win.AutoCompleteMode
            Get
                Select Case MyBase.AutoCompleteMode
                    Case System.Windows.Forms.AutoCompleteMode.Append
                        Return Infragistics.Win.AutoCompleteMode.Append
                    Case System.Windows.Forms.AutoCompleteMode.Suggest
                        Return Infragistics.Win.AutoCompleteMode.Suggest
                    Case System.Windows.Forms.AutoCompleteMode.SuggestAppend
                        Return Infragistics.Win.AutoCompleteMode.SuggestAppend
                    Case Else
                        Return Infragistics.Win.AutoCompleteMode.None
                End Select
            End Get
            Set(ByVal value As Infragistics.Win.AutoCompleteMode)
                Select Case value
                    Case Infragistics.Win.AutoCompleteMode.Append
                        MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
                    Case Infragistics.Win.AutoCompleteMode.Suggest
                        MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
                    Case Infragistics.Win.AutoCompleteMode.SuggestAppend
                        MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                    Case Else
                        MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
                End Select
                If MyBase.AutoCompleteMode <> System.Windows.Forms.AutoCompleteMode.None Then
                    MyBase.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
                End If
            End Set
        End Property

        Private mReadOnly As Boolean

        ''' <summary>A read-only combo shows its value but neither drops down nor takes keys.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
            End Set
        End Property

        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property AlphaBlendMode As AlphaBlendMode
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Public Property NullText As String
        Public Property NullTextAppearance As Appearance
        Public Property SyncWithCurrencyManager As Boolean
        ''' <summary>
        ''' Stored only: the items keep the order they were added in, unlike Infragistics, where an
        ''' ascending or descending SortStyle sorts the list.
        ''' </summary>
        Public Property SortStyle As ValueListSortStyle
        ''' <summary>
        ''' Stored only: text that matches no item is still kept and returned by Value, unlike
        ''' Infragistics, where LimitToList True does not accept a value outside the list.
        ''' </summary>
        Public Property LimitToList As Boolean

        ''' <summary>Empties the selection and the text.</summary>
        Public Sub Clear()
            MyBase.SelectedIndex = -1
            If mDropDownStyle <> DropDownStyle.DropDownList Then MyBase.Text = String.Empty
            CheckValueChanged()
        End Sub

        Private Sub mItems_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mItems.Changed
            RebuildList()
        End Sub

        Private Sub RebuildList()
            Dim selected As ValueListItem = Nothing
            Dim i As Integer = MyBase.SelectedIndex
            If i >= 0 AndAlso i < MyBase.Items.Count Then selected = TryCast(MyBase.Items(i), ValueListItem)
            mSyncing = True
            Try
                BeginUpdate()
                MyBase.Items.Clear()
                For Each it As ValueListItem In mItems
                    MyBase.Items.Add(it)
                Next
                EndUpdate()
                If selected IsNot Nothing AndAlso mItems.Contains(selected) Then
                    MyBase.SelectedIndex = mItems.IndexOf(selected)
                End If
            Finally
                mSyncing = False
            End Try
            ' Rebuilding the list is not a user change: the value is taken over without ValueChanged.
            mLastValue = Value
        End Sub

        Private Sub CheckValueChanged()
            If mSyncing Then Return
            Dim v As Object = Value
            If ValueListItemsCollection.ValuesEqual(v, mLastValue) AndAlso (v Is Nothing) = (mLastValue Is Nothing) Then Return
            mLastValue = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If mSyncing Then Return
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            CheckValueChanged()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            CheckValueChanged()
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            Dim c As New CancelEventArgs()
            RaiseEvent BeforeDropDown(Me, c)
            If c.Cancel OrElse mReadOnly Then
                BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
            End If
            MyBase.OnDropDown(e)
        End Sub

        Protected Overrides Sub OnDropDownClosed(ByVal e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If mReadOnly Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If mReadOnly AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Delete OrElse
                                  e.KeyCode = Keys.PageUp OrElse e.KeyCode = Keys.PageDown OrElse e.KeyCode = Keys.F4) Then
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Public Sub OnEditorButtonClick(ByVal button As EditorButton) Implements IEditorButtonOwner.OnEditorButtonClick
            RaiseEvent EditorButtonClick(Me, New EditorButtonEventArgs(button, Me))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A check box.</summary>
    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me, AddressOf ApplyExtra)
        End Sub

        Public Shadows Property Appearance As Infragistics.Win.Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Public Property ButtonStyle As UIElementButtonStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Public Property GlyphInfo As Object
        Public Property Style As Object

        Private Sub ApplyExtra(ByVal a As Infragistics.Win.Appearance)
            TextAlign = AppearanceApplier.ToContentAlignment(a.TextHAlign, a.TextVAlign, TextAlign)
            Dim img As Image = a.GetImage(ImageList)
            If img IsNot Nothing Then Image = img
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A group of option (radio) buttons, one per item; Value is the checked item's DataValue.</summary>
    Public Class UltraOptionSet
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private WithEvents mItems As New ValueListItemsCollection()
        Private ReadOnly mButtons As New List(Of RadioButton)
        Private mCheckedIndex As Integer = -1
        Private mPendingIndex As Integer = -1
        Private mBorderStyle As UIElementBorderStyle

        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public ReadOnly Property Items As ValueListItemsCollection
            Get
                Return mItems
            End Get
        End Property

        Public Property ItemOrigin As Point
        Public Property ItemSpacingHorizontal As Integer
        Public Property ItemSpacingVertical As Integer
        Public Property GlyphInfo As Object
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Public Shadows Property BorderStyle As UIElementBorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As UIElementBorderStyle)
                mBorderStyle = value
                MyBase.BorderStyle = If(value = UIElementBorderStyle.None OrElse value = UIElementBorderStyle.Default,
                                        System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property CheckedIndex As Integer
            Get
                Return mCheckedIndex
            End Get
            Set(ByVal value As Integer)
                If value < -1 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value >= mItems.Count Then
                    ' The designer may set the index before it adds the items: checked once they come.
                    mPendingIndex = value
                    Return
                End If
                mPendingIndex = -1
                SetChecked(value)
            End Set
        End Property

        Public Property CheckedItem As ValueListItem
            Get
                If mCheckedIndex >= 0 AndAlso mCheckedIndex < mItems.Count Then Return mItems(mCheckedIndex)
                Return Nothing
            End Get
            Set(ByVal value As ValueListItem)
                SetChecked(If(value Is Nothing, -1, mItems.IndexOf(value)))
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim it As ValueListItem = CheckedItem
                Return If(it Is Nothing, Nothing, it.DataValue)
            End Get
            Set(ByVal value As Object)
                SetChecked(mItems.IndexOfDataValue(value))
            End Set
        End Property

        Private Sub SetChecked(ByVal index As Integer)
            If index = mCheckedIndex Then Return
            mCheckedIndex = index
            For i As Integer = 0 To mButtons.Count - 1
                mButtons(i).Checked = (i = index)
            Next
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub mItems_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mItems.Changed
            For Each b As RadioButton In mButtons
                Controls.Remove(b)
                b.Dispose()
            Next
            mButtons.Clear()
            Dim x As Integer = Math.Max(ItemOrigin.X, 2)
            Dim y As Integer = Math.Max(ItemOrigin.Y, 2)
            For i As Integer = 0 To mItems.Count - 1
                Dim b As New RadioButton()
                b.AutoSize = True
                b.Text = mItems(i).DisplayText
                b.Tag = i
                b.Location = New Point(x, y)
                b.Checked = (i = mCheckedIndex)
                AddHandler b.CheckedChanged, AddressOf Button_CheckedChanged
                mButtons.Add(b)
                Controls.Add(b)
                y += b.PreferredSize.Height + ItemSpacingVertical
                If y + b.PreferredSize.Height > Height AndAlso Height > 0 AndAlso i < mItems.Count - 1 Then
                    y = Math.Max(ItemOrigin.Y, 2)
                    x += b.PreferredSize.Width + Math.Max(ItemSpacingHorizontal, 8)
                End If
            Next
            If mCheckedIndex >= mItems.Count Then SetChecked(-1)
            If mPendingIndex >= 0 AndAlso mPendingIndex < mItems.Count Then
                Dim i As Integer = mPendingIndex
                mPendingIndex = -1
                SetChecked(i)
            End If
        End Sub

        Private Sub Button_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim b As RadioButton = DirectCast(sender, RadioButton)
            If b.Checked Then SetChecked(CInt(b.Tag))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>Shared part of the numeric and currency editors: a spin box whose mask gives the decimals.</summary>
    Public MustInherit Class UltraNumericEditorBase
        Inherits NumericUpDown
        Implements IEditorButtonOwner

        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mButtonsRight As EditorButtonsCollection
        Private mMaskInput As String
        Private mMinValue As Object
        Private mMaxValue As Object
        Private mIsNull As Boolean
        Private mSettingNull As Boolean
        Protected DecimalsFixedByMask As Boolean

        Public Event EditorButtonClick As EditorButtonEventHandler

        Protected Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            ' The text stays aligned left: Mono's spin box draws no text aligned right.
            mAppearance = New AppearanceHolder(Me)
            mButtonsRight = New EditorButtonsCollection(Me, DockStyle.Right)
            Minimum = -999999999999D
            Maximum = 999999999999D
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public ReadOnly Property ButtonsRight As EditorButtonsCollection
            Get
                Return mButtonsRight
            End Get
        End Property

        ''' <summary>Mask such as "nnnn.nn": the n's after the point give the decimal places.</summary>
        Public Property MaskInput As String
            Get
                Return mMaskInput
            End Get
            Set(ByVal value As String)
                mMaskInput = value
                ' Only the decimal places and the thousands separator are taken from the mask
                ' here; the digits before the point are not limited by it, unlike Infragistics,
                ' whose mask also bounds how many digits can be typed.
                If String.IsNullOrEmpty(value) Then Return
                Dim p As Integer = value.LastIndexOf("."c)
                If p >= 0 Then
                    Dim n As Integer = 0
                    For i As Integer = p + 1 To value.Length - 1
                        If value(i) = "n"c OrElse value(i) = "#"c OrElse value(i) = "9"c Then n += 1
                    Next
                    DecimalPlaces = n
                Else
                    DecimalPlaces = 0
                End If
                DecimalsFixedByMask = True
                ThousandsSeparator = value.Contains(",")
            End Set
        End Property

        Public Property MinValue As Object
            Get
                Return mMinValue
            End Get
            Set(ByVal value As Object)
                mMinValue = value
                If value IsNot Nothing AndAlso IsNumeric(value) Then Minimum = Convert.ToDecimal(value)
            End Set
        End Property

        Public Property MaxValue As Object
            Get
                Return mMaxValue
            End Get
            Set(ByVal value As Object)
                mMaxValue = value
                If value IsNot Nothing AndAlso IsNumeric(value) Then Maximum = Convert.ToDecimal(value)
            End Set
        End Property

        Public Property SpinIncrement As Object
            Get
                Return Increment
            End Get
            Set(ByVal value As Object)
                If value IsNot Nothing AndAlso IsNumeric(value) Then Increment = Convert.ToDecimal(value)
            End Set
        End Property

        ''' <summary>
        ''' Stored only: the number is always shown in the spin box's own format, unlike
        ''' Infragistics, which shows it through FormatString while the editor is not being edited.
        ''' </summary>
        Public Property FormatString As String
        Public Property PromptChar As Char = "_"c
        Public Property MaskDisplayMode As MaskMode
        Public Property MaskClipMode As MaskMode
        Public Property TabNavigation As MaskedEditTabNavigation
        ''' <summary>
        ''' Stored only: NumericUpDown always shows its spin buttons, unlike Infragistics, where
        ''' this setting decides whether they appear.
        ''' </summary>
        Public Property SpinButtonDisplayStyle As ButtonDisplayStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property ButtonAppearance As Appearance
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property Nullable As Boolean
        Public Property NullText As String

        ''' <summary>True while the editor holds no value (set to Nothing / DBNull, nothing typed since).</summary>
        Protected ReadOnly Property IsNull As Boolean
            Get
                Return mIsNull
            End Get
        End Property

        ''' <summary>Puts a value (Nothing or DBNull empties the editor) into the spin box.</summary>
        Protected Sub SetNumber(ByVal value As Object)
            If value Is Nothing OrElse value Is DBNull.Value OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                mSettingNull = True
                Try
                    MyBase.Value = Math.Min(Math.Max(0D, Minimum), Maximum)
                    mIsNull = True
                    MyBase.Text = String.Empty
                Finally
                    mSettingNull = False
                End Try
                Return
            End If
            mIsNull = False
            Dim d As Decimal = Convert.ToDecimal(value)
            If d < Minimum Then d = Minimum
            If d > Maximum Then d = Maximum
            If MyBase.Value = d Then
                UpdateEditText()
            Else
                MyBase.Value = d
            End If
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If Not mSettingNull Then mIsNull = False
            MyBase.OnValueChanged(e)
        End Sub

        Private mUpdatingText As Boolean

        ''' <summary>An empty editor shows no number. ChangingText is cleared after: Mono's spin box leaves it set when
        ''' the text stays the same, and then takes the next typed key for its own change, so the typed number never
        ''' becomes the value.</summary>
        Protected Overrides Sub UpdateEditText()
            If mUpdatingText Then Return
            mUpdatingText = True
            Try
                If mIsNull Then
                    MyBase.Text = String.Empty
                Else
                    MyBase.UpdateEditText()
                End If
                ChangingText = False
            Finally
                mUpdatingText = False
            End Try
        End Sub

        ''' <summary>A number typed but not yet validated (focus still in the box) becomes the value.</summary>
        Protected Sub CommitTypedText()
            If UserEdit AndAlso Not String.IsNullOrWhiteSpace(MyBase.Text) Then
                Try
                    ValidateEditText()
                Catch ex As FormatException
                End Try
            End If
        End Sub

        Public Sub SelectAll()
            Dim tb As TextBox = Controls.OfType(Of TextBox)().FirstOrDefault()
            If tb IsNot Nothing Then tb.SelectAll() Else [Select](0, Text.Length)
        End Sub

        ''' <summary>Entering the editor selects its number, so that a typed one replaces it.</summary>
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            SelectAll()
        End Sub

        Public Sub OnEditorButtonClick(ByVal button As EditorButton) Implements IEditorButtonOwner.OnEditorButtonClick
            RaiseEvent EditorButtonClick(Me, New EditorButtonEventArgs(button, Me))
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A numeric editor; Value is an Integer, Double or Decimal by NumericType (Nothing when empty).</summary>
    Public Class UltraNumericEditor
        Inherits UltraNumericEditorBase

        Private mNumericType As NumericType = NumericType.Integer

        Public Property NumericType As NumericType
            Get
                Return mNumericType
            End Get
            Set(ByVal value As NumericType)
                mNumericType = value
                If Not DecimalsFixedByMask Then DecimalPlaces = If(value = NumericType.Integer, 0, 2)
            End Set
        End Property

        Public Shadows Property Value As Object
            Get
                CommitTypedText()
                If IsNull Then Return If(Nullable, DBNull.Value, CObj(Nothing))
                Dim d As Decimal = MyBase.Value
                Select Case mNumericType
                    Case NumericType.Double
                        Return CDbl(d)
                    Case NumericType.Decimal
                        Return d
                    Case Else
                        Return CInt(Math.Round(d))
                End Select
            End Get
            Set(ByVal value As Object)
                SetNumber(value)
            End Set
        End Property
    End Class

    ''' <summary>A currency editor; Value is a Decimal.</summary>
    Public Class UltraCurrencyEditor
        Inherits UltraNumericEditorBase

        Public Sub New()
            DecimalPlaces = 2
            ThousandsSeparator = True
        End Sub

        Public Shadows Property Value As Decimal
            Get
                CommitTypedText()
                Return MyBase.Value
            End Get
            Set(ByVal value As Decimal)
                SetNumber(value)
            End Set
        End Property
    End Class

    ''' <summary>What Mono's DateTimePicker lacks for the date editors: it takes no typed date, and its drop-down
    ''' calendar leaves out each day whose text is taller than the font's Height (so at 8.25 pt; 8 pt fits).
    ''' Typed digits and separators are shown as they are (as the custom format: the picker stays in Custom,
    ''' since Mono makes it anew, losing the focus, on each change of Format) and become the value (through
    ''' apply) when the box is left, Enter is pressed or the value is read.</summary>
    Friend Class DatePickerTyping
        Private ReadOnly mPicker As DateTimePicker
        Private ReadOnly mApply As Action(Of Date)
        Private mTyped As String
        Private mCustomFormat As String

        Public Sub New(ByVal picker As DateTimePicker, ByVal apply As Action(Of Date))
            mPicker = picker
            mApply = apply
            SetCalendarFont(picker, EventArgs.Empty)
            AddHandler picker.FontChanged, AddressOf SetCalendarFont
            picker.CustomFormat = ShortDate
            picker.Format = DateTimePickerFormat.Custom
        End Sub

        ''' <summary>The drop-down calendar keeps 8 pt whatever font the box is given (Mono's calendar takes the box's).</summary>
        Private Shared Sub SetCalendarFont(ByVal sender As Object, ByVal e As EventArgs)
            Dim picker As DateTimePicker = CType(sender, DateTimePicker)
            picker.CalendarFont = New Font(picker.Font.FontFamily, 8.0F)
        End Sub

        Public Shared ReadOnly Property ShortDate As String
            Get
                Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            End Get
        End Property

        ''' <summary>True when the key was taken as typed text (the picker's own handling is then skipped).</summary>
        Public Function KeyPress(ByVal e As KeyPressEventArgs) As Boolean
            Dim c As Char = e.KeyChar
            If mTyped Is Nothing Then
                If Not Char.IsDigit(c) Then Return False
                mCustomFormat = mPicker.CustomFormat
                mTyped = ""
            End If
            If c = ChrW(13) Then
                Commit()
            ElseIf c = ChrW(8) Then
                If mTyped.Length > 0 Then mTyped = mTyped.Substring(0, mTyped.Length - 1)
            ElseIf Char.IsDigit(c) OrElse ".,/-: ".IndexOf(c) >= 0 Then
                mTyped &= c
            End If
            If mTyped IsNot Nothing Then
                mPicker.CustomFormat = If(mTyped = "", " ", mTyped)
                mPicker.Invalidate()
            End If
            e.Handled = True
            Return True
        End Function

        ''' <summary>A typed date becomes the value; text that is no date leaves the value as it was.</summary>
        Public Sub Commit()
            If mTyped Is Nothing Then Return
            Dim t As String = mTyped
            mTyped = Nothing
            mPicker.CustomFormat = mCustomFormat
            Dim d As Date
            If Date.TryParse(t, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.AllowWhiteSpaces, d) Then mApply(d)
        End Sub
    End Class

    ''' <summary>A date editor; Value is a Date or Nothing (empty), DateTime always a Date.</summary>
    Public Class UltraDateTimeEditor
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private mIsNull As Boolean
        Private mFormatString As String
        Private mSetting As Boolean
        Private ReadOnly mTyping As DatePickerTyping

        Public Shadows Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            mTyping = New DatePickerTyping(Me, Sub(d) Me.Value = d)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Property FormatString As String
            Get
                Return mFormatString
            End Get
            Set(ByVal value As String)
                mFormatString = value
                ShowFormat()
            End Set
        End Property

        Public Shadows Property Value As Object
            Get
                mTyping.Commit()
                If mIsNull Then Return Nothing
                Return MyBase.Value
            End Get
            Set(ByVal value As Object)
                mSetting = True
                Try
                    If value Is Nothing OrElse value Is DBNull.Value OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                        Dim changed As Boolean = Not mIsNull
                        mIsNull = True
                        ShowFormat()
                        If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
                    Else
                        Dim d As Date = Convert.ToDateTime(value)
                        If d < MinDate Then d = MinDate
                        If d > MaxDate Then d = MaxDate
                        Dim changed As Boolean = mIsNull OrElse MyBase.Value <> d
                        mIsNull = False
                        MyBase.Value = d
                        ShowFormat()
                        If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
                    End If
                Finally
                    mSetting = False
                End Try
            End Set
        End Property

        Public Property DateTime As Date
            Get
                mTyping.Commit()
                Return MyBase.Value
            End Get
            Set(ByVal value As Date)
                Me.Value = value
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not mTyping.KeyPress(e) Then MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            mTyping.Commit()
            MyBase.OnLeave(e)
        End Sub

        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property ButtonAppearance As Appearance
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property AlphaBlendMode As AlphaBlendMode
        Public Property DropDownCalendarAlignment As DropDownListAlignment
        Public Property MaskClipMode As MaskMode
        Public Property MaskDisplayMode As MaskMode
        Public Property MaskInput As String
        Public Property Nullable As Boolean = True
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True

        ''' <summary>Always in edit mode the editor shows its value through the edit mask, not FormatString.</summary>
        Public Property AlwaysInEditMode As Boolean
            Get
                Return mAlwaysInEditMode
            End Get
            Set(ByVal value As Boolean)
                mAlwaysInEditMode = value
                ShowFormat()
            End Set
        End Property
        Private mAlwaysInEditMode As Boolean

        ''' <summary>The text is the value through the edit mask (MaskInput, {date} when unset), as typed by the user;
        ''' an empty text (or only the mask's literals and prompts) clears the value.</summary>
        Public Overrides Property Text As String
            Get
                If mIsNull Then Return String.Empty
                Return MyBase.Value.ToString(MaskFormat(), Globalization.CultureInfo.CurrentCulture)
            End Get
            Set(ByVal value As String)
                If value Is Nothing OrElse value.Trim(" _./:-".ToCharArray()) = "" Then
                    Me.Value = Nothing
                    Return
                End If
                Dim d As Date
                If Date.TryParseExact(value.Trim(), MaskFormat(), Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.AllowWhiteSpaces, d) Then
                    Me.Value = d
                Else
                    Me.Value = Convert.ToDateTime(value, Globalization.CultureInfo.CurrentCulture)
                End If
            End Set
        End Property

        ''' <summary>The .NET format of the edit mask: Infragistics' mm is the month, nn the minutes, hh the hour,
        ''' {date}/{time}/{longtime} the culture's short date and times with two-digit parts.</summary>
        Private Function MaskFormat() As String
            Dim mask As String = If(String.IsNullOrEmpty(MaskInput), "{date}", MaskInput)
            Dim sd As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            sd = System.Text.RegularExpressions.Regex.Replace(sd, "d+", "dd")
            sd = System.Text.RegularExpressions.Regex.Replace(System.Text.RegularExpressions.Regex.Replace(sd, "M+", "mm"), "y+", "yyyy")
            mask = mask.Replace("{date}", sd).Replace("{longtime}", "hh:nn:ss").Replace("{time}", "hh:nn")
            Dim sb As New System.Text.StringBuilder()
            For Each ch As Char In mask
                Select Case ch
                    Case "m"c : sb.Append("M"c)
                    Case "n"c : sb.Append("m"c)
                    Case "h"c : sb.Append(If(mask.Contains("tt"), "h"c, "H"c))
                    Case "d"c, "y"c, "s"c, "t"c, "/"c, ":"c : sb.Append(ch)
                    Case Else : sb.Append("\"c).Append(ch)
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Sub ShowFormat()
            Format = DateTimePickerFormat.Custom
            If mIsNull Then
                CustomFormat = " "
            ElseIf mAlwaysInEditMode Then
                CustomFormat = MaskFormat()
            ElseIf Not String.IsNullOrEmpty(mFormatString) Then
                CustomFormat = mFormatString.Replace("tt", "tt")
            Else
                CustomFormat = DatePickerTyping.ShortDate
            End If
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            MyBase.OnValueChanged(e)
            If mSetting Then Return
            If mIsNull Then
                mIsNull = False
                ShowFormat()
            End If
            RaiseEvent ValueChanged(Me, e)
        End Sub

        Public Sub SelectAll()
            Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A colour picker: a button showing the colour that opens the colour dialog.</summary>
    Public Class UltraColorPicker
        Inherits Button
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private mColor As Color = Color.Empty

        Public Event ColorChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            TextAlign = ContentAlignment.MiddleLeft
            ShowColor()
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Property Color As Color
            Get
                Return mColor
            End Get
            Set(ByVal value As Color)
                If mColor = value Then Return
                mColor = value
                ShowColor()
                RaiseEvent ColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Value As Object
            Get
                Return mColor
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse value Is DBNull.Value Then
                    Color = Color.Empty
                ElseIf TypeOf value Is Color Then
                    Color = DirectCast(value, Color)
                ElseIf IsNumeric(value) Then
                    Color = Color.FromArgb(CInt(value))
                Else
                    Color = Color.FromName(value.ToString())
                End If
            End Set
        End Property

        Public Property DefaultColor As Color = Color.Empty
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True

        Private Sub ShowColor()
            Dim c As Color = If(mColor.IsEmpty, DefaultColor, mColor)
            Dim bmp As New Bitmap(16, 12)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(If(c.IsEmpty, SystemColors.Window, c))
                g.DrawRectangle(Pens.Black, 0, 0, 15, 11)
            End Using
            Image = bmp
            ImageAlign = ContentAlignment.MiddleLeft
            TextImageRelation = TextImageRelation.ImageBeforeText
            MyBase.Text = If(c.IsEmpty, String.Empty, If(c.IsNamedColor, c.Name, String.Format("{0}; {1}; {2}", c.R, c.G, c.B)))
        End Sub

        ''' <summary>
        ''' A click opens the system colour dialog here, unlike Infragistics, whose colour picker
        ''' drops down a palette under the editor.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog()
                dlg.Color = If(mColor.IsEmpty, Color.Black, mColor)
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then Color = dlg.Color
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    ''' <summary>A picture box that scales its image to fit; Image takes an Image, Icon or image bytes.</summary>
    Public Class UltraPictureBox
        Inherits PictureBox
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder
        Private mImage As Object

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Shadows Property Image As Object
            Get
                Return mImage
            End Get
            Set(ByVal value As Object)
                mImage = value
                If value Is Nothing OrElse value Is DBNull.Value Then
                    MyBase.Image = Nothing
                ElseIf TypeOf value Is Image Then
                    MyBase.Image = DirectCast(value, Image)
                ElseIf TypeOf value Is Icon Then
                    MyBase.Image = DirectCast(value, Icon).ToBitmap()
                ElseIf TypeOf value Is Byte() Then
                    Using ms As New IO.MemoryStream(DirectCast(value, Byte()))
                        MyBase.Image = New Bitmap(ms)
                    End Using
                ElseIf TypeOf value Is String AndAlso IO.File.Exists(CStr(value)) Then
                    MyBase.Image = System.Drawing.Image.FromFile(CStr(value))
                Else
                    MyBase.Image = Nothing
                End If
            End Set
        End Property

        ''' <summary>Space around the content, given as a Size (horizontal, vertical).</summary>
        Public Shadows Property Padding As Size
            Get
                Return New Size(MyBase.Padding.Left, MyBase.Padding.Top)
            End Get
            Set(ByVal value As Size)
                MyBase.Padding = New Padding(value.Width, value.Height, value.Width, value.Height)
            End Set
        End Property

        Public Property BorderShadowColor As Color
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode
        Private Sub ISupportInitialize_BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub ISupportInitialize_EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
            mAppearance.Apply()
        End Sub
    End Class

    Public Class TrackBarButtonSettings
        Public Property ButtonLocation As TrackBarButtonLocation
        Public Property ButtonSpacing As Integer
        Public Property ShowIncrementButtons As DefaultableBoolean
        Public Property ShowMinMaxButtons As DefaultableBoolean
    End Class

    Public Class TrackBarMidpointSettings
        Public Property Extent As Integer
        Public Property Location As TickmarkLocation
        Public Property Visible As DefaultableBoolean
    End Class

    ''' <summary>A track bar; MinValue/MaxValue set its range.</summary>
    Public Class UltraTrackBar
        Inherits TrackBar

        Private ReadOnly mAppearance As AppearanceHolder

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mAppearance = New AppearanceHolder(Me)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Property MinValue As Integer
            Get
                Return Minimum
            End Get
            Set(ByVal value As Integer)
                Minimum = value
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return Maximum
            End Get
            Set(ByVal value As Integer)
                Maximum = value
            End Set
        End Property

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                Try
                    BackColor = value
                Catch ex As ArgumentException
                    ' A track bar cannot be transparent; the colour has no effect.
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Both settings are stored only: the WinForms track bar draws no increment or min/max
        ''' buttons and no midpoint, unlike Infragistics, which shows them as these settings say.
        ''' </summary>
        Public ReadOnly Property ButtonSettings As New TrackBarButtonSettings()
        Public ReadOnly Property MidpointSettings As New TrackBarMidpointSettings()
        Public Property ViewStyle As TrackBarViewStyle
        Public Property UseAppStyling As Boolean = True
    End Class

End Namespace
