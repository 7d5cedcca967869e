' Stand-in for Infragistics.Win.UltraWinTabControl and Infragistics.Win.UltraWinTabs (outside code):
' UltraTabControl on the WinForms TabControl. Each UltraTab shows its UltraTabPageControl as a tab
' page, in the order of Tabs; Tabs("key").Selected / SelectedTab switch pages and raise
' SelectedTabChanging / SelectedTabChanged. Controls of the shared controls page show on every tab.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTabs

    Public Enum TabLayoutStyle
        [Default] = 0
        SingleRowAutoSize
        SingleRowFixed
        SingleRowSizeToFit
        SingleRowCompressed
        MultiRowAutoSize
        MultiRowFixed
        MultiRowSizeToFit
        MultiRowTabs
        ButtonsInHeaderAlignedWithTabs
    End Enum

    Public Enum TabScrollButtons
        [Default] = 0
        None
        Always
        Automatic
    End Enum

    Public Enum ScrollArrowStyle
        [Default] = 0
        Standard
        VisualStudio
        WindowsXP
        Office2007
    End Enum

    Public Enum TabCloseButtonVisibility
        [Default] = 0
        Always
        Never
        WhenSelected
        WhenSelectedOrHotTracked
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Enum UltraTabControlStyle
        [Default] = 0
        Button
        ButtonSharp
        Excel
        Excel2007
        Flat
        NotePage
        NotePageFlat
        Office2003
        Office2007
        Office2007Ribbon
        PropertyPage
        PropertyPageFlat
        RoundedAttachedTab
        RoundedTabFlat
        StateButtons
        VisualStudio
        VisualStudio2005
        VisualStudio2005Toolbox
        VisualStudio2008
        WindowsVista
        Wizard
    End Enum

    Public Enum ViewStyle
        [Default] = 0
        Standard
        Office2003
        Office2007
        VisualStudio
        VisualStudio2005
        WindowsVista
    End Enum

    Public Enum NavigationStyle
        [Default] = 0
        Standard
        Browser
        AutoSelect
    End Enum

    ''' <summary>The page of one tab (a WinForms tab page).</summary>
    Public Class UltraTabPageControl
        Inherits TabPage

        Friend Tab As UltraTab

        Public Sub New()
            UseVisualStyleBackColor = True
        End Sub

        Public ReadOnly Property TabControl As UltraTabControl
            Get
                If Tab IsNot Nothing Then Return Tab.TabControl
                Return TryCast(Parent, UltraTabControl)
            End Get
        End Property
    End Class

    ''' <summary>The page whose controls show on every tab.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits UltraTabPageControl
    End Class

    ''' <summary>One tab: its text, key and page.</summary>
    Public Class UltraTab
        Private mText As String = String.Empty
        Private mVisible As Boolean = True
        Private mEnabled As Boolean = True
        Private mPage As UltraTabPageControl
        Friend Owner As UltraTabControl

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            Me.Key = key
            mText = text
        End Sub

        Public Property Key As String
        Public Property Tag As Object
        Public Property Appearance As Appearance
        Public Property ActiveAppearance As Appearance
        Public Property ToolTipText As String

        Public ReadOnly Property TabControl As UltraTabControl
            Get
                Return Owner
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                If Owner Is Nothing Then Return -1
                Return Owner.Tabs.IndexOf(Me)
            End Get
        End Property

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, String.Empty)
                If mPage IsNot Nothing Then mPage.Text = mText
            End Set
        End Property

        Public Property TabPage As UltraTabPageControl
            Get
                If mPage Is Nothing Then
                    mPage = New UltraTabPageControl()
                    mPage.Tab = Me
                    mPage.Text = mText
                End If
                Return mPage
            End Get
            Set(ByVal value As UltraTabPageControl)
                mPage = value
                If value IsNot Nothing Then
                    value.Tab = Me
                    value.Text = mText
                End If
                If Owner IsNot Nothing Then Owner.SyncPages()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Owner IsNot Nothing Then Owner.SyncPages()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                If mPage IsNot Nothing Then mPage.Enabled = value
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.SelectedTab = Me
            End Set
        End Property

        ''' <summary>
        ''' Active is just Selected here, so the active tab is always the shown one. In the library
        ''' the active tab, the one with the focus cue, and the selected tab, the one whose page
        ''' shows, are separate and can differ, depending on NavigationStyle.
        ''' </summary>
        Public Property Active As Boolean
            Get
                Return Selected
            End Get
            Set(ByVal value As Boolean)
                Selected = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return mText
        End Function
    End Class

    Public Class UltraTabsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTab)

        Private ReadOnly mOwner As UltraTabControl

        Friend Sub New(ByVal owner As UltraTabControl)
            mOwner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each t As UltraTab In Me
                    If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraTab
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(t) String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String) As UltraTab
            Return Add(key, key)
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraTab
            Dim t As New UltraTab(key, text)
            MyBase.Add(t)
            Return t
        End Function

        Public Sub AddRange(ByVal tabs As UltraTab())
            For Each t As UltraTab In tabs
                MyBase.Add(t)
            Next
        End Sub

        Public Overloads Sub Remove(ByVal key As String)
            If Exists(key) Then Remove(Item(key))
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraTab)
            MyBase.InsertItem(index, item)
            item.Owner = mOwner
            mOwner.SyncPages()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            mOwner.SyncPages()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each t As UltraTab In Me
                t.Owner = Nothing
            Next
            MyBase.ClearItems()
            mOwner.SyncPages()
        End Sub
    End Class

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal tab As UltraTab, ByVal previousSelectedTab As UltraTab)
            Me.Tab = tab
            Me.PreviousSelectedTab = previousSelectedTab
        End Sub

        Public ReadOnly Property Tab As UltraTab
        Public ReadOnly Property PreviousSelectedTab As UltraTab
    End Class

    Public Class SelectedTabChangingEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal tab As UltraTab)
            Me.Tab = tab
        End Sub

        Public ReadOnly Property Tab As UltraTab
    End Class

    Public Delegate Sub SelectedTabChangedEventHandler(ByVal sender As Object, ByVal e As SelectedTabChangedEventArgs)
    Public Delegate Sub SelectedTabChangingEventHandler(ByVal sender As Object, ByVal e As SelectedTabChangingEventArgs)

    ''' <summary>Controls shown on every tab.</summary>
    Public Class SharedControlsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Control)

        Private ReadOnly mOwner As UltraTabControl

        Friend Sub New(ByVal owner As UltraTabControl)
            mOwner = owner
        End Sub

        Public Sub AddRange(ByVal controls As Control())
            For Each c As Control In controls
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Control)
            MyBase.InsertItem(index, item)
            mOwner.MoveSharedControls()
        End Sub
    End Class

    ''' <summary>A tab control: pages come from Tabs (in their order); selection by tab.</summary>
    Public Class UltraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly mTabs As UltraTabsCollection
        Private ReadOnly mSharedControls As SharedControlsCollection
        Private ReadOnly mAppearance As AppearanceHolder
        Private mSharedPage As UltraTabSharedControlsPage
        Private mSyncing As Boolean
        Private mInitializing As Boolean
        Private mPrevious As UltraTab
        Private mStyle As UltraTabControlStyle

        Public Event SelectedTabChanged As SelectedTabChangedEventHandler
        Public Event SelectedTabChanging As SelectedTabChangingEventHandler
        Public Event ActiveTabChanged As SelectedTabChangedEventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mTabs = New UltraTabsCollection(Me)
            mSharedControls = New SharedControlsCollection(Me)
            mAppearance = New AppearanceHolder(Nothing)
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection
            Get
                Return mTabs
            End Get
        End Property

        Public ReadOnly Property SharedControls As SharedControlsCollection
            Get
                Return mSharedControls
            End Get
        End Property

        Public Property SharedControlsPage As UltraTabSharedControlsPage
            Get
                Return mSharedPage
            End Get
            Set(ByVal value As UltraTabSharedControlsPage)
                mSharedPage = value
                MoveSharedControls()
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

        ''' <summary>Wizard style shows no tab headers (pages are switched by code).</summary>
        Public Property Style As UltraTabControlStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As UltraTabControlStyle)
                mStyle = value
                ' Choosing Wizard only squeezes the headers of the underlying TabControl into a
                ' one-pixel flat-button row. Setting another style afterwards leaves ItemSize,
                ' SizeMode and Appearance as they are, so the headers stay hidden in this stub,
                ' unlike the library, where leaving Wizard style shows the tab headers again.
                If value = UltraTabControlStyle.Wizard Then
                    MyBase.Appearance = TabAppearance.FlatButtons
                    ItemSize = New Size(0, 1)
                    SizeMode = TabSizeMode.Fixed
                End If
            End Set
        End Property

        ''' <summary>
        ''' These properties and the appearance properties below only store their values. Nothing in
        ''' this stub draws, spaces, scrolls or navigates by them, so tabs keep the look of a plain
        ''' WinForms TabControl. In the library they change how the tabs are drawn and how keyboard
        ''' navigation moves between them.
        ''' </summary>
        Public Property ViewStyle As ViewStyle
        Public Property ActiveTabAppearance As Appearance
        Public Property ClientAreaAppearance As Appearance
        Public Property TabHeaderAreaAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property SelectedTabAppearance As Appearance
        Public Property TabPadding As Size
        Public Property SpaceAfterTabs As DefaultableInteger
        Public Property SpaceBeforeTabs As DefaultableInteger
        Public Property InterTabSpacing As DefaultableInteger
        Public Property ShowTabListButton As DefaultableBoolean
        Public Property ShowButtonSeparators As Boolean
        Public Property AllowTabClosing As Boolean
        Public Property NavigationStyle As NavigationStyle
        Public Property ScrollButtons As UltraWinTabs.TabScrollButtons
        Public Property ScrollButtonStyle As UIElementButtonStyle
        Public Property TabButtonStyle As UIElementButtonStyle
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseMnemonics As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode

        Public Property TabSize As Size
            Get
                Return ItemSize
            End Get
            Set(ByVal value As Size)
                If value.Width > 0 AndAlso value.Height > 0 Then
                    ItemSize = value
                    SizeMode = TabSizeMode.Fixed
                End If
            End Set
        End Property

        Public Property TabLayoutStyle As UltraWinTabs.TabLayoutStyle
            Get
                ' The getter reports only whether Multiline is on, so the exact value set is lost.
                ' For example, setting SingleRowFixed reads back as SingleRowAutoSize and
                ' MultiRowSizeToFit as MultiRowAutoSize, unlike the library, which returns the
                ' style that was set.
                Return If(Multiline, UltraWinTabs.TabLayoutStyle.MultiRowAutoSize, UltraWinTabs.TabLayoutStyle.SingleRowAutoSize)
            End Get
            Set(ByVal value As UltraWinTabs.TabLayoutStyle)
                Select Case value
                    Case UltraWinTabs.TabLayoutStyle.MultiRowAutoSize, UltraWinTabs.TabLayoutStyle.MultiRowFixed,
                         UltraWinTabs.TabLayoutStyle.MultiRowSizeToFit, UltraWinTabs.TabLayoutStyle.MultiRowTabs
                        Multiline = True
                    Case Else
                        Multiline = False
                End Select
                If value = UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit OrElse value = UltraWinTabs.TabLayoutStyle.MultiRowSizeToFit Then
                    SizeMode = TabSizeMode.FillToRight
                End If
            End Set
        End Property

        Public Shadows Property SelectedTab As UltraTab
            Get
                Dim p As UltraTabPageControl = TryCast(MyBase.SelectedTab, UltraTabPageControl)
                If p Is Nothing Then Return Nothing
                Return p.Tab
            End Get
            Set(ByVal value As UltraTab)
                If value Is Nothing OrElse value.Owner IsNot Me Then Return
                If Not value.Visible Then Return
                MyBase.SelectedTab = value.TabPage
            End Set
        End Property

        ''' <summary>
        ''' ActiveTab reads and writes SelectedTab, and ActiveTabChanged is raised together with
        ''' SelectedTabChanged. The library keeps the active and selected tabs apart.
        ''' </summary>
        Public Property ActiveTab As UltraTab
            Get
                Return SelectedTab
            End Get
            Set(ByVal value As UltraTab)
                SelectedTab = value
            End Set
        End Property

        ''' <summary>Controls added by the designer: tab pages wait for their tab; the shared page is kept aside.</summary>
        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New UltraTabControlControls(Me)
        End Function

        Private Class UltraTabControlControls
            Inherits TabControl.ControlCollection

            Private ReadOnly mOwner As UltraTabControl

            Public Sub New(ByVal owner As UltraTabControl)
                MyBase.New(owner)
                mOwner = owner
            End Sub

            Public Overrides Sub Add(ByVal value As Control)
                If TypeOf value Is UltraTabSharedControlsPage AndAlso Not mOwner.mSyncing Then
                    If mOwner.mSharedPage Is Nothing Then mOwner.mSharedPage = DirectCast(value, UltraTabSharedControlsPage)
                    mOwner.MoveSharedControls()
                    Return
                End If
                Dim p As UltraTabPageControl = TryCast(value, UltraTabPageControl)
                If p IsNot Nothing AndAlso Not mOwner.mSyncing Then
                    ' Designer order: pages come before Tabs.AddRange; SyncPages places them by tab.
                    mOwner.SyncPages()
                    Return
                End If
                MyBase.Add(value)
            End Sub
        End Class

        ''' <summary>Shows the pages of the visible tabs in the order of Tabs.</summary>
        Friend Sub SyncPages()
            If mSyncing Then Return
            Dim wanted As List(Of TabPage) = mTabs.Where(Function(t) t.Visible).Select(Function(t) DirectCast(t.TabPage, TabPage)).ToList()
            Dim current As List(Of TabPage) = MyBase.TabPages.Cast(Of TabPage)().ToList()
            If wanted.SequenceEqual(current) Then Return
            Dim selected As TabPage = MyBase.SelectedTab
            mSyncing = True
            Try
                SuspendLayout()
                For Each p As TabPage In current
                    If Not wanted.Contains(p) Then MyBase.TabPages.Remove(p)
                Next
                For i As Integer = 0 To wanted.Count - 1
                    Dim p As TabPage = wanted(i)
                    Dim at As Integer = MyBase.TabPages.IndexOf(p)
                    If at = i Then Continue For
                    If at >= 0 Then MyBase.TabPages.Remove(p)
                    MyBase.TabPages.Insert(i, p)
                Next
                ResumeLayout()
                If selected IsNot Nothing AndAlso MyBase.TabPages.Contains(selected) Then MyBase.SelectedTab = selected
            Finally
                mSyncing = False
            End Try
            MoveSharedControls()
            NotifySelection()
        End Sub

        ''' <summary>Puts the shared controls on the selected page.</summary>
        Friend Sub MoveSharedControls()
            Dim target As TabPage = MyBase.SelectedTab
            If target Is Nothing Then Return
            Dim list As New List(Of Control)(mSharedControls)
            If mSharedPage IsNot Nothing Then list.AddRange(mSharedPage.Controls.Cast(Of Control)())
            For Each c As Control In list
                If c.Parent IsNot target Then
                    ' Each shared control is re-parented into the page of the selected tab, so its
                    ' Parent changes on every tab switch, and controls that were put on the shared
                    ' controls page leave it. In the library, shared controls stay children of the
                    ' shared controls page and still show over every tab.
                    target.Controls.Add(c)
                    c.BringToFront()
                End If
            Next
        End Sub

        Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If mSyncing OrElse e.Cancel Then Return
            Dim p As UltraTabPageControl = TryCast(e.TabPage, UltraTabPageControl)
            If p Is Nothing OrElse p.Tab Is Nothing Then Return
            If Not p.Tab.Enabled Then
                e.Cancel = True
                Return
            End If
            Dim c As New SelectedTabChangingEventArgs(p.Tab)
            RaiseEvent SelectedTabChanging(Me, c)
            e.Cancel = c.Cancel
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If mSyncing Then Return
            MoveSharedControls()
            NotifySelection()
        End Sub

        Private Sub NotifySelection()
            Dim now As UltraTab = SelectedTab
            If now Is mPrevious Then Return
            Dim before As UltraTab = mPrevious
            mPrevious = now
            If mInitializing Then Return
            Dim args As New SelectedTabChangedEventArgs(now, before)
            RaiseEvent SelectedTabChanged(Me, args)
            RaiseEvent ActiveTabChanged(Me, args)
        End Sub

        Public Sub PerformAction(ByVal action As UltraTabControlAction)
            Dim tabsShown As List(Of UltraTab) = mTabs.Where(Function(t) t.Visible).ToList()
            Dim i As Integer = tabsShown.IndexOf(SelectedTab)
            Select Case action
                Case UltraTabControlAction.SelectNextTab
                    If i + 1 < tabsShown.Count Then SelectedTab = tabsShown(i + 1)
                Case UltraTabControlAction.SelectPreviousTab
                    If i > 0 Then SelectedTab = tabsShown(i - 1)
                Case UltraTabControlAction.SelectFirstTab
                    If tabsShown.Count > 0 Then SelectedTab = tabsShown(0)
                Case UltraTabControlAction.SelectLastTab
                    If tabsShown.Count > 0 Then SelectedTab = tabsShown(tabsShown.Count - 1)
            End Select
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            SyncPages()
            mPrevious = SelectedTab
        End Sub
    End Class

    Public Enum UltraTabControlAction
        SelectNextTab = 0
        SelectPreviousTab
        SelectFirstTab
        SelectLastTab
    End Enum

End Namespace
