' Connects the find bar's settings panel to the grid iGrid and to the dock manager iDockControl,
' and raises Find when search inputs change. Named grid layouts and the dock layout are stored per
' user in the GLOBAL_Seting_User table. Layout rows are matched by iGUID, and the dock row by
' "DOCK_" & GUID, with the layout kept as XML bytes in Nastaveni. SeznamCheckBoxy copies the
' grid's DisplayLayout into check boxes, combos and the font editor, and the change handlers write
' user edits back into that same layout. Several handlers return at once while Stopped is set or
' Loaded is not, so filling controls from code does not change the grid or the dock panes.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.NativeWindow
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock
Imports System.IO.IsolatedStorage
Imports Tools
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinSchedule
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class AXFindBar
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The argument tells handlers whether the search came from the find button or from another
    ''' control; every RaiseEvent Find in this class passes RaiseByOthersControls.
    ''' </summary>
    Public Delegate Sub FindEventHandler(ByVal RaiseEventby As FindEventRaiseBy)

    Public Enum FindEventRaiseBy As Integer
        RaiseByFindButton = 1
        RaiseByOthersControls = 2
    End Enum

    Public Delegate Sub SwitchDateEventHandler()

    ''' <summary>
    ''' Each member's value is its row count, so Top_1000 is 1000; Top_All is -1, below every real
    ''' count, so code that reads the value can tell it apart from any limit.
    ''' </summary>
    Public Enum TopSelectEnum
        Top_10 = 10
        Top_100 = 100
        Top_1000 = 1000
        Top_5000 = 5000
        Top_10000 = 10000
        Top_30000 = 30000
        Top_50000 = 50000
        Top_100000 = 100000
        Top_200000 = 200000
        Top_500000 = 500000
        Top_All = -1
    End Enum

#Region "SeznamNastaveni"

    ''' <summary>
    ''' Fills the toolbar combo "CboList" and CboVzhled with the same items in the same order. The
    ''' first item has value -1 and a localized label, followed by the user's saved layouts for
    ''' iGUID sorted by Nazev and keyed by record ID. Because the order matches, one index selects
    ''' the same layout in both combos.
    ''' </summary>
    Private Sub SeznamNastaveni()

        Dim tool As Infragistics.Win.UltraWinToolbars.ComboBoxTool = CType(UltraToolbarsManager1.Tools("CboList"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
        ' DropDownList limits the toolbar combo to entries from the list, with no free text.
        tool.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        CboVzhled.Items.Clear()
        tool.ValueList.ValueListItems.Clear()
        tool.ValueList.ValueListItems.Add(-1, Translator.LocalizedStringByKey("<LS:1327#>"))
        CboVzhled.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1327#>"))

        Dim rs As ADODB.Recordset = New ADODB.Recordset()
        ' Single quotes in iGUID are doubled so the value stays inside the SQL literal; the user
        ' ID is joined in as a number.
        rs.Open("SELECT * from GLOBAL_Seting_User WHERE
                  ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND
                  GUID = '" & Replace(iGUID, "'", "''") & "' order by Nazev", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While rs.EOF = False
            ' Appending "" turns a Null Nazev into an empty caption instead of failing on DBNull.
            tool.ValueList.ValueListItems.Add(rs.Fields("ID").Value, rs.Fields("Nazev").Value & "")
            CboVzhled.Items.Add(rs.Fields("ID").Value, rs.Fields("Nazev").Value & "")
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing

        ' A count of 1 means only the -1 entry was added, so no saved layouts exist and both
        ' combos are disabled.
        If CboVzhled.Items.Count = 1 Then
            tool.SharedProps.Enabled = False
            CboVzhled.Enabled = False
        Else
            tool.SharedProps.Enabled = True
            CboVzhled.Enabled = True
        End If

        ' For example, if iVzhled is 42 and the record with ID 42 was added third, index 2 is
        ' selected in both combos; Exit Sub then skips the fallback below.
        For i As Integer = 0 To CboVzhled.Items.Count - 1
            If CboVzhled.Items(i).DataValue = iVzhled Then
                tool.SelectedIndex = i
                CboVzhled.SelectedIndex = i
                Exit Sub
            End If
        Next

        ' When no item matches iVzhled, both combos fall back to the -1 entry at index 0.
        tool.SelectedIndex = 0
        CboVzhled.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reads the current grid layout into the settings controls, the reverse of the change handlers
    ''' below. The CheckedChanged handlers do not test Stopped, so a Checked value changed here
    ''' writes the same state back into the layout.
    ''' </summary>
    Private Sub SeznamCheckBoxy()
        If iGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None Then ChkAutoFit.Checked = False Else ChkAutoFit.Checked = True
        If iGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy Then
            ChkGroupBy.Checked = True
        Else
            ChkGroupBy.Checked = False
        End If
        If iGrid.DisplayLayout.UseFixedHeaders Then
            ChkLocking.Checked = True
        Else
            ChkLocking.Checked = False
        End If

        If iGrid.DisplayLayout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True Then
            ChkFiltering.Checked = True
        Else
            ChkFiltering.Checked = False
        End If
        If iGrid.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow Then
            chkFilteringRow.Checked = True
        Else
            chkFilteringRow.Checked = False
        End If
        ' The cell size from the layout override is shown; when it is unset the base size is used.
        ' A size of 0 is shown as 8 points, so the editor never starts at zero.
        nmFontSize.Value = IIf(iGrid.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints <> 0, iGrid.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints, IIf(iGrid.DisplayLayout.Appearance.FontData.SizeInPoints = 0, 8, iGrid.DisplayLayout.Appearance.FontData.SizeInPoints))

        ' Both items carry DataValue 1, so the scroll choice is held only by SelectedIndex: 0
        ' means Immediate and 1 means Deferred, as CboPosun_ValueChanged expects.
        CboPosun.Items.Clear()
        CboPosun.Items.Add(1, Translator.LocalizedStringByKey("<LS:1328#>"))
        CboPosun.Items.Add(1, Translator.LocalizedStringByKey("<LS:1329#>"))

        If iGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate Then
            CboPosun.SelectedIndex = 0
        Else
            CboPosun.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Each item's Tag holds a band 0 column key, trimmed before lookup; ticking shows the column
    ''' and unticking hides it. A key the band lacks throws, and the error is ignored.
    ''' </summary>
    Private Sub LstSloupce_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LstSloupce.ItemCheck
        Try
            If Stopped Then Exit Sub
            If e.NewValue = CheckState.Checked Then
                iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.Items(e.Index).Tag))).Hidden = False
            Else
                iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.Items(e.Index).Tag))).Hidden = True
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Shows the caption of the first selected column and loads its cell fore and back colours into
    ''' the pickers. With nothing selected, the pickers are disabled, because their ColorChanged
    ''' handlers write to SelectedItems(0).
    ''' </summary>
    Private Sub LstSloupce_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstSloupce.SelectedIndexChanged
        Try
            If Stopped Then Exit Sub
            If LstSloupce.SelectedItems.Count > 0 Then
                LblSelectedCol.Text = Translator.LocalizedStringByKey("<LS:1330#>") & iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.SelectedItems(0).Tag))).Header.Caption

                cp_ForeColor.Enabled = True
                cp_BackColor.Enabled = True
                cp_ForeColor.Color = iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.SelectedItems(0).Tag))).CellAppearance.ForeColor
                cp_BackColor.Color = iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.SelectedItems(0).Tag))).CellAppearance.BackColor
            Else
                LblSelectedCol.Text = "---"
                cp_ForeColor.Enabled = False
                cp_BackColor.Enabled = False
            End If
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Passes the selected item's ID (-1 for the first entry) to LoadVzhled together with the
    ''' grid's layout, then to SetDefault, and then calls SetTlacitkaGrid. Any error in that chain
    ''' is ignored.
    ''' </summary>
    Private Sub CboVzhled_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboVzhled.ValueChanged

        Try
            If Stopped Then Exit Sub
            LoadVzhled(CboVzhled.SelectedItem.DataValue, iGrid.DisplayLayout)
            SetDefault(CboVzhled.SelectedItem.DataValue)
            SetTlacitkaGrid()
        Catch

        End Try
    End Sub
    Private Sub UltraToolbarsManager1_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles UltraToolbarsManager1.ToolValueChanged

        Try
            If Stopped Then Exit Sub
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Maps index 0 to Immediate scrolling and any other index to Deferred, matching the two items
    ''' added in SeznamCheckBoxy.
    ''' </summary>
    Private Sub CboPosun_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboPosun.ValueChanged
        Try
            If Stopped Then Exit Sub
            If CboPosun.SelectedIndex = 0 Then
                iGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            Else
                iGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Deferred
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes to the override cell font, the value SeznamCheckBoxy reads first when filling
    ''' nmFontSize.
    ''' </summary>
    Private Sub nmFontSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmFontSize.ValueChanged
        Try
            If Stopped Then Exit Sub
            iGrid.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = nmFontSize.Value
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Unticking always sets Horizontal, whatever view style the layout had before grouping was
    ''' switched on.
    ''' </summary>
    Private Sub ChkGroupBy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGroupBy.CheckedChanged
        Try
            If ChkGroupBy.Checked = True Then
                iGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            Else
                iGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
            End If
        Catch
        End Try
    End Sub

    Private Sub ChkAutoFit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutoFit.CheckedChanged
        Try
            Select Case ChkAutoFit.Checked
                Case True
                    iGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                Case False
                    iGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            End Select
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' RefreshFilters runs after each change so the grid applies the new filtering state. The
    ''' filter-row check box is usable only while row filtering is allowed.
    ''' </summary>
    Private Sub ChkFiltering_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFiltering.CheckedChanged
        Try
            If ChkFiltering.Checked = True Then
                iGrid.DisplayLayout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                iGrid.DisplayLayout.RefreshFilters()
                chkFilteringRow.Enabled = True
            Else
                iGrid.DisplayLayout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                iGrid.DisplayLayout.RefreshFilters()
                chkFilteringRow.Enabled = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Ticked, it shows a filter row set off by a 5-pixel separator; unticked, it switches to
    ''' header icons, and the separator settings stay as they were.
    ''' </summary>
    Private Sub chkFilteringRow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilteringRow.CheckedChanged
        Try
            If Me.chkFilteringRow.Checked Then
                iGrid.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                iGrid.DisplayLayout.RefreshFilters()
                iGrid.DisplayLayout.Override.SpecialRowSeparator = SpecialRowSeparator.All
                iGrid.DisplayLayout.Override.SpecialRowSeparatorHeight = 5
            Else
                iGrid.DisplayLayout.Override.FilterUIType = FilterUIType.HeaderIcons
                iGrid.DisplayLayout.RefreshFilters()
            End If
        Catch
        End Try
    End Sub

    Private Sub ChkLocking_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkLocking.CheckedChanged
        Try
            If ChkLocking.Checked = True Then
                iGrid.DisplayLayout.UseFixedHeaders = True
            Else
                iGrid.DisplayLayout.UseFixedHeaders = False
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Applies the colour to the first selected column. With no selection, SelectedItems(0) throws
    ''' and the Catch ignores it, so the picker change has no effect.
    ''' </summary>
    Private Sub cp_ForeColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cp_ForeColor.ColorChanged
        Try
            If Stopped Then Exit Sub
            iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.SelectedItems(0).Tag))).CellAppearance.ForeColor = cp_ForeColor.Color
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same as the fore colour handler, but sets the back colour of the first selected column's
    ''' cells.
    ''' </summary>
    Private Sub cp_BackColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cp_BackColor.ColorChanged
        Try
            If Stopped Then Exit Sub
            iGrid.DisplayLayout.Bands(0).Columns(Trim(CStr(LstSloupce.SelectedItems(0).Tag))).CellAppearance.BackColor = cp_BackColor.Color
        Catch
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' In the TxtFind box, Enter (13) raises Find and Escape (27) clears the text without
    ''' searching.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolKeyPress(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolKeyPressEventArgs) Handles UltraToolbarsManager1.ToolKeyPress
        If Asc(e.KeyChar) = 13 Then
            Select Case e.Tool.Key
                Case "TxtFind"
                    RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            End Select
        ElseIf Asc(e.KeyChar) = 27 Then
            Select Case e.Tool.Key
                Case "TxtFind"
                    CType(UltraToolbarsManager1.Tools("TxtFind"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = ""
            End Select
        End If
    End Sub
#Region "Nastaveni kontejneru"
    ''' <summary>
    ''' SeznamKontOken, LstKontextWins_ItemCheck and the iDockControl event handler all work through
    ''' this dock manager, so it must be assigned before they run.
    ''' </summary>
    Public Property DockControl() As UltraDockManager
        Get
            Return iDockControl
        End Get
        Set(ByVal value As UltraDockManager)
            iDockControl = value
        End Set
    End Property
    ''' <summary>
    ''' Lists each pane of the first dock area, ticked when the pane is open. Each Tag stores the
    ''' pane's Index so that LstKontextWins_ItemCheck can find the pane again.
    ''' </summary>
    Private Sub SeznamKontOken()

        'Seznam kontejnerovych oken
        LstKontextWins.Items.Clear()
        LstKontextWins.CheckBoxes = True
        Dim lst As ListViewItem
        Dim i As Integer
        For i = 0 To iDockControl.DockAreas(0).Panes.Count - 1
            lst = LstKontextWins.Items.Add(iDockControl.DockAreas(0).Panes(i).Text)
            lst.Tag = iDockControl.DockAreas(0).Panes(i).Index
            If Not iDockControl.DockAreas(0).Panes(i).Closed Then
                lst.Checked = True
            Else
                lst.Checked = False
            End If
        Next i
    End Sub
    Public Sub InitDockManager()

        Try
            iDMInitialized = True
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Before Loaded is set, tick changes, such as those made while SeznamKontOken fills the list,
    ''' neither show nor close panes. After that, ticking shows the pane and unticking closes it.
    ''' </summary>
    Private Sub LstKontextWins_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LstKontextWins.ItemCheck
        Try
            If Not Loaded Then Exit Sub
            If e.NewValue = CheckState.Checked Then
                iDockControl.DockAreas(0).Panes(CInt(LstKontextWins.Items(e.Index).Tag)).Show()
            Else
                iDockControl.DockAreas(0).Panes(CInt(LstKontextWins.Items(e.Index).Tag)).Close()
            End If
        Catch

        End Try
    End Sub
    Private Sub iDockControl_PropertyChanged(ByVal sender As Object, ByVal e As Infragistics.Win.PropertyChangedEventArgs) Handles iDockControl.PropertyChanged
        If iDMInitialized Then Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the current user's row whose GUID is "DOCK_" plus GUID and loads its Nastaveni bytes
    ''' into the dock manager as an XML stream. If no row exists, a localized message is shown and
    ''' the layout stays unchanged.
    ''' </summary>
    Private Sub LoadDockSeting(ByVal DM As UltraDockManager)
        Dim rs As ADODB.Recordset = New ADODB.Recordset()
        rs.Open("SELECT * from GLOBAL_Seting_User WHERE GUID='DOCK_" & Replace(GUID, "'", "''") & "' AND ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            Dim bName As Byte() = CType(rs.Fields("Nastaveni").Value, Byte())
            Dim MS As MemoryStream = New MemoryStream(bName)
            DM.LoadFromXML(MS)
        Else
            MsgBox(Translator.LocalizedStringByKey("<LS:1325#>"))
        End If
        rs.Close()
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Writes the dock layout as XML bytes into Nastaveni under the same key LoadDockSeting reads,
    ''' with a fixed Nazev and an empty Popis. If no row matches, the recordset is reopened on an ID
    ''' obtained from NETCore.Database.NewID.
    ''' </summary>
    Public Sub SaveDockSeting(ByVal DM As UltraDockManager)
        Dim rs As ADODB.Recordset = New ADODB.Recordset()
        rs.Open("SELECT * from GLOBAL_Seting_User WHERE GUID='DOCK_" & Replace(GUID, "'", "''") & "' AND ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.Close()
            rs.Open("SELECT * from GLOBAL_Seting_User WHERE ID=" & NETCore.Database.NewID("GLOBAL_Seting_User"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        Dim MS As MemoryStream = New MemoryStream()
        DM.SaveAsXML(MS)

        rs.Fields("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
        rs.Fields("GUID").Value = "DOCK_" & GUID
        rs.Fields("Nazev").Value = "Dock manager design."
        rs.Fields("Popis").Value = ""
        rs.Fields("Nastaveni").Value = MS.ToArray()
        rs.Update()
        rs.Close()
        rs = Nothing
    End Sub

#End Region


    ''' <summary>
    ''' The date label shows the checked option's text followed by " (od):"; with no options it uses
    ''' fixed text.
    ''' </summary>
    Private Sub OptDatum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptDatum.ValueChanged
        If OptDatum.Items.Count > 0 Then
            UltraToolbarsManager1.Tools("LblDatum").SharedProps.Caption = OptDatum.CheckedItem.DisplayText & " (od):"
        Else
            UltraToolbarsManager1.Tools("LblDatum").SharedProps.Caption = "Datum (od):"
        End If
        ' A change of date option searches again only after Init_FindBar has run (FindBarInitialized)
        ' and only while the date filter is ticked.
        If FindBarInitialized And ChkDatum.Checked Then RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
    End Sub
    ''' <summary>
    ''' The search menu caption follows the checked text option. A new search runs only after
    ''' initialisation and only when FindedText is not empty.
    ''' </summary>
    Private Sub OptText_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptText.ValueChanged
        If OptText.Items.Count > 0 Then
            UltraToolbarsManager1.Tools("MnHledat").SharedProps.Caption = OptText.CheckedItem.DisplayText & Translator.LocalizedStringByKey("<LS:1331#>")
        Else
            UltraToolbarsManager1.Tools("MnHledat").SharedProps.Caption = Translator.LocalizedStringByKey("<LS:1332#>")
        End If
        If FindBarInitialized And Not FindedText = "" Then RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
    End Sub

    ''' <summary>
    ''' After Loaded, every change of the row limit raises Find; exceptions thrown by Find handlers
    ''' are ignored here.
    ''' </summary>
    Private Sub CboTopSelect_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboTopSelect.ValueChanged
        Try
            If Not Loaded Then Exit Sub
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        Catch
        End Try
    End Sub

End Class
