' Lets an administrator choose which main-menu modules one user account may use, showing the menu
' as a checkbox tree where a checked node means allowed and an unchecked one means blocked. The
' constructor stores the account ID and then calls Nacist, which copies each group of the main
' form's explorer bar into the tree and uses AddSubNodes for its items. The toolbar expands or
' collapses the tree, or checks or unchecks every enabled checkbox node. OK gathers the keys of
' unchecked, enabled checkbox nodes into one semicolon-separated string and saves it as the
' account's blocked-modules setting.
Imports Infragistics.Win.UltraWinExplorerBar

Namespace Uzivatele
Public Class Frm_PristupModuly

    ''' <summary>
    ''' Stays -1 until the constructor assigns the account whose setting is read and written.
    ''' </summary>
    Private iIDUcet As Integer = -1

    Public ReadOnly Property IDUcet() As Integer
        Get
            Return iIDUcet
        End Get
    End Property


    ''' <summary>
    ''' Filled from the account's stored blocked-module string; nodes test it with Contains on their
    ''' key, so it is looked up by module key.
    ''' </summary>
    Private iBlokovaneModuly As Collection

    Public Sub New(ByVal IDUcet As Integer)
        MyBase.New()
        InitializeComponent()

        iIDUcet = IDUcet

        ' Must come after iIDUcet is set, because Nacist reads the blocked-module setting for
        ' IDUcet.
        Nacist()
    End Sub

    Private Sub Nacist()
        ' The tree is rebuilt from the main form's live explorer bar, so it mirrors the menu's
        ' current groups and items.
        Dim MenuTree As UltraExplorerBar = Core.NETCore.UserInterface.MainForm.GetNew.GetMenuTree

        iBlokovaneModuly = Core.Login.UserSetting.GetUserBlockedModules(Core.Setting.SettingForUzivatele.BlokovaneModuly(Me.IDUcet))

        treeMenu.Nodes.Clear()

        Dim I As Integer = 0
        For I = 0 To MenuTree.Groups.Count - 1

            Dim NodeGroup As New Infragistics.Win.UltraWinTree.UltraTreeNode(MenuTree.Groups(I).Key, MenuTree.Groups(I).Text)
            ' Appending "" turns a Nothing key into an empty string; a node with a blank key gets
            ' no checkbox, so it can never be reported as blocked.
            If Trim(MenuTree.Groups(I).Key & "") = "" Then
                NodeGroup.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.Standard
            Else
                NodeGroup.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox
                ' A key found in the blocked list starts unchecked; for example, if the stored
                ' string yields "X", group X opens unchecked.
                If iBlokovaneModuly.Contains(NodeGroup.Key) = False Then
                    NodeGroup.CheckedState = CheckState.Checked
                Else
                    NodeGroup.CheckedState = CheckState.Unchecked
                End If
            End If
            ' AddSubNodes fills the group node with its menu items and returns that same node.
            treeMenu.Nodes.Add(AddSubNodes(NodeGroup, MenuTree.Groups(I).Items))
        Next


    End Sub

    Private Function AddSubNodes(ByVal nd As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal Items As UltraExplorerBarItemsCollection) As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim I As Integer = 0
        For I = 0 To Items.Count - 1

            ' Separator lines have no module behind them, so they get no node.
            If Items.Item(I).Settings.Style = ItemStyle.SeparatorLine Then Continue For

            Dim NodeGroup As New Infragistics.Win.UltraWinTree.UltraTreeNode(Items(I).Key, Items(I).Text)
            If Trim(Items(I).Key & "") = "" Then
                NodeGroup.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.Standard
            Else
                NodeGroup.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox

                ' An item outside the current licence gets a red suffix and is disabled; it is
                ' left out of the blocked keys and untouched by check-all and uncheck-all.
                If Core.NETCore.Licencing.UI.GetMainMenuItemAvailability(NodeGroup.Key) = False Then
                    NodeGroup.Text = NodeGroup.Text & " (není součásti aktuální licence)"
                    NodeGroup.Override.NodeAppearance.ForeColorDisabled = System.Drawing.Color.Red
                    NodeGroup.Enabled = False
                Else
                    If iBlokovaneModuly.Contains(NodeGroup.Key) = False Then
                        NodeGroup.CheckedState = CheckState.Checked
                    Else
                        NodeGroup.CheckedState = CheckState.Unchecked
                    End If
                End If

            End If
            ' Header buttons are shown bold whether or not they have a checkbox.
            If Items(I).Settings.Style = ItemStyle.ButtonHeader Then
                NodeGroup.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End If

            ' Items become direct children of the group, so the built tree is two levels deep.
            nd.Nodes.Add(NodeGroup)


        Next

        AddSubNodes = nd
    End Function


#Region "Tlačítka"
    ''' <summary>
    ''' Tool keys are matched as exact strings; a click on any other tool does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Rozbalit"
                treeMenu.ExpandAll()
            Case "Sbalit"
                treeMenu.CollapseAll()
            Case "CheckAll"
                SetMenuAllItemCheckBoxes(CheckState.Checked)

            Case "UnCheckAll"
                SetMenuAllItemCheckBoxes(CheckState.Unchecked)

        End Select

    End Sub

#End Region

#Region "Zjištění neoznačených položek"

    ''' <summary>
    ''' Vrátí seznam klíčů neoznačených položek
    ''' </summary>
    Private Function GetMenuBlockedKeys() As String
        Dim Blocked As String = ""
        Dim Node As Infragistics.Win.UltraWinTree.UltraTreeNode
        ' Walks the top level and passes the growing string down through GetSubNodeBlockedKeys, so
        ' keys come out parent first, depth first.
        For Each Node In treeMenu.Nodes

            If Node.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox _
                And CheckState.Unchecked = Node.CheckedState And Node.Enabled = True Then
                Blocked = Blocked & Node.Key & ";"
            End If

            If Node.HasNodes = True Then
                Blocked = GetSubNodeBlockedKeys(Node, Blocked)
            End If
        Next

        ' Strips the final separator, turning "A;B;" into "A;B"; an empty result stays empty,
        ' meaning nothing is blocked.
        If Trim((Blocked & "")).Length > 0 AndAlso Mid(Blocked, Blocked.Length, 1) = ";" Then
            Blocked = Mid(Blocked, 1, Blocked.Length - 1)
        End If

        GetMenuBlockedKeys = Blocked
    End Function

    ''' <summary>
    ''' Vrátí seznam klíčů neoznačených podpoložek
    ''' </summary>
    Private Function GetSubNodeBlockedKeys(ByVal nd As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal Blocked As String) As String
        ' The string built so far comes in as Blocked and is returned with this subtree's keys
        ' appended, recursing into any child that has its own nodes.
        Dim Node As Infragistics.Win.UltraWinTree.UltraTreeNode
        For Each Node In nd.Nodes

            If Node.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox _
                And CheckState.Unchecked = Node.CheckedState And Node.Enabled = True Then
                Blocked = Blocked & Node.Key & ";"
            End If

            If Node.HasNodes = True Then
                Blocked = GetSubNodeBlockedKeys(Node, Blocked)
            End If
        Next

        GetSubNodeBlockedKeys = Blocked
    End Function
#End Region

#Region "Odškrtnutí všech prvků"

    ''' <summary>
    ''' Odškrtne nebo zaškrtne všechny položky
    ''' </summary>
    Private Sub SetMenuAllItemCheckBoxes(ByVal CheckedState As CheckState)
        Dim Node As Infragistics.Win.UltraWinTree.UltraTreeNode
        For Each Node In treeMenu.Nodes

            ' Only enabled checkbox nodes change, so blank-key and unlicensed nodes keep their
            ' state.
            If Node.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox And Node.Enabled = True Then
                Node.CheckedState = CheckedState
            End If

            If Node.HasNodes = True Then
                SetMenuAllSubNodesCheckBoxes(Node, CheckedState)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Odškrtne nebo zaškrtne všechny podpoložky
    ''' </summary>
    Private Sub SetMenuAllSubNodesCheckBoxes(ByVal nd As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal CheckedState As CheckState)
        Dim Node As Infragistics.Win.UltraWinTree.UltraTreeNode
        For Each Node In nd.Nodes

            If Node.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox And Node.Enabled = True Then
                Node.CheckedState = CheckedState
            End If

            If Node.HasNodes = True Then
                SetMenuAllSubNodesCheckBoxes(Node, CheckedState)
            End If
        Next
    End Sub
#End Region
#Region "Tlačítka"

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The setting is written only here; Storno closes without saving, so the stored blocked
        ' list stays as it was.
        Core.Setting.SettingForUzivatele.BlokovaneModuly(IDUcet) = GetMenuBlockedKeys()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
End Namespace
