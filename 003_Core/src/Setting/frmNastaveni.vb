' Hosts a settings window in which a tree of nodes chooses which settings panel fills the panel
' pnCurrentSetting, and a pair of buttons saves or discards that panel. Selecting a node runs
' treeMenu_AfterSelect, which maps the node's Key to one panel type, optionally runs
' Uzivatele.Opravneni.OveritOpravneni with a fixed number, clears pnCurrentSetting, loads the new
' panel and docks it in. Clearing the panel raises pnCurrentSetting_ControlRemoved, which disposes
' the old panel, so only the newest panel stays alive. After a panel is shown, its late-bound
' AllowSave value decides whether the gbSaving group is visible. BtnOK calls the panel's
' SaveSetting before clearing, and BtnCancel clears without saving.
Namespace Setting
''' <summary>
''' The code in this class keeps pnCurrentSetting to at most one panel of its own: every branch that
''' adds a panel clears the collection first. Controls(0) is the panel the save and cancel buttons
''' act on. Every panel type used here is reached through late binding (AllowSave, SaveSetting), so
''' a new panel type must expose members with those names or the save path fails at run time.
''' </summary>
Public Class frmNastaveni

#Region "Private"

#Region "WindowEvents"

    ''' <summary>
    ''' Makes a single left click on a node that has children expand or collapse it, instead of
    ''' needing the expansion indicator or a double click. It also selects the node under the
    ''' pointer for any mouse button, so a right click moves the selection and can open a settings
    ''' panel through treeMenu_AfterSelect.
    ''' </summary>
    Private Sub treeMenu_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeMenu.MouseDown
        ' GetNodeFromPoint returns Nothing when the pointer is over empty tree space, for example
        ' below the last node. In that case the handler does nothing and the current selection and
        ' panel stay as they are.
        If treeMenu.GetNodeFromPoint(e.Location) IsNot Nothing Then
            treeMenu.GetNodeFromPoint(e.Location).Selected = True
            ' The VB And operator evaluates both sides, but neither side has side effects, so the
            ' result matches AndAlso. Leaf nodes (Nodes.Count = 0) are only selected. Parent nodes
            ' are toggled only on the left button, so a right click on a parent selects it without
            ' changing its expansion.
            If treeMenu.GetNodeFromPoint(e.Location).Nodes.Count > 0 And e.Button = Windows.Forms.MouseButtons.Left Then
                ' Plain toggle. A collapsed parent clicked once becomes expanded, and clicked
                ' again becomes collapsed. The node is looked up again at the same point on each
                ' access, which gives the same node because the pointer location in e does not
                ' change.
                If treeMenu.GetNodeFromPoint(e.Location).Expanded Then
                    treeMenu.GetNodeFromPoint(e.Location).Expanded = False
                Else
                    treeMenu.GetNodeFromPoint(e.Location).Expanded = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the settings panel for the newly selected node. Each Case follows the same order:
    ''' optional OveritOpravneni check, clear the host panel, create and load the panel, copy the
    ''' node's Key and Text, dock it, then add it with layout suspended and the host hidden. After
    ''' the Select, the AllowSave check decides whether the save buttons are shown. Adding a new
    ''' node means adding a Case with the same steps. Any Case that exits early skips the AllowSave
    ''' check but still passes through Finally.
    ''' </summary>
    Private Sub treeMenu_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles treeMenu.AfterSelect
        ' The wait cursor is set before any loading, because each panel's LoadSetting or Nacist
        ' runs synchronously on the UI thread and can take noticeable time.
        Me.Cursor = Cursors.WaitCursor
        ' Pumps pending messages so the wait cursor is painted before the blocking load starts.
        ' DoEvents processes all queued input, so a queued click on the tree can also be handled
        ' at this point, before this selection's panel is built.
        Application.DoEvents()
        ' The Try has only a Finally. An exception from a panel's constructor, LoadSetting or
        ' Nacist still restores the cursor, but it is not caught here and propagates to the caller
        ' of the event. If it comes after Controls.Clear, the host is left without a panel.
        Try
        ' Dispatch is on the first selected node's Key string; e.NewSelections must hold at least
        ' one node or indexing (0) throws. A Key with no matching Case builds nothing, and the
        ' AllowSave check below then looks at whatever panel is still in pnCurrentSetting. Parent
        ' nodes that only group children would normally land here.
        Select Case e.NewSelections(0).Key

            ' This branch has no OveritOpravneni call, so any user who can select the node gets
            ' the panel. The same holds for every Case below that goes straight to Controls.Clear.
            Case "Export_StavSkladu"
                ' Clear removes the previous panel, which raises pnCurrentSetting_ControlRemoved
                ' and disposes it. Any unsaved edits in that panel are discarded without
                ' SaveSetting being called. Only BtnOK_Click saves.
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlExportyStavuSkladu
                ' The panel loads its stored settings before it is given a name or a parent. If
                ' LoadSetting throws, the host has already been cleared and stays empty, and the
                ' Finally block restores the cursor.
                sct.LoadSetting()
                ' The panel takes its identity from the tree node. Name gets the Key used in this
                ' Select and Text gets the node's caption, so the panel carries the same key that
                ' chose it.
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                ' Dock Fill makes the panel take the whole client area of pnCurrentSetting, which
                ' works because it is the only child after the Clear above.
                sct.Dock = DockStyle.Fill
                ' Layout is suspended and the host hidden while the docked panel is added. The
                ' panel is then sized and laid out once, when ResumeLayout runs, and is not
                ' painted half-arranged.
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False 
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                ' The host becomes visible only after ResumeLayout has applied the Fill docking,
                ' so the first paint shows the panel at full size.
                pnCurrentSetting.Visible = True

            ' Permission 282 guards the three licence nodes solsarel_setlic,
            ' solsarel_SetCustomerLic and ZN_Licence. Changing the rule for licences means editing
            ' each of these Cases.
            Case "solsarel_setlic"
                ' The check runs before Controls.Clear. When OveritOpravneni(282) returns False,
                ' the handler leaves at once: the previous panel stays in pnCurrentSetting, the
                ' save buttons keep their previous state, and only the Finally block runs.
                If Not Uzivatele.Opravneni.OveritOpravneni(282) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                ' AX_SolsarelLicSet is named without the Core.Setting.ActiveXControls qualifier
                ' that most other cases use, so it is resolved through the imports and namespaces
                ' visible to this file.
                Dim sct As New AX_SolsarelLicSet()
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "solsarel_SetCustomerLic"
                If Not Uzivatele.Opravneni.OveritOpravneni(282) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New AX_SolsarelLic()
                ' AX_SolsarelLic is loaded through Nacist() rather than LoadSetting(); the rest of
                ' the sequence is the same as in the other cases.
                sct.Nacist()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "ZN_Licence"
                If Not Uzivatele.Opravneni.OveritOpravneni(282) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                ' The third Case guarded by 282; it uses sctlSetLicence with the standard
                ' LoadSetting sequence.
                Dim sct As New Core.Setting.ActiveXControls.sctlSetLicence
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "ZN_CiselneRady"
                ' Uses its own check number, 283. A False result keeps the previous panel, as
                ' described for the first guarded case.
                If Not Uzivatele.Opravneni.OveritOpravneni(283) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlCiselneRady
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "MG_Manager"
                ' Guarded by OveritOpravneni(284).
                If Not Uzivatele.Opravneni.OveritOpravneni(284) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetManager
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "UZ_Seznam"
                ' The three UZ_ nodes are checked with 322, 323 and 324 in turn. The first two
                ' panel types come from Core.Uzivatele.Setting.ActiveXControls, and UZ_Nastaveni
                ' uses Core.Setting.ActiveXControls, so the namespace must match the type when a
                ' case like these is changed.
                If Not Uzivatele.Opravneni.OveritOpravneni(322) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Uzivatele.Setting.ActiveXControls.sctlSetUzivateleSeznam
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "UZ_Skupiny"
                If Not Uzivatele.Opravneni.OveritOpravneni(323) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Uzivatele.Setting.ActiveXControls.sctlSetUzivateleSkupiny
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "UZ_Nastaveni"
                If Not Uzivatele.Opravneni.OveritOpravneni(324) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetUzivatele
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PS_Sidlo"
                ' The PS_ nodes use check numbers 287, 288 and 289 in turn, each on its own, so a
                ' user can be allowed one of these panels and refused another.
                If Not Uzivatele.Opravneni.OveritOpravneni(287) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetSidlo
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PS_Provozovna"
                If Not Uzivatele.Opravneni.OveritOpravneni(288) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetProvozovny
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PS_Strediska"
                If Not Uzivatele.Opravneni.OveritOpravneni(289) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetStrediska
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SP_Produkty"
                ' The SP_ nodes use numbers 291 through 294, one per node, in the order
                ' SP_Produkty, SP_SkladKarty, SP_Vydej, SP_Sklady.
                If Not Uzivatele.Opravneni.OveritOpravneni(291) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetProduktoveKarty
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SP_SkladKarty"
                If Not Uzivatele.Opravneni.OveritOpravneni(292) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetSkladoveKarty
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SP_Vydej"
                If Not Uzivatele.Opravneni.OveritOpravneni(293) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetVydej
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SP_Sklady"
                If Not Uzivatele.Opravneni.OveritOpravneni(294) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetSklady
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DF_MenaKurz"
                ' The DF_ nodes use 296, 297, 298, 300 and 301 for DF_MenaKurz through DF_Automat,
                ' and 316 for DF_FormyUhrady below. The numbers are not consecutive, so each
                ' Case's number has to be read from its own line.
                If Not Uzivatele.Opravneni.OveritOpravneni(296) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetMenaKurz
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DF_Prijate"
                If Not Uzivatele.Opravneni.OveritOpravneni(297) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetDokladyPrijate
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DF_Vydane"
                If Not Uzivatele.Opravneni.OveritOpravneni(298) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetDokladyVydane
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DF_AutoFakturace"
                If Not Uzivatele.Opravneni.OveritOpravneni(300) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetAutoFakturace
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DF_Automat"
                If Not Uzivatele.Opravneni.OveritOpravneni(301) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetAutomatickePolozky
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DF_FormyUhrady"
                If Not Uzivatele.Opravneni.OveritOpravneni(316) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetZpusobyPlatby
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OB_Dodavatel"
                ' OB_Dodavatel and OB_Odberatel use 336 and 337. The type name
                ' sctlsetObjednavkyDodavatel is written with a lowercase "set". VB identifiers are
                ' case-insensitive, so this resolves to the type whatever its declared casing.
                If Not Uzivatele.Opravneni.OveritOpravneni(336) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlsetObjednavkyDodavatel
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OB_Odberatel"
                If Not Uzivatele.Opravneni.OveritOpravneni(337) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetObjednavkyOdberatel
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "IP_Eshop"
                ' Guarded by OveritOpravneni(309).
                If Not Uzivatele.Opravneni.OveritOpravneni(309) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetEshop
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "RZ_Reklamace"
                ' The RZ_ nodes use 311 and 312.
                If Not Uzivatele.Opravneni.OveritOpravneni(311) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetReklamace
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "RZ_ZPListy"
                If Not Uzivatele.Opravneni.OveritOpravneni(312) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetZpetneListy
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            ' OS_CDCenik, OS_Ostatni, OS_Tasks and SKLADYSTAVY have no OveritOpravneni call. They
            ' always replace the current panel when selected.
            Case "OS_CDCenik"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetCDCenik
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OS_Ostatni"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetOstatni
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OS_Tasks"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSharedTasks
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SKLADYSTAVY"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlNastaveniImportuStavuSkladu
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "BP_Banka"
                ' BP_Banka is checked with 304 and BP_BankovniUcty with 303, so the numbers run
                ' opposite to the order of the Cases.
                If Not Uzivatele.Opravneni.OveritOpravneni(304) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetBanka
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "BP_BankovniUcty"
                If Not Uzivatele.Opravneni.OveritOpravneni(303) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetBankovniUcty
                ' This panel is not loaded through LoadSetting. Nacist receives the IDProvozovna
                ' of CurrentConnection.mdCurrent and -1, so its content depends on that connection
                ' state at the moment the node is selected.
                sct.Nacist(CurrentConnection.mdCurrent.IDProvozovna, -1)
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "BP_Pokladna"
                ' Guarded by OveritOpravneni(305).
                If Not Uzivatele.Opravneni.OveritOpravneni(305) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetPokladna
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "TT_Tisk"
                ' The TT_ nodes use 319 and 320.
                If Not Uzivatele.Opravneni.OveritOpravneni(319) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetTisk
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "TT_Tiskopisy"
                If Not Uzivatele.Opravneni.OveritOpravneni(320) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlTiskopisy
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OS_Dopravy"
                ' OS_Dopravy and OS_Vazby use 314 and 315, and DOPRAVA_EXPORT below uses 317.
                If Not Uzivatele.Opravneni.OveritOpravneni(314) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetDopravy
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OS_Vazby"
                If Not Uzivatele.Opravneni.OveritOpravneni(315) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetVazbaDopravaUhrada
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DOPRAVA_EXPORT"
                If Not Uzivatele.Opravneni.OveritOpravneni(317) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetExportyDopravcu
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PE_Mzdy"
                ' PE_Mzdy uses 307 and PE_NavrhMezdSkupiny uses 329.
                If Not Uzivatele.Opravneni.OveritOpravneni(307) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetMzdy
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PE_NavrhMezdSkupiny"
                If Not Uzivatele.Opravneni.OveritOpravneni(329) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlMzdySkupiny
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PREDKONTACE"
                If Not Uzivatele.Opravneni.OveritOpravneni(326) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                ' sctlSetUcto is the only panel here built with a constructor argument, -1. It is
                ' then loaded through LoadSetting like the others.
                Dim sct As New Core.Setting.ActiveXControls.sctlSetUcto(-1)
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "DPH"
                ' Guarded by OveritOpravneni(327).
                If Not Uzivatele.Opravneni.OveritOpravneni(327) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetUctoDPH
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True
            ' From here to the end, every Case except SetCallRecorder (338) has no OveritOpravneni
            ' call, so the panel is built for any user who selects the node.
            Case "akce_terminaly"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetAkceTerminaly
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True
            Case "smeny"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetPracovniSmeny
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "ODPISSKUPINY"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlOdpisoveSkupiny
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SetCtecka"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetCtecka
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SetPBX"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetPBX
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "OdpovedneOsoby"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetOdpovedneOsoby
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SetCallRecorder"
                ' The only guarded Case among the later nodes; a False result from
                ' OveritOpravneni(338) keeps the previous panel.
                If Not Uzivatele.Opravneni.OveritOpravneni(338) Then
                    Exit Sub
                End If
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetCallRecorder
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SetTecDoc"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetTecDoc
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SetFiskal"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetFiskalniModul
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True
            ' Same unguarded sequence: clear, LoadSetting, name, dock, add.
            Case "ZN_AutomaticSeasonLock"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetAutomatickeUzamykaniObdobi
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True
            Case "BP_NastaveniBonusu"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetBonusovyProgram
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "SetPokladniSystemy"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlSetPokladniSystemy
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            Case "PRT_Zakaznici"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlPartneri
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True

            ' Last mapped key. Any Key not listed in these Cases falls through the Select without
            ' changing pnCurrentSetting.
            Case "email"
                pnCurrentSetting.Controls.Clear()
                Dim sct As New Core.Setting.ActiveXControls.sctlEmail
                sct.LoadSetting()
                sct.Name = e.NewSelections(0).Key
                sct.Text = e.NewSelections(0).Text
                sct.Dock = DockStyle.Fill
                pnCurrentSetting.SuspendLayout()
                pnCurrentSetting.Visible = False
                pnCurrentSetting.Controls.Add(sct)
                pnCurrentSetting.ResumeLayout()
                pnCurrentSetting.Visible = True


        End Select

        ' This inner Try guards only the AllowSave lookup. When pnCurrentSetting is empty,
        ' Controls(0) throws, and when the panel has no AllowSave member, the late-bound call
        ' throws. In both cases the empty Catch leaves gbSaving visible or hidden as it was.
        Try
            ' CObj forces a late-bound read of AllowSave, so the panel types share no declared
            ' interface here. A True value shows the save and cancel group, and anything else
            ' hides it. After an unmatched Key, this reads the previous panel's value.
            If CObj(pnCurrentSetting.Controls(0)).AllowSave = True Then
                ShowSaveButtons()
            Else
                HideSaveButtons()
            End If
        Catch

        End Try

        Finally
        ' Runs also when a permission check exits early. The second DoEvents repaints the
        ' default cursor before control returns to the message loop.
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Releases a settings panel once it has been taken out of pnCurrentSetting.
    ''' </summary>
    Private Sub pnCurrentSetting_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles pnCurrentSetting.ControlRemoved
        ' Dispose itself removes a control from its parent, which raises ControlRemoved again
        ' while Disposing is True. Skipping that case keeps the handler from calling Dispose on a
        ' control already being disposed. Every other removal, including Controls.Clear in this
        ' class, disposes the panel.
        If Not e.Control.Disposing Then
            e.Control.Dispose()
        End If
    End Sub

#End Region

#Region "Subs"

    ''' <summary>
    ''' Only sets BtnOK.Enabled to True. Nothing in this file sets it back to False.
    ''' </summary>
    Private Sub SetChangeHandler()
        BtnOK.Enabled = True 
    End Sub
    ''' <summary>
    ''' gbSaving groups BtnOK and BtnCancel; hiding it stops saving or discarding when no savable
    ''' panel is shown.
    ''' </summary>
    Private Sub HideSaveButtons()
        gbSaving.Visible = False
    End Sub
    ''' <summary>
    ''' Called only from treeMenu_AfterSelect, when the current panel's AllowSave is True.
    ''' </summary>
    Private Sub ShowSaveButtons()
        gbSaving.Visible = True
    End Sub

#End Region

#End Region


#Region "Events"

    ''' <summary>
    ''' Saves the shown panel, then removes it. SaveSetting must run first, because Controls.Clear
    ''' raises pnCurrentSetting_ControlRemoved, which disposes the panel. The call is late-bound on
    ''' Controls(0) and has no Catch, so it needs a panel with a SaveSetting member to be present.
    ''' Any exception propagates before the panel is cleared.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        CObj(pnCurrentSetting.Controls(0)).SaveSetting()
        ' After saving, the panel is removed and disposed rather than left open, so the user must
        ' select a node again to view or edit settings.
        pnCurrentSetting.Controls.Clear()
        HideSaveButtons()
    End Sub

    ''' <summary>
    ''' Discards the current panel without calling SaveSetting. Clearing disposes the panel, so its
    ''' edits are lost, and hiding gbSaving leaves no save action until a panel with AllowSave True
    ''' is shown again.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        pnCurrentSetting.Controls.Clear()
        HideSaveButtons()
    End Sub

#End Region

End Class
End Namespace
