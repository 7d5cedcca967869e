' Stand-in for Infragistics.Win.UltraWinListView (outside code): UltraListView on the WinForms ListView.
' Items have a key, a Value (main column) and sub-items by column key; columns come from MainColumn and
' SubItemColumns; groups, check boxes and the selection/check/activation events are raised from the
' WinForms list (ItemSelectionChanging can cancel a change the user made).
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinListView

    Public Enum UltraListViewStyle
        [Default] = 0
        Details
        List
        Icons
        Tiles
        Thumbnails
    End Enum

    Public Enum AutoFitColumns
        [Default] = 0
        None
        ResizeAllColumns
        HeaderAndItems
        ContentAndHeaderWidth
    End Enum

    Public Enum CheckBoxStyle
        [Default] = 0
        None
        CheckBox
        TriStateCheckBox
        RadioButton
    End Enum

    Public Enum SelectionType
        [Default] = 0
        None
        [Single]
        Extended
    End Enum

    Public Enum Sorting
        [Default] = 0
        None
        Ascending
        Descending
    End Enum

    Public Enum LassoSelectMode
        [Default] = 0
        None
        LeftMouseButton
    End Enum

    Public Enum UltraListViewAction
        BeginEdit = 0
        ExitEditMode
        SelectNextItem
        SelectPreviousItem
    End Enum

    Public Enum ColumnHeaderStyle
        [Default] = 0
        None
        Clickable
        NonClickable
    End Enum

    ''' <summary>A value of one column of an item.</summary>
    Public Class UltraListViewSubItem
        Private mValue As Object
        Friend Item As UltraListViewItem
        Private WithEvents mAppearance As Appearance

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As Object, ByVal appearance As Appearance)
            mValue = value
            mAppearance = appearance
        End Sub

        Public Property Key As String
        Public Property Tag As Object

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
                If Item IsNot Nothing Then Item.ShowSubItems()
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                If mValue Is Nothing OrElse mValue Is DBNull.Value Then Return String.Empty
                Return mValue.ToString()
            End Get
        End Property

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                If Item IsNot Nothing Then Item.ShowSubItems()
            End Set
        End Property

        Friend ReadOnly Property HasAppearance As Boolean
            Get
                Return mAppearance IsNot Nothing
            End Get
        End Property

        Private Sub mAppearance_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mAppearance.Changed
            If Item IsNot Nothing Then Item.ShowSubItems()
        End Sub
    End Class

    ''' <summary>The sub-items of an item, by column key (made on first use) or position.</summary>
    Public Class UltraListViewSubItemsCollection
        Implements IEnumerable(Of UltraListViewSubItem)

        Private ReadOnly mItem As UltraListViewItem
        Private ReadOnly mByKey As New Dictionary(Of String, UltraListViewSubItem)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Positional As New List(Of UltraListViewSubItem)

        Friend Sub New(ByVal item As UltraListViewItem)
            mItem = item
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As UltraListViewSubItem
            Get
                Dim s As UltraListViewSubItem = Nothing
                If Not mByKey.TryGetValue(key, s) Then
                    s = New UltraListViewSubItem() With {.Key = key, .Item = mItem}
                    mByKey(key) = s
                End If
                Return s
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraListViewSubItem
            Get
                Dim lv As UltraListView = mItem.Control
                If lv IsNot Nothing AndAlso index < lv.SubItemColumns.Count Then Return Item(lv.SubItemColumns(index).Key)
                While Positional.Count <= index
                    Positional.Add(New UltraListViewSubItem() With {.Item = mItem})
                End While
                Return Positional(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Dim lv As UltraListView = mItem.Control
                If lv IsNot Nothing Then Return lv.SubItemColumns.Count
                Return mByKey.Count
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return mByKey.ContainsKey(key)
        End Function

        ''' <summary>Gives the positional sub-items (from the designer) the keys of the list's columns.</summary>
        Friend Sub BindPositional(ByVal lv As UltraListView)
            For i As Integer = 0 To Math.Min(Positional.Count, lv.SubItemColumns.Count) - 1
                Dim s As UltraListViewSubItem = Positional(i)
                If s Is Nothing Then Continue For
                Dim key As String = lv.SubItemColumns(i).Key
                If Not mByKey.ContainsKey(key) Then
                    s.Key = key
                    s.Item = mItem
                    mByKey(key) = s
                End If
            Next
        End Sub

        Friend Function TryGet(ByVal key As String) As UltraListViewSubItem
            Dim s As UltraListViewSubItem = Nothing
            mByKey.TryGetValue(key, s)
            Return s
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UltraListViewSubItem) Implements IEnumerable(Of UltraListViewSubItem).GetEnumerator
            Dim lv As UltraListView = mItem.Control
            If lv Is Nothing Then Return mByKey.Values.GetEnumerator()
            Return lv.SubItemColumns.Select(Function(c) Item(c.Key)).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>One item: key (Name), Value (shown in the main column), sub-items and check state.</summary>
    Public Class UltraListViewItem
        Inherits ListViewItem

        Private mValue As Object
        Private ReadOnly mSubItems As UltraListViewSubItemsCollection
        Private WithEvents mAppearance As Appearance
        Private mGroup As UltraListViewGroup
        Private mEnabled As Boolean = True

        Public Sub New()
            mSubItems = New UltraListViewSubItemsCollection(Me)
        End Sub

        Public Sub New(ByVal key As String)
            Me.New()
            Name = key
        End Sub

        Public Sub New(ByVal value As Object, ByVal subItems As UltraListViewSubItem(), ByVal appearance As Appearance)
            Me.New()
            Me.Value = value
            If subItems IsNot Nothing Then mSubItems.Positional.AddRange(subItems)
            mAppearance = appearance
        End Sub

        Public Sub New(ByVal value As Object, ByVal subItemValues As Object())
            Me.New()
            Me.Value = value
            If subItemValues IsNot Nothing Then
                For Each v As Object In subItemValues
                    mSubItems.Positional.Add(New UltraListViewSubItem(v, Nothing))
                Next
            End If
        End Sub

        Public Property Key As String
            Get
                Return Name
            End Get
            Set(ByVal value As String)
                Name = value
            End Set
        End Property

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
                Text = If(value Is Nothing OrElse value Is DBNull.Value, String.Empty, value.ToString())
            End Set
        End Property

        Public Shadows ReadOnly Property SubItems As UltraListViewSubItemsCollection
            Get
                Return mSubItems
            End Get
        End Property

        Public ReadOnly Property Control As UltraListView
            Get
                Return TryCast(ListView, UltraListView)
            End Get
        End Property

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                ApplyAppearance()
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                ' Only Checked and Unchecked come back, and a set Indeterminate leaves the item
                ' checked. This differs from Infragistics, where an item keeps an Indeterminate
                ' state under tri-state check boxes.
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(ByVal value As CheckState)
                Checked = (value <> CheckState.Unchecked)
            End Set
        End Property

        Public Shadows Property Group As UltraListViewGroup
            Get
                Return mGroup
            End Get
            Set(ByVal value As UltraListViewGroup)
                mGroup = value
                MyBase.Group = If(value Is Nothing, Nothing, value.Group)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                ForeColor = If(value, SystemColors.WindowText, SystemColors.GrayText)
            End Set
        End Property

        Public Property IsSelected As Boolean
            Get
                Return Selected
            End Get
            Set(ByVal value As Boolean)
                Selected = value
            End Set
        End Property

        Public Sub BringIntoView()
            EnsureVisible()
        End Sub

        Private Sub mAppearance_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mAppearance.Changed
            ApplyAppearance()
        End Sub

        ''' <summary>Draws the row as selected also while the list has no focus (Mono hides it then, and
        ''' gives no focus back to the list after a dialog).</summary>
        Friend Sub ShowSelected()
            If Selected Then
                BackColor = SystemColors.Highlight
                ForeColor = SystemColors.HighlightText
            Else
                BackColor = Color.Empty
                Enabled = mEnabled
                ApplyAppearance()
            End If
        End Sub

        Friend Sub ApplyAppearance()
            If mAppearance Is Nothing Then Return
            If Not mAppearance.ForeColor.IsEmpty Then ForeColor = mAppearance.ForeColor
            If Not mAppearance.BackColor.IsEmpty Then BackColor = mAppearance.BackColor
            If mAppearance.FontData.ShouldSerialize Then
                Font = mAppearance.FontData.ToFont(If(ListView Is Nothing, Control.DefaultFont, ListView.Font))
            End If
            Dim lv As UltraListView = Control
            If lv IsNot Nothing AndAlso mAppearance.Image IsNot Nothing Then
                Dim k As String = lv.ImageKeyFor(mAppearance.Image)
                If k IsNot Nothing Then ImageKey = k
            End If
        End Sub

        ''' <summary>Shows the values of the sub-items in the columns of the list.</summary>
        Friend Sub ShowSubItems()
            Dim lv As UltraListView = Control
            If lv Is Nothing Then Return
            mSubItems.BindPositional(lv)
            Dim cols As List(Of UltraListViewSubItemColumn) = lv.VisibleSubItemColumns()
            While MyBase.SubItems.Count > 1
                MyBase.SubItems.RemoveAt(MyBase.SubItems.Count - 1)
            End While
            UseItemStyleForSubItems = True
            For Each c As UltraListViewSubItemColumn In cols
                Dim s As UltraListViewSubItem = mSubItems.TryGet(c.Key)
                Dim t As String = If(s Is Nothing, String.Empty, s.Text)
                If t = "" AndAlso c.NullText IsNot Nothing Then t = c.NullText
                If s IsNot Nothing AndAlso Not String.IsNullOrEmpty(c.Format) AndAlso TypeOf s.Value Is IFormattable Then
                    t = DirectCast(s.Value, IFormattable).ToString(c.Format, Nothing)
                End If
                Dim lsi As New ListViewSubItem(Me, t)
                If s IsNot Nothing AndAlso s.HasAppearance Then
                    If Not s.Appearance.ForeColor.IsEmpty Then
                        lsi.ForeColor = s.Appearance.ForeColor
                        UseItemStyleForSubItems = False
                    End If
                    If Not s.Appearance.BackColor.IsEmpty Then
                        lsi.BackColor = s.Appearance.BackColor
                        UseItemStyleForSubItems = False
                    End If
                End If
                MyBase.SubItems.Add(lsi)
            Next
        End Sub
    End Class

    Public Class UltraListViewColumnBase
        Private mText As String
        Private mWidth As Integer = 100
        Friend Owner As UltraListView

        Public Property Key As String

        Public Property Text As String
            Get
                Return If(mText, Key)
            End Get
            Set(ByVal value As String)
                mText = value
                If Owner IsNot Nothing Then Owner.RebuildColumns()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                If Owner IsNot Nothing Then Owner.RebuildColumns()
            End Set
        End Property

        Public Property VisiblePositionInDetailsView As Integer = -1
        Public Property DataType As Type
        Public Property Sorting As Sorting
        Public Property HeaderAppearance As Appearance
        Public Property Format As String
        Public Property NullText As String
        Public Property Tag As Object
    End Class

    Public Class UltraListViewMainColumn
        Inherits UltraListViewColumnBase

        Public Property ItemAppearance As Appearance
    End Class

    Public Class UltraListViewSubItemColumn
        Inherits UltraListViewColumnBase

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Private mVisible As DefaultableBoolean

        Public Property VisibleInDetailsView As DefaultableBoolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As DefaultableBoolean)
                mVisible = value
                If Owner IsNot Nothing Then Owner.RebuildColumns()
            End Set
        End Property

        ''' <summary>
        ''' SubItemAppearance, VisibleInTilesView, VisibleInToolTip and EditorComponent are only
        ''' stored, and nothing in this stub reads them. ShowSubItems colours a cell only from that
        ''' sub-item's own Appearance, whereas Infragistics applies a column's SubItemAppearance to
        ''' every cell of the column.
        ''' </summary>
        Public Property SubItemAppearance As New Appearance()
        Public Property VisibleInTilesView As DefaultableBoolean
        Public Property VisibleInToolTip As DefaultableBoolean
        Public Property EditorComponent As Object
    End Class

    Public Class UltraListViewSubItemColumnsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraListViewSubItemColumn)

        Private ReadOnly mOwner As UltraListView

        Friend Sub New(ByVal owner As UltraListView)
            mOwner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraListViewSubItemColumn
            Get
                For Each c As UltraListViewSubItemColumn In Me
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraListViewSubItemColumn
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String) As UltraListViewSubItemColumn
            Dim c As New UltraListViewSubItemColumn(key)
            MyBase.Add(c)
            Return c
        End Function

        Public Sub AddRange(ByVal columns As UltraListViewSubItemColumn())
            For Each c As UltraListViewSubItemColumn In columns
                MyBase.Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraListViewSubItemColumn)
            MyBase.InsertItem(index, item)
            item.Owner = mOwner
            mOwner.RebuildColumns()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            mOwner.RebuildColumns()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mOwner.RebuildColumns()
        End Sub
    End Class

    ''' <summary>A group of items (a WinForms list view group).</summary>
    Public Class UltraListViewGroup
        Friend ReadOnly Group As New ListViewGroup()

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            Me.Key = key
            Me.Text = text
        End Sub

        Public Property Key As String
            Get
                Return Group.Name
            End Get
            Set(ByVal value As String)
                Group.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return Group.Header
            End Get
            Set(ByVal value As String)
                Group.Header = value
            End Set
        End Property

        ''' <summary>
        ''' Appearance and Visible are only stored. A group set to not visible still shows with its
        ''' items here, unlike Infragistics, which hides it.
        ''' </summary>
        Public Property Appearance As Appearance
        Public Property Tag As Object
        Public Property Visible As Boolean = True
    End Class

    Public Class UltraListViewGroupsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraListViewGroup)

        Private ReadOnly mOwner As UltraListView

        Friend Sub New(ByVal owner As UltraListView)
            mOwner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraListViewGroup
            Get
                For Each g As UltraListViewGroup In Me
                    If String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase) Then Return g
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraListViewGroup
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(g) String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraListViewGroup
            Dim g As New UltraListViewGroup(key, text)
            MyBase.Add(g)
            Return g
        End Function

        Public Overloads Function Add(ByVal key As String) As UltraListViewGroup
            Return Add(key, key)
        End Function

        Public Sub AddRange(ByVal groups As UltraListViewGroup())
            For Each g As UltraListViewGroup In groups
                MyBase.Add(g)
            Next
        End Sub

        ''' <summary>Orders the groups by their text.</summary>
        Public Sub Sort()
            Dim sorted As List(Of UltraListViewGroup) = Me.OrderBy(Function(g) g.Text, StringComparer.CurrentCulture).ToList()
            ' Only the collection's order changes: the view keeps its groups, with their items in them.
            MyBase.ClearItems()
            For Each g As UltraListViewGroup In sorted
                MyBase.InsertItem(Count, g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraListViewGroup)
            MyBase.InsertItem(index, item)
            mOwner.Groups_Added(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim g As UltraListViewGroup = Me(index)
            MyBase.RemoveItem(index)
            mOwner.Groups_Removed(g)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mOwner.Groups_Cleared()
        End Sub
    End Class

    ''' <summary>Items of the list, by index or key.</summary>
    Public Class UltraListViewItemsCollection
        Implements IEnumerable(Of UltraListViewItem)

        Private ReadOnly mOwner As UltraListView

        Friend Sub New(ByVal owner As UltraListView)
            mOwner = owner
        End Sub

        Private ReadOnly Property Base As ListView.ListViewItemCollection
            Get
                Return mOwner.BaseItems
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Base.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraListViewItem
            Get
                Return DirectCast(Base(index), UltraListViewItem)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraListViewItem
            Get
                Dim i As Integer = Base.IndexOfKey(key)
                If i < 0 Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return DirectCast(Base(i), UltraListViewItem)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Base.ContainsKey(key)
        End Function

        Public Function Add(ByVal key As String, ByVal value As Object) As UltraListViewItem
            Dim it As New UltraListViewItem(key)
            it.Value = value
            Return Add(it)
        End Function

        Public Function Add(ByVal key As String) As UltraListViewItem
            Return Add(New UltraListViewItem(key))
        End Function

        Public Function Add(ByVal item As UltraListViewItem) As UltraListViewItem
            Base.Add(item)
            mOwner.ItemAdded(item)
            Return item
        End Function

        Public Sub AddRange(ByVal items As UltraListViewItem())
            mOwner.BeginUpdate()
            Try
                For Each it As UltraListViewItem In items
                    Add(it)
                Next
            Finally
                mOwner.EndUpdate()
            End Try
        End Sub

        Public Sub Remove(ByVal item As UltraListViewItem)
            Base.Remove(item)
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            Base.RemoveAt(index)
        End Sub

        Public Sub Clear()
            Base.Clear()
        End Sub

        Public Function IndexOf(ByVal item As UltraListViewItem) As Integer
            Return Base.IndexOf(item)
        End Function

        Public Function Contains(ByVal item As UltraListViewItem) As Boolean
            Return Base.Contains(item)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UltraListViewItem) Implements IEnumerable(Of UltraListViewItem).GetEnumerator
            Return Base.Cast(Of UltraListViewItem)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>A fixed list of items (selected or checked ones).</summary>
    Public Class UltraListViewItemList
        Implements IEnumerable(Of UltraListViewItem)

        Private ReadOnly mList As List(Of UltraListViewItem)

        Friend Sub New(ByVal items As IEnumerable(Of UltraListViewItem))
            mList = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraListViewItem
            Get
                Return mList(index)
            End Get
        End Property

        Public Function Contains(ByVal item As UltraListViewItem) As Boolean
            Return mList.Contains(item)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UltraListViewItem) Implements IEnumerable(Of UltraListViewItem).GetEnumerator
            Return mList.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class ViewSettingsDetails
        Friend Owner As UltraListView
        Private mCheckBoxStyle As CheckBoxStyle
        Private mFullRowSelect As Boolean

        Public Property CheckBoxStyle As CheckBoxStyle
            Get
                Return mCheckBoxStyle
            End Get
            Set(ByVal value As CheckBoxStyle)
                mCheckBoxStyle = value
                ' All three check styles turn on the same two-state WinForms check boxes. So here
                ' TriStateCheckBox has no third state, and RadioButton lets several items be
                ' checked at once. In Infragistics, the radio-button style keeps at most one item
                ' checked.
                Owner.CheckBoxes = (value = CheckBoxStyle.CheckBox OrElse value = CheckBoxStyle.TriStateCheckBox OrElse value = CheckBoxStyle.RadioButton)
            End Set
        End Property

        Public Property FullRowSelect As Boolean
            Get
                Return mFullRowSelect
            End Get
            Set(ByVal value As Boolean)
                mFullRowSelect = value
                Owner.FullRowSelect = value
            End Set
        End Property

        ''' <summary>
        ''' Apart from AutoFitColumns, which EndUpdate and ItemAdded use, these settings are only
        ''' stored here. In Infragistics they change how the details view's headers, images and sort
        ''' indicators are drawn.
        ''' </summary>
        Public Property ColumnHeaderStyle As Object
        Public Property AutoFitColumns As AutoFitColumns
        Public Property ImageSize As Size
        Public Property ImageList As ImageList
        Public Property ColumnHeaderAppearance As Appearance
        Public Property ColumnHeaderBorderStyle As UIElementBorderStyle
        Public Property ColumnsShowSortIndicators As Boolean = True
    End Class

    ''' <summary>
    ''' The tiles, thumbnails, icons and list settings are only stored, and no code in this stub
    ''' reads them. In Infragistics they shape the layout and images of those views.
    ''' </summary>
    Public Class ViewSettingsTiles
        Public Property ImageList As ImageList
        Public Property ImageSize As Size
        Public Property Spacing As Size
        Public Property ItemSize As Size
        Public Property MaxLines As Integer
        Public Property SubItemsVisibleByDefault As Boolean
    End Class

    Public Class ViewSettingsThumbnails
        Public Property ImageList As ImageList
        Public Property ImageSize As Size
        Public Property Spacing As Size
    End Class

    Public Class ViewSettingsIcons
        Public Property ImageList As ImageList
        Public Property ImageSize As Size
    End Class

    Public Class ViewSettingsList
        Public Property ImageList As ImageList
        Public Property ImageSize As Size
        Public Property MultiColumn As Boolean = True
    End Class

    Public Class UltraListViewItemSettings
        Friend Owner As UltraListView
        Private mSelectionType As SelectionType
        Private mAllowEdit As DefaultableBoolean
        Private mHideSelection As Boolean = True
        Private mDefaultImage As Image

        Public Property SelectionType As SelectionType
            Get
                Return mSelectionType
            End Get
            Set(ByVal value As SelectionType)
                mSelectionType = value
                ' None and Single both just turn MultiSelect off. With None the user can still
                ' select one item, unlike Infragistics, where SelectionType.None allows no
                ' selection at all.
                Owner.MultiSelect = (value = SelectionType.Extended OrElse value = SelectionType.Default)
            End Set
        End Property

        Public Property AllowEdit As DefaultableBoolean
            Get
                Return mAllowEdit
            End Get
            Set(ByVal value As DefaultableBoolean)
                mAllowEdit = value
                Owner.LabelEdit = (value = DefaultableBoolean.True)
            End Set
        End Property

        Public Property HideSelection As Boolean
            Get
                Return mHideSelection
            End Get
            Set(ByVal value As Boolean)
                mHideSelection = value
                Owner.HideSelection = value
            End Set
        End Property

        Public Property DefaultImage As Image
            Get
                Return mDefaultImage
            End Get
            Set(ByVal value As Image)
                mDefaultImage = value
                Owner.DefaultImageChanged()
            End Set
        End Property

        Public Property Appearance As Appearance
        ''' <summary>
        ''' Appearance, LassoSelectMode and HotTracking are only stored here. In Infragistics they
        ''' colour the items, allow lasso selection with the mouse and highlight the item under the
        ''' pointer.
        ''' </summary>
        Public Property LassoSelectMode As LassoSelectMode
        Public Property HotTracking As Boolean
    End Class

    Public Class GroupHeaderMargins
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class

    ' ---- event args ----

    Public Class ItemSelectionChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal selectedItems As UltraListViewItemList)
            Me.SelectedItems = selectedItems
        End Sub

        Public ReadOnly Property SelectedItems As UltraListViewItemList
    End Class

    Public Class ItemSelectionChangingEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal newSelections As UltraListViewItemList)
            Me.NewSelections = newSelections
        End Sub

        Public ReadOnly Property NewSelections As UltraListViewItemList
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As UltraListViewItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As UltraListViewItem
    End Class

    Public Class ItemDoubleClickEventArgs
        Inherits ItemEventArgs

        Public Sub New(ByVal item As UltraListViewItem)
            MyBase.New(item)
        End Sub
    End Class

    Public Class ItemActivatedEventArgs
        Inherits ItemEventArgs

        Public Sub New(ByVal item As UltraListViewItem)
            MyBase.New(item)
        End Sub
    End Class

    Public Class ItemCheckStateChangedEventArgs
        Inherits ItemEventArgs

        Public Sub New(ByVal item As UltraListViewItem)
            MyBase.New(item)
        End Sub
    End Class

    Public Class ItemCheckStateChangingEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal item As UltraListViewItem, ByVal newValue As CheckState)
            Me.Item = item
            Me.NewValue = newValue
        End Sub

        Public ReadOnly Property Item As UltraListViewItem
        Public ReadOnly Property NewValue As CheckState
    End Class

    ''' <summary>The editor of an item being edited: Value is the text typed.</summary>
    Public Class ListViewItemEditor
        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub

        Public ReadOnly Property Value As Object
    End Class

    Public Class ItemExitingEditModeEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal item As UltraListViewItem, ByVal newValue As Object)
            Me.Item = item
            Me.NewValue = newValue
            Editor = New ListViewItemEditor(newValue)
        End Sub

        Public ReadOnly Property Editor As ListViewItemEditor

        Public ReadOnly Property Item As UltraListViewItem
        Public ReadOnly Property NewValue As Object
        Public Property RestoreOriginalValue As Boolean
    End Class

    Public Class ItemExitedEditModeEventArgs
        Inherits ItemEventArgs

        Public Sub New(ByVal item As UltraListViewItem)
            MyBase.New(item)
        End Sub
    End Class

    Public Delegate Sub ItemSelectionChangedEventHandler(ByVal sender As Object, ByVal e As ItemSelectionChangedEventArgs)
    Public Delegate Sub ItemSelectionChangingEventHandler(ByVal sender As Object, ByVal e As ItemSelectionChangingEventArgs)
    Public Delegate Sub ItemDoubleClickEventHandler(ByVal sender As Object, ByVal e As ItemDoubleClickEventArgs)
    Public Delegate Sub ItemActivatedEventHandler(ByVal sender As Object, ByVal e As ItemActivatedEventArgs)
    Public Delegate Sub ItemCheckStateChangedEventHandler(ByVal sender As Object, ByVal e As ItemCheckStateChangedEventArgs)
    Public Delegate Sub ItemCheckStateChangingEventHandler(ByVal sender As Object, ByVal e As ItemCheckStateChangingEventArgs)
    Public Delegate Sub ItemExitingEditModeEventHandler(ByVal sender As Object, ByVal e As ItemExitingEditModeEventArgs)
    Public Delegate Sub ItemExitedEditModeEventHandler(ByVal sender As Object, ByVal e As ItemExitedEditModeEventArgs)

    ''' <summary>A list view of UltraListViewItems with key-addressed columns.</summary>
    Public Class UltraListView
        Inherits ListView
        Implements ISupportInitialize

        Private ReadOnly mItems As UltraListViewItemsCollection
        Private ReadOnly mColumns As UltraListViewSubItemColumnsCollection
        Private ReadOnly mGroups As UltraListViewGroupsCollection
        Private ReadOnly mMainColumn As New UltraListViewMainColumn()
        Private ReadOnly mDetails As New ViewSettingsDetails()
        Private ReadOnly mItemSettings As New UltraListViewItemSettings()
        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mImages As New Dictionary(Of Object, String)
        Private mStyle As UltraListViewStyle = UltraListViewStyle.Details
        Private mBorderStyle As UIElementBorderStyle
        Private mUpdateDepth As Integer
        Private mLastSelection As New List(Of UltraListViewItem)
        Private mRevertingSelection As Boolean
        Private mSelectionPending As Boolean

        Public Event ItemSelectionChanged As ItemSelectionChangedEventHandler
        Public Event ItemSelectionChanging As ItemSelectionChangingEventHandler
        Public Event ItemDoubleClick As ItemDoubleClickEventHandler
        Public Shadows Event ItemActivated As ItemActivatedEventHandler
        Public Event ItemCheckStateChanged As ItemCheckStateChangedEventHandler
        Public Event ItemCheckStateChanging As ItemCheckStateChangingEventHandler
        Public Event ItemExitingEditMode As ItemExitingEditModeEventHandler
        Public Event ItemExitedEditMode As ItemExitedEditModeEventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mItems = New UltraListViewItemsCollection(Me)
            mColumns = New UltraListViewSubItemColumnsCollection(Me)
            mGroups = New UltraListViewGroupsCollection(Me)
            mMainColumn.Owner = Me
            mDetails.Owner = Me
            mItemSettings.Owner = Me
            mAppearance = New AppearanceHolder(Me)
            MyBase.View = System.Windows.Forms.View.Details
            FullRowSelect = True
            HideSelection = True
            ShowGroups = False
            RebuildColumns()
        End Sub

        Friend ReadOnly Property BaseItems As ListView.ListViewItemCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public Shadows ReadOnly Property Items As UltraListViewItemsCollection
            Get
                Return mItems
            End Get
        End Property

        Public ReadOnly Property SubItemColumns As UltraListViewSubItemColumnsCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property MainColumn As UltraListViewMainColumn
            Get
                Return mMainColumn
            End Get
        End Property

        Public Shadows ReadOnly Property Groups As UltraListViewGroupsCollection
            Get
                Return mGroups
            End Get
        End Property

        Public ReadOnly Property ViewSettingsDetails As ViewSettingsDetails
            Get
                Return mDetails
            End Get
        End Property

        Public ReadOnly Property ItemSettings As UltraListViewItemSettings
            Get
                Return mItemSettings
            End Get
        End Property

        Public ReadOnly Property ViewSettingsTiles As New ViewSettingsTiles()
        Public ReadOnly Property ViewSettingsThumbnails As New ViewSettingsThumbnails()
        Public ReadOnly Property ViewSettingsIcons As New ViewSettingsIcons()
        Public ReadOnly Property ViewSettingsList As New ViewSettingsList()
        ''' <summary>
        ''' GroupHeaderMargins, ScrollBarLook, UseOsThemes, UseAppStyling and TextRenderingMode are
        ''' only stored, and the WinForms list draws itself as usual. In Infragistics these values
        ''' change how the control is drawn.
        ''' </summary>
        Public ReadOnly Property GroupHeaderMargins As New GroupHeaderMargins()
        Public ReadOnly Property ScrollBarLook As New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode

        Public Property Appearance As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Public Shadows Property BorderStyle As UIElementBorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As UIElementBorderStyle)
                mBorderStyle = value
                MyBase.BorderStyle = If(value = UIElementBorderStyle.None, System.Windows.Forms.BorderStyle.None,
                                        If(value = UIElementBorderStyle.Solid, System.Windows.Forms.BorderStyle.FixedSingle, System.Windows.Forms.BorderStyle.Fixed3D))
            End Set
        End Property

        Public Shadows Property View As UltraListViewStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As UltraListViewStyle)
                mStyle = value
                Select Case value
                    Case UltraListViewStyle.List
                        MyBase.View = System.Windows.Forms.View.List
                    ' Thumbnails is shown as WinForms large icons, the same as Icons, and Tiles as
                    ' WinForms tiles. The view settings objects for those views are not read,
                    ' whereas Infragistics lays each view out with its own settings.
                    Case UltraListViewStyle.Icons, UltraListViewStyle.Thumbnails
                        MyBase.View = System.Windows.Forms.View.LargeIcon
                    Case UltraListViewStyle.Tiles
                        MyBase.View = System.Windows.Forms.View.Tile
                    Case Else
                        MyBase.View = System.Windows.Forms.View.Details
                End Select
            End Set
        End Property

        Public ReadOnly Property IsUpdating As Boolean
            Get
                Return mUpdateDepth > 0
            End Get
        End Property

        Public Shadows Sub BeginUpdate()
            mUpdateDepth += 1
            MyBase.BeginUpdate()
        End Sub

        Public Shadows Sub EndUpdate()
            If mUpdateDepth > 0 Then mUpdateDepth -= 1
            MyBase.EndUpdate()
            If mUpdateDepth = 0 Then AutoFit()
        End Sub

        Public Shadows ReadOnly Property SelectedItems As UltraListViewItemList
            Get
                Return New UltraListViewItemList(MyBase.SelectedItems.Cast(Of UltraListViewItem)())
            End Get
        End Property

        Public Shadows ReadOnly Property CheckedItems As UltraListViewItemList
            Get
                Return New UltraListViewItemList(MyBase.Items.Cast(Of UltraListViewItem)().Where(Function(i) i.Checked))
            End Get
        End Property

        Public Property ActiveItem As UltraListViewItem
            Get
                Return TryCast(FocusedItem, UltraListViewItem)
            End Get
            Set(ByVal value As UltraListViewItem)
                FocusedItem = value
            End Set
        End Property

        Public Function ItemFromPoint(ByVal p As Point) As UltraListViewItem
            Return TryCast(GetItemAt(p.X, p.Y), UltraListViewItem)
        End Function

        Public Function ItemFromPoint(ByVal x As Integer, ByVal y As Integer) As UltraListViewItem
            Return TryCast(GetItemAt(x, y), UltraListViewItem)
        End Function

        Public Function PerformAction(ByVal action As UltraListViewAction) As Boolean
            Dim it As UltraListViewItem = If(ActiveItem, SelectedItems.FirstOrDefault())
            Select Case action
                Case UltraListViewAction.BeginEdit
                    If it Is Nothing Then Return False
                    LabelEdit = True
                    it.BeginEdit()
                    Return True
                Case UltraListViewAction.SelectNextItem, UltraListViewAction.SelectPreviousItem
                    If MyBase.Items.Count = 0 Then Return False
                    Dim i As Integer = If(it Is Nothing, -1, it.Index) + If(action = UltraListViewAction.SelectNextItem, 1, -1)
                    If i < 0 OrElse i >= MyBase.Items.Count Then Return False
                    SelectedIndices.Clear()
                    MyBase.Items(i).Selected = True
                    MyBase.Items(i).Focused = True
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ' ---- columns, groups, images ----

        Friend Function VisibleSubItemColumns() As List(Of UltraListViewSubItemColumn)
            Dim cols As List(Of UltraListViewSubItemColumn) = mColumns.Where(Function(c) c.VisibleInDetailsView <> DefaultableBoolean.False).ToList()
            Return cols.Select(Function(c, i) New With {.C = c, .I = i}) _
                       .OrderBy(Function(x) If(x.C.VisiblePositionInDetailsView >= 0, x.C.VisiblePositionInDetailsView, 1000 + x.I)) _
                       .Select(Function(x) x.C).ToList()
        End Function

        Friend Sub RebuildColumns()
            If mColumns Is Nothing Then Return
            BeginUpdateInternal()
            Try
                Columns.Clear()
                Columns.Add(mMainColumn.Key, If(mMainColumn.Text, String.Empty), mMainColumn.Width)
                For Each c As UltraListViewSubItemColumn In VisibleSubItemColumns()
                    Columns.Add(c.Key, If(c.Text, String.Empty), c.Width)
                Next
                For Each it As UltraListViewItem In MyBase.Items
                    it.ShowSubItems()
                Next
            Finally
                EndUpdateInternal()
            End Try
        End Sub

        Private Sub BeginUpdateInternal()
            MyBase.BeginUpdate()
        End Sub

        Private Sub EndUpdateInternal()
            MyBase.EndUpdate()
        End Sub

        Private Sub AutoFit()
            Select Case mDetails.AutoFitColumns
                Case AutoFitColumns.ResizeAllColumns, AutoFitColumns.ContentAndHeaderWidth, AutoFitColumns.HeaderAndItems
                    If MyBase.View = System.Windows.Forms.View.Details AndAlso Columns.Count > 0 AndAlso MyBase.Items.Count > 0 Then
                        AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                        ' No column narrower than its header; ResizeAllColumns shares the visible width out in proportion.
                        Dim total As Integer = 0
                        For Each ch As ColumnHeader In Columns
                            ch.Width = Math.Max(ch.Width, TextRenderer.MeasureText(ch.Text, Font).Width + 12)
                            total += ch.Width
                        Next
                        If mDetails.AutoFitColumns = AutoFitColumns.ResizeAllColumns AndAlso ClientSize.Width > total Then
                            For Each ch As ColumnHeader In Columns
                                ch.Width = ch.Width * (ClientSize.Width - 4) \ total
                            Next
                        End If
                    End If
            End Select
        End Sub

        Friend Sub Groups_Added(ByVal g As UltraListViewGroup)
            MyBase.Groups.Add(g.Group)
            ShowGroups = True
        End Sub

        Friend Sub Groups_Removed(ByVal g As UltraListViewGroup)
            MyBase.Groups.Remove(g.Group)
            ShowGroups = MyBase.Groups.Count > 0
        End Sub

        Friend Sub Groups_Cleared()
            MyBase.Groups.Clear()
            ShowGroups = False
        End Sub

        Friend Function ImageKeyFor(ByVal image As Object) As String
            Dim img As Image = Nothing
            If TypeOf image Is Image Then img = DirectCast(image, Image)
            If TypeOf image Is Icon Then img = DirectCast(image, Icon).ToBitmap()
            If img Is Nothing Then Return If(TypeOf image Is String, CStr(image), Nothing)
            Dim key As String = Nothing
            If mImages.TryGetValue(image, key) Then Return key
            If SmallImageList Is Nothing Then
                SmallImageList = New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
                LargeImageList = New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(32, 32)}
            End If
            key = "img" & mImages.Count
            SmallImageList.Images.Add(key, img)
            LargeImageList.Images.Add(key, img)
            mImages(image) = key
            Return key
        End Function

        Friend Sub DefaultImageChanged()
            For Each it As UltraListViewItem In MyBase.Items
                ApplyDefaultImage(it)
            Next
        End Sub

        Private Sub ApplyDefaultImage(ByVal it As UltraListViewItem)
            If mItemSettings.DefaultImage Is Nothing OrElse Not String.IsNullOrEmpty(it.ImageKey) Then Return
            Dim k As String = ImageKeyFor(mItemSettings.DefaultImage)
            If k IsNot Nothing Then it.ImageKey = k
        End Sub

        Friend Sub ItemAdded(ByVal it As UltraListViewItem)
            it.ShowSubItems()
            it.ApplyAppearance()
            If it.Group IsNot Nothing Then it.Group = it.Group
            ApplyDefaultImage(it)
            If mUpdateDepth = 0 Then AutoFit()
        End Sub

        ' ---- events from the WinForms list ----

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If mRevertingSelection OrElse mSelectionPending Then Return
            ' Selection changes come one item at a time: report them once the list has settled.
            If IsHandleCreated Then
                mSelectionPending = True
                BeginInvoke(New MethodInvoker(AddressOf SelectionSettled))
            Else
                SelectionSettled()
            End If
        End Sub

        Private Sub SelectionSettled()
            mSelectionPending = False
            Dim now As List(Of UltraListViewItem) = MyBase.SelectedItems.Cast(Of UltraListViewItem)().ToList()
            If now.SequenceEqual(mLastSelection) Then Return
            Dim changing As New ItemSelectionChangingEventArgs(New UltraListViewItemList(now))
            RaiseEvent ItemSelectionChanging(Me, changing)
            If changing.Cancel Then
                mRevertingSelection = True
                Try
                    For Each it As ListViewItem In MyBase.Items
                        it.Selected = mLastSelection.Contains(TryCast(it, UltraListViewItem))
                    Next
                Finally
                    mRevertingSelection = False
                End Try
                Return
            End If
            mLastSelection = now
            RaiseEvent ItemSelectionChanged(Me, New ItemSelectionChangedEventArgs(New UltraListViewItemList(now)))
        End Sub

        Protected Overrides Sub OnItemSelectionChanged(ByVal e As ListViewItemSelectionChangedEventArgs)
            MyBase.OnItemSelectionChanged(e)
            Dim it As UltraListViewItem = TryCast(e.Item, UltraListViewItem)
            If it IsNot Nothing Then it.ShowSelected()
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim it As UltraListViewItem = TryCast(GetItemAt(e.X, e.Y), UltraListViewItem)
            If it IsNot Nothing Then RaiseEvent ItemDoubleClick(Me, New ItemDoubleClickEventArgs(it))
        End Sub

        Protected Overrides Sub OnItemActivate(ByVal e As EventArgs)
            MyBase.OnItemActivate(e)
            Dim it As UltraListViewItem = TryCast(FocusedItem, UltraListViewItem)
            If it Is Nothing AndAlso MyBase.SelectedItems.Count > 0 Then it = TryCast(MyBase.SelectedItems(0), UltraListViewItem)
            If it IsNot Nothing Then RaiseEvent ItemActivated(Me, New ItemActivatedEventArgs(it))
        End Sub

        Protected Overrides Sub OnItemCheck(ByVal e As ItemCheckEventArgs)
            MyBase.OnItemCheck(e)
            Dim it As UltraListViewItem = TryCast(MyBase.Items(e.Index), UltraListViewItem)
            If it Is Nothing Then Return
            If Not it.Enabled Then
                e.NewValue = e.CurrentValue
                Return
            End If
            Dim args As New ItemCheckStateChangingEventArgs(it, e.NewValue)
            RaiseEvent ItemCheckStateChanging(Me, args)
            If args.Cancel Then e.NewValue = e.CurrentValue
        End Sub

        Protected Overrides Sub OnItemChecked(ByVal e As ItemCheckedEventArgs)
            MyBase.OnItemChecked(e)
            Dim it As UltraListViewItem = TryCast(e.Item, UltraListViewItem)
            If it IsNot Nothing Then RaiseEvent ItemCheckStateChanged(Me, New ItemCheckStateChangedEventArgs(it))
        End Sub

        Protected Overrides Sub OnAfterLabelEdit(ByVal e As LabelEditEventArgs)
            MyBase.OnAfterLabelEdit(e)
            Dim it As UltraListViewItem = TryCast(MyBase.Items(e.Item), UltraListViewItem)
            If it Is Nothing OrElse e.Label Is Nothing Then Return
            Dim exiting As New ItemExitingEditModeEventArgs(it, e.Label)
            RaiseEvent ItemExitingEditMode(Me, exiting)
            If exiting.Cancel OrElse exiting.RestoreOriginalValue Then
                e.CancelEdit = True
                Return
            End If
            it.Value = e.Label
            e.CancelEdit = True
            RaiseEvent ItemExitedEditMode(Me, New ItemExitedEditModeEventArgs(it))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RebuildColumns()
            EndUpdate()
            mAppearance.Apply()
        End Sub
    End Class

End Namespace
