' Stand-in for Infragistics.Win.UltraWinExplorerBar (outside code): UltraExplorerBar, a scrolling panel
' of groups (a header plus clickable items, or a hosted container control) laid out in ColumnCount
' columns; clicking an item raises ItemClick with that item.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum ItemStyle
        [Default] = 0
        Button
        Hyperlink
        Label
        Separator
        SeparatorLine
        StateButton
        OptionButton
        ButtonHeader
    End Enum

    Public Enum GroupStyle
        [Default] = 0
        SmallImagesWithText
        LargeImagesWithText
        ControlContainer
        ListView
    End Enum

    Public Enum UltraExplorerBarViewStyle
        [Default] = 0
        XP
        XPExplorerBar
        Office2000
        Office2003
        Office2007
        VisualStudio2005Toolbox
    End Enum

    Public Class ExplorerBarAppearances
        Public Property Appearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property ItemAreaAppearance As Appearance
        Public Property ActiveAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
    End Class

    Public Class ItemSettings
        Friend Owner As Object
        Private mEnabled As DefaultableBoolean
        Private mStyle As ItemStyle

        Public Property Style As ItemStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As ItemStyle)
                mStyle = value
                Changed()
            End Set
        End Property

        Public Property Enabled As DefaultableBoolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As DefaultableBoolean)
                mEnabled = value
                Changed()
            End Set
        End Property

        Public Property Indent As Integer
        Public Property MaxLines As Integer
        Public Property UseDefaultImage As DefaultableBoolean
        Public Property AllowEdit As DefaultableBoolean
        Public Property HotTracking As DefaultableBoolean
        ''' <summary>
        ''' These appearances, like HotTracking, are kept but never applied: items here are plain
        ''' labels and links in the panel's font, where UltraExplorerBar draws them with these
        ''' settings.
        ''' </summary>
        Public ReadOnly Property AppearancesSmall As New ExplorerBarAppearances()
        Public ReadOnly Property AppearancesLarge As New ExplorerBarAppearances()

        Private Sub Changed()
            Dim it As UltraExplorerBarItem = TryCast(Owner, UltraExplorerBarItem)
            If it IsNot Nothing Then it.Refresh()
        End Sub
    End Class

    Public Class GroupSettings
        Public Property Style As GroupStyle
        Public Property ContainerHeight As Integer = -1
        Public Property HeaderButtonStyle As UIElementButtonStyle
        Public Property Enabled As DefaultableBoolean
        Public ReadOnly Property AppearancesSmall As New ExplorerBarAppearances()
        Public ReadOnly Property AppearancesLarge As New ExplorerBarAppearances()
    End Class

    ''' <summary>One entry of a group: a link (or label, or separator); a click raises ItemClick.</summary>
    Public Class UltraExplorerBarItem
        Private mText As String = String.Empty
        Private mVisible As Boolean = True
        Friend Group As UltraExplorerBarGroup
        Friend Control As Control

        Public Sub New()
            Settings = New ItemSettings() With {.Owner = Me}
        End Sub

        Public Sub New(ByVal key As String)
            Me.New()
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property Tag As Object
        Public Property Checked As Boolean
        Public ReadOnly Property Settings As ItemSettings

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, String.Empty)
                Refresh()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                Refresh()
            End Set
        End Property

        Public ReadOnly Property IsSeparator As Boolean
            Get
                Return Settings.Style = ItemStyle.Separator OrElse Settings.Style = ItemStyle.SeparatorLine
            End Get
        End Property

        Friend Sub Refresh()
            If Control Is Nothing Then Return
            Control.Visible = mVisible
            If Not IsSeparator Then
                Control.Text = mText
                Control.Enabled = Settings.Enabled <> DefaultableBoolean.False
            End If
        End Sub

        ''' <summary>Clicks the item as the user would.</summary>
        Public Sub PerformClick()
            If Settings.Enabled = DefaultableBoolean.False OrElse IsSeparator Then Return
            Dim bar As UltraExplorerBar = If(Group Is Nothing, Nothing, Group.Owner)
            If bar IsNot Nothing Then bar.RaiseItemClick(Me)
        End Sub
    End Class

    Public Class UltraExplorerBarItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraExplorerBarItem)

        Private ReadOnly mGroup As UltraExplorerBarGroup

        Friend Sub New(ByVal group As UltraExplorerBarGroup)
            mGroup = group
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraExplorerBarItem
            Get
                For Each it As UltraExplorerBarItem In Me
                    If String.Equals(it.Key, key, StringComparison.OrdinalIgnoreCase) Then Return it
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraExplorerBarItem
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(i) String.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraExplorerBarItem
            Dim it As New UltraExplorerBarItem(key)
            it.Text = text
            MyBase.Add(it)
            Return it
        End Function

        Public Sub AddRange(ByVal items As UltraExplorerBarItem())
            For Each it As UltraExplorerBarItem In items
                MyBase.Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraExplorerBarItem)
            MyBase.InsertItem(index, item)
            item.Group = mGroup
            mGroup.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            mGroup.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mGroup.Changed()
        End Sub
    End Class

    ''' <summary>A group: a header and its items, or a hosted container control.</summary>
    Public Class UltraExplorerBarGroup
        Private mText As String = String.Empty
        Private mExpanded As Boolean = True
        Private mVisible As Boolean = True
        Private mContainer As UltraExplorerBarContainerControl
        Friend Owner As UltraExplorerBar

        Public Sub New()
            Items = New UltraExplorerBarItemsCollection(Me)
        End Sub

        Public Sub New(ByVal key As String)
            Me.New()
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property Tag As Object
        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public ReadOnly Property Settings As New GroupSettings()
        Public ReadOnly Property ItemSettings As New ItemSettings()

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, String.Empty)
                Changed()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                mExpanded = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Public Property Container As UltraExplorerBarContainerControl
            Get
                Return mContainer
            End Get
            Set(ByVal value As UltraExplorerBarContainerControl)
                mContainer = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.RequestLayout()
        End Sub
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraExplorerBarGroup)

        Private ReadOnly mOwner As UltraExplorerBar

        Friend Sub New(ByVal owner As UltraExplorerBar)
            mOwner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraExplorerBarGroup
            Get
                For Each g As UltraExplorerBarGroup In Me
                    If String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase) Then Return g
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraExplorerBarGroup
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(g) String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraExplorerBarGroup
            Dim g As New UltraExplorerBarGroup(key)
            g.Text = text
            MyBase.Add(g)
            Return g
        End Function

        Public Sub AddRange(ByVal groups As UltraExplorerBarGroup())
            For Each g As UltraExplorerBarGroup In groups
                MyBase.Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraExplorerBarGroup)
            MyBase.InsertItem(index, item)
            item.Owner = mOwner
            mOwner.RequestLayout()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            mOwner.RequestLayout()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each g As UltraExplorerBarGroup In Me
                g.Owner = Nothing
            Next
            MyBase.ClearItems()
            mOwner.RequestLayout()
        End Sub
    End Class

    ''' <summary>The control area of a container group.</summary>
    Public Class UltraExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As UltraExplorerBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs

        Public Sub New(ByVal group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub

        Public ReadOnly Property Group As UltraExplorerBarGroup
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemEventArgs)
    Public Delegate Sub GroupEventHandler(ByVal sender As Object, ByVal e As GroupEventArgs)

    ''' <summary>A scrolling panel of groups; a click on a group header folds it.</summary>
    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mGroups As UltraExplorerBarGroupsCollection
        Private ReadOnly mAppearance As AppearanceHolder
        Private ReadOnly mBuilt As New List(Of Control)
        Private mInitializing As Boolean
        Private mColumnCount As Integer = 1
        Private mBorderStyle As UIElementBorderStyle

        Public Event ItemClick As ItemClickEventHandler
        Public Event GroupExpanded As GroupEventHandler
        Public Event GroupCollapsed As GroupEventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            mGroups = New UltraExplorerBarGroupsCollection(Me)
            mAppearance = New AppearanceHolder(Me)
            AutoScroll = True
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
            Get
                Return mGroups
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

        Public Property ColumnCount As Integer
            Get
                Return mColumnCount
            End Get
            Set(ByVal value As Integer)
                mColumnCount = Math.Max(1, value)
                RequestLayout()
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

        Public ReadOnly Property GroupSettings As New GroupSettings()
        ''' <summary>
        ''' Never read here, and neither is a group's ItemSettings: an item's style and Enabled come
        ''' from its own Settings alone. UltraExplorerBar resolves an item setting left unset from
        ''' the group's ItemSettings and then from the bar's.
        ''' </summary>
        Public ReadOnly Property ItemSettings As New ItemSettings()
        ''' <summary>
        ''' ViewStyle is only stored here and never read, so every view style gives the same plain
        ''' panels, while UltraExplorerBar changes how the bar draws and behaves with it.
        ''' </summary>
        Public Property ViewStyle As UltraExplorerBarViewStyle
        Public Property AcceptsFocus As DefaultableBoolean
        ''' <summary>
        ''' Groups open and close at once here whatever this says, whereas UltraExplorerBar animates
        ''' the change when it is on.
        ''' </summary>
        Public Property AnimationEnabled As Boolean = True
        Public Property ScrollBarLook As Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Public Property UseOsThemes As DefaultableBoolean
        ''' <summary>
        ''' Like UseOsThemes, ScrollBarLook, AcceptsFocus and TextRenderingMode, this is only
        ''' stored; no application styling or theme reaches the panels.
        ''' </summary>
        Public Property UseAppStyling As Boolean = True
        Public Property TextRenderingMode As TextRenderingMode

        Friend Sub RaiseItemClick(ByVal item As UltraExplorerBarItem)
            RaiseEvent ItemClick(Me, New ItemEventArgs(item))
        End Sub

        Friend Sub RequestLayout()
            If mInitializing Then Return
            BuildGroups()
        End Sub

        Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
            MyBase.OnResize(eventargs)
            If Not mInitializing AndAlso mBuilt.Count > 0 Then PlaceGroups()
        End Sub

        ''' <summary>Makes a panel per visible group (header label, then item links or the container).</summary>
        Private Sub BuildGroups()
            SuspendLayout()
            For Each c As Control In mBuilt
                ' Containers are the caller's controls: take them out before the group panel goes.
                For Each inner As Control In c.Controls.OfType(Of UltraExplorerBarContainerControl)().ToList()
                    c.Controls.Remove(inner)
                Next
                Controls.Remove(c)
                c.Dispose()
            Next
            mBuilt.Clear()
            For Each g As UltraExplorerBarGroup In mGroups
                If Not g.Visible Then Continue For
                Dim panel As New Panel()
                panel.Tag = g
                Dim header As New Label()
                header.Text = g.Text
                header.Font = New Font(Font, FontStyle.Bold)
                header.Dock = DockStyle.Top
                header.Height = header.PreferredHeight + 6
                header.TextAlign = ContentAlignment.MiddleLeft
                header.BackColor = SystemColors.ControlLight
                header.Cursor = Cursors.Hand
                Dim grp As UltraExplorerBarGroup = g
                ' The header toggles its group even when the group's Settings.Enabled is False,
                ' which this stub never reads, unlike UltraExplorerBar, where a disabled group
                ' takes no clicks.
                AddHandler header.Click, Sub(s, e) ToggleGroup(grp)
                Dim body As New Panel()
                body.Dock = DockStyle.Fill
                body.Visible = g.Expanded
                ' The container is shown whenever one is set, whatever Settings.Style says,
                ' whereas UltraExplorerBar hosts it in a group styled ControlContainer.
                If g.Container IsNot Nothing Then
                    g.Container.Dock = DockStyle.Fill
                    g.Container.Visible = True
                    body.Controls.Add(g.Container)
                    Dim h As Integer = If(g.Settings.ContainerHeight > 0, g.Settings.ContainerHeight, g.Container.Height)
                    body.Height = h
                Else
                    Dim y As Integer = 4
                    For Each it As UltraExplorerBarItem In g.Items
                        it.Group = g
                        Dim c As Control
                        If it.IsSeparator Then
                            c = New Label() With {.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D, .Height = 2, .AutoSize = False}
                            c.Width = 100
                        ElseIf it.Settings.Style = ItemStyle.Label Then
                            c = New Label() With {.AutoSize = True, .Text = it.Text}
                        Else
                            ' Every clickable style, Button, StateButton and OptionButton
                            ' included, becomes a LinkLabel, and a click leaves Checked as it is;
                            ' UltraExplorerBar draws button styles as buttons and toggles Checked
                            ' for state and option buttons.
                            Dim link As New LinkLabel() With {.AutoSize = True, .Text = it.Text}
                            Dim captured As UltraExplorerBarItem = it
                            AddHandler link.LinkClicked, Sub(s, e) captured.PerformClick()
                            c = link
                        End If
                        c.Location = New Point(8 + it.Settings.Indent * 12, y)
                        c.Anchor = AnchorStyles.Left Or AnchorStyles.Top
                        body.Controls.Add(c)
                        it.Control = c
                        it.Refresh()
                        If it.Visible Then y += If(it.IsSeparator, 8, c.PreferredSize.Height + 4)
                    Next
                    body.Height = y + 4
                End If
                ' Sized before the docked body goes in: docking would fit the body to the panel's default height.
                panel.Height = header.Height + If(g.Expanded, body.Height, 0)
                panel.Controls.Add(body)
                panel.Controls.Add(header)
                Controls.Add(panel)
                mBuilt.Add(panel)
            Next
            PlaceGroups()
            ResumeLayout()
        End Sub

        ''' <summary>Places the group panels top-down in ColumnCount columns.</summary>
        Private Sub PlaceGroups()
            Dim cols As Integer = Math.Max(1, mColumnCount)
            Dim width As Integer = Math.Max(60, (ClientSize.Width - 8 * (cols + 1)) \ cols)
            Dim ys(cols - 1) As Integer
            For i As Integer = 0 To cols - 1
                ys(i) = 8
            Next
            Dim n As Integer = 0
            For Each p As Control In mBuilt
                Dim col As Integer = n Mod cols
                p.Location = New Point(8 + col * (width + 8) + AutoScrollPosition.X, ys(col) + AutoScrollPosition.Y)
                p.Width = width
                ys(col) += p.Height + 8
                n += 1
            Next
        End Sub

        Private Sub ToggleGroup(ByVal g As UltraExplorerBarGroup)
            g.Expanded = Not g.Expanded
            If g.Expanded Then
                RaiseEvent GroupExpanded(Me, New GroupEventArgs(g))
            Else
                RaiseEvent GroupCollapsed(Me, New GroupEventArgs(g))
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            BuildGroups()
            mAppearance.Apply()
        End Sub
    End Class

End Namespace
