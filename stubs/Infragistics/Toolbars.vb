' Stand-in for Infragistics.Win.UltraWinToolbars (outside code): UltraToolbarsManager with its tools
' and toolbars. The manager turns its toolbars into real ToolStrips (a MenuStrip for the main menu
' bar) in its dock areas, popup menus into drop-downs and context menus; a click on a tool raises
' ToolClick with that tool, a changed combo/text/state value raises ToolValueChanged.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Top = 0
        Bottom
        Left
        Right
        Floating
    End Enum

    Public Enum ToolDisplayStyle
        [Default] = 0
        DefaultForToolType
        ImageAndText
        ImageAndTextOnRight
        ImageAndTextOnRightOnAllTools
        ImageAndDefaultTextOnCustomize
        ImageOnlyOnMenus
        ImageOnlyOnPopups
        ImageOnlyOnToolbars
        InheritFromGroup
        TextOnlyAlways
        TextOnlyInMenus
    End Enum

    Public Enum ToolbarStyle
        [Default] = 0
        Office2000
        OfficeXP
        Office2003
        Office2007
        Office2010
        Office2013
        UltraFlat
        VisualStudio2005
        WindowsVista
        WindowsXP
        WindowsXPCommandBar
    End Enum

    Public Enum GrabHandleStyle
        [Default] = 0
        None
        Hidden
        NotPresent
        Edge
        Standard
        RowBands
        NoGrabHandle
        NoGlyph
    End Enum

    <Flags()>
    Public Enum RuntimeCustomizationOptions
        None = 0
        AllowCustomizeDialog = 1
        AllowAltClickToolDragging = 2
        AllowToolbarsListMenu = 4
        AllowAll = 7
    End Enum

    Public Enum FormDisplayStyle
        [Default] = 0
        Standard
        StandardFormStyle
        StandardSystemFont
        StandardSqure
        RoundedFixed
        RoundedSizable
        RoundedTopCornersOnFloatingWindows
        UltraToolbar
    End Enum

    Public Enum StateButtonMenuDisplayStyle
        [Default] = 0
        DisplayCheckmark
        DisplayToolImage
    End Enum

    Public Enum StateButtonToolbarDisplayStyle
        [Default] = 0
        Glyph
        TextOnly
        ImageOnly
    End Enum

    Public Enum DropDownArrowStyle
        [Default] = 0
        None
        Standard
        Segmented
        DropDown
        Custom
    End Enum

    Public Enum PopupStyle
        [Default] = 0
        Menu
        Toolbar
        Office2003
    End Enum

    Public Enum MenuMergeType
        [Default] = 0
        Add
        Remove
        Replace
        MergeItems
        Never
    End Enum

    Public Enum ToolbarEventIds
        ToolClick = 0
        ToolValueChanged
        BeforeToolDropdown
        AfterToolCloseup
        ToolKeyPress
    End Enum

    ''' <summary>The small or large appearance of a tool; its Image becomes the tool's image.</summary>
    Public Class ToolAppearances
        Public Event Changed As EventHandler
        Private WithEvents mAppearance As Appearance

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property AppearanceOnMenu As Appearance
        Public Property AppearanceOnToolbar As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property PressedAppearance As Appearance

        Friend ReadOnly Property HasAppearance As Boolean
            Get
                Return mAppearance IsNot Nothing
            End Get
        End Property

        Private Sub mAppearance_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mAppearance.Changed
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Properties of a tool (the shared ones in SharedProps).</summary>
    Public Class ToolPropsBase
        Public Event Changed As EventHandler

        Private mCaption As String
        Private mEnabled As Boolean = True
        Private mVisible As Boolean = True
        Private mToolTipText As String
        Private mDisplayStyle As ToolDisplayStyle
        Private mShortcut As Shortcut = Shortcut.None
        Private mWidth As Integer
        Private WithEvents mSmall As New ToolAppearances()
        Private WithEvents mLarge As New ToolAppearances()

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
                OnChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                OnChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                OnChanged()
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return mToolTipText
            End Get
            Set(ByVal value As String)
                mToolTipText = value
                OnChanged()
            End Set
        End Property

        Public Property DisplayStyle As ToolDisplayStyle
            Get
                Return mDisplayStyle
            End Get
            Set(ByVal value As ToolDisplayStyle)
                mDisplayStyle = value
                OnChanged()
            End Set
        End Property

        Public Property Shortcut As Shortcut
            Get
                Return mShortcut
            End Get
            Set(ByVal value As Shortcut)
                mShortcut = value
                OnChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                OnChanged()
            End Set
        End Property

        Public Property AppearancesSmall As ToolAppearances
            Get
                Return mSmall
            End Get
            Set(ByVal value As ToolAppearances)
                mSmall = If(value, New ToolAppearances())
                OnChanged()
            End Set
        End Property

        Public Property AppearancesLarge As ToolAppearances
            Get
                Return mLarge
            End Get
            Set(ByVal value As ToolAppearances)
                mLarge = If(value, New ToolAppearances())
                OnChanged()
            End Set
        End Property

        Public Property Tag As Object
        Public Property Category As String
        Public Property ToolTipTextFormatted As String
        Public Property ToolTipTitle As String
        Public Property MergeOrder As Integer
        Public Property MergeType As MenuMergeType
        Public Property Spring As Boolean
        Public Property Priority As Integer
        Public Property AllowMultipleInstances As Boolean = True
        Public Property ShowInCustomizer As Boolean = True
        Public Property CustomizerCaption As String
        Public Property DescriptionOnMenu As String

        Private Sub Appearances_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mSmall.Changed, mLarge.Changed
            OnChanged()
        End Sub

        Private Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Properties shared by every instance of a tool with the same key.</summary>
    Public Class SharedProps
        Inherits ToolPropsBase
    End Class

    ''' <summary>Properties of one instance of a tool (in one toolbar or menu).</summary>
    Public Class InstanceProps
        Public Property IsFirstInGroup As Boolean
        Public Property Width As Integer
        Public Property Caption As String
        Public Property Visible As DefaultableBoolean
        Public Property DisplayStyle As ToolDisplayStyle
        Public Property Spring As DefaultableBoolean
    End Class

    ''' <summary>Base of every tool. Instances in toolbars and menus share the root tool's SharedProps by key.</summary>
    Public MustInherit Class ToolBase
        Implements ICloneable

        Private ReadOnly mKey As String
        Private WithEvents mShared As New SharedProps()
        Private ReadOnly mInstance As New InstanceProps()
        Friend ParentCollection As ToolsCollection
        Friend ReadOnly UiItems As New List(Of ToolStripItem)

        Protected Sub New(ByVal key As String)
            mKey = key
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        ''' <summary>The manager this tool belongs to (through its toolbar, menu or the manager's Tools).</summary>
        Public ReadOnly Property ToolbarsManager As UltraToolbarsManager
            Get
                If ParentCollection Is Nothing Then Return Nothing
                Return ParentCollection.Manager
            End Get
        End Property

        ''' <summary>The root tool (in the manager's Tools) with this key, or this tool.</summary>
        Public ReadOnly Property Root As ToolBase
            Get
                Dim m As UltraToolbarsManager = ToolbarsManager
                If m IsNot Nothing AndAlso m.Tools.Exists(mKey) Then Return m.Tools(mKey)
                Return Me
            End Get
        End Property

        Public ReadOnly Property IsRootTool As Boolean
            Get
                Return Root Is Me
            End Get
        End Property

        Public ReadOnly Property SharedProps As SharedProps
            Get
                Dim r As ToolBase = Root
                If r IsNot Me Then Return r.SharedProps
                Return mShared
            End Get
        End Property

        Public ReadOnly Property SharedPropsInternal As SharedProps
            Get
                Return mShared
            End Get
        End Property

        Public ReadOnly Property InstanceProps As InstanceProps
            Get
                Return mInstance
            End Get
        End Property

        Public Property Tag As Object
            Get
                Return SharedProps.Tag
            End Get
            Set(ByVal value As Object)
                SharedProps.Tag = value
            End Set
        End Property

        ''' <summary>The pressed state; only state buttons have one.</summary>
        Public Overridable Property Checked As Boolean
            Get
                Return False
            End Get
            Set(ByVal value As Boolean)
                Throw New NotSupportedException("The tool '" & mKey & "' has no checked state.")
            End Set
        End Property

        Public ReadOnly Property EnabledResolved As Boolean
            Get
                Return SharedProps.Enabled
            End Get
        End Property

        Public ReadOnly Property VisibleResolved As Boolean
            Get
                Return SharedProps.Visible AndAlso mInstance.Visible <> DefaultableBoolean.False
            End Get
        End Property

        Public ReadOnly Property CaptionResolved As String
            Get
                If Not String.IsNullOrEmpty(mInstance.Caption) Then Return mInstance.Caption
                ' A label without a caption (e.g. a spring that only pushes the next tools aside) shows nothing.
                Return If(SharedProps.Caption, If(TypeOf Me Is LabelTool, "", mKey))
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return mKey
        End Function

        ''' <summary>A new instance of this tool with the same key (it shares this tool's SharedProps).</summary>
        Public Overridable Function Clone() As Object Implements ICloneable.Clone
            Return Activator.CreateInstance(Me.GetType(), mKey)
        End Function

        ''' <summary>Makes the WinForms item that shows this tool on a toolbar or in a menu.</summary>
        Friend Overridable Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Dim it As ToolStripItem
            If inMenu Then
                it = New ToolStripMenuItem()
            Else
                it = New ToolStripButton()
            End If
            AddHandler it.Click, Sub(s, e) OnUiClick()
            Return it
        End Function

        ''' <summary>A click from the screen: raises ToolClick on the manager.</summary>
        Friend Overridable Sub OnUiClick()
            Dim m As UltraToolbarsManager = ToolbarsManager
            If m IsNot Nothing Then m.RaiseToolClick(Me)
        End Sub

        ''' <summary>Clicks the tool as the user would.</summary>
        Public Sub PerformClick()
            If Not SharedProps.Enabled Then Return
            OnUiClick()
        End Sub

        Friend Sub Register(ByVal item As ToolStripItem, ByVal inMenu As Boolean, ByVal largeImages As Boolean, ByVal toolbarStyle As ToolDisplayStyle)
            item.Tag = New ItemInfo With {.Tool = Me, .InMenu = inMenu, .Large = largeImages, .ToolbarStyle = toolbarStyle}
            Dim r As ToolBase = Root
            r.UiItems.Add(item)
            ApplyToItem(item)
        End Sub

        Friend Class ItemInfo
            Public Tool As ToolBase
            Public InMenu As Boolean
            Public Large As Boolean
            Public ToolbarStyle As ToolDisplayStyle
        End Class

        Friend Function GetImage(ByVal large As Boolean) As Image
            Dim sp As SharedProps = SharedProps
            Dim m As UltraToolbarsManager = ToolbarsManager
            Dim img As Image = Nothing
            If large AndAlso sp.AppearancesLarge.HasAppearance Then
                img = sp.AppearancesLarge.Appearance.GetImage(If(m Is Nothing, Nothing, m.ImageListLarge))
            End If
            If img Is Nothing AndAlso sp.AppearancesSmall.HasAppearance Then
                img = sp.AppearancesSmall.Appearance.GetImage(If(m Is Nothing, Nothing, m.ImageListSmall))
            End If
            If img Is Nothing AndAlso Not large AndAlso sp.AppearancesLarge.HasAppearance Then
                img = sp.AppearancesLarge.Appearance.GetImage(If(m Is Nothing, Nothing, m.ImageListLarge))
                If img IsNot Nothing Then img = New Bitmap(img, 16, 16)
            End If
            Return img
        End Function

        ''' <summary>Shows caption, image, enabled/visible state and shortcut on a WinForms item.</summary>
        Friend Overridable Sub ApplyToItem(ByVal item As ToolStripItem)
            Dim info As ItemInfo = TryCast(item.Tag, ItemInfo)
            Dim inMenu As Boolean = info IsNot Nothing AndAlso info.InMenu
            Dim sp As SharedProps = SharedProps
            Dim inst As ToolBase = If(info Is Nothing, Me, info.Tool)
            If Not TypeOf item Is ToolStripControlHost OrElse TypeOf item Is ToolStripComboBox OrElse TypeOf item Is ToolStripTextBox Then
                If Not TypeOf item Is ToolStripControlHost Then item.Text = inst.CaptionResolved.Replace("&&", "&")
            End If
            item.Enabled = sp.Enabled
            Dim wasAvailable As Boolean = item.Available
            item.Visible = inst.VisibleResolved
            If item.Available <> wasAvailable AndAlso item.Owner IsNot Nothing Then UltraToolbarsManager.ShowGroupSeparators(item.Owner.Items)
            item.ToolTipText = If(String.IsNullOrEmpty(sp.ToolTipText), Nothing, sp.ToolTipText)
            If Not TypeOf item Is ToolStripControlHost Then
                Dim img As Image = GetImage(info IsNot Nothing AndAlso info.Large AndAlso Not inMenu)
                item.Image = img
                Dim style As ToolDisplayStyle = sp.DisplayStyle
                If inst.InstanceProps.DisplayStyle <> ToolDisplayStyle.Default Then style = inst.InstanceProps.DisplayStyle
                If style = ToolDisplayStyle.Default AndAlso info IsNot Nothing Then style = info.ToolbarStyle
                item.DisplayStyle = ResolveDisplayStyle(style, inMenu, img IsNot Nothing)
                If info IsNot Nothing AndAlso info.Large AndAlso Not inMenu AndAlso img IsNot Nothing Then
                    item.ImageScaling = ToolStripItemImageScaling.None
                    item.TextImageRelation = TextImageRelation.ImageAboveText
                End If
            End If
            Dim mi As ToolStripMenuItem = TryCast(item, ToolStripMenuItem)
            If mi IsNot Nothing AndAlso sp.Shortcut <> Shortcut.None Then
                Try
                    mi.ShortcutKeys = CType(sp.Shortcut, Keys)
                Catch ex As System.ComponentModel.InvalidEnumArgumentException
                    mi.ShortcutKeyDisplayString = sp.Shortcut.ToString()
                End Try
            End If
        End Sub

        Protected Overridable ReadOnly Property DefaultShowsTextOnToolbar As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function ResolveDisplayStyle(ByVal style As ToolDisplayStyle, ByVal inMenu As Boolean, ByVal hasImage As Boolean) As ToolStripItemDisplayStyle
            If inMenu Then
                If style = ToolDisplayStyle.ImageOnlyOnMenus AndAlso hasImage Then Return ToolStripItemDisplayStyle.Image
                Return If(hasImage AndAlso style <> ToolDisplayStyle.TextOnlyAlways, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
            End If
            Select Case style
                Case ToolDisplayStyle.TextOnlyAlways, ToolDisplayStyle.TextOnlyInMenus
                    ' The programs' art is blank placeholders here: an image-only button keeps its caption beside it.
                    Return If(style = ToolDisplayStyle.TextOnlyInMenus AndAlso hasImage, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
                ' ImageOnlyOnToolbars still shows the caption beside the image here, while the
                ' library shows only the image on a toolbar.
                Case ToolDisplayStyle.ImageOnlyOnToolbars
                    Return If(hasImage, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
                Case ToolDisplayStyle.ImageAndText, ToolDisplayStyle.ImageAndTextOnRight, ToolDisplayStyle.ImageAndTextOnRightOnAllTools,
                     ToolDisplayStyle.ImageAndDefaultTextOnCustomize, ToolDisplayStyle.ImageOnlyOnMenus, ToolDisplayStyle.ImageOnlyOnPopups
                    Return If(hasImage, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
                ' Any other style, Default included, gives image and text on a toolbar whenever
                ' the tool has an image. In the library a button tool with the default style shows
                ' only its image on a toolbar.
                Case Else
                    If DefaultShowsTextOnToolbar Then Return If(hasImage, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
                    Return If(hasImage, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
            End Select
        End Function

        Friend Sub RefreshItems()
            Dim r As ToolBase = Root
            r.UiItems.RemoveAll(Function(i) i.IsDisposed)
            For Each it As ToolStripItem In r.UiItems.ToArray()
                Dim info As ItemInfo = TryCast(it.Tag, ItemInfo)
                If info IsNot Nothing Then info.Tool.ApplyToItem(it) Else ApplyToItem(it)
            Next
        End Sub

        Private Sub mShared_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mShared.Changed
            RefreshItems()
        End Sub
    End Class

    ''' <summary>Tools of the manager, a toolbar or a popup menu, by index or key.</summary>
    Public Class ToolsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ToolBase)

        Private ReadOnly mManager As UltraToolbarsManager
        Private ReadOnly mToolbar As UltraToolbar
        Private ReadOnly mTool As ToolBase

        Friend Sub New(ByVal manager As UltraToolbarsManager)
            mManager = manager
        End Sub

        Friend Sub New(ByVal toolbar As UltraToolbar)
            mToolbar = toolbar
        End Sub

        Friend Sub New(ByVal tool As ToolBase)
            mTool = tool
        End Sub

        Friend ReadOnly Property Manager As UltraToolbarsManager
            Get
                If mManager IsNot Nothing Then Return mManager
                If mToolbar IsNot Nothing Then Return mToolbar.ToolbarsManager
                If mTool IsNot Nothing Then Return mTool.ToolbarsManager
                Return Nothing
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ToolBase
            Get
                For Each t As ToolBase In Me
                    If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads Property Item(ByVal index As Integer) As ToolBase
            Get
                Return MyBase.Item(index)
            End Get
            Set(ByVal value As ToolBase)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            For Each t As ToolBase In Me.Items
                If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Public Shadows Function GetEnumerator() As ToolEnumerator
            Return New ToolEnumerator(Me.Items.ToArray())
        End Function

        Public Sub AddRange(ByVal tools As ToolBase())
            For Each t As ToolBase In tools
                Add(t)
            Next
        End Sub

        ''' <summary>Adds an instance of the manager's root tool with this key.</summary>
        Public Function AddTool(ByVal key As String) As ToolBase
            Return InsertTool(Count, key)
        End Function

        Public Function InsertTool(ByVal index As Integer, ByVal key As String) As ToolBase
            Dim m As UltraToolbarsManager = Manager
            If m Is Nothing OrElse Not m.Tools.Exists(key) Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
            Dim t As ToolBase = DirectCast(m.Tools(key).Clone(), ToolBase)
            Insert(index, t)
            Return t
        End Function

        Public Overloads Sub Remove(ByVal key As String)
            If Exists(key) Then Remove(Item(key))
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ToolBase)
            If mManager IsNot Nothing AndAlso Exists(item.Key) Then
                Throw New ArgumentException("A tool with this key already exists: " & item.Key)
            End If
            MyBase.InsertItem(index, item)
            item.ParentCollection = Me
            Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim t As ToolBase = Me(index)
            MyBase.RemoveItem(index)
            If t.ParentCollection Is Me Then t.ParentCollection = Nothing
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each t As ToolBase In Me
                If t.ParentCollection Is Me Then t.ParentCollection = Nothing
            Next
            MyBase.ClearItems()
            Changed()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As ToolBase)
            MyBase.SetItem(index, item)
            item.ParentCollection = Me
            Changed()
        End Sub

        Private Sub Changed()
            Dim m As UltraToolbarsManager = Manager
            If m IsNot Nothing AndAlso mManager Is Nothing Then m.RequestRebuild()
        End Sub
    End Class

    ''' <summary>Walks a snapshot of a tools collection.</summary>
    Public Class ToolEnumerator
        Implements IEnumerator(Of ToolBase)

        Private ReadOnly mTools As ToolBase()
        Private mIndex As Integer = -1

        Friend Sub New(ByVal tools As ToolBase())
            mTools = tools
        End Sub

        Public ReadOnly Property Current As ToolBase Implements IEnumerator(Of ToolBase).Current
            Get
                Return mTools(mIndex)
            End Get
        End Property

        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            If mIndex < mTools.Length Then mIndex += 1
            Return mIndex < mTools.Length
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            mIndex = -1
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mIndex = mTools.Length
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class LabelTool
        Inherits ToolBase

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Protected Overrides ReadOnly Property DefaultShowsTextOnToolbar As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overrides Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Return New ToolStripLabel()
        End Function
    End Class

    ''' <summary>A group of state buttons of which one at most is checked.</summary>
    Public Class OptionSet
        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property AllowAllUp As Boolean = True
        Public Property Tag As Object
    End Class

    Public Class OptionSetsCollection
        Inherits System.Collections.ObjectModel.Collection(Of OptionSet)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As OptionSet
            Get
                For Each o As OptionSet In Me
                    If String.Equals(o.Key, key, StringComparison.OrdinalIgnoreCase) Then Return o
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As OptionSet
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(o) String.Equals(o.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String) As OptionSet
            Dim o As New OptionSet(key)
            MyBase.Add(o)
            Return o
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal allowAllUp As Boolean) As OptionSet
            Dim o As New OptionSet(key)
            o.AllowAllUp = allowAllUp
            MyBase.Add(o)
            Return o
        End Function
    End Class

    ''' <summary>A button that stays pressed (Checked); in an option set, checking one unchecks the others.</summary>
    Public Class StateButtonTool
        Inherits ButtonTool

        Private mChecked As Boolean
        Private mOptionSetKey As String

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Sub New(ByVal key As String, ByVal optionSetKey As String)
            MyBase.New(key)
            mOptionSetKey = optionSetKey
        End Sub

        Public Property MenuDisplayStyle As StateButtonMenuDisplayStyle
        Public Property ToolbarDisplayStyle As StateButtonToolbarDisplayStyle

        Public Property OptionSetKey As String
            Get
                Dim r As StateButtonTool = TryCast(Root, StateButtonTool)
                If r IsNot Nothing AndAlso r IsNot Me Then Return r.OptionSetKey
                Return mOptionSetKey
            End Get
            Set(ByVal value As String)
                mOptionSetKey = value
            End Set
        End Property

        Public Property OptionSet As OptionSet
            Get
                Dim m As UltraToolbarsManager = ToolbarsManager
                Dim k As String = OptionSetKey
                If m Is Nothing OrElse String.IsNullOrEmpty(k) OrElse Not m.OptionSets.Exists(k) Then Return Nothing
                Return m.OptionSets(k)
            End Get
            Set(ByVal value As OptionSet)
                mOptionSetKey = If(value Is Nothing, Nothing, value.Key)
                Dim m As UltraToolbarsManager = ToolbarsManager
                If value IsNot Nothing AndAlso m IsNot Nothing AndAlso Not m.OptionSets.Contains(value) Then m.OptionSets.Add(value)
            End Set
        End Property

        ''' <summary>Checked is shared by all instances; setting it raises ToolClick (as the callers expect).</summary>
        Public Overrides Property Checked As Boolean
            Get
                Dim r As StateButtonTool = TryCast(Root, StateButtonTool)
                If r IsNot Nothing AndAlso r IsNot Me Then Return r.Checked
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                SetChecked(value, True)
            End Set
        End Property

        Friend Sub SetChecked(ByVal value As Boolean, ByVal raise As Boolean)
            Dim r As StateButtonTool = TryCast(Root, StateButtonTool)
            If r IsNot Nothing AndAlso r IsNot Me Then
                r.SetChecked(value, False)
            Else
                If mChecked = value Then Return
                mChecked = value
                If value Then UncheckOthers()
                RefreshItems()
            End If
            If raise Then
                Dim m As UltraToolbarsManager = ToolbarsManager
                If m IsNot Nothing Then m.RaiseToolClick(Me)
            End If
        End Sub

        Private Sub UncheckOthers()
            Dim m As UltraToolbarsManager = ToolbarsManager
            Dim k As String = OptionSetKey
            If m Is Nothing OrElse String.IsNullOrEmpty(k) Then Return
            For Each t As ToolBase In m.Tools
                Dim sb As StateButtonTool = TryCast(t, StateButtonTool)
                If sb IsNot Nothing AndAlso sb IsNot Me AndAlso String.Equals(sb.OptionSetKey, k, StringComparison.OrdinalIgnoreCase) AndAlso sb.mChecked Then
                    sb.mChecked = False
                    sb.RefreshItems()
                End If
            Next
        End Sub

        Friend Overrides Sub OnUiClick()
            Dim newValue As Boolean = Not Checked
            Dim os As OptionSet = OptionSet
            If Not newValue AndAlso os IsNot Nothing AndAlso Not os.AllowAllUp Then
                RefreshItems()
                Return
            End If
            SetChecked(newValue, True)
        End Sub

        Friend Overrides Sub ApplyToItem(ByVal item As ToolStripItem)
            MyBase.ApplyToItem(item)
            Dim b As ToolStripButton = TryCast(item, ToolStripButton)
            If b IsNot Nothing Then b.Checked = Checked
            Dim mi As ToolStripMenuItem = TryCast(item, ToolStripMenuItem)
            If mi IsNot Nothing Then mi.Checked = Checked
        End Sub

        Public Overrides Function Clone() As Object
            Dim t As New StateButtonTool(Key, mOptionSetKey)
            t.MenuDisplayStyle = MenuDisplayStyle
            t.ToolbarDisplayStyle = ToolbarDisplayStyle
            Return t
        End Function
    End Class

    ''' <summary>
    ''' These settings only store their values. Menus built here draw no side strip and take the
    ''' default ToolStrip look, while the library draws the side strip and the popup style that
    ''' these values describe.
    ''' </summary>
    Public Class PopupMenuSettings
        Public Property IsSideStripVisible As DefaultableBoolean
        Public Property SideStripText As String
        Public Property SideStripWidth As Integer
        Public Property SideStripImagePadding As Integer
        Public Property PopupStyle As PopupStyle
        Public Property Appearance As Appearance
        Public Property ToolDisplayStyle As ToolDisplayStyle
    End Class

    ''' <summary>A menu of tools: a drop-down on toolbars and in menus, or a context menu (ShowPopup).</summary>
    Public Class PopupMenuTool
        Inherits ToolBase
        Implements IPopupItem

        Private ReadOnly mTools As ToolsCollection

        Public Sub New(ByVal key As String)
            MyBase.New(key)
            mTools = New ToolsCollection(Me)
        End Sub

        ''' <summary>The tools of this menu (those of the root tool for an instance).</summary>
        Public ReadOnly Property Tools As ToolsCollection
            Get
                Dim r As PopupMenuTool = TryCast(Root, PopupMenuTool)
                If r IsNot Nothing AndAlso r IsNot Me Then Return r.Tools
                Return mTools
            End Get
        End Property

        Public ReadOnly Property Settings As New PopupMenuSettings()
        ''' <summary>
        ''' AllowTearaway and DropDownArrowStyle only store their values here. Every popup menu
        ''' becomes a plain drop-down, with no segmented button part that clicks on its own and no
        ''' tearing the menu off into a floating toolbar, both of which the library offers.
        ''' </summary>
        Public Property AllowTearaway As Boolean
        Public Property DropDownArrowStyle As DropDownArrowStyle

        Protected Overrides ReadOnly Property DefaultShowsTextOnToolbar As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overrides Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Dim it As ToolStripDropDownItem
            If inMenu Then
                it = New ToolStripMenuItem()
            Else
                it = New ToolStripDropDownButton()
            End If
            ' Placeholder so the item shows its arrow; the real items are built on opening.
            it.DropDownItems.Add(New ToolStripMenuItem("..."))
            AddHandler it.DropDownOpening, Sub(s, e)
                                               Dim m As UltraToolbarsManager = ToolbarsManager
                                               If m Is Nothing Then Return
                                               m.FillMenu(it.DropDownItems, Me)
                                           End Sub
            AddHandler it.DropDownClosed, Sub(s, e)
                                              Dim m As UltraToolbarsManager = ToolbarsManager
                                              If m IsNot Nothing Then m.RaiseAfterToolCloseup(Me)
                                          End Sub
            Return it
        End Function

        ''' <summary>Shows this menu as a context menu at the mouse pointer.</summary>
        Public Sub ShowPopup()
            ShowPopup(Cursor.Position)
        End Sub

        Public Sub ShowPopup(ByVal screenLocation As Point)
            ShowPopup(screenLocation, Nothing)
        End Sub

        Public Sub ShowPopup(ByVal screenLocation As Point, ByVal owner As Control)
            Dim m As UltraToolbarsManager = ToolbarsManager
            If m Is Nothing Then Return
            Dim cms As New ContextMenuStrip()
            If Not m.FillMenu(cms.Items, Me) Then Return
            AddHandler cms.Closed, Sub(s, e)
                                       m.RaiseAfterToolCloseup(Me)
                                       cms.BeginInvoke(New MethodInvoker(AddressOf cms.Dispose))
                                   End Sub
            cms.Show(screenLocation)
        End Sub

        Public Sub ShowPopupItem(ByVal owner As Control, ByVal screenLocation As Point) Implements IPopupItem.ShowPopupItem
            ShowPopup(screenLocation, owner)
        End Sub

        Public Sub ClosePopup()
            For Each it As ToolStripItem In Root.UiItems
                Dim dd As ToolStripDropDownItem = TryCast(it, ToolStripDropDownItem)
                If dd IsNot Nothing Then dd.HideDropDown()
            Next
        End Sub
    End Class

    ''' <summary>A drop-down list of values (ValueList) on a toolbar; Value is the chosen DataValue.</summary>
    Public Class ComboBoxTool
        Inherits ToolBase

        Private WithEvents mValueList As New ValueList()
        Private WithEvents mItems As ValueListItemsCollection
        Private mSettingIndex As Boolean
        Private mText As String = String.Empty
        Private mUpdating As Boolean

        Public Sub New(ByVal key As String)
            MyBase.New(key)
            mItems = mValueList.ValueListItems
        End Sub

        Private ReadOnly Property RootCombo As ComboBoxTool
            Get
                Dim r As ComboBoxTool = TryCast(Root, ComboBoxTool)
                Return If(r Is Nothing, Me, r)
            End Get
        End Property

        Public Property DropDownStyle As DropDownStyle = DropDownStyle.DropDownList
        ''' <summary>
        ''' AutoComplete only stores its value. The WinForms combo made by CreateItem gets no
        ''' auto-complete setting, unlike the library, where this property completes typed text from
        ''' the list.
        ''' </summary>
        Public Property AutoComplete As Boolean

        Public Property ValueList As ValueList
            Get
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then Return r.ValueList
                Return mValueList
            End Get
            Set(ByVal value As ValueList)
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then
                    r.ValueList = value
                    Return
                End If
                mValueList = If(value, New ValueList())
                mItems = mValueList.ValueListItems
                RefreshItems()
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then Return r.SelectedIndex
                Return mValueList.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then
                    r.SelectedIndex = value
                    Return
                End If
                If value < -1 OrElse value >= mItems.Count Then Throw New ArgumentOutOfRangeException(NameOf(value))
                SetSelection(value, Nothing, True)
            End Set
        End Property

        Public Property SelectedItem As ValueListItem
            Get
                Dim i As Integer = SelectedIndex
                Return If(i >= 0, ValueList.ValueListItems(i), Nothing)
            End Get
            Set(ByVal value As ValueListItem)
                SelectedIndex = If(value Is Nothing, -1, ValueList.ValueListItems.IndexOf(value))
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim it As ValueListItem = SelectedItem
                If it IsNot Nothing Then Return it.DataValue
                Dim t As String = Text
                Return If(String.IsNullOrEmpty(t), Nothing, t)
            End Get
            Set(ByVal value As Object)
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then
                    r.Value = value
                    Return
                End If
                Dim i As Integer = mItems.IndexOfDataValue(value)
                SetSelection(i, If(i < 0 AndAlso value IsNot Nothing AndAlso value IsNot DBNull.Value, value.ToString(), Nothing), True)
            End Set
        End Property

        Public Property Text As String
            Get
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then Return r.Text
                If mValueList.SelectedIndex >= 0 Then Return mItems(mValueList.SelectedIndex).DisplayText
                Return mText
            End Get
            Set(ByVal value As String)
                Dim r As ComboBoxTool = RootCombo
                If r IsNot Me Then
                    r.Text = value
                    Return
                End If
                Dim idx As Integer = -1
                mValueList.GetValue(value, idx)
                SetSelection(idx, value, True)
            End Set
        End Property

        Friend Sub SetSelection(ByVal index As Integer, ByVal text As String, ByVal raise As Boolean, Optional ByVal source As ToolBase = Nothing)
            Dim changed As Boolean = index <> mValueList.SelectedIndex OrElse (index < 0 AndAlso Not String.Equals(If(text, ""), mText))
            mSettingIndex = True
            Try
                mValueList.SelectedIndex = index
            Finally
                mSettingIndex = False
            End Try
            mText = If(index >= 0, mItems(index).DisplayText, If(text, String.Empty))
            If Not changed Then Return
            RefreshItems()
            If raise Then
                Dim m As UltraToolbarsManager = ToolbarsManager
                If m IsNot Nothing Then m.RaiseToolValueChanged(If(source, Me))
            End If
        End Sub

        Private Sub mItems_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mItems.Changed
            RefreshItems()
        End Sub

        ''' <summary>The list's selection set by code (ValueList.SelectedIndex) shows and raises ToolValueChanged.</summary>
        Private Sub mValueList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mValueList.SelectedIndexChanged
            If mSettingIndex Then Return
            Dim i As Integer = mValueList.SelectedIndex
            mText = If(i >= 0, mItems(i).DisplayText, String.Empty)
            RefreshItems()
            Dim m As UltraToolbarsManager = ToolbarsManager
            If m IsNot Nothing Then m.RaiseToolValueChanged(Me)
        End Sub

        Friend Overrides Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Dim cb As New ToolStripComboBox()
            cb.DropDownStyle = If(DropDownStyle = DropDownStyle.DropDown, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            Dim w As Integer = If(InstanceProps.Width > 0, InstanceProps.Width, SharedProps.Width)
            If w > 0 Then cb.Size = New Size(w, cb.Height)
            AddHandler cb.SelectedIndexChanged, Sub(s, e)
                                                    If mUpdating Then Return
                                                    RootCombo.SetSelection(cb.SelectedIndex, Nothing, True, Me)
                                                End Sub
            AddHandler cb.TextUpdate, Sub(s, e)
                                          If mUpdating Then Return
                                          RootCombo.SetSelection(-1, cb.Text, True, Me)
                                      End Sub
            Return cb
        End Function

        Friend Overrides Sub ApplyToItem(ByVal item As ToolStripItem)
            MyBase.ApplyToItem(item)
            Dim cb As ToolStripComboBox = TryCast(item, ToolStripComboBox)
            If cb Is Nothing Then Return
            Dim r As ComboBoxTool = RootCombo
            r.mUpdating = True
            Dim info As ItemInfo = TryCast(item.Tag, ItemInfo)
            If info IsNot Nothing AndAlso TypeOf info.Tool Is ComboBoxTool Then DirectCast(info.Tool, ComboBoxTool).mUpdating = True
            Try
                cb.Items.Clear()
                For Each it As ValueListItem In r.mItems
                    cb.Items.Add(it)
                Next
                Dim i As Integer = r.SelectedIndex
                If i >= 0 AndAlso i < cb.Items.Count Then
                    cb.SelectedIndex = i
                Else
                    cb.SelectedIndex = -1
                    If cb.DropDownStyle <> ComboBoxStyle.DropDownList Then cb.Text = r.mText
                End If
            Finally
                r.mUpdating = False
                If info IsNot Nothing AndAlso TypeOf info.Tool Is ComboBoxTool Then DirectCast(info.Tool, ComboBoxTool).mUpdating = False
            End Try
        End Sub

        Public Overrides Function Clone() As Object
            Dim t As New ComboBoxTool(Key)
            t.DropDownStyle = DropDownStyle
            Return t
        End Function
    End Class

    ''' <summary>A combo of the installed font names.</summary>
    Public Class FontListTool
        Inherits ComboBoxTool

        Public Sub New(ByVal key As String)
            MyBase.New(key)
            For Each ff As FontFamily In FontFamily.Families
                ValueList.ValueListItems.Add(ff.Name, ff.Name)
            Next
        End Sub
    End Class

    ''' <summary>A text box on a toolbar.</summary>
    Public Class TextBoxTool
        Inherits ToolBase

        Private mText As String = String.Empty
        Private mUpdating As Boolean

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Property EditAppearance As Appearance

        Public Property Text As String
            Get
                Dim r As TextBoxTool = TryCast(Root, TextBoxTool)
                If r IsNot Nothing AndAlso r IsNot Me Then Return r.Text
                Return mText
            End Get
            Set(ByVal value As String)
                SetText(value, Me)
            End Set
        End Property

        Private Sub SetText(ByVal value As String, ByVal source As ToolBase)
            Dim r As TextBoxTool = TryCast(Root, TextBoxTool)
            If r IsNot Nothing AndAlso r IsNot Me Then
                r.SetText(value, source)
                Return
            End If
            value = If(value, String.Empty)
            If value = mText Then Return
            mText = value
            mUpdating = True
            Try
                RefreshItems()
            Finally
                mUpdating = False
            End Try
            Dim m As UltraToolbarsManager = ToolbarsManager
            If m IsNot Nothing Then m.RaiseToolValueChanged(source)
        End Sub

        Friend Overrides Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Dim tb As New ToolStripTextBox()
            Dim w As Integer = If(InstanceProps.Width > 0, InstanceProps.Width, SharedProps.Width)
            If w > 0 Then tb.Size = New Size(w, tb.Height)
            AddHandler tb.TextChanged, Sub(s, e)
                                           Dim r As TextBoxTool = TryCast(Root, TextBoxTool)
                                           If r IsNot Nothing AndAlso r.mUpdating Then Return
                                           SetText(tb.Text, Me)
                                       End Sub
            AddHandler tb.KeyPress, Sub(s, e)
                                        Dim m As UltraToolbarsManager = ToolbarsManager
                                        If m IsNot Nothing Then m.RaiseToolKeyPress(Me, e)
                                    End Sub
            Return tb
        End Function

        Friend Overrides Sub ApplyToItem(ByVal item As ToolStripItem)
            MyBase.ApplyToItem(item)
            Dim tb As ToolStripTextBox = TryCast(item, ToolStripTextBox)
            If tb IsNot Nothing AndAlso tb.Text <> Text Then tb.Text = Text
        End Sub
    End Class

    ''' <summary>Hosts a control of the form (named by ControlName) on a toolbar.</summary>
    Public Class ControlContainerTool
        Inherits ToolBase

        Private mControl As Control

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Property ControlName As String

        Public Property Control As Control
            Get
                If mControl Is Nothing Then
                    Dim r As ControlContainerTool = TryCast(Root, ControlContainerTool)
                    If r IsNot Nothing AndAlso r IsNot Me AndAlso r.mControl IsNot Nothing Then Return r.mControl
                    Dim name As String = ControlName
                    If String.IsNullOrEmpty(name) AndAlso r IsNot Nothing Then name = r.ControlName
                    Dim m As UltraToolbarsManager = ToolbarsManager
                    If m IsNot Nothing AndAlso Not String.IsNullOrEmpty(name) Then mControl = m.FindControl(name)
                End If
                Return mControl
            End Get
            Set(ByVal value As Control)
                mControl = value
                If value IsNot Nothing Then ControlName = value.Name
                Dim m As UltraToolbarsManager = ToolbarsManager
                If m IsNot Nothing Then m.RequestRebuild()
            End Set
        End Property

        Friend Overrides Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Dim c As Control = Control
            Dim m As UltraToolbarsManager = ToolbarsManager
            If c Is Nothing OrElse m Is Nothing Then Return New ToolStripLabel()
            Dim host As ToolStripControlHost = m.GetHost(c)
            If host.Owner IsNot Nothing AndAlso host.Owner.Items.Contains(host) Then Return New ToolStripLabel()
            Dim w As Integer = If(InstanceProps.Width > 0, InstanceProps.Width, SharedProps.Width)
            If w > 0 Then
                host.AutoSize = False
                host.Size = New Size(w, Math.Max(c.Height, 20))
            End If
            Return host
        End Function

        Public Overrides Function Clone() As Object
            Dim t As New ControlContainerTool(Key)
            t.ControlName = ControlName
            Return t
        End Function
    End Class

    ''' <summary>
    ''' Hosts a form control on a strip. With AutoSize off its set size is its preferred size, as the tool's Width
    ''' gives it (Mono's host asks the control, which for a user control can be far wider than the strip).
    ''' </summary>
    Friend Class ToolControlHost
        Inherits ToolStripControlHost

        Public Sub New(ByVal c As Control)
            MyBase.New(c)
        End Sub

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            If Not AutoSize Then Return Size
            Return MyBase.GetPreferredSize(constrainingSize)
        End Function

        ''' <summary>A see-through control gets the strip's back colour (Mono fills it with the strip's first tools).</summary>
        Protected Overrides Sub OnParentChanged(ByVal oldParent As ToolStrip, ByVal newParent As ToolStrip)
            MyBase.OnParentChanged(oldParent, newParent)
            If newParent IsNot Nothing AndAlso Control.BackColor.A < 255 Then Control.BackColor = newParent.BackColor
        End Sub
    End Class

    ''' <summary>A drop-down button whose drop-down shows a control of the form.</summary>
    Public Class PopupControlContainerTool
        Inherits ToolBase
        Implements IPopupItem

        Private mControl As Control

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Property ControlName As String
        Public Property DropDownArrowStyle As DropDownArrowStyle
        Public Property AllowTearaway As Boolean

        Protected Overrides ReadOnly Property DefaultShowsTextOnToolbar As Boolean
            Get
                Return True
            End Get
        End Property

        Public Property Control As Control
            Get
                If mControl Is Nothing Then
                    Dim r As PopupControlContainerTool = TryCast(Root, PopupControlContainerTool)
                    If r IsNot Nothing AndAlso r IsNot Me AndAlso r.mControl IsNot Nothing Then Return r.mControl
                    Dim name As String = ControlName
                    If String.IsNullOrEmpty(name) AndAlso r IsNot Nothing Then name = r.ControlName
                    Dim m As UltraToolbarsManager = ToolbarsManager
                    If m IsNot Nothing AndAlso Not String.IsNullOrEmpty(name) Then mControl = m.FindControl(name)
                End If
                Return mControl
            End Get
            Set(ByVal value As Control)
                mControl = value
                If value IsNot Nothing Then ControlName = value.Name
            End Set
        End Property

        Friend Overrides Function CreateItem(ByVal inMenu As Boolean, ByVal largeImages As Boolean) As ToolStripItem
            Dim it As ToolStripDropDownItem
            If inMenu Then
                it = New ToolStripMenuItem()
            Else
                it = New ToolStripDropDownButton()
            End If
            it.DropDown = New ToolStripDropDown()
            it.DropDown.Items.Add(New ToolStripLabel(" "))
            AddHandler it.DropDownOpening, Sub(s, e)
                                               Dim m As UltraToolbarsManager = ToolbarsManager
                                               Dim c As Control = Control
                                               If m Is Nothing OrElse c Is Nothing Then Return
                                               If Not m.RaiseBeforeToolDropdown(Me) Then
                                                   it.DropDown.Items.Clear()
                                                   Return
                                               End If
                                               Dim host As ToolStripControlHost = m.GetHost(c)
                                               host.AutoSize = False
                                               host.Size = c.Size
                                               c.Visible = True
                                               it.DropDown.Items.Clear()
                                               it.DropDown.Items.Add(host)
                                           End Sub
            Return it
        End Function

        Public Sub ShowPopupItem(ByVal owner As Control, ByVal screenLocation As Point) Implements IPopupItem.ShowPopupItem
            Dim m As UltraToolbarsManager = ToolbarsManager
            Dim c As Control = Control
            If m Is Nothing OrElse c Is Nothing Then Return
            Dim dd As New ToolStripDropDown()
            Dim host As ToolStripControlHost = m.GetHost(c)
            host.AutoSize = False
            host.Size = c.Size
            c.Visible = True
            dd.Items.Add(host)
            dd.Show(screenLocation)
        End Sub

        Public Overrides Function Clone() As Object
            Dim t As New PopupControlContainerTool(Key)
            t.ControlName = ControlName
            Return t
        End Function
    End Class

    ''' <summary>A button whose drop-down picks a colour (SelectedColor); choosing raises ToolClick.</summary>
    Public Class PopupColorPickerTool
        Inherits ToolBase

        Private mColor As Color = Color.Black

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Property SelectedColor As Color
            Get
                Dim r As PopupColorPickerTool = TryCast(Root, PopupColorPickerTool)
                If r IsNot Nothing AndAlso r IsNot Me Then Return r.SelectedColor
                Return mColor
            End Get
            Set(ByVal value As Color)
                Dim r As PopupColorPickerTool = TryCast(Root, PopupColorPickerTool)
                If r IsNot Nothing AndAlso r IsNot Me Then
                    r.SelectedColor = value
                Else
                    mColor = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' ReplaceableColor only stores its value. Tool images are never recoloured here, unlike
        ''' the library, which replaces that colour in the tool's image with SelectedColor.
        ''' </summary>
        Public Property ReplaceableColor As Color

        ''' <summary>
        ''' A click opens a modal WinForms ColorDialog in this stub, while the library drops down a
        ''' colour palette under the tool.
        ''' </summary>
        Friend Overrides Sub OnUiClick()
            Using dlg As New ColorDialog()
                dlg.Color = SelectedColor
                If dlg.ShowDialog() <> DialogResult.OK Then Return
                SelectedColor = dlg.Color
            End Using
            MyBase.OnUiClick()
        End Sub
    End Class

    Public Class ListToolItem
        Public Sub New(ByVal key As String, ByVal text As String)
            Me.Key = key
            Me.Text = text
        End Sub

        Public Property Key As String
        Public Property Text As String
        Public Property Tag As Object
        Public Property Checked As Boolean
        Public Property Enabled As Boolean = True
        Public Property Appearance As Appearance
    End Class

    Public Class ListToolItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ListToolItem)

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As ListToolItem
            Dim it As New ListToolItem(key, text)
            MyBase.Add(it)
            Return it
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal text As String, ByVal isChecked As Boolean) As ListToolItem
            Dim it As New ListToolItem(key, text)
            it.Checked = isChecked
            MyBase.Add(it)
            Return it
        End Function
    End Class

    ''' <summary>A list of items shown one per line in a menu; a click raises ToolClick with e.ListToolItem.</summary>
    Public Class ListTool
        Inherits ToolBase

        Private ReadOnly mItems As New ListToolItemsCollection()

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public ReadOnly Property ListToolItems As ListToolItemsCollection
            Get
                Dim r As ListTool = TryCast(Root, ListTool)
                If r IsNot Nothing AndAlso r IsNot Me Then Return r.ListToolItems
                Return mItems
            End Get
        End Property

        Public Property DisplayCheckmark As Boolean
    End Class

    ''' <summary>The list of the form's MDI children in a menu; a click activates the child.</summary>
    Public Class MdiWindowListTool
        Inherits ToolBase

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        ''' <summary>
        ''' These three settings only store their values. AddMdiWindowItems lists the MDI children
        ''' alone, whereas the library also adds arrange, cascade and close-windows commands to the
        ''' menu when these are set.
        ''' </summary>
        Public Property DisplayArrangeIconsCommand As DefaultableBoolean
        Public Property DisplayCascadeCommand As DefaultableBoolean
        Public Property DisplayCloseWindowsCommand As DefaultableBoolean
    End Class

    ''' <summary>
    ''' Of these settings, BuildStrip reads only a toolbar's own ToolDisplayStyle and
    ''' UseLargeImages, and the manager's ToolDisplayStyle as a fallback. Docking rules, floating,
    ''' hiding, padding, borders, appearances and ShowToolTips have no effect in this stub, unlike
    ''' the library.
    ''' </summary>
    Public Class ToolbarSettings
        Public Property ToolDisplayStyle As ToolDisplayStyle
        Public Property FillEntireRow As DefaultableBoolean
        Public Property AllowCustomize As DefaultableBoolean
        Public Property AllowFloating As DefaultableBoolean
        Public Property AllowHiding As DefaultableBoolean
        Public Property AllowDockBottom As DefaultableBoolean
        Public Property AllowDockTop As DefaultableBoolean
        Public Property AllowDockLeft As DefaultableBoolean
        Public Property AllowDockRight As DefaultableBoolean
        Public Property GrabHandleStyle As GrabHandleStyle
        Public Property UseLargeImages As DefaultableBoolean
        Public Property BorderStyleDocked As UIElementBorderStyle
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property PaddingTop As Integer
        Public Property Appearance As Appearance
        Public Property ToolAppearance As Appearance
        Public Property DockedAppearance As Appearance
        Public Property CaptionAppearance As Appearance
        Public Property ShowToolTips As DefaultableBoolean
    End Class

    Public Class MenuSettings
        Public Property Appearance As Appearance
        Public Property ToolAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property SideStripAppearance As Appearance
        Public Property IsSideStripVisible As DefaultableBoolean
        Public Property ToolDisplayStyle As ToolDisplayStyle
    End Class

    ''' <summary>One toolbar: its tools become a ToolStrip (MenuStrip for the main menu bar).</summary>
    Public Class UltraToolbar
        Private ReadOnly mKey As String
        Private ReadOnly mTools As ToolsCollection
        Private mText As String
        Private mVisible As Boolean = True
        Friend Manager As UltraToolbarsManager
        Friend Strip As ToolStrip

        Public Sub New(ByVal key As String)
            mKey = key
            mText = key
            mTools = New ToolsCollection(Me)
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        Public ReadOnly Property ToolbarsManager As UltraToolbarsManager
            Get
                Return Manager
            End Get
        End Property

        Public ReadOnly Property NonInheritedTools As ToolsCollection
            Get
                Return mTools
            End Get
        End Property

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return mTools
            End Get
        End Property

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                If Strip IsNot Nothing Then Strip.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Manager IsNot Nothing Then Manager.RequestRebuild()
            End Set
        End Property

        Public Property DockedPosition As DockedPosition = DockedPosition.Top
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property FloatingLocation As Point
        Public Property FloatingSize As Size
        Public Property IsMainMenuBar As Boolean
        Public Property ShowInToolbarList As Boolean = True
        Public ReadOnly Property Settings As New ToolbarSettings()
        Public Property Tag As Object
    End Class

    Public Class UltraToolbarsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraToolbar)

        Private ReadOnly mManager As UltraToolbarsManager

        Friend Sub New(ByVal manager As UltraToolbarsManager)
            mManager = manager
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraToolbar
            Get
                For Each t As UltraToolbar In Me
                    If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraToolbar
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(t) String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String) As UltraToolbar
            Dim t As New UltraToolbar(key)
            MyBase.Add(t)
            Return t
        End Function

        Public Sub AddRange(ByVal toolbars As UltraToolbar())
            For Each t As UltraToolbar In toolbars
                MyBase.Add(t)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraToolbar)
            MyBase.InsertItem(index, item)
            item.Manager = mManager
            mManager.RequestRebuild()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Manager = Nothing
            MyBase.RemoveItem(index)
            mManager.RequestRebuild()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each t As UltraToolbar In Me
                t.Manager = Nothing
            Next
            MyBase.ClearItems()
            mManager.RequestRebuild()
        End Sub
    End Class

    ''' <summary>Switches the manager's events on and off.</summary>
    Public Class EventManager
        Private ReadOnly mDisabled As New HashSet(Of ToolbarEventIds)

        Public Sub SetEnabled(ByVal eventId As ToolbarEventIds, ByVal enabled As Boolean)
            If enabled Then mDisabled.Remove(eventId) Else mDisabled.Add(eventId)
        End Sub

        Public Function IsEnabled(ByVal eventId As ToolbarEventIds) As Boolean
            Return Not mDisabled.Contains(eventId)
        End Function

        ''' <summary>
        ''' AllEventsEnabled is a method here that can only switch all events at once. In the
        ''' library it is a Boolean property that can also be read back.
        ''' </summary>
        Public Sub AllEventsEnabled(ByVal enabled As Boolean)
            For Each v As ToolbarEventIds In [Enum].GetValues(GetType(ToolbarEventIds))
                SetEnabled(v, enabled)
            Next
        End Sub
    End Class

    Public Class ToolEventArgs
        Inherits EventArgs

        Private ReadOnly mTool As ToolBase

        Public Sub New(ByVal tool As ToolBase)
            mTool = tool
        End Sub

        Public ReadOnly Property Tool As ToolBase
            Get
                Return mTool
            End Get
        End Property
    End Class

    Public Class ToolClickEventArgs
        Inherits ToolEventArgs

        Private ReadOnly mListToolItem As ListToolItem

        Public Sub New(ByVal tool As ToolBase, ByVal listToolItem As ListToolItem)
            MyBase.New(tool)
            mListToolItem = listToolItem
        End Sub

        Public ReadOnly Property ListToolItem As ListToolItem
            Get
                Return mListToolItem
            End Get
        End Property
    End Class

    Public Class BeforeToolDropdownEventArgs
        Inherits ToolEventArgs

        Public Sub New(ByVal tool As ToolBase)
            MyBase.New(tool)
        End Sub

        Public Property Cancel As Boolean
        Public Property SourceControl As Control
    End Class

    Public Class ToolDropdownEventArgs
        Inherits ToolEventArgs

        Public Sub New(ByVal tool As ToolBase)
            MyBase.New(tool)
        End Sub

        Public Property SourceControl As Control
    End Class

    Public Class ToolKeyPressEventArgs
        Inherits ToolEventArgs

        Private ReadOnly mArgs As KeyPressEventArgs

        Public Sub New(ByVal tool As ToolBase, ByVal args As KeyPressEventArgs)
            MyBase.New(tool)
            mArgs = args
        End Sub

        Public ReadOnly Property KeyChar As Char
            Get
                Return mArgs.KeyChar
            End Get
        End Property

        Public Property Handled As Boolean
            Get
                Return mArgs.Handled
            End Get
            Set(ByVal value As Boolean)
                mArgs.Handled = value
            End Set
        End Property
    End Class

    Public Delegate Sub ToolClickEventHandler(ByVal sender As Object, ByVal e As ToolClickEventArgs)
    Public Delegate Sub ToolEventHandler(ByVal sender As Object, ByVal e As ToolEventArgs)
    Public Delegate Sub BeforeToolDropdownEventHandler(ByVal sender As Object, ByVal e As BeforeToolDropdownEventArgs)
    Public Delegate Sub ToolDropdownEventHandler(ByVal sender As Object, ByVal e As ToolDropdownEventArgs)
    Public Delegate Sub ToolKeyPressEventHandler(ByVal sender As Object, ByVal e As ToolKeyPressEventArgs)

    ''' <summary>Places toolbars (as ToolStrips) in the dock areas of its container and raises the tool events.</summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize, IPopupItemProvider

        Private ReadOnly mTools As ToolsCollection
        Private ReadOnly mToolbars As UltraToolbarsCollection
        Private ReadOnly mOptionSets As New OptionSetsCollection()
        Private ReadOnly mEventManager As New EventManager()
        Private ReadOnly mHosts As New Dictionary(Of Control, ToolStripControlHost)
        Private ReadOnly mContextMenus As New Dictionary(Of Control, String)
        Private ReadOnly mCreatedAreas As New List(Of UltraToolbarsDockArea)
        Private mContainer As Control
        Private mInitializing As Boolean
        Private mBuilt As Boolean
        Private mRebuildPending As Boolean
        Private mEnabled As Boolean = True
        Private mShortcutForm As Form

        Public Event ToolClick As ToolClickEventHandler
        Public Event ToolValueChanged As ToolEventHandler
        Public Event BeforeToolDropdown As BeforeToolDropdownEventHandler
        Public Event AfterToolCloseup As ToolDropdownEventHandler
        Public Event ToolKeyPress As ToolKeyPressEventHandler

        Public Sub New()
            mTools = New ToolsCollection(Me)
            mToolbars = New UltraToolbarsCollection(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return mTools
            End Get
        End Property

        Public ReadOnly Property Toolbars As UltraToolbarsCollection
            Get
                Return mToolbars
            End Get
        End Property

        Public ReadOnly Property OptionSets As OptionSetsCollection
            Get
                Return mOptionSets
            End Get
        End Property

        Public ReadOnly Property EventManager As EventManager
            Get
                Return mEventManager
            End Get
        End Property

        Public ReadOnly Property ToolbarSettings As New ToolbarSettings()
        Public ReadOnly Property MenuSettings As New MenuSettings()

        Public Property DockWithinContainer As Control
            Get
                Return mContainer
            End Get
            Set(ByVal value As Control)
                mContainer = value
                RequestRebuild()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                For Each tb As UltraToolbar In mToolbars
                    If tb.Strip IsNot Nothing Then tb.Strip.Enabled = value
                Next
            End Set
        End Property

        ''' <summary>
        ''' Visible and the other manager properties from here to RightAlignedMenus only store their
        ''' values, apart from ImageSizeLarge, ImageListSmall and ImageListLarge. Strips use the
        ''' default ToolStrip look whatever Style, appearances or menu shadows say. Setting Visible
        ''' to False hides nothing, and MdiMergeable merges no child toolbars. ImageSizeSmall does
        ''' not size images either, unlike the library, where each of these takes effect.
        ''' </summary>
        Public Property Visible As Boolean = True
        Public Property DockWithinContainerBaseType As Type
        Public Property DesignerFlags As Integer
        Public Property ShowFullMenusDelay As Integer
        Public Property ShowQuickCustomizeButton As Boolean = True
        Public Property ShowMenuShadows As DefaultableBoolean
        Public Property Style As ToolbarStyle
        Public Property RuntimeCustomizationOptions As RuntimeCustomizationOptions
        Public Property LockToolbars As Boolean
        Public Property FormDisplayStyle As FormDisplayStyle
        Public Property TextRenderingMode As TextRenderingMode
        Public Property Appearance As Appearance
        Public Property DockAreaAppearance As Appearance
        Public Property MdiMergeable As Boolean = True
        Public Property AlwaysShowMenusExpanded As DefaultableBoolean
        Public Property AutoGenerateKeyTips As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property Office2007UICompatibility As Boolean
        Public Property ImageSizeLarge As Size = New Size(32, 32)
        Public Property ImageSizeSmall As Size = New Size(16, 16)
        Public Property ImageTransparentColor As Color
        Public Property ImageListSmall As ImageList
        Public Property ImageListLarge As ImageList
        Public Property RightAlignedMenus As DefaultableBoolean

        ''' <summary>Gives a control the popup menu with this key as its context menu.</summary>
        Public Sub SetContextMenuUltra(ByVal control As Control, ByVal popupMenuKey As String)
            If control Is Nothing Then Return
            If String.IsNullOrEmpty(popupMenuKey) Then
                mContextMenus.Remove(control)
                control.ContextMenuStrip = Nothing
                Return
            End If
            mContextMenus(control) = popupMenuKey
            Dim cms As New ContextMenuStrip()
            cms.Items.Add(New ToolStripMenuItem("..."))
            AddHandler cms.Opening, Sub(s, e)
                                        Dim key As String = Nothing
                                        If Not mContextMenus.TryGetValue(control, key) OrElse Not mTools.Exists(key) Then
                                            e.Cancel = True
                                            Return
                                        End If
                                        Dim pm As PopupMenuTool = TryCast(mTools(key), PopupMenuTool)
                                        If pm Is Nothing OrElse Not FillMenu(cms.Items, pm, control) Then e.Cancel = True
                                    End Sub
            AddHandler cms.Closed, Sub(s, e)
                                       Dim key As String = Nothing
                                       If mContextMenus.TryGetValue(control, key) AndAlso mTools.Exists(key) Then RaiseAfterToolCloseup(mTools(key))
                                   End Sub
            control.ContextMenuStrip = cms
        End Sub

        Public Function GetContextMenuUltra(ByVal control As Control) As String
            Dim key As String = Nothing
            If control IsNot Nothing AndAlso mContextMenus.TryGetValue(control, key) Then Return key
            Return Nothing
        End Function

        ''' <summary>Shows the popup menu with this key at the mouse pointer.</summary>
        Public Sub ShowPopup(ByVal popupMenuKey As String)
            ShowPopup(popupMenuKey, Cursor.Position)
        End Sub

        Public Sub ShowPopup(ByVal popupMenuKey As String, ByVal screenLocation As Point)
            Dim pm As PopupMenuTool = TryCast(mTools(popupMenuKey), PopupMenuTool)
            If pm IsNot Nothing Then pm.ShowPopup(screenLocation)
        End Sub

        Public Sub ShowPopup(ByVal popupMenuKey As String, ByVal owner As Control)
            ShowPopup(popupMenuKey, Cursor.Position)
        End Sub

        Public Function GetPopupItem(ByVal key As String) As IPopupItem Implements IPopupItemProvider.GetPopupItem
            If Not mTools.Exists(key) Then Return Nothing
            Return TryCast(mTools(key), IPopupItem)
        End Function

        ' ---- events ----

        Friend Sub RaiseToolClick(ByVal tool As ToolBase, Optional ByVal listItem As ListToolItem = Nothing)
            If mEventManager.IsEnabled(ToolbarEventIds.ToolClick) Then RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool, listItem))
        End Sub

        Friend Sub RaiseToolValueChanged(ByVal tool As ToolBase)
            If mEventManager.IsEnabled(ToolbarEventIds.ToolValueChanged) Then RaiseEvent ToolValueChanged(Me, New ToolEventArgs(tool))
        End Sub

        ''' <summary>Raises BeforeToolDropdown; False when a handler cancelled.</summary>
        Friend Function RaiseBeforeToolDropdown(ByVal tool As ToolBase, Optional ByVal source As Control = Nothing) As Boolean
            If Not mEventManager.IsEnabled(ToolbarEventIds.BeforeToolDropdown) Then Return True
            Dim e As New BeforeToolDropdownEventArgs(tool)
            e.SourceControl = source
            RaiseEvent BeforeToolDropdown(Me, e)
            Return Not e.Cancel
        End Function

        Friend Sub RaiseAfterToolCloseup(ByVal tool As ToolBase)
            If mEventManager.IsEnabled(ToolbarEventIds.AfterToolCloseup) Then RaiseEvent AfterToolCloseup(Me, New ToolDropdownEventArgs(tool))
        End Sub

        Friend Sub RaiseToolKeyPress(ByVal tool As ToolBase, ByVal e As KeyPressEventArgs)
            If mEventManager.IsEnabled(ToolbarEventIds.ToolKeyPress) Then RaiseEvent ToolKeyPress(Me, New ToolKeyPressEventArgs(tool, e))
        End Sub

        ' ---- building the WinForms strips ----

        Friend Function FindControl(ByVal name As String) As Control
            If mContainer Is Nothing Then Return Nothing
            Dim found As Control() = mContainer.Controls.Find(name, True)
            Return If(found.Length > 0, found(0), Nothing)
        End Function

        Friend Function GetHost(ByVal c As Control) As ToolStripControlHost
            Dim h As ToolStripControlHost = Nothing
            If Not mHosts.TryGetValue(c, h) OrElse h.IsDisposed Then
                h = New ToolControlHost(c)
                mHosts(c) = h
            End If
            Return h
        End Function

        ''' <summary>Fills a menu with the tools of a popup menu tool; False when BeforeToolDropdown cancelled.</summary>
        Friend Function FillMenu(ByVal items As ToolStripItemCollection, ByVal popup As PopupMenuTool, Optional ByVal source As Control = Nothing) As Boolean
            If Not RaiseBeforeToolDropdown(popup, source) Then Return False
            DisposeOldItems(items)
            Dim first As Boolean = True
            For Each t As ToolBase In popup.Tools
                If TypeOf t Is MdiWindowListTool Then
                    AddMdiWindowItems(items)
                    Continue For
                End If
                If TypeOf t Is ListTool Then
                    AddListToolItems(items, DirectCast(t, ListTool))
                    Continue For
                End If
                If t.InstanceProps.IsFirstInGroup AndAlso Not first Then items.Add(New ToolStripSeparator())
                Dim it As ToolStripItem = t.CreateItem(True, False)
                t.Register(it, True, False, ToolDisplayStyle.Default)
                items.Add(it)
                first = False
            Next
            ShowGroupSeparators(items)
            Return True
        End Function

        ''' <summary>A separator shows only where a visible tool begins a group after another visible tool (items
        ''' aligned right stand in the collection from the far end).</summary>
        Friend Shared Sub ShowGroupSeparators(ByVal items As ToolStripItemCollection)
            Dim all As List(Of ToolStripItem) = items.Cast(Of ToolStripItem)().ToList()
            Dim ordered As List(Of ToolStripItem) = all.Where(Function(x) x.Alignment = ToolStripItemAlignment.Left) _
                .Concat(all.Where(Function(x) x.Alignment = ToolStripItemAlignment.Right).Reverse()).ToList()
            Dim toolBefore As Boolean = False
            For i As Integer = 0 To ordered.Count - 1
                If TypeOf ordered(i) Is ToolStripSeparator Then
                    ordered(i).Visible = toolBefore AndAlso i + 1 < ordered.Count AndAlso ordered(i + 1).Available
                ElseIf ordered(i).Available Then
                    toolBefore = True
                End If
            Next
        End Sub

        Private Sub AddListToolItems(ByVal items As ToolStripItemCollection, ByVal lt As ListTool)
            If lt.InstanceProps.IsFirstInGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
            For Each li As ListToolItem In lt.ListToolItems
                Dim mi As New ToolStripMenuItem(li.Text)
                mi.Checked = li.Checked AndAlso lt.DisplayCheckmark
                mi.Enabled = li.Enabled
                Dim captured As ListToolItem = li
                AddHandler mi.Click, Sub(s, e) RaiseToolClick(lt, captured)
                items.Add(mi)
            Next
        End Sub

        Private Sub AddMdiWindowItems(ByVal items As ToolStripItemCollection)
            Dim f As Form = If(mContainer Is Nothing, Nothing, mContainer.FindForm())
            If f Is Nothing OrElse Not f.IsMdiContainer Then Return
            For Each child As Form In f.MdiChildren
                Dim mi As New ToolStripMenuItem(child.Text)
                mi.Checked = child Is f.ActiveMdiChild
                Dim c As Form = child
                AddHandler mi.Click, Sub(s, e) c.Activate()
                items.Add(mi)
            Next
        End Sub

        ''' <summary>Disposes the items of a menu built before (hosted controls of the form stay alive).</summary>
        Private Sub DisposeOldItems(ByVal items As ToolStripItemCollection)
            For Each it As ToolStripItem In items.Cast(Of ToolStripItem)().ToList()
                items.Remove(it)
                If TypeOf it Is ToolStripControlHost AndAlso Not TypeOf it Is ToolStripComboBox AndAlso Not TypeOf it Is ToolStripTextBox Then
                    Continue For
                End If
                Dim dd As ToolStripDropDownItem = TryCast(it, ToolStripDropDownItem)
                If dd IsNot Nothing AndAlso dd.HasDropDownItems Then DisposeOldItems(dd.DropDownItems)
                it.Dispose()
            Next
        End Sub

        Friend Sub RequestRebuild()
            If mInitializing OrElse Not mBuilt Then Return
            If mRebuildPending Then Return
            If mContainer IsNot Nothing AndAlso mContainer.IsHandleCreated Then
                mRebuildPending = True
                mContainer.BeginInvoke(New MethodInvoker(Sub()
                                                             mRebuildPending = False
                                                             Build()
                                                         End Sub))
            Else
                Build()
            End If
        End Sub

        Private Function FindDockArea(ByVal position As DockedPosition) As UltraToolbarsDockArea
            If mContainer Is Nothing Then Return Nothing
            For Each c As Control In mContainer.Controls
                Dim a As UltraToolbarsDockArea = TryCast(c, UltraToolbarsDockArea)
                If a IsNot Nothing AndAlso a.ToolbarsManager Is Me AndAlso a.DockedPosition = position Then Return a
            Next
            Dim created As New UltraToolbarsDockArea()
            created.ToolbarsManager = Me
            created.DockedPosition = position
            mContainer.Controls.Add(created)
            mCreatedAreas.Add(created)
            Return created
        End Function

        ''' <summary>(Re)builds a ToolStrip for each visible toolbar in the dock area of its position.</summary>
        Public Sub Build()
            mBuilt = True
            If mContainer Is Nothing Then Return
            ' Take down the previous strips (hosted controls stay alive: items are removed, not disposed).
            For Each tb As UltraToolbar In mToolbars
                If tb.Strip IsNot Nothing Then
                    tb.Strip.Items.Clear()
                    If tb.Strip.Parent IsNot Nothing Then tb.Strip.Parent.Controls.Remove(tb.Strip)
                    tb.Strip.Dispose()
                    tb.Strip = Nothing
                End If
            Next
            For Each t As ToolBase In mTools
                t.UiItems.Clear()
            Next
            Dim positions() As DockedPosition = {DockedPosition.Top, DockedPosition.Bottom, DockedPosition.Left, DockedPosition.Right}
            For Each pos As DockedPosition In positions
                Dim p As DockedPosition = pos
                ' A floating toolbar is docked into the top area, after the docked rows, and
                ' FloatingLocation and FloatingSize are never read. The library shows such a
                ' toolbar in its own floating window at that place and size.
                Dim bars As List(Of UltraToolbar) = mToolbars.Where(Function(b) b.Visible AndAlso
                                                                      (b.DockedPosition = p OrElse (p = DockedPosition.Top AndAlso b.DockedPosition = DockedPosition.Floating))) _
                                                             .OrderBy(Function(b) b.DockedRow).ThenBy(Function(b) b.DockedColumn).ToList()
                Dim area As UltraToolbarsDockArea = Nothing
                If bars.Count > 0 Then area = FindDockArea(p)
                If area Is Nothing Then Continue For
                area.SuspendLayout()
                ' The last control added docks outermost: add the bottom row first.
                For i As Integer = bars.Count - 1 To 0 Step -1
                    Dim strip As ToolStrip = BuildStrip(bars(i), p)
                    area.Controls.Add(strip)
                Next
                area.ResumeLayout(True)
                area.FitToStrips()
            Next
            HookShortcuts()
        End Sub

        Private Function BuildStrip(ByVal tb As UltraToolbar, ByVal position As DockedPosition) As ToolStrip
            Dim strip As ToolStrip = If(tb.IsMainMenuBar, New MenuStrip(), New ToolStrip())
            ' The strip takes its window's font: Mono gives each new strip an 11 pt font of its own, too wide for the
            ' designers' toolbars (their last tools went behind the overflow arrow).
            strip.ResetFont()
            strip.Text = tb.Text
            strip.Enabled = mEnabled
            ' The grip is always hidden whatever GrabHandleStyle says, and nothing here lets the
            ' user drag, float, hide or customise a toolbar. In the library these work unless
            ' LockToolbars, RuntimeCustomizationOptions or the toolbar settings forbid them.
            strip.GripStyle = ToolStripGripStyle.Hidden
            strip.CanOverflow = True
            Dim vertical As Boolean = position = DockedPosition.Left OrElse position = DockedPosition.Right
            If vertical Then
                strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                strip.Dock = DockStyle.Left
            Else
                strip.Dock = DockStyle.Top
            End If
            ' Only the toolbar's own setting turns large images on; a True in the manager's
            ' ToolbarSettings.UseLargeImages is not read. In the library a toolbar whose setting
            ' is Default takes the manager's value.
            Dim large As Boolean = tb.Settings.UseLargeImages = DefaultableBoolean.True
            If large Then strip.ImageScalingSize = ImageSizeLarge
            Dim style As ToolDisplayStyle = tb.Settings.ToolDisplayStyle
            If style = ToolDisplayStyle.Default Then style = ToolbarSettings.ToolDisplayStyle
            Dim afterSpring As New List(Of ToolStripItem)
            Dim spring As Boolean = False
            Dim first As Boolean = True
            For Each t As ToolBase In tb.Tools
                Dim items As New List(Of ToolStripItem)
                If t.InstanceProps.IsFirstInGroup AndAlso Not first Then items.Add(New ToolStripSeparator())
                Dim it As ToolStripItem = t.CreateItem(tb.IsMainMenuBar, large)
                If tb.IsMainMenuBar AndAlso TypeOf t Is PopupMenuTool Then
                    t.Register(it, False, False, ToolDisplayStyle.TextOnlyAlways)
                Else
                    t.Register(it, False, large, style)
                End If
                items.Add(it)
                first = False
                If spring Then
                    afterSpring.AddRange(items)
                Else
                    For Each x As ToolStripItem In items
                        strip.Items.Add(x)
                    Next
                End If
                If t.SharedProps.Spring OrElse t.InstanceProps.Spring = DefaultableBoolean.True Then spring = True
            Next
            ' Tools after a spring go to the far end (right-aligned items are laid out from the right).
            For i As Integer = afterSpring.Count - 1 To 0 Step -1
                afterSpring(i).Alignment = ToolStripItemAlignment.Right
                strip.Items.Add(afterSpring(i))
            Next
            ShowGroupSeparators(strip.Items)
            tb.Strip = strip
            Return strip
        End Function

        Private Sub HookShortcuts()
            Dim f As Form = If(mContainer Is Nothing, Nothing, TryCast(mContainer, Form))
            If f Is Nothing AndAlso mContainer IsNot Nothing Then f = mContainer.FindForm()
            If f Is Nothing OrElse f Is mShortcutForm Then
                If f Is Nothing AndAlso mContainer IsNot Nothing Then
                    RemoveHandler mContainer.ParentChanged, AddressOf Container_ParentChanged
                    AddHandler mContainer.ParentChanged, AddressOf Container_ParentChanged
                End If
                Return
            End If
            If mShortcutForm IsNot Nothing Then RemoveHandler mShortcutForm.KeyDown, AddressOf Form_KeyDown
            mShortcutForm = f
            f.KeyPreview = True
            AddHandler f.KeyDown, AddressOf Form_KeyDown
        End Sub

        Private Sub Container_ParentChanged(ByVal sender As Object, ByVal e As EventArgs)
            HookShortcuts()
        End Sub

        ''' <summary>A tool's shortcut key clicks it when the tool can be used.</summary>
        Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.Handled OrElse Not mEnabled Then Return
            If mContainer IsNot Nothing AndAlso Not mContainer.Visible Then Return
            For Each t As ToolBase In mTools
                Dim sc As Shortcut = t.SharedPropsInternal.Shortcut
                If sc <> Shortcut.None AndAlso CType(sc, Keys) = e.KeyData AndAlso t.SharedPropsInternal.Enabled AndAlso t.SharedPropsInternal.Visible Then
                    e.Handled = True
                    e.SuppressKeyPress = True
                    t.OnUiClick()
                    Return
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            Build()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mShortcutForm IsNot Nothing Then
                RemoveHandler mShortcutForm.KeyDown, AddressOf Form_KeyDown
                mShortcutForm = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The strip along one side of the container that holds the manager's toolbars.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel

        Private mPosition As DockedPosition = DockedPosition.Top
        Private mManager As UltraToolbarsManager

        Public Sub New()
            Dock = DockStyle.Top
        End Sub

        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return mManager
            End Get
            Set(ByVal value As UltraToolbarsManager)
                mManager = value
            End Set
        End Property

        Public Property DockedPosition As DockedPosition
            Get
                Return mPosition
            End Get
            Set(ByVal value As DockedPosition)
                mPosition = value
                Select Case value
                    Case DockedPosition.Bottom
                        Dock = DockStyle.Bottom
                    Case DockedPosition.Left
                        Dock = DockStyle.Left
                    Case DockedPosition.Right
                        Dock = DockStyle.Right
                    Case Else
                        Dock = DockStyle.Top
                End Select
            End Set
        End Property

        Public Property InitialResizeAreaExtent As Integer
        Public Property UseAppStyling As Boolean = True

        ''' <summary>Sizes the area to the strips it holds (empty area: zero).</summary>
        Friend Sub FitToStrips()
            Dim strips As List(Of ToolStrip) = Controls.OfType(Of ToolStrip)().ToList()
            If mPosition = DockedPosition.Left OrElse mPosition = DockedPosition.Right Then
                Width = strips.Sum(Function(s) s.PreferredSize.Width)
            Else
                Height = strips.Sum(Function(s) s.PreferredSize.Height)
            End If
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            FitToStrips()
        End Sub
    End Class

End Namespace
