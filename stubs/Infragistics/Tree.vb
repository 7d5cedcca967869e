' Stand-in for Infragistics.Win.UltraWinTree (outside code): UltraTree on the WinForms TreeView with
' UltraTreeNode nodes (key, text, tag, check state, left images, cells of a column set). Choosing a node
' raises AfterSelect with the new selection; checking raises AfterCheck; label edits AfterLabelEdit.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTree

    Public Enum NodeStyle
        [Default] = 0
        Standard
        CheckBox
        CheckBoxTriState
        OptionButton
        Synchronized
    End Enum

    Public Enum SelectType
        [Default] = 0
        None
        [Single]
        SingleAutoDrag
        Extended
        ExtendedAutoDrag
    End Enum

    Public Enum ExpandAllType
        Always = 0
        OnlyNodesWithChildren
    End Enum

    Public Enum NodeLayoutLabelStyle
        [Default] = 0
        Separate
        SingleLine
        Hidden
    End Enum

    Public Enum UltraTreeDisplayStyle
        [Default] = 0
        Standard
        WindowsVista
    End Enum

    Public Enum ViewStyle
        [Default] = 0
        Standard
        Grid
        FreeForm
        OutlookExpress
        Office2007
    End Enum

    Public Enum NodeConnectorStyle
        [Default] = 0
        None
        Dotted
        Solid
        Dashed
        Inset
    End Enum

    Public Enum HideExpansionIndicators
        [Default] = 0
        None
        Always
        Never
    End Enum

    Public Enum SortType
        [Default] = 0
        None
        Ascending
        Descending
    End Enum

    Public Enum ShowExpansionIndicator
        [Default] = 0
        Always
        Never
        CheckOnExpand
        CheckOnDisplay
    End Enum

    ''' <summary>Settings of the tree or of one node; NodeStyle CheckBox gives check boxes.</summary>
    Public Class [Override]
        Friend Owner As UltraTree
        Private mNodeStyle As NodeStyle
        Private WithEvents mNodeAppearance As Appearance
        Friend Node As UltraTreeNode

        Public Property NodeStyle As NodeStyle
            Get
                Return mNodeStyle
            End Get
            Set(ByVal value As NodeStyle)
                mNodeStyle = value
                Dim t As UltraTree = If(Owner, If(Node Is Nothing, Nothing, Node.Tree))
                ' The WinForms tree has one check-box switch for the whole control, so once the
                ' tree or any node asks for CheckBox or CheckBoxTriState, every node gets a box,
                ' and nothing here turns the boxes off again. UltraTree shows a check box only on
                ' nodes whose resolved NodeStyle asks for one. OptionButton and Synchronized do
                ' nothing in this stub.
                If t IsNot Nothing AndAlso (value = NodeStyle.CheckBox OrElse value = NodeStyle.CheckBoxTriState) Then t.CheckBoxes = True
            End Set
        End Property

        Public Property NodeAppearance As Appearance
            Get
                If mNodeAppearance Is Nothing Then mNodeAppearance = New Appearance()
                Return mNodeAppearance
            End Get
            Set(ByVal value As Appearance)
                mNodeAppearance = value
                ApplyAppearance()
            End Set
        End Property

        Public Property ColumnSet As UltraTreeColumnSet
        ''' <summary>
        ''' Sort, SelectionType, ShowExpansionIndicator, HotTracking, ItemHeight, BorderStyleNode
        ''' and the selected, hot-tracking, expanded and active node appearances are only stored in
        ''' this stub and change nothing in the tree, unlike UltraTree, which sorts, selects and
        ''' draws nodes by them.
        ''' </summary>
        Public Property SelectionType As SelectType
        Public Property Sort As SortType
        Public Property ShowExpansionIndicator As ShowExpansionIndicator
        Public Property SelectedNodeAppearance As Appearance
        Public Property HotTrackingNodeAppearance As Appearance
        Public Property ExpandedNodeAppearance As Appearance
        Public Property ActiveNodeAppearance As Appearance
        Public Property HotTracking As DefaultableBoolean
        Public Property LabelEdit As DefaultableBoolean
        Public Property ItemHeight As Integer
        Public Property BorderStyleNode As UIElementBorderStyle

        Private Sub mNodeAppearance_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mNodeAppearance.Changed
            ApplyAppearance()
        End Sub

        ''' <summary>
        ''' Only ForeColor, BackColor and the font of NodeAppearance reach the node in this stub.
        ''' Other settings, such as an image or text alignment, are ignored, unlike UltraTree, which
        ''' draws with the whole appearance.
        ''' </summary>
        Private Sub ApplyAppearance()
            If Node Is Nothing OrElse mNodeAppearance Is Nothing Then Return
            If Not mNodeAppearance.ForeColor.IsEmpty Then Node.ForeColor = mNodeAppearance.ForeColor
            If Not mNodeAppearance.BackColor.IsEmpty Then Node.BackColor = mNodeAppearance.BackColor
            If mNodeAppearance.FontData.ShouldSerialize Then
                Dim baseFont As Font = If(Node.TreeView Is Nothing, Control.DefaultFont, Node.TreeView.Font)
                Node.NodeFont = mNodeAppearance.FontData.ToFont(baseFont)
            End If
        End Sub
    End Class

    Public Class UltraTreeNodeColumn
        Public Sub New(ByVal key As String)
            Me.Key = key
            Text = key
        End Sub

        Public Property Key As String
        Public Property Text As String
        Public Property DataType As Type
        Public Property Visible As Boolean = True
        Public Property Tag As Object
    End Class

    Public Class UltraTreeNodeColumnsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTreeNodeColumn)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTreeNodeColumn
            Get
                For Each c As UltraTreeNodeColumn In Me
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraTreeNodeColumn
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Overloads Function Add(ByVal key As String) As UltraTreeNodeColumn
            Dim c As New UltraTreeNodeColumn(key)
            MyBase.Add(c)
            Return c
        End Function

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    ''' <summary>The columns whose cells a node shows (joined into its label here).</summary>
    Public Class UltraTreeColumnSet
        Public Property Key As String
        Public Property LabelStyle As NodeLayoutLabelStyle
        Public ReadOnly Property Columns As New UltraTreeNodeColumnsCollection()
        Public Property Tag As Object
    End Class

    Public Class UltraTreeColumnSetsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTreeColumnSet)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTreeColumnSet
            Get
                For Each c As UltraTreeColumnSet In Me
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraTreeColumnSet
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Overloads Function Add(ByVal key As String) As UltraTreeColumnSet
            Dim c As New UltraTreeColumnSet With {.Key = key}
            MyBase.Add(c)
            Return c
        End Function

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Class UltraTreeColumnSettings
        Public ReadOnly Property ColumnSets As New UltraTreeColumnSetsCollection()
        Public Property RootColumnSet As UltraTreeColumnSet
        Public Property LabelStyle As NodeLayoutLabelStyle
        Public Property AutoFitColumns As Integer
    End Class

    ''' <summary>The value of one column of a node.</summary>
    Public Class UltraTreeNodeCell
        Private ReadOnly mNode As UltraTreeNode
        Private mValue As Object

        Friend Sub New(ByVal node As UltraTreeNode, ByVal key As String)
            mNode = node
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
                mNode.ShowCells()
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                If mValue Is Nothing OrElse mValue Is DBNull.Value Then Return String.Empty
                Return mValue.ToString()
            End Get
        End Property

        Public Property Appearance As Appearance
    End Class

    Public Class UltraTreeNodeCellsCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, UltraTreeNodeCell)

        Private ReadOnly mNode As UltraTreeNode

        Friend Sub New(ByVal node As UltraTreeNode)
            MyBase.New(StringComparer.OrdinalIgnoreCase)
            mNode = node
        End Sub

        Protected Overrides Function GetKeyForItem(ByVal item As UltraTreeNodeCell) As String
            Return item.Key
        End Function

        ''' <summary>The cell of a column (made on first use).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTreeNodeCell
            Get
                If Not Contains(key) Then Add(New UltraTreeNodeCell(mNode, key))
                Return MyBase.Item(key)
            End Get
        End Property
    End Class

    ''' <summary>A tree node with a key (Name), check state, images and cells.</summary>
    Public Class UltraTreeNode
        Inherits TreeNode

        Private mNodes As TreeNodesCollection
        Private ReadOnly mOverride As New [Override]()
        Private mCells As UltraTreeNodeCellsCollection
        Private mLeftImages As LeftImagesCollection
        Private mEnabled As Boolean = True

        Public Sub New()
            mOverride.Node = Me
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            MyBase.New(text)
            Name = key
            mOverride.Node = Me
        End Sub

        Public Sub New(ByVal key As String)
            Me.New(key, key)
        End Sub

        Public Property Key As String
            Get
                Return Name
            End Get
            Set(ByVal value As String)
                Name = value
            End Set
        End Property

        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
            Get
                If mNodes Is Nothing Then mNodes = New TreeNodesCollection(MyBase.Nodes)
                Return mNodes
            End Get
        End Property

        Public ReadOnly Property HasNodes As Boolean
            Get
                Return MyBase.Nodes.Count > 0
            End Get
        End Property

        Public Shadows ReadOnly Property Parent As UltraTreeNode
            Get
                Return TryCast(MyBase.Parent, UltraTreeNode)
            End Get
        End Property

        Public ReadOnly Property Control As UltraTree
            Get
                Return TryCast(TreeView, UltraTree)
            End Get
        End Property

        Friend ReadOnly Property Tree As UltraTree
            Get
                Return TryCast(TreeView, UltraTree)
            End Get
        End Property

        Public ReadOnly Property [Override] As [Override]
            Get
                Return mOverride
            End Get
        End Property

        Public ReadOnly Property Cells As UltraTreeNodeCellsCollection
            Get
                If mCells Is Nothing Then mCells = New UltraTreeNodeCellsCollection(Me)
                Return mCells
            End Get
        End Property

        Public ReadOnly Property LeftImages As LeftImagesCollection
            Get
                If mLeftImages Is Nothing Then mLeftImages = New LeftImagesCollection(Me)
                Return mLeftImages
            End Get
        End Property

        ''' <summary>
        ''' The getter gives only Checked or Unchecked, and the setter turns Indeterminate into
        ''' Checked, because the WinForms node has no third state. UltraTree keeps Indeterminate for
        ''' CheckBoxTriState nodes. Setting any state here also turns on check boxes for every node
        ''' of the tree.
        ''' </summary>
        Public Property CheckedState As CheckState
            Get
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(ByVal value As CheckState)
                If Tree IsNot Nothing Then Tree.CheckBoxes = True
                Checked = (value <> CheckState.Unchecked)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                ForeColor = If(value, Color.Empty, SystemColors.GrayText)
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return TreeView IsNot Nothing AndAlso TreeView.SelectedNode Is Me
            End Get
            Set(ByVal value As Boolean)
                If TreeView Is Nothing Then Return
                If value Then
                    TreeView.SelectedNode = Me
                ElseIf TreeView.SelectedNode Is Me Then
                    TreeView.SelectedNode = Nothing
                End If
            End Set
        End Property

        ''' <summary>Starts editing the label (as the user would by clicking it).</summary>
        Public Shadows Sub BeginEdit()
            Dim t As UltraTree = Tree
            If t Is Nothing Then Return
            t.LabelEdit = True
            t.EditRequested = True
            MyBase.BeginEdit()
        End Sub

        Public Sub BringIntoView()
            EnsureVisible()
        End Sub

        ''' <summary>Moves the node (with its children) to the end of another node collection.</summary>
        Public Sub Reposition(ByVal nodes As TreeNodesCollection)
            If nodes Is Nothing Then Return
            Remove()
            nodes.Add(Me)
        End Sub

        Public Sub BringIntoView(ByVal includeChildren As Boolean)
            ' includeChildren is ignored and only the node itself is scrolled into view, whereas
            ' UltraTree given True also tries to bring the node's children into view.
            EnsureVisible()
        End Sub

        ''' <summary>Shows the cells of the node's column set (or the tree's root set) as its label.</summary>
        Friend Sub ShowCells()
            If mCells Is Nothing Then Return
            Dim cs As UltraTreeColumnSet = mOverride.ColumnSet
            If cs Is Nothing AndAlso Tree IsNot Nothing Then cs = Tree.ColumnSettings.RootColumnSet
            Dim parts As New List(Of String)
            If cs IsNot Nothing Then
                For Each c As UltraTreeNodeColumn In cs.Columns
                    ' A first column named ID only identifies the node; the other cells make its label.
                    If c Is cs.Columns(0) AndAlso cs.Columns.Count > 1 AndAlso c.Key.Equals("ID", StringComparison.OrdinalIgnoreCase) Then Continue For
                    If mCells.Contains(c.Key) AndAlso c.Visible Then
                        Dim t As String = mCells(c.Key).Text
                        If t <> "" Then parts.Add(t)
                    End If
                Next
            Else
                For Each cell As UltraTreeNodeCell In mCells
                    If cell.Text <> "" Then parts.Add(cell.Text)
                Next
            End If
            If parts.Count > 0 Then Text = String.Join(" - ", parts)
        End Sub
    End Class

    ''' <summary>Images shown left of a node's text (the first one becomes the node image).</summary>
    Public Class LeftImagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)

        Private ReadOnly mNode As UltraTreeNode

        Friend Sub New(ByVal node As UltraTreeNode)
            mNode = node
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Object)
            MyBase.InsertItem(index, item)
            Show()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Show()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            Show()
        End Sub

        Friend Sub Show()
            Dim t As UltraTree = mNode.Tree
            If t Is Nothing Then Return
            If Count = 0 Then
                mNode.ImageKey = UltraTree.BlankImageKey
                mNode.SelectedImageKey = UltraTree.BlankImageKey
                Return
            End If
            Dim key As String = t.ImageKeyFor(Me(0))
            If key Is Nothing Then Return
            mNode.ImageKey = key
            mNode.SelectedImageKey = key
        End Sub
    End Class

    ''' <summary>Child nodes (of the tree or of a node) as UltraTreeNodes.</summary>
    Public Class TreeNodesCollection
        Implements IEnumerable(Of UltraTreeNode)

        Private ReadOnly mNodes As TreeNodeCollection

        Friend Sub New(ByVal nodes As TreeNodeCollection)
            mNodes = nodes
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mNodes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTreeNode
            Get
                Return DirectCast(mNodes(index), UltraTreeNode)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraTreeNode
            Get
                Dim i As Integer = mNodes.IndexOfKey(key)
                If i < 0 Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return DirectCast(mNodes(i), UltraTreeNode)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return mNodes.ContainsKey(key)
        End Function

        Public Function Add(ByVal key As String, ByVal text As String) As UltraTreeNode
            Return Add(New UltraTreeNode(key, text))
        End Function

        Public Function Add(ByVal text As String) As UltraTreeNode
            Return Add(New UltraTreeNode(Nothing, text))
        End Function

        Public Function Add() As UltraTreeNode
            Return Add(New UltraTreeNode())
        End Function

        Public Function Add(ByVal node As UltraTreeNode) As UltraTreeNode
            ' Repeated or empty keys are accepted, since the WinForms collection allows repeated
            ' names, and Item(key) and GetNodeByKey then return the first match. UltraTree throws
            ' when a key already exists in the tree.
            mNodes.Add(node)
            AfterAdd(node)
            Return node
        End Function

        Public Sub AddRange(ByVal nodes As UltraTreeNode())
            For Each n As UltraTreeNode In nodes
                Add(n)
            Next
        End Sub

        Public Function Insert(ByVal index As Integer, ByVal key As String, ByVal text As String) As UltraTreeNode
            Dim n As New UltraTreeNode(key, text)
            mNodes.Insert(index, n)
            AfterAdd(n)
            Return n
        End Function

        Private Shared Sub AfterAdd(ByVal n As UltraTreeNode)
            Dim t As UltraTree = n.Tree
            If t Is Nothing Then Return
            n.LeftImages.Show()
            If n.Override.NodeStyle = NodeStyle.CheckBox OrElse n.Override.NodeStyle = NodeStyle.CheckBoxTriState Then t.CheckBoxes = True
            n.ShowCells()
            For Each c As UltraTreeNode In n.Nodes
                AfterAdd(c)
            Next
        End Sub

        Public Sub Remove(ByVal node As UltraTreeNode)
            mNodes.Remove(node)
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            mNodes.RemoveAt(index)
        End Sub

        Public Sub Clear()
            mNodes.Clear()
        End Sub

        Public Function IndexOf(ByVal node As UltraTreeNode) As Integer
            Return mNodes.IndexOf(node)
        End Function

        Public Function Contains(ByVal node As UltraTreeNode) As Boolean
            Return mNodes.Contains(node)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UltraTreeNode) Implements IEnumerable(Of UltraTreeNode).GetEnumerator
            Return mNodes.Cast(Of UltraTreeNode)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>The selected nodes (the WinForms tree selects one at a time).</summary>
    Public Class SelectedNodesCollection
        Implements IEnumerable(Of UltraTreeNode)

        Private ReadOnly mList As New List(Of UltraTreeNode)

        Friend Sub New(ByVal nodes As IEnumerable(Of UltraTreeNode))
            mList.AddRange(nodes)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTreeNode
            Get
                Return mList(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of UltraTreeNode) Implements IEnumerable(Of UltraTreeNode).GetEnumerator
            Return mList.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class SelectEventArgs
        Inherits EventArgs

        Public Sub New(ByVal newSelections As SelectedNodesCollection)
            Me.NewSelections = newSelections
        End Sub

        Public ReadOnly Property NewSelections As SelectedNodesCollection
    End Class

    Public Class BeforeSelectEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal newSelections As SelectedNodesCollection)
            Me.NewSelections = newSelections
        End Sub

        Public ReadOnly Property NewSelections As SelectedNodesCollection
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs

        Public Sub New(ByVal node As UltraTreeNode)
            Me.TreeNode = node
        End Sub

        Public ReadOnly Property TreeNode As UltraTreeNode
    End Class

    Public Class CancelableNodeEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal node As UltraTreeNode)
            Me.TreeNode = node
        End Sub

        Public ReadOnly Property TreeNode As UltraTreeNode
    End Class

    Public Delegate Sub AfterNodeSelectEventHandler(ByVal sender As Object, ByVal e As SelectEventArgs)
    Public Delegate Sub BeforeNodeSelectEventHandler(ByVal sender As Object, ByVal e As BeforeSelectEventArgs)
    Public Delegate Sub AfterNodeChangedEventHandler(ByVal sender As Object, ByVal e As NodeEventArgs)
    Public Delegate Sub BeforeNodeChangedEventHandler(ByVal sender As Object, ByVal e As CancelableNodeEventArgs)

    ''' <summary>A tree of UltraTreeNodes on the WinForms TreeView.</summary>
    Public Class UltraTree
        Inherits TreeView
        Implements ISupportInitialize

        Friend Const BlankImageKey As String = "__blank__"

        Private ReadOnly mNodes As TreeNodesCollection
        Private mOverride As New [Override]()
        Private ReadOnly mColumnSettings As New UltraTreeColumnSettings()
        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mImages As New Dictionary(Of Object, String)
        Private mBorderStyle As UIElementBorderStyle

        Public Shadows Event AfterSelect As AfterNodeSelectEventHandler
        Public Shadows Event BeforeSelect As BeforeNodeSelectEventHandler
        Public Shadows Event AfterCheck As AfterNodeChangedEventHandler
        Public Shadows Event AfterLabelEdit As AfterNodeChangedEventHandler
        Public Shadows Event AfterExpand As AfterNodeChangedEventHandler
        Public Shadows Event AfterCollapse As AfterNodeChangedEventHandler
        Public Shadows Event BeforeExpand As BeforeNodeChangedEventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mNodes = New TreeNodesCollection(MyBase.Nodes)
            mOverride.Owner = Me
            mAppearance = New AppearanceHolder(Me)
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
            Get
                Return mNodes
            End Get
        End Property

        Public Property [Override] As [Override]
            Get
                Return mOverride
            End Get
            Set(ByVal value As [Override])
                If value Is Nothing Then value = New [Override]()
                mOverride = value
                value.Owner = Me
                value.NodeStyle = value.NodeStyle
            End Set
        End Property

        Public ReadOnly Property ColumnSettings As UltraTreeColumnSettings
            Get
                Return mColumnSettings
            End Get
        End Property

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

        ''' <summary>
        ''' DisplayStyle, ViewStyle, NodeConnectorStyle, NodeConnectorColor, ImageTransparentColor,
        ''' UseOsThemes, UseAppStyling and TextRenderingMode are only stored and change nothing
        ''' drawn in this stub, unlike UltraTree, where they set its look.
        ''' </summary>
        Public Property DisplayStyle As UltraTreeDisplayStyle
        Public Property ViewStyle As ViewStyle
        Public Property NodeConnectorStyle As NodeConnectorStyle
        Public Property NodeConnectorColor As Color
        Public Property ImageTransparentColor As Color
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode

        Public Property HideExpansionIndicators As HideExpansionIndicators
            Get
                Return If(ShowPlusMinus, HideExpansionIndicators.Never, HideExpansionIndicators.Always)
            End Get
            Set(ByVal value As HideExpansionIndicators)
                ShowPlusMinus = (value <> HideExpansionIndicators.Always)
            End Set
        End Property

        ''' <summary>
        ''' This holds at most the one WinForms selected node, whatever SelectionType says, and each
        ''' read builds a new snapshot. UltraTree with extended selection can hold many nodes.
        ''' </summary>
        Public ReadOnly Property SelectedNodes As SelectedNodesCollection
            Get
                Dim n As UltraTreeNode = TryCast(SelectedNode, UltraTreeNode)
                Return New SelectedNodesCollection(If(n Is Nothing, New UltraTreeNode() {}, New UltraTreeNode() {n}))
            End Get
        End Property

        Public Property ActiveNode As UltraTreeNode
            Get
                Return TryCast(SelectedNode, UltraTreeNode)
            End Get
            Set(ByVal value As UltraTreeNode)
                ' The active node is the selected node in this stub, so setting ActiveNode also
                ' selects that node and raises the select events. UltraTree keeps the active node
                ' and the selection apart.
                SelectedNode = value
            End Set
        End Property

        Public Function GetNodeFromPoint(ByVal p As Point) As UltraTreeNode
            Return TryCast(GetNodeAt(p), UltraTreeNode)
        End Function

        Public Function GetNodeFromPoint(ByVal x As Integer, ByVal y As Integer) As UltraTreeNode
            Return TryCast(GetNodeAt(x, y), UltraTreeNode)
        End Function

        Public Function GetNodeByKey(ByVal key As String) As UltraTreeNode
            Dim found As TreeNode() = MyBase.Nodes.Find(key, True)
            If found.Length = 0 Then Return Nothing
            Return TryCast(found(0), UltraTreeNode)
        End Function

        Public Overloads Sub ExpandAll(ByVal type As ExpandAllType)
            ExpandAll()
        End Sub

        ''' <summary>The image-list key for a left image (added on first use).</summary>
        Friend Function ImageKeyFor(ByVal image As Object) As String
            Dim img As Image = Nothing
            If TypeOf image Is Image Then img = DirectCast(image, Image)
            If TypeOf image Is Icon Then img = DirectCast(image, Icon).ToBitmap()
            If img Is Nothing Then
                If TypeOf image Is String Then Return CStr(image)
                Return Nothing
            End If
            Dim key As String = Nothing
            If mImages.TryGetValue(image, key) Then Return key
            If ImageList Is Nothing Then
                ImageList = New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
                ImageList.Images.Add(BlankImageKey, New Bitmap(16, 16))
                ImageKey = BlankImageKey
                SelectedImageKey = BlankImageKey
            End If
            key = "img" & mImages.Count
            ImageList.Images.Add(key, img)
            mImages(image) = key
            Return key
        End Function

        Protected Overrides Sub OnBeforeSelect(ByVal e As TreeViewCancelEventArgs)
            MyBase.OnBeforeSelect(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n Is Nothing Then Return
            If Not n.Enabled Then
                e.Cancel = True
                Return
            End If
            Dim args As New BeforeSelectEventArgs(New SelectedNodesCollection(New UltraTreeNode() {n}))
            RaiseEvent BeforeSelect(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            Dim sel As New SelectedNodesCollection(If(n Is Nothing, New UltraTreeNode() {}, New UltraTreeNode() {n}))
            RaiseEvent AfterSelect(Me, New SelectEventArgs(sel))
        End Sub

        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n IsNot Nothing Then RaiseEvent AfterCheck(Me, New NodeEventArgs(n))
        End Sub

        Protected Overrides Sub OnAfterLabelEdit(ByVal e As NodeLabelEditEventArgs)
            MyBase.OnAfterLabelEdit(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n Is Nothing OrElse e.CancelEdit Then Return
            ' The WinForms tree sets the new label after this event: set it now so handlers read it.
            If e.Label IsNot Nothing Then
                n.Text = e.Label
                e.CancelEdit = True
            End If
            RaiseEvent AfterLabelEdit(Me, New NodeEventArgs(n))
        End Sub

        Protected Overrides Sub OnAfterExpand(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterExpand(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n IsNot Nothing Then RaiseEvent AfterExpand(Me, New NodeEventArgs(n))
        End Sub

        Protected Overrides Sub OnAfterCollapse(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCollapse(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n IsNot Nothing Then RaiseEvent AfterCollapse(Me, New NodeEventArgs(n))
        End Sub

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            MyBase.OnBeforeExpand(e)
            Dim n As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If n Is Nothing Then Return
            Dim args As New CancelableNodeEventArgs(n)
            RaiseEvent BeforeExpand(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Friend EditRequested As Boolean

        ''' <summary>A label is edited only when the code asked for it (node BeginEdit) or Override.LabelEdit allows it.</summary>
        Protected Overrides Sub OnBeforeLabelEdit(ByVal e As NodeLabelEditEventArgs)
            If Not EditRequested AndAlso mOverride.LabelEdit <> DefaultableBoolean.True Then e.CancelEdit = True
            EditRequested = False
            MyBase.OnBeforeLabelEdit(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
            mAppearance.Apply()
        End Sub
    End Class

End Namespace
