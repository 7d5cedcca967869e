' Stand-in for Infragistics.Win.UltraWinTabbedMdi (outside code): UltraTabbedMdiManager shows the MDI
' children of its form as tabs in a strip above the MDI area (the children stay real MDI windows,
' maximized); clicking a tab activates the child, TabCloseAction Close closes it from the tab's menu.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTabbedMdi

    Public Enum MdiTabCloseAction
        [Default] = 0
        Close
        Hide
        None
    End Enum

    Public Class MdiTabSettings
        Public Property HotTrack As DefaultableBoolean
        Public Property TabCloseAction As MdiTabCloseAction = MdiTabCloseAction.Close
        Public Property DisplayFormIcon As DefaultableBoolean
        Public Property AllowClose As DefaultableBoolean
    End Class

    Public Class MdiTabGroupSettings
        Public Property InterTabSpacing As DefaultableInteger
        Public Property ScrollArrowStyle As UltraWinTabs.ScrollArrowStyle
        Public Property TabStyle As Integer
    End Class

    Public Class MdiTab
        Friend Sub New(ByVal form As Form)
            Me.Form = form
        End Sub

        Public ReadOnly Property Form As Form

        Public ReadOnly Property Text As String
            Get
                Return Form.Text
            End Get
        End Property

        Public Sub Activate()
            Form.Activate()
        End Sub

        Public Sub Close()
            Form.Close()
        End Sub
    End Class

    Public Class MdiTabEventArgs
        Inherits EventArgs

        Public Sub New(ByVal tab As MdiTab)
            Me.Tab = tab
        End Sub

        Public ReadOnly Property Tab As MdiTab
    End Class

    Public Delegate Sub MdiTabEventHandler(ByVal sender As Object, ByVal e As MdiTabEventArgs)

    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Private mParent As Form
        Private mStrip As TabControl
        Private mSyncing As Boolean
        Private mEnabled As Boolean = True

        Public Event TabActivated As MdiTabEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property TabSettings As New MdiTabSettings()
        Public ReadOnly Property TabGroupSettings As New MdiTabGroupSettings()
        ''' <summary>
        ''' Only stored here, as is SplitterWidth: this stub keeps all tabs in one strip and has no
        ''' tab groups or splitters between them, unlike the library.
        ''' </summary>
        Public Property SplitterBorderStyle As UIElementBorderStyle
        Public Property SplitterWidth As Integer
        Public Property UseAppStyling As Boolean = True
        ''' <summary>
        ''' Only stored here, and nothing in this stub reads it, while in the library it changes the
        ''' look of the tabs.
        ''' </summary>
        Public Property ViewStyle As Integer

        ''' <summary>Without the manager enabled, the children are plain MDI windows (no tab strip).</summary>
        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                If mStrip IsNot Nothing Then mStrip.Visible = value AndAlso mStrip.TabPages.Count > 0
            End Set
        End Property

        Public Property MdiParent As Form
            Get
                Return mParent
            End Get
            Set(ByVal value As Form)
                If mParent IsNot Nothing Then RemoveHandler mParent.MdiChildActivate, AddressOf Parent_MdiChildActivate
                mParent = value
                If value Is Nothing Then Return
                If Not value.IsMdiContainer Then value.IsMdiContainer = True
                AddHandler value.MdiChildActivate, AddressOf Parent_MdiChildActivate
                If mStrip Is Nothing Then
                    mStrip = New TabControl()
                    mStrip.Dock = DockStyle.Top
                    mStrip.Height = 24
                    mStrip.Visible = False
                    AddHandler mStrip.SelectedIndexChanged, AddressOf Strip_SelectedIndexChanged
                    AddHandler mStrip.MouseUp, AddressOf Strip_MouseUp
                End If
                value.Controls.Add(mStrip)
            End Set
        End Property

        Public ReadOnly Property TabFromForm(ByVal form As Form) As MdiTab
            Get
                If form Is Nothing Then Return Nothing
                ' A new wrapper is made on each call and for any form, even one that is not a
                ' child of this manager's form, unlike the library, which returns the tab it
                ' already keeps for a managed child.
                Return New MdiTab(form)
            End Get
        End Property

        Public ReadOnly Property ActiveTab As MdiTab
            Get
                If mParent Is Nothing OrElse mParent.ActiveMdiChild Is Nothing Then Return Nothing
                ' As with TabFromForm, each read gives a new MdiTab object, so two reads are never
                ' the same instance even for the same active child.
                Return New MdiTab(mParent.ActiveMdiChild)
            End Get
        End Property

        Private Sub Parent_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs)
            SyncTabs()
            Dim active As Form = mParent.ActiveMdiChild
            If active IsNot Nothing Then RaiseEvent TabActivated(Me, New MdiTabEventArgs(New MdiTab(active)))
        End Sub

        ''' <summary>One tab per MDI child (text follows the child's caption), the active child selected.</summary>
        Private Sub SyncTabs()
            If mParent Is Nothing OrElse mStrip Is Nothing Then Return
            mSyncing = True
            Try
                Dim children As Form() = mParent.MdiChildren
                For Each p As TabPage In mStrip.TabPages.Cast(Of TabPage)().ToList()
                    If Not children.Contains(DirectCast(p.Tag, Form)) Then mStrip.TabPages.Remove(p)
                Next
                For Each f As Form In children
                    Dim page As TabPage = mStrip.TabPages.Cast(Of TabPage)().FirstOrDefault(Function(p) p.Tag Is f)
                    If page Is Nothing Then
                        page = New TabPage(f.Text) With {.Tag = f}
                        mStrip.TabPages.Add(page)
                        Dim form As Form = f
                        AddHandler f.TextChanged, Sub(s, ev) page.Text = form.Text
                        AddHandler f.FormClosed, Sub(s, ev)
                                                     mStrip.TabPages.Remove(page)
                                                     mStrip.Visible = mEnabled AndAlso mStrip.TabPages.Count > 0
                                                 End Sub
                        If mEnabled Then f.WindowState = FormWindowState.Maximized
                    End If
                    If f Is mParent.ActiveMdiChild Then mStrip.SelectedTab = page
                Next
                mStrip.Visible = mEnabled AndAlso mStrip.TabPages.Count > 0
            Finally
                mSyncing = False
            End Try
        End Sub

        Private Sub Strip_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mSyncing OrElse mStrip.SelectedTab Is Nothing Then Return
            Dim f As Form = TryCast(mStrip.SelectedTab.Tag, Form)
            If f IsNot Nothing Then f.Activate()
        End Sub

        ''' <summary>A right click on a tab offers to close its window (TabCloseAction Close).</summary>
        Private Sub Strip_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Right AndAlso e.Button <> MouseButtons.Middle Then Return
            If TabSettings.TabCloseAction = MdiTabCloseAction.None Then Return
            For i As Integer = 0 To mStrip.TabPages.Count - 1
                If Not mStrip.GetTabRect(i).Contains(e.Location) Then Continue For
                Dim f As Form = TryCast(mStrip.TabPages(i).Tag, Form)
                If f Is Nothing Then Return
                If e.Button = MouseButtons.Middle Then
                    CloseChild(f)
                Else
                    Dim cms As New ContextMenuStrip()
                    cms.Items.Add("Zavřít", Nothing, Sub(s, ev) CloseChild(f))
                    cms.Show(mStrip, e.Location)
                End If
                Return
            Next
        End Sub

        Private Sub CloseChild(ByVal f As Form)
            If TabSettings.TabCloseAction = MdiTabCloseAction.Hide Then
                f.Hide()
            Else
                f.Close()
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SyncTabs()
        End Sub
    End Class

End Namespace
