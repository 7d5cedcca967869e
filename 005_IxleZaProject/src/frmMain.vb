Imports Core.NETCore.UserInterface

''' <summary>
''' MDI main window. Core calls back into it through MainForm.GetNew (caption bar re-docks a floated window
''' with AddForm, DataExporter reports progress), so it registers itself with MainForm.SetNew on Load.
''' Every 005 screen is opened from the menu (and the same items in the menu tree on the left) by its key;
''' items the signed-in user has no right to are not offered.
''' </summary>
Public Class frmMain
    Implements IxlezaInterface_MainForm

    Private iCancelRequested As Boolean = False

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainForm.SetNew(Me)
        Me.Text = "IxleZa Project - " & ProjectUsers.UserName
        lblUser.Text = ProjectUsers.UserName
        SetRights()
        BuildMenuTree()
        RunModule("HomePage")
    End Sub

#Region "Rights and menu"

    ''' <summary>
    ''' Each screen is offered only with the right stored in PROJECT_Resources (ProjectVars); a menu
    ''' left without items is hidden too.
    ''' </summary>
    Private Sub SetRights()
        mnuProjects.Available = ProjectVars.iUserAllow_Projects
        mnuProjectMatrix.Available = ProjectVars.iUserAllow_Projects
        mnuProjectTree.Available = ProjectVars.iUserAllow_Projects
        mnuTemplates.Available = ProjectVars.iUserAllow_Projects
        mnuProjectGroups.Available = ProjectVars.iUserAllow_Projects
        mnuTaskGroups.Available = ProjectVars.iUserAllow_Projects
        mnuCurrentTasks.Available = ProjectVars.iUserAllow_TaskManager
        mnuTaskManager.Available = ProjectVars.iUserAllow_TaskManager
        mnuMyTasks.Available = ProjectVars.iUserAllow_TaskManager
        mnuCharts.Available = ProjectVars.iUserAllow_Charts
        mnuSettingGlobal.Available = ProjectVars.iUserAllow_Setting
        mnuUsers.Available = ProjectVars.iUserAllow_Users
        For Each top As ToolStripMenuItem In mnuMain.Items
            Dim Any As Boolean = False
            For Each it As ToolStripItem In top.DropDownItems
                If it.Available Then Any = True
            Next
            top.Available = Any
        Next
    End Sub

    ''' <summary>
    ''' The menu tree (GetMenuTree) holds one group per menu and one item per offered screen; the item
    ''' key is the screen key RunModule takes.
    ''' </summary>
    Private Sub BuildMenuTree()
        MenuTree.Groups.Clear()
        For Each top As ToolStripMenuItem In mnuMain.Items
            If Not top.Available Then Continue For
            Dim grp As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
            grp.Key = top.Name
            grp.Text = top.Text.Replace("&", "")
            Dim Items As New List(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem)
            For Each it As ToolStripItem In top.DropDownItems
                If it.Available AndAlso it.Tag IsNot Nothing Then
                    Dim ei As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
                    ei.Key = CStr(it.Tag)
                    ei.Text = it.Text
                    Items.Add(ei)
                End If
            Next
            If Items.Count = 0 Then Continue For
            grp.Items.AddRange(Items.ToArray)
            MenuTree.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {grp})
        Next
    End Sub

    Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProjects.Click, mnuProjectMatrix.Click, mnuProjectTree.Click, mnuTemplates.Click, mnuProjectGroups.Click, mnuTaskGroups.Click, mnuCurrentTasks.Click, mnuTaskManager.Click, mnuMyTasks.Click, mnuEvents.Click, mnuPartners.Click, mnuUsers.Click, mnuCharts.Click, mnuSettingGlobal.Click, mnuSettingPersonal.Click, mnuHomePage.Click
        RunModule(CStr(CType(sender, ToolStripItem).Tag))
    End Sub

    Private Sub MenuTree_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles MenuTree.ItemClick
        RunModule(e.Item.Key)
    End Sub

    Private Sub mnuCascade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCascade.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub mnuTile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTile.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub mnuCloseAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        For Each f As Form In Me.MdiChildren
            f.Close()
        Next
    End Sub

    Private Sub mnuEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' True when the screen key is offered to the signed-in user.
    ''' </summary>
    Public Function IsModuleAllowed(ByVal Key As String) As Boolean
        For Each top As ToolStripMenuItem In mnuMain.Items
            For Each it As ToolStripItem In top.DropDownItems
                If CStr(it.Tag) = Key Then Return it.Available AndAlso top.Available
            Next
        Next
        Return False
    End Function

#End Region

#Region "Screens"

    ''' <summary>
    ''' Creates the window of a screen key; the settings are dialogs and are shown here, returning Nothing.
    ''' </summary>
    Private Function CreateModule(ByVal Key As String) As Form
        Select Case Key
            Case "HomePage"
                Return New frmProjectHomePage
            Case "Projects"
                Return New frmProjects
            Case "ProjectMatrix"
                Return New frmProjectGrid
            Case "ProjectTree"
                Dim ctl As New ctlProjectsTree
                ctl.LoadForm()
                Return New frmControlHost(ctl, "Strom projektů")
            Case "Templates"
                Return New frmProjectTemplates
            Case "ProjectGroups"
                Dim f As New frmProjectGroups
                f.LoadForm()
                Return f
            Case "TaskGroups"
                Return New frmProjectItemGroups
            Case "CurrentTasks"
                Return New frmProjectTasks
            Case "TaskManager"
                Return New frmProjectTaksManager
            Case "MyTasks"
                Dim ctl As New ctlLastEvents
                ctl.LoadForm()
                Return New frmControlHost(ctl, "Moje úlohy")
            Case "Events"
                Return New frmEvents
            Case "Partners"
                Return New frmPartners
            Case "Users"
                Return New frmProjectUsers
            Case "Charts"
                Return New frmCharts
            Case "SettingGlobal"
                Dim f As New frmSettingGlobal
                If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' A client whose channel is open keeps its old address; a new one takes the saved URL.
                    InitProjectWS()
                End If
                Return Nothing
            Case "SettingPersonal"
                Dim f As New frmPersonalSetting
                f.ShowDialog(Me)
                Return Nothing
        End Select
        Return Nothing
    End Function

#End Region

#Region "IxlezaInterface_MainForm"

    Public Sub AddForm(ByVal f As System.Windows.Forms.Form) Implements IxlezaInterface_MainForm.AddForm
        f.MdiParent = Me
        f.Show()
        f.Activate()
    End Sub

    Public Sub SetCursor(ByVal c As System.Windows.Forms.Cursor) Implements IxlezaInterface_MainForm.SetCursor
        Me.Cursor = c
    End Sub

    ''' <summary>
    ''' The running operation has ended (Core's DataExporter calls it when an export is written):
    ''' the bar and the cancel button go away.
    ''' </summary>
    Public Sub RaiseProgress() Implements IxlezaInterface_MainForm.RaiseProgress
        RaiseProgress(0, 0, "")
    End Sub

    Public Sub RaiseProgress(ByVal level As Core.NETCore.UserInterface.ProgressLevel) Implements IxlezaInterface_MainForm.RaiseProgress
        RaiseProgress()
    End Sub

    Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String, ByRef Canceled As Boolean, ByVal AllowCancel As Boolean) Implements IxlezaInterface_MainForm.RaiseProgress
        If Val = 0 Then iCancelRequested = False
        btnCancelOperation.Visible = AllowCancel AndAlso Val < Max
        RaiseProgress(Max, Val, Text)
        Canceled = iCancelRequested
    End Sub

    Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String) Implements IxlezaInterface_MainForm.RaiseProgress
        If Max <= 0 OrElse Val >= Max Then
            prgMain.Visible = False
            btnCancelOperation.Visible = False
            lblStatus.Text = ""
        Else
            prgMain.Style = ProgressBarStyle.Continuous
            prgMain.Maximum = Max
            prgMain.Value = Math.Max(0, Math.Min(Val, Max))
            prgMain.Visible = True
            lblStatus.Text = Text
        End If
        Application.DoEvents()
    End Sub

    Public Sub CancelCurrentOperation() Implements IxlezaInterface_MainForm.CancelCurrentOperation
        iCancelRequested = True
    End Sub

    Private Sub btnCancelOperation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelOperation.Click
        CancelCurrentOperation()
    End Sub

    ''' <summary>
    ''' Opens the screen of a key (menu item tag) if the user may have it; an open one is activated.
    ''' </summary>
    Public Sub RunModule(ByVal Key As String) Implements IxlezaInterface_MainForm.RunModule
        If Key <> "HomePage" AndAlso Not IsModuleAllowed(Key) Then Exit Sub
        Try
            ' A window keeps its screen key in Tag (hosted controls share one window type).
            For Each open As Form In Me.MdiChildren
                If CStr(open.Tag) = Key Then
                    open.Activate()
                    Exit Sub
                End If
            Next
            Me.Cursor = Cursors.WaitCursor
            Dim f As Form = CreateModule(Key)
            If f IsNot Nothing Then
                f.Tag = Key
                AddForm(f)
                f.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Function ExistsFormType(ByVal Type As System.Type) As Boolean Implements IxlezaInterface_MainForm.ExistsFormType
        For Each f As Form In Me.MdiChildren
            If f.GetType Is Type Then Return True
        Next
        Return False
    End Function

    Public Sub ActivateForm(ByVal Type As System.Type) Implements IxlezaInterface_MainForm.ActivateForm
        For Each f As Form In Me.MdiChildren
            If f.GetType Is Type Then
                f.Activate()
                Exit Sub
            End If
        Next
    End Sub

    Public ReadOnly Property GetMenuTree() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar Implements IxlezaInterface_MainForm.GetMenuTree
        Get
            Return MenuTree
        End Get
    End Property

#End Region

End Class
