' Supplies a find bar for a grid: it builds lists of filterable text and date columns from
' delimited strings, wraps a caller's SQL in derived-table selects that add date, text and TOP
' filters, and stores grid layouts per user and GUID in GLOBAL_Seting_User. Init_FindBar must fill
' OptText and OptDatum before the SQL generators run, since they read those lists' checked items.
' The field iVzhled holds the ID of the stored layout now applied, or -1 for the layout captured
' on first load. LoadVzhled, SaveVzhled, the Delete tool and SetTlacitkaGrid all read or set
' iVzhled. Toolbar clicks lead to saving or deleting a layout, or to setting a preset date range
' and raising Find.
Imports System.IO
Imports System.Web

Imports System.Data.SqlDbtype

Imports System.Data.DataTable
Imports Core.DateTime
Imports Infragistics.Win

Partial Public Class AXFindBar
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set to True at the end of Init_FindBar even when parsing the column lists raised an error.
    ''' </summary>
    Private FindBarInitialized As Boolean



#Region "Social Functions"
    ''' <summary>
    ''' Each column list holds "key:caption" pairs separated by ";". For example,
    ''' "Name:Jmeno;City:Mesto" adds two items whose DataValue is Name and City. A string of one
    ''' character or less counts as empty. The text list gets a leading "&lt;ALL&gt;" item only when
    ''' text columns are given.
    ''' </summary>
    Public Sub Init_FindBar(TextColumns As String, DefaultTextColumn As String, DateColumns As String, DefaultDateColumn As String)
        Dim i As Integer
        Try
            OptDatum.Items.Clear()
            OptText.Items.Clear()
            OptText.CheckedIndex = 0
            OptDatum.CheckedIndex = 0

            Dim poleT, poleD, Obj

            'Textove sloupce
            If Len(TextColumns) > 1 Then
                OptText.Items.Add("<ALL>", Translator.LocalizedStringByKey("<LS:1324#>"))
                poleT = Split(TextColumns, ";")
                For i = 0 To poleT.Length - 1
                    ' An entry without a colon, including the empty one left by a trailing ";",
                    ' fails on Obj(1). Control then jumps to the Catch, so later entries and the
                    ' default selection are skipped.
                    Obj = Split(poleT(i), ":")
                    OptText.Items.Add(Obj(0), Obj(1))
                Next
            End If

            'Datove sloupce
            If Len(DateColumns) > 1 Then
                poleD = Split(DateColumns, ";")
                For i = 0 To poleD.Length - 1
                    Obj = Split(poleD(i), ":")
                    OptDatum.Items.Add(Obj(0), Obj(1))
                Next
            End If

            'vyber defaultniho sloupce
            For i = 0 To OptText.Items.Count - 1
                ' The defaults are matched against the key part, not the caption, and the first
                ' match wins. Passing "<ALL>" as DefaultTextColumn selects the search-all item.
                If OptText.Items(i).DataValue = DefaultTextColumn Then
                    OptText.CheckedIndex = i
                    Exit For
                End If
            Next

            'vyber defaultniho datoveho sloupce
            For i = 0 To OptDatum.Items.Count - 1
                If OptDatum.Items(i).DataValue = DefaultDateColumn Then
                    OptDatum.CheckedIndex = i
                    Exit For
                End If
            Next
        Catch
            ' After the error is reported, execution continues below, so the flag and list heights
            ' are still set.
            Core.NETCore.UserInterface.UI.RaiseErr("Init_FindBar : " & Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try

        Me.FindBarInitialized = True
        ' Each item gets 16 pixels plus a 12-pixel margin, so three items give a height of 60.
        OptText.Height = OptText.Items.Count * 16 + 12
        OptDatum.Height = OptDatum.Items.Count * 16 + 12
    End Sub

#End Region

#Region "SELECT Generators"
    ''' <summary>
    ''' Generuje filtr pro datum
    ''' </summary>
    ''' <returns>SQL filtr pro zadané cílové datumové pole, nebo původní SQL pokud není vyplněno</returns>
    Public Function SQL_GetDateQry(OrigQry As String) As String
        ' Returns OrigQry unchanged when there are no date columns, when ChkDatum is unchecked, or
        ' when the checked item's key is empty. Otherwise it wraps OrigQry as the derived table
        ' DTBL and bounds the chosen column between midnight of FilterDateFrom and 23:59:59 of
        ' FilterDateTo, so rows on the last day are included.
        Dim DateComNam As String
        If OptDatum.Items.Count < 1 Then
            Return OrigQry
        End If

        If Not ChkDatum.Checked Then Return OrigQry

        Dim Qry As String
        DateComNam = OptDatum.CheckedItem.DataValue
        If DateComNam <> "" Then
            ' Both bounds are string literals written as dd.MM.yyyy followed by a time. With the
            ' same day as both from and to, the range covers that whole day.
            Qry = "SELECT * FROM (" & OrigQry & ") DTBL WHERE [" & DateComNam & "]>='" & Strings.Format(FilterDateFrom, "dd.MM.yyyy") & " 00:00:00'" & _
                  " AND [" & DateComNam & "]<='" & Strings.Format(FilterDateTo, "dd.MM.yyyy") & " 23:59:59' "
        Else
            Return OrigQry
        End If
        Return Qry
    End Function
    ''' <summary>
    ''' Generuje textový filtr
    ''' </summary>
    ''' <returns>Textový SQL filtr</returns>
    Public Function SQL_GetTextQry(OrigQry As String) As String
        ' Returns OrigQry unchanged when there are no text columns or FindedText is empty.
        ' Otherwise it keeps rows whose chosen column contains the text anywhere.
        If OptText.Items.Count < 1 Then
            Return OrigQry
        End If

        If FindedText = "" Then
            Return OrigQry
        End If

        Dim Qry As String
        Dim i As Integer
        ' The quote is doubled so the text stays inside the literal. "[", "%" and "_" are
        ' bracketed so LIKE matches them as plain characters. "[" must be replaced first, or the
        ' brackets added around % and _ would be escaped again. For example, 5%_a'b becomes
        ' 5[%][_]a''b.
        Dim SafeText As String = Replace(Replace(Replace(Replace(FindedText, "'", "''"), "[", "[[]"), "%", "[%]"), "_", "[_]")

        ' "<ALL>" ORs a LIKE test over every item from index 1, skipping the "<ALL>" item at index
        ' 0. With columns A and B this gives "[A] like '%x%' OR [B] like '%x%'", and the last
        ' column gets no trailing OR.
        If OptText.CheckedItem.DataValue = "<ALL>" Then
            Qry = "SELECT * FROM (" & OrigQry & ") DTBL WHERE "
            For i = 1 To OptText.Items.Count - 1
                If i = OptText.Items.Count - 1 Then
                    Qry = Qry & " [" & OptText.Items(i).DataValue & "] like '%" & SafeText & "%' "
                Else
                    Qry = Qry & " [" & OptText.Items(i).DataValue & "] like '%" & SafeText & "%' OR "
                End If
            Next
        Else
            Qry = "SELECT * FROM (" & OrigQry & _
                  ") DTBL WHERE [" & OptText.CheckedItem.DataValue & "] like '%" & SafeText & "%' "
        End If


        Return Qry
    End Function
    ''' <summary>
    ''' Vrací sql, kde je přidaný TOP command
    ''' </summary>
    Public Function SQL_GetTOPQry(OrigQry As String) As String
        ' The numeric value of TOPValue is used as the row count, and Top_All wraps the query
        ' without a limit. Either way OrigQry becomes the derived table DTBL, so the other
        ' generators can be chained onto the result.
        If Me.TOPValue <> TopSelectEnum.Top_All Then
            Return "SELECT TOP " & CInt(Me.TOPValue) & " * FROM (" & OrigQry & ") DTBL "
        End If

        Return "SELECT * FROM (" & OrigQry & ") DTBL "
    End Function

#End Region

#Region "Docking Menu"

    ''' <summary>
    ''' Runs before every dropdown, not only the Docking one. It shows the Docking tool only when a
    ''' dock control is assigned, and any error is ignored.
    ''' </summary>
    Private Sub utb_Drop_2_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles UltraToolbarsManager1.BeforeToolDropdown
        Try
            If Me.iDockControl Is Nothing Then
                UltraToolbarsManager1.Tools("Docking").SharedProps.Visible = False
                Exit Sub
            Else
                UltraToolbarsManager1.Tools("Docking").SharedProps.Visible = True
            End If

            Dim i As Integer
            For i = 0 To Me.iDockControl.ControlPanes.Count - 1

            Next

        Catch
        End Try

    End Sub

#End Region

#Region "Change Layout"



    Public Property Grid() As Infragistics.Win.UltraWinGrid.UltraGrid
        Get
            Return iGrid
        End Get
        Set(ByVal value As Infragistics.Win.UltraWinGrid.UltraGrid)
            iGrid = value
        End Set
    End Property
    ''' <summary>
    ''' LoadVzhled compares its GUID argument with iGUID to decide whether to capture a new default
    ''' layout, so setting this property first changes that decision.
    ''' </summary>
    Public Property GUID() As String
        Get
            Return iGUID
        End Get
        Set(ByVal value As String)
            iGUID = value
        End Set
    End Property
    Public Property HiddenColumns() As String
        Get
            Return HidenColumns
        End Get
        Set(ByVal value As String)
            HidenColumns = value
        End Set
    End Property

    ''' <summary>
    ''' Získá informaci o tom jestli se jedná o Defaultní vzhled, nebo o vzhled uživatele
    ''' </summary>
    Public ReadOnly Property IsDifferentView As Boolean
        Get
            If CboVzhled.SelectedItem IsNot Nothing Then
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' On the first call, or when the GUID differs from the stored one, the grid's current layout
    ''' is cloned as DefaultLayout. The user's stored default, if any, is then applied on top. Later
    ''' calls with the same GUID reapply the layout last loaded, or leave the grid as it is when
    ''' that is -1.
    ''' </summary>
    Public Sub LoadVzhled(Grid As Infragistics.Win.UltraWinGrid.UltraGrid, GUID As String)
        'Nacteni Default vzhledu pokud dojde ke zmene GUID
        If GUID <> iGUID Then FirstLoad = True
        If FirstLoad Then
            FirstLoad = False
            'Ulozit solecno jak defaultni definici Settingu
            iGUID = GUID
            iGrid = Grid

            ' This clone is what LoadVzhled(-1) copies back, so it must be taken before any stored
            ' layout is applied.
            DefaultLayout = Grid.DisplayLayout.Clone(Infragistics.Win.UltraWinGrid.PropertyCategories.All)
            Me.UltraToolbarsManager1.Tools("Vzhled").SharedProps.Enabled = True
            ' A grid without a saved default starts on the default look, not on the last grid's layout.
            iVzhled = -1
            If GetDefaultSeting() <> -1 Then
                LoadVzhled(GetDefaultSeting(), Grid.DisplayLayout)
            End If

        Else
            If iVzhled <> -1 Then LoadVzhled(iVzhled, Grid.DisplayLayout)
        End If
    End Sub
    ''' <summary>
    ''' ID -1 restores the clone taken on first load. Any other ID reads the row's Nastaveni bytes
    ''' and loads them as layout XML with all property categories. iVzhled changes only when a
    ''' layout is actually applied.
    ''' </summary>
    Private Sub LoadVzhled(ID As Integer, Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout)
        If ID = -1 Then
            iVzhled = -1
            Layout.CopyFrom(Me.DefaultLayout)
        Else
            Dim b() As Byte
            Dim Cmd As New SqlClient.SqlCommand("SELECT Nastaveni from GLOBAL_Seting_User WHERE ID=" & ID, Core.NETCore.Database.Connection)
            b = Cmd.ExecuteScalar
            Core.NETCore.Database.Close(Cmd)
            ' An empty or missing stored layout leaves iVzhled and the grid unchanged.
            If b IsNot Nothing AndAlso b.Length > 0 Then
                Dim ms As MemoryStream = New MemoryStream(b)
                Layout.LoadFromXml(ms, Infragistics.Win.UltraWinGrid.PropertyCategories.All)
                iVzhled = ID
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:1325#>"))
            End If
        End If
    End Sub
    'Reakce na usetreni vzhledu
    Private Sub ToolDesigner_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Date presets set the from and to pickers and raise Find as if another control had
        ' triggered it. The upper bound always comes from the server clock, and most lower bounds
        ' come from the local clock (Now).
        Select Case e.Tool.Key
            Case "mn_SaveDesign"
                SaveVzhled(Grid.DisplayLayout)
            Case "mnSaveDesignAs"
                SaveVzhledAs(Grid.DisplayLayout)
            Case "Delete"
                Delete(iVzhled)
                ' The deleted layout is no longer the one loaded, so Delete is offered no more.
                iVzhled = -1
            Case "mn_DT_Dnes"
                dt_FromDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            Case "MN_DT_Tyden"
                ' DateSerial rolls an out-of-range day into earlier months, so on the 3rd of a
                ' month, day -4 lands in the previous month.
                dt_FromDokl.Value = DateSerial(Now.Year, Now.Month, Now.Day - 7)
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            Case "mn_DT_Mesic"
                dt_FromDokl.Value = DateSerial(Now.Year, Now.Month, Now.Day - 31)
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            Case "mn_DT_3Mesice"
                ' A month of 0 or below rolls back into the previous year, so in January month -2
                ' gives October of the year before.
                dt_FromDokl.Value = DateSerial(Now.Year, Now.Month - 3, Now.Day)
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            Case "mn_DT_Rok"
                dt_FromDokl.Value = DateSerial(Now.Year, Now.Month, Now.Day - 365)
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            Case "mn_DT_Rok_plus"
                ' The from date is the first of January of the current year, and below it is the
                ' first day of the current month.
                dt_FromDokl.Value = DateSerial(Now.Year, 1, 1)
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            Case "mn_DT_Mesic_Plus"
                dt_FromDokl.Value = DateSerial(Now.Year, Now.Month, 1)
                dt_ToDokl.Value = mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)

        End Select
    End Sub
    
    ''' <summary>
    ''' Overwrites the row whose ID is iVzhled with the current user, GUID and layout XML, leaving
    ''' its name as it is. If no such row exists, for example while iVzhled is -1, it falls through
    ''' to SaveVzhledAs, which prompts for a name and sets the default itself. The saved ID becomes
    ''' iVzhled and the return value.
    ''' </summary>
    Public Function SaveVzhled(Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout) As Integer
        Dim rsT As ADODB.Recordset

        rsT = New ADODB.Recordset
        rsT.Open("SELECT * from GLOBAL_Seting_User WHERE ID=" & iVzhled, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsT.EOF Then
            Dim sstream As New System.IO.MemoryStream
            Layout.SaveAsXml(sstream)
            rsT("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
            rsT("GUID").Value = Me.iGUID
            rsT("Nastaveni").Value = sstream.ToArray
            iVzhled = rsT("ID").Value
            SaveVzhled = iVzhled
            rsT.Update()
        Else
            rsT.Close()
            rsT = Nothing
            iVzhled = SaveVzhledAs(Layout)
            Return iVzhled
        End If
        rsT.Close()
        rsT = Nothing
        'Nastaveni jako default vzhled
        SetDefault(iVzhled)
    End Function
    ''' <summary>
    ''' Gets a new ID from NewID and opens the row with that ID. Fields are written only when that
    ''' SELECT returns a row; otherwise the return value stays 0 and SetDefault receives 0.
    ''' </summary>
    Public Function SaveVzhledAs(Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout) As Integer
        Dim rsT As ADODB.Recordset

        rsT = New ADODB.Recordset
        rsT.Open("SELECT * from GLOBAL_Seting_User WHERE ID=" & Core.NETCore.Database.NewID("GLOBAL_Seting_User"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsT.EOF Then
            Dim sstream As New System.IO.MemoryStream
            Layout.SaveAsXml(sstream)
            rsT("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
            rsT("GUID").Value = Me.iGUID
            ' InputBox returns an empty string on Cancel, so cancelling stores an empty name.
            rsT("Nazev").Value = InputBox(Translator.LocalizedStringByKey("<LS:1326#>"))
            rsT("Popis").Value = ""
            rsT("Nastaveni").Value = sstream.ToArray
            iVzhled = rsT("ID").Value
            SaveVzhledAs = rsT("ID").Value
            rsT.Update()
        End If
        rsT.Close()
        rsT = Nothing
        'Nastaveni jako default vzhled
        SetDefault(SaveVzhledAs)
    End Function
    ''' <summary>
    ''' Deletes the row, then removes the combo item whose DataValue equals ID and selects the item
    ''' before it, which is index -1 when the first item was removed. Returns True only when a
    ''' matching combo item was found.
    ''' </summary>
    Private Function Delete(ID As Integer) As Boolean
        Dim rsT As ADODB.Recordset
        Dim i As Integer

        rsT = New ADODB.Recordset
        rsT.Open("DELETE " & _
              "    GLOBAL_Seting_User " & _
              "WHERE " & _
              "     ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsT = Nothing

        'Nelze udelat Foreach protoze sem neumim precist Key
        For i = 0 To Me.CboVzhled.Items.Count - 1
            If Me.CboVzhled.Items(i).DataValue = ID Then
                Me.CboVzhled.Items.Remove(i)
                Me.CboVzhled.SelectedIndex = i - 1
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' First clears IsDefault on all of this user's rows for the GUID, then sets it on ID. This
    ''' order leaves at most one default per user and GUID.
    ''' </summary>
    Private Sub SetDefault(ID As Integer)
        Dim rsT As ADODB.Recordset
        rsT = New ADODB.Recordset


        rsT.Open("UPDATE " & _
               "    GLOBAL_Seting_User " & _
               "SET " & _
               "       IsDefault=0 " & _
               "WHERE " & _
               "     ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
               "           GUID='" & Replace(Me.iGUID, "'", "''") & "' ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsT.Open("UPDATE " & _
               "    GLOBAL_Seting_User " & _
               "SET " & _
               "       IsDefault=1 " & _
               "WHERE " & _
               "     ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsT = Nothing
    End Sub
    ''' <summary>
    ''' Returns the ID of the first row for this user and GUID marked IsDefault=1, or -1 when there
    ''' is none. Appending "" before Val turns a Null ID into 0 instead of an error.
    ''' </summary>
    Private Function GetDefaultSeting() As Integer
        Dim rsT As ADODB.Recordset
        rsT = New ADODB.Recordset

        rsT.Open("SELECT * from GLOBAL_Seting_User " & _
               "WHERE " & _
               "     ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
               "           GUID='" & Replace(Me.iGUID, "'", "''") & "' AND " & _
               "           IsDefault=1 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsT.EOF Then
            GetDefaultSeting = Val(rsT("ID").Value & "")
        Else
            GetDefaultSeting = -1
        End If
        rsT.Close()
        rsT = Nothing
    End Function
#End Region

#Region "menu ukazka"
    Private Sub UltraToolbarsManager1_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles UltraToolbarsManager1.BeforeToolDropdown
        ' Stopped stays True while the chosen list is rebuilt. If a builder throws, it is not
        ' reset.
        Stopped = True

        Select Case e.Tool.Key
            Case "Setted"
                SeznamNastaveni()
            Case "mn_Columns"
                SeznamSloupcu()
            Case "mn_Options"
                SeznamCheckBoxy()
            Case "Vzhled"
                SetTlacitkaGrid()
            Case "Docking"
                SeznamKontOken()

        End Select

        Stopped = False
    End Sub

    Private Sub SetTlacitkaGrid()
        ' Delete is offered only while a stored layout is applied; the captured default (-1)
        ' cannot be deleted.
        If iVzhled <> -1 Then
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        Else
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Fills lstSloupce from the columns of band 0. Each item stores the column key in Tag and is
    ''' checked when the column is visible.
    ''' </summary>
    Private Sub SeznamSloupcu()
        Dim qNewLI As ListViewItem
        Dim i As Integer

        lstSloupce.Items.Clear()
        lstSloupce.CheckBoxes = True

        For i = 0 To iGrid.DisplayLayout.Bands(0).Columns.Count - 1
            ' Columns are left out of the list when the caption starts with "ID_", when the key
            ' is one of the names in HiddenColumns, or when the caption is blank.
            If Mid(iGrid.DisplayLayout.Bands(0).Columns(i).Header.Caption, 1, 3) = "ID_" Or _
               ctlVzhled.ObsahujeSloupec(Me.HidenColumns, iGrid.DisplayLayout.Bands(0).Columns(i).Key) Or _
               Trim(iGrid.DisplayLayout.Bands(0).Columns(i).Header.Caption) = "" Then GoTo NextColumn
            ' Line breaks inside a caption are turned into spaces so each column shows on one line
            ' of the list.
            qNewLI = lstSloupce.Items.Add(Replace(iGrid.DisplayLayout.Bands(0).Columns(i).Header.Caption, vbCrLf, " "))
            qNewLI.Tag = iGrid.DisplayLayout.Bands(0).Columns(i).Key

            'Set Visible state
            If Not iGrid.DisplayLayout.Bands(0).Columns(i).Hidden Then
                qNewLI.Checked = True
            Else
                qNewLI.Checked = False
            End If

NextColumn:
        Next i
        ' With no listed columns, the colour pickers are disabled and the label shows "---", since
        ' there is no column to edit.
        If lstSloupce.Items.Count > 0 Then
            lstSloupce.Items(0).Selected = True
        Else
            lblSelectedCol.Text = "---"
            cp_ForeColor.Enabled = False
            cp_BackColor.Enabled = False
        End If
    End Sub

#End Region
End Class
