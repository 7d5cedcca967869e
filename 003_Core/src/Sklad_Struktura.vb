' Shows and edits a four-level hierarchy stored in three tables: level-1 and level-2 groups in
' SKLAD_CIS_Produktoveskupiny, assortments in SKLAD_CIS_Sortimenty and names in SKLAD_CIS_Nazvy.
' Nacist rebuilds the tree through a recursive chain of loaders. The Add, Rename, Cut, Paste and
' Delete actions write each change straight to the database with SQL and update the tree in place.
' Each node key is the database ID followed by a level suffix, and each Tag holds the level; every
' action uses these to pick the table and the foreign key. CuttedNodes carries the pending cut
' from Cut to Paste, and SetTlacitka runs after every action to match the toolbar and explorer bar
' to the selection and the pending cut.
Imports Infragistics.Win.UltraWinToolbars

Public Class Sklad_Struktura
    ''' <summary>
    ''' Holds the nodes marked by Cut and waiting for Paste, in selection order. Nothing means no
    ''' cut is pending, and Paste, Delete and Nacist reset it to Nothing after use. An empty
    ''' collection still counts as pending for SetTlacitka.
    ''' </summary>
    Private CuttedNodes As Collection = Nothing
    ''' <summary>
    ''' Filled and cleared only inside Delete. It holds the keys of the nodes to remove from the
    ''' tree once the database work is done.
    ''' </summary>
    Private KeysForDelete As Collection

    ''' <summary>
    ''' Rebuilds the whole tree from the database. Keys start with the ID so that Val(key) returns
    ''' it; Val("-1_LLTOP") is -1, so the root loads the level-1 groups whose ID_Parent is -1 or
    ''' null.
    ''' </summary>
    Public Sub Nacist()
        Try
            Me.Tree1.Indent = 30
            ' Lets several nodes be selected at once, and Cut and Delete then process all of them
            ' together.
            Me.Tree1.Override.SelectionType = Infragistics.Win.UltraWinTree.SelectType.ExtendedAutoDrag

            Me.Tree1.Nodes.Clear()

            Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
            nd = Me.Tree1.Nodes.Add(-1 & "_LLTOP", Translator.LocalizedStringByKey("<LS:2804#>"))
            nd.Tag = 0
            nd.LeftImages.Add(Me.ImgLevel0.Image)
            nd.Expanded = True
            NacistSkupiny(nd)

            ' Adds fixed holder nodes -1_LL1, -1_LL2 and -1_LL3, each nested under the previous
            ' one. Each collects the rows at its level whose parent reference is -1 or null, which
            ' is where Delete leaves detached children after the next reload. Their keys contain
            ' "-1_LL", and Cut and Delete use that to refuse them.
            nd = nd.Nodes.Add(-1 & "_LL1", Translator.LocalizedStringByKey("<LS:2805#>"))
            nd.LeftImages.Add(Me.ImgLevel1.Image)
            nd.Tag = 1
            NacistPodskupiny(nd)

            nd = nd.Nodes.Add(-1 & "_LL2", Translator.LocalizedStringByKey("<LS:2805#>"))
            nd.LeftImages.Add(Me.ImgLevel2.Image)
            nd.Tag = 2
            NacistSortimenty(nd)

            nd = nd.Nodes.Add(-1 & "_LL3", Translator.LocalizedStringByKey("<LS:2805#>"))
            nd.LeftImages.Add(Me.ImgLevel3.Image)
            nd.Tag = 3
            NacistNazvy(nd)

            ' Keeps the selection highlighted when the tree loses focus.
            Me.Tree1.HideSelection = False
        Catch
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
        End Try
        ' Tree1.Nodes.Clear removed the old node objects, so a cut made before the reload can no
        ' longer be pasted. This also runs after a load error.
        Me.CuttedNodes = Nothing
        SetTlacitka()
    End Sub

#Region "Nacitam Skupiny, Podskupiny, Nazvy..."
    ''' <summary>
    ''' Adds the level-1 groups under ParentNode and recurses into each one; keys end in _L1 and Tag
    ''' is 1. Rows come sorted by Nazev, and a null Nazev becomes an empty label through &amp; "".
    ''' Each nested loader opens its own read-only recordset.
    ''' </summary>
    Private Sub NacistSkupiny(ByVal ParentNode As Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM SKLAD_CIS_Produktoveskupiny WHERE ID_Level=1 AND isnull(ID_Parent,-1)=" & Val(ParentNode.Key) & " ORDER BY Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        With rs
            Do Until .EOF
                nd = ParentNode.Nodes.Add(.Fields("ID").Value & "_L1", Trim(.Fields("Nazev").Value & ""))
                nd.Tag = 1
                nd.LeftImages.Add(Me.ImgLevel1.Image)
                NacistPodskupiny(nd)
                .MoveNext()
            Loop
            .Close()
        End With
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Follows the same pattern one level down: level-2 rows whose ID_Parent is the parent's ID,
    ''' with Tag 2 and key suffix _L2, each followed by its assortments.
    ''' </summary>
    Private Sub NacistPodskupiny(ByVal ParentNode As Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM SKLAD_CIS_Produktoveskupiny WHERE ID_Level=2 AND isnull(ID_Parent,-1)=" & Val(ParentNode.Key) & " ORDER BY Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        With rs
            Do Until .EOF
                nd = ParentNode.Nodes.Add(.Fields("ID").Value & "_L2", Trim(.Fields("Nazev").Value & ""))
                nd.Tag = 2
                nd.LeftImages.Add(Me.ImgLevel2.Image)
                NacistSortimenty(nd)
                .MoveNext()
            Loop
            .Close()
        End With
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Assortments hang off a level-2 group through ID_Skupina, with Tag 3 and suffix _L3. For
    ''' example, parent key 12_L2 gives Val 12, so rows with ID_Skupina=12 are added.
    ''' </summary>
    Private Sub NacistSortimenty(ByVal ParentNode As Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM SKLAD_CIS_Sortimenty WHERE isnull(ID_Skupina,-1)=" & Val(ParentNode.Key) & " ORDER BY Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        With rs
            Do Until .EOF
                nd = ParentNode.Nodes.Add(.Fields("ID").Value & "_L3", Trim(.Fields("Nazev").Value & ""))
                nd.Tag = 3
                nd.LeftImages.Add(Me.ImgLevel3.Image)
                NacistNazvy(nd)
                .MoveNext()
            Loop
            .Close()
        End With
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Names are the leaves: rows linked by ID_Sortiment, with Tag 4 and suffix _L4, and no further
    ''' recursion.
    ''' </summary>
    Private Sub NacistNazvy(ByVal ParentNode As Infragistics.Win.UltraWinTree.UltraTreeNode)
        Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM SKLAD_CIS_Nazvy WHERE isnull(ID_Sortiment,-1)=" & Val(ParentNode.Key) & " ORDER BY Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        With rs
            Do Until .EOF
                nd = ParentNode.Nodes.Add(.Fields("ID").Value & "_L4", Trim(.Fields("Nazev").Value & ""))
                nd.Tag = 4
                nd.LeftImages.Add(Me.ImgLevel4.Image)
                .MoveNext()
            Loop
            .Close()
        End With
        rs = Nothing
    End Sub

#End Region

#Region "Control - ToolbarManager"

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key, then refreshes the enabled states, because any action
    ''' can change the selection or the pending cut.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Export"
            Case "Aktualizovat"
                Nacist()
            Case "Vyjmout"
                Cut()
            Case "Paste"
                Paste()
            Case "Rename"
                Rename()
        End Select
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Does the same dispatch for explorer bar items, which use the key Cut where the toolbar uses
    ''' Vyjmout.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Select Case e.Item.Key
            Case "Cut"
                Cut()
            Case "Paste"
                Paste()
            Case "Rename"
                Rename()
            Case "Add"
                Add()
            Case "Delete"
                Delete()
            Case "Expand"
                Me.Tree1.ExpandAll(Infragistics.Win.UltraWinTree.ExpandAllType.OnlyNodesWithChildren)
            Case "Colapse"
                ' Collapsing everything also hides the first level, so the root (Nodes(0)) is
                ' expanded again.
                Me.Tree1.CollapseAll()
                Me.Tree1.Nodes(0).Expanded = True

        End Select
        SetTlacitka()
    End Sub


#End Region

    ''' <summary>
    ''' Refreshes the states just before a menu opens, so its items match the current selection.
    ''' </summary>
    Private Sub UltraToolbarsManager1_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles UltraToolbarsManager1.BeforeToolDropdown
        SetTlacitka()
    End Sub

    Private Sub Tree1_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles Tree1.AfterSelect
        SetTlacitka()
    End Sub

#Region "Ovládání stromu"

    ''' <summary>
    ''' Creates a child under the first selected node. The selected node's Tag picks the table and
    ''' the new child's level, NewID supplies the ID, and an UPDATE links that row to its parent.
    ''' The node is then added with key ID_L(level) and put into label edit, so Tree1_AfterLabelEdit
    ''' saves its name.
    ''' </summary>
    Private Sub Add()
        If Me.Tree1.SelectedNodes.Count = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2806#>"), vbInformation)
            Exit Sub
        End If

        Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim key As Integer = -1
        Dim level As Integer = 0
        Dim rs As New ADODB.Recordset

        ' For example, selecting 12_L2 (Tag 2) gets a new Sortimenty ID such as 57, sets its
        ' ID_Skupina to 12 and adds node 57_L3 with Tag 3. A group added under the root gets
        ' ID_Parent -1.
        Select Case Val(Me.Tree1.SelectedNodes(0).Tag)
            Case 0
                key = Core.NETCore.Database.NewID("SKLAD_CIS_Produktoveskupiny")
                level = 1
                ' Open with cursor type 2 and lock type 3 (dynamic, optimistic) only runs the
                ' action query. The same recordset object is reused for every statement.
                rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Level=1, ID_Parent=-1 WHERE ID=" & key, CurrentConnection.mdCurrent.ADO, 2, 3)
            Case 1
                key = Core.NETCore.Database.NewID("SKLAD_CIS_Produktoveskupiny")
                level = 2
                rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Level=" & 2 _
                        & ", ID_Parent=" & Val(Me.Tree1.SelectedNodes(0).Key) _
                        & " WHERE ID=" & key, CurrentConnection.mdCurrent.ADO, 2, 3)

            Case 2
                key = Core.NETCore.Database.NewID("SKLAD_CIS_Sortimenty")
                level = 3
                rs.Open("UPDATE SKLAD_CIS_Sortimenty SET ID_Skupina=" & Val(Me.Tree1.SelectedNodes(0).Key) _
                        & " WHERE ID=" & key, CurrentConnection.mdCurrent.ADO, 2, 3)
            Case 3
                key = Core.NETCore.Database.NewID("SKLAD_CIS_Nazvy")
                level = 4
                rs.Open("UPDATE SKLAD_CIS_Nazvy SET ID_Sortiment=" & Val(Me.Tree1.SelectedNodes(0).Key) _
                        & " WHERE ID=" & key, CurrentConnection.mdCurrent.ADO, 2, 3)
            ' Names are leaves, so nothing can be added under them.
            Case 4
                MsgBox(Translator.LocalizedStringByKey("<LS:2807#>"), vbInformation)
                Exit Sub
        End Select

        nd = Me.Tree1.SelectedNodes(0).Nodes.Add(key & "_L" & level, Translator.LocalizedStringByKey("<LS:2808#>"))
        nd.Tag = level
        nd.BringIntoView()
        nd.Selected = True
        nd.BeginEdit()
    End Sub

    ''' <summary>
    ''' Starts label edit on the first selected node. SetTlacitka enables Rename only when exactly
    ''' one node is selected, and Tree1_AfterLabelEdit does the saving.
    ''' </summary>
    Private Sub Rename()
        Me.Tree1.SelectedNodes(0).BeginEdit()
    End Sub
    ''' <summary>
    ''' Writes the edited label to the table that matches the node's Tag, with Val(Key) as the row
    ''' ID. Single quotes are doubled so that a label such as it's stays inside the SQL string
    ''' literal.
    ''' </summary>
    Private Sub Tree1_AfterLabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Tree1.AfterLabelEdit
        Dim rs As New ADODB.Recordset
        Select Case Val(e.TreeNode.Tag)
            ' The root's label is not stored, so only a message is shown.
            Case 0
                MsgBox(Translator.LocalizedStringByKey("<LS:2809#>"), vbOKOnly)
            ' Level-1 and level-2 groups share one table, so cases 1 and 2 run the same statement.
            Case 1
                rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET Nazev='" & Replace(e.TreeNode.Text, "'", "''") _
                        & "' WHERE ID=" & Val(e.TreeNode.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
            Case 2
                rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET Nazev='" & Replace(e.TreeNode.Text, "'", "''") _
                     & "' WHERE ID=" & Val(e.TreeNode.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
            Case 3
                rs.Open("UPDATE SKLAD_CIS_Sortimenty SET Nazev='" & Replace(e.TreeNode.Text, "'", "''") _
                     & "' WHERE ID=" & Val(e.TreeNode.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
            Case 4
                rs.Open("UPDATE SKLAD_CIS_Nazvy SET Nazev='" & Replace(e.TreeNode.Text, "'", "''") _
                     & "' WHERE ID=" & Val(e.TreeNode.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
        End Select
    End Sub
    ''' <summary>
    ''' Marks the selected nodes as cut. Any earlier cut marking is undone first, fixed -1_LL nodes
    ''' are refused with a message, and the rest turn grey and italic and go into CuttedNodes.
    ''' Nothing moves until Paste.
    ''' </summary>
    Private Sub Cut()
        If Me.Tree1.SelectedNodes.Count = 0 Then Exit Sub
        ResetCutLook()
        Me.CuttedNodes = New Collection


        Dim i As Integer
        For i = 0 To Me.Tree1.SelectedNodes.Count - 1
            If InStr(Me.Tree1.SelectedNodes(i).Key, "-1_LL") Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2810#>"), vbInformation)
            Else
                Me.Tree1.SelectedNodes(i).Override.NodeAppearance.ForeColor = System.Drawing.Color.Gray
                Me.Tree1.SelectedNodes(i).Override.NodeAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True

                Me.CuttedNodes.Add(Me.Tree1.SelectedNodes(i))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Moves each cut node under the single selected target. The target must be at the same level
    ''' as the cut node's current parent, meaning the parent's Tag equals the target's Tag. For
    ''' example, an assortment under 12_L2 can go to another level-2 group or to -1_LL2, where Val
    ''' gives -1 and PasteSave stores ID_Skupina=-1.
    ''' </summary>
    Private Sub Paste()
        If Not Me.CuttedNodes Is Nothing Then


            Dim i As Integer
            'kontroluji, jesli jsou vsechny pod stejnym rodicem
            For i = 1 To Me.CuttedNodes.Count
                ' Nodes are checked in cut order. Reposition moves each node together with its
                ' subtree, and its cut look is then removed.
                If Val(CType(Me.CuttedNodes(i), Infragistics.Win.UltraWinTree.UltraTreeNode).Parent.Tag) = Val(Me.Tree1.SelectedNodes(0).Tag) Then
                    CType(Me.CuttedNodes(i), Infragistics.Win.UltraWinTree.UltraTreeNode).Reposition(Me.Tree1.SelectedNodes(0).Nodes)
                    CType(Me.CuttedNodes(i), Infragistics.Win.UltraWinTree.UltraTreeNode).Override.NodeAppearance.ForeColor = System.Drawing.Color.Black
                    CType(Me.CuttedNodes(i), Infragistics.Win.UltraWinTree.UltraTreeNode).Override.NodeAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.False
                Else
                    ' On a level mismatch, the nodes already moved are still saved before leaving.
                    ' The remaining nodes keep their parent and their cut marking, and CuttedNodes
                    ' stays pending.
                    MsgBox(Translator.LocalizedStringByKey("<LS:2811#>"), vbInformation)
                    PasteSave()
                    Exit Sub
                End If
            Next i

            PasteSave()

            Me.CuttedNodes = Nothing
            ' Expands the target so the pasted nodes are visible.
            Me.Tree1.SelectedNodes(0).Expanded = True
        End If

    End Sub

    ''' <summary>
    ''' Saves the current tree parent of every cut node: the parent's Tag picks the table and
    ''' foreign key, and Val of the parent's key becomes the stored value. Nodes that were not moved
    ''' get their existing parent written again, so their rows keep the same values.
    ''' </summary>
    Private Sub PasteSave()
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        For i = 1 To Me.CuttedNodes.Count
            Select Case Val(Me.CuttedNodes(i).Parent.Tag)
                ' The parent is the root, so the group becomes top level with ID_Parent -1.
                Case 0
                    rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Parent=-1 WHERE ID=" & Val(Me.CuttedNodes(i).Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                Case 1
                    rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Parent=" & Val(Me.CuttedNodes(i).Parent.Key) & " WHERE ID=" & Val(Me.CuttedNodes(i).Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                Case 2
                    rs.Open("UPDATE SKLAD_CIS_Sortimenty SET ID_Skupina=" & Val(Me.CuttedNodes(i).Parent.Key) & " WHERE ID=" & Val(Me.CuttedNodes(i).Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                Case 3
                    rs.Open("UPDATE SKLAD_CIS_Nazvy SET ID_Sortiment=" & Val(Me.CuttedNodes(i).Parent.Key) & " WHERE ID=" & Val(Me.CuttedNodes(i).Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                ' A name cannot be a parent, so nothing is written.
                Case 4
            End Select
        Next
    End Sub

    ''' <summary>
    ''' After one confirmation, deletes each selected row and sets the references of its direct
    ''' children to -1. Those children show under the matching -1_LL holder after the next reload.
    ''' The tree nodes are then removed together with their subtrees.
    ''' </summary>
    Private Sub Delete()

        If MsgBox(Translator.LocalizedStringByKey("<LS:2812#>"), vbYesNo) <> vbYes Then Exit Sub

        Dim i As Integer
        Dim rs As New ADODB.Recordset
        Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode
        For i = 0 To Me.Tree1.SelectedNodes.Count - 1
            nd = Me.Tree1.SelectedNodes(i)
            ' Holder nodes and the root, whose key is -1_LLTOP, are refused with a message.
            If InStr(nd.Key, "-1_LL") Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2810#>"), vbInformation)
            Else
                Select Case Val(nd.Tag)
                    Case 0
                        MsgBox(Translator.LocalizedStringByKey("<LS:2813#>"), vbInformation)
                    Case 1
                        ' Child level-2 groups are detached with ID_Parent -1 rather than deleted.
                        rs.Open("DELETE SKLAD_CIS_Produktoveskupiny WHERE ID=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                        rs.Open("UPDATE SKLAD_CIS_Produktoveskupiny SET ID_Parent=-1 WHERE ID_Parent=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                    Case 2
                        rs.Open("DELETE SKLAD_CIS_Produktoveskupiny WHERE ID=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                        rs.Open("UPDATE SKLAD_CIS_Sortimenty SET ID_Skupina=-1 WHERE ID_Skupina=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                    Case 3
                        rs.Open("DELETE SKLAD_CIS_Sortimenty WHERE ID=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                        rs.Open("UPDATE SKLAD_CIS_Nazvy SET ID_Sortiment=-1 WHERE ID_Sortiment=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                    Case 4
                        rs.Open("DELETE SKLAD_CIS_Nazvy WHERE ID=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                        ' Products that referenced the deleted name get ID_Nazev -1; products are
                        ' not part of this tree.
                        rs.Open("UPDATE SKLAD_Produkty SET ID_Nazev=-1 WHERE ID_Nazev=" & Val(nd.Key), CurrentConnection.mdCurrent.ADO, 2, 3)
                End Select
            End If
        Next

        ' Every key is looked up in the whole tree, so selected nodes may have different parents.
        ' Keys are collected first and removed afterwards, so SelectedNodes is not changed while
        ' it is being enumerated.
        Me.KeysForDelete = New Collection
        For Each nd In Me.Tree1.SelectedNodes
            If InStr(nd.Key, "-1_LL") Then Continue For
            Me.KeysForDelete.Add(nd.Key.ToString, nd.Key.ToString)
        Next
        For i = 1 To Me.KeysForDelete.Count
            nd = Me.Tree1.GetNodeByKey(Me.KeysForDelete(i).ToString)
            ' A key can already be gone if an ancestor of that node was removed earlier in this
            ' loop, so a missing node is skipped.
            If Not nd Is Nothing Then nd.Remove()
        Next
        Me.KeysForDelete = Nothing
        ' Clears the cut marking and the pending cut, since the cut nodes may have just been
        ' removed.
        ResetCutLook()
        Me.CuttedNodes = Nothing
    End Sub

    Private Sub Edit()

    End Sub

    ''' <summary>
    ''' Restores the normal look on every node from the previous cut, and does nothing when no cut
    ''' is pending.
    ''' </summary>
    Private Sub ResetCutLook()
        If Me.CuttedNodes Is Nothing Then Exit Sub
        For Each prev As Infragistics.Win.UltraWinTree.UltraTreeNode In Me.CuttedNodes
            prev.Override.NodeAppearance.ForeColor = System.Drawing.Color.Black
            prev.Override.NodeAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.False
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Matches toolbar and explorer bar enablement and the info texts to the selection and the
    ''' pending cut. The first block sets states by whether anything is selected. The later blocks
    ''' then override Paste, Add, Rename, Edit and Delete, so those later rules decide the final
    ''' state.
    ''' </summary>
    Private Sub SetTlacitka()
        If Me.Tree1.SelectedNodes.Count = 0 Then
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Delete").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.UltraToolbarsManager1.Tools("Rename").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Rename").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False

            Me.UltraToolbarsManager1.Tools("Paste").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Paste").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Enabled = False


            Me.UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Add").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Cut").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
        Else
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Delete").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True

            Me.UltraToolbarsManager1.Tools("Rename").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Rename").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True

            Me.UltraToolbarsManager1.Tools("Paste").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Paste").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True

            Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Enabled = True

            Me.UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Add").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Cut").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True

        End If

        ' Paste needs a pending cut and exactly one selected target node.
        If Me.CuttedNodes Is Nothing Or Me.Tree1.SelectedNodes.Count <> 1 Then
            Me.UltraToolbarsManager1.Tools("Paste").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Paste").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
        Else
            Me.UltraToolbarsManager1.Tools("Paste").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Paste").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
        End If

        ' Add, Rename and Edit act on SelectedNodes(0), so they are enabled only when exactly one
        ' node is selected.
        If Me.Tree1.SelectedNodes.Count = 1 Then
            Me.UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Add").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True

            Me.UltraToolbarsManager1.Tools("Rename").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Rename").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True

            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            Me.UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Add").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.UltraToolbarsManager1.Tools("Rename").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GTOOLS").Items("Rename").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If

        If Me.Tree1.SelectedNodes.Count > 0 Then
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Delete").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
        Else
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            Me.UltraExplorerBar1.Groups("GEDIT").Items("Delete").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
        End If
        ' Errors raised while setting the info text are swallowed, so the cut info below is still
        ' updated.
        Try
            If Me.Tree1.SelectedNodes.Count = 1 Then
                Me.UltraExplorerBar1.Groups("GINFO").Items("Info").Text = Translator.LocalizedStringByKey("<LS:2814#>") & " " & Me.Tree1.SelectedNodes(0).Text
            ElseIf Me.Tree1.SelectedNodes.Count > 1 Then
                Me.UltraExplorerBar1.Groups("GINFO").Items("Info").Text = Translator.LocalizedStringByKey("<LS:2815#>") & " " & Me.Tree1.SelectedNodes.Count & " " & Translator.LocalizedStringByKey("<LS:2816#>")
            Else
                Me.UltraExplorerBar1.Groups("GINFO").Items("Info").Text = Translator.LocalizedStringByKey("<LS:2817#>")
            End If
        Catch
        End Try

        ' An empty CuttedNodes, left when Cut found only fixed nodes, matches no branch and keeps
        ' the previous text.
        If Me.CuttedNodes Is Nothing Then
            Me.UltraExplorerBar1.Groups("GINFO").Items("CutInfo").Text = Translator.LocalizedStringByKey("<LS:2818#>")
        ElseIf Me.CuttedNodes.Count = 1 Then
            Me.UltraExplorerBar1.Groups("GINFO").Items("CutInfo").Text = Translator.LocalizedStringByKey("<LS:2819#>") & " " & CType(Me.CuttedNodes(1), Infragistics.Win.UltraWinTree.UltraTreeNode).Text
        ElseIf Me.CuttedNodes.Count > 1 Then
            Me.UltraExplorerBar1.Groups("GINFO").Items("CutInfo").Text = Translator.LocalizedStringByKey("<LS:2820#>") & " " & Me.CuttedNodes.Count & " " & Translator.LocalizedStringByKey("<LS:2821#>")
        End If
    End Sub
End Class
