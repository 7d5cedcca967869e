' Replaces the display text of Windows Forms and Infragistics elements with localized strings
' returned by LocalizedStringByKey, using an element's Tag as the lookup key whenever that tag
' contains "<LS:". Each TranslateContainer overload handles one kind of element: general control
' trees, toolbar tools, tabs, option set items, tree nodes, or explorer bar groups and items. The
' tree and explorer bar overloads handle the top level themselves and hand nested nodes or items
' to private helpers.
Imports Core.DBConnector
Imports System.Data.OleDb
Partial Public Class Translator

#Region "DeclarationOwnership"
    Public Shared Sub TranslateContainer(ByVal container As Control)
        Try
            For Each child_control As Control In container.Controls
                If TypeOf child_control Is Infragistics.Win.Misc.UltraLabel Then
                    ' Every UltraLabel and UltraButton reached gets this trimming value, whether
                    ' or not its tag is localized.
                    DirectCast(child_control, Infragistics.Win.Misc.UltraLabel).Appearance.TextTrimming = CType(9, Infragistics.Win.TextTrimming)
                End If
                If TypeOf child_control Is Infragistics.Win.Misc.UltraButton Then
                    DirectCast(child_control, Infragistics.Win.Misc.UltraButton).Appearance.TextTrimming = CType(9, Infragistics.Win.TextTrimming)
                End If

                If TypeOf child_control.Tag Is String Then
                    ' Only string tags containing "<LS:" are translated; the whole tag, not just
                    ' the marker, is passed as the key.
                    If child_control.Tag.Contains("<LS:") Then
                        child_control.Text = LocalizedStringByKey(child_control.Tag)
                    End If
                End If

                ' Recursion stops at a UserControl. Its own Text can still be translated above,
                ' but its inner controls are not visited. For example, a panel holding a
                ' UserControl gets the UserControl's Text translated, while the controls inside it
                ' keep their text.
                If child_control.Controls.Count > 0 AndAlso Not TypeOf child_control Is UserControl Then
                    TranslateContainer(child_control)
                End If
            Next
        Catch ex As Exception
            'an error stops the translation of the remaining controls
        End Try
    End Sub
    ''' <summary>
    ''' Only the manager's Tools collection is walked, and this overload has no Try block, so an
    ''' exception reaches the caller.
    ''' </summary>
    Public Shared Sub TranslateContainer(ByVal toolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        For Each TB_Objects As Infragistics.Win.UltraWinToolbars.ToolBase In toolbar.Tools
            If Not TB_Objects.SharedProps.Tag Is Nothing Then
                If TB_Objects.SharedProps.Tag.Contains("<LS:") Then
                    ' The caption is written to the tool's shared properties, not to a single
                    ' toolbar instance.
                    TB_Objects.SharedProps.Caption = LocalizedStringByKey(TB_Objects.SharedProps.Tag)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Tabs do not nest, so a single pass over the Tabs collection covers them.
    ''' </summary>
    Public Shared Sub TranslateContainer(ByVal ultratab As Infragistics.Win.UltraWinTabControl.UltraTabControl)
        For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In ultratab.Tabs
            If Not tab.Tag Is Nothing Then
                If tab.Tag.Contains("<LS:") Then
                    tab.Text = LocalizedStringByKey(tab.Tag)
                End If
            End If

        Next
    End Sub
    Public Shared Sub TranslateContainer(ByVal ultraoptionset As Infragistics.Win.UltraWinEditors.UltraOptionSet)
        For Each items As Infragistics.Win.ValueListItem In ultraoptionset.Items
            If Not items.Tag Is Nothing Then
                If items.Tag.Contains("<LS:") Then
                    ' Only DisplayText is replaced, so the item's underlying value is left
                    ' unchanged.
                    items.DisplayText = LocalizedStringByKey(items.Tag)
                End If
            End If
        Next
    End Sub
    Public Shared Sub TranslateContainer(ByVal Tree As Infragistics.Win.UltraWinTree.UltraTree)
        For Each temp_node As Infragistics.Win.UltraWinTree.UltraTreeNode In Tree.Nodes
            ' ToString lets a non-string tag be tested, but the Tag object itself, not its string
            ' form, is passed as the key.
            If temp_node.Tag IsNot Nothing AndAlso temp_node.Tag.ToString.Contains("<LS:") Then
                temp_node.Text = LocalizedStringByKey(temp_node.Tag)
            End If

            ' Only the top level is handled here. Deeper levels are passed to TranslateNode, which
            ' applies the same check and recurses once per level of depth.
            If temp_node.Nodes.Count > 0 Then
                TranslateNode(temp_node)
            End If
        Next
    End Sub
    Private Shared Sub TranslateNode(ByVal ndchild As Infragistics.Win.UltraWinTree.UltraTreeNode)
        For Each temp_node As Infragistics.Win.UltraWinTree.UltraTreeNode In ndchild.Nodes
            If temp_node.Tag IsNot Nothing AndAlso temp_node.Tag.ToString.Contains("<LS:") Then
                temp_node.Text = LocalizedStringByKey(temp_node.Tag)
            End If

            If temp_node.Nodes.Count > 0 Then
                TranslateNode(temp_node)
            End If
        Next
    End Sub
    Public Shared Sub TranslateContainer(ByVal EBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        For Each Group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup In EBar.Groups
            If Group.Tag IsNot Nothing AndAlso Group.Tag.ToString.Contains("<LS:") Then
                Group.Text = LocalizedStringByKey(Group.Tag)

            End If
            ' Items are translated for every group, even when the group's own tag has no marker.
            TranslateExplorerBarItem(Group)
        Next
    End Sub
    Private Shared Sub TranslateExplorerBarItem(ByVal group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup)
        ' Explorer bar items are visited at one level only, with no further recursion.
        For Each Items As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem In group.Items
            If Items.Tag IsNot Nothing AndAlso Items.Tag.ToString.Contains("<LS:") Then
                Items.Text = LocalizedStringByKey(Items.Tag)
            End If
        Next
    End Sub
#End Region

End Class
