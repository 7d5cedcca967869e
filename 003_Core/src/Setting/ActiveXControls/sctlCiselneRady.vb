' Lists the GLOBAL_CiselneRady records in the grid Grd, with their type and Stredisko joined in,
' and lets the user add, edit, delete, export and copy them to the next year. LoadSetting builds
' the query, adds the find-bar filter when there is one, binds the result to Grd and then calls
' Set_Tlacitka. Set_Tlacitka turns the toolbar buttons that need a row on or off. Every dialog
' that returns OK, every delete or copy, and every find ends in another LoadSetting call.
' Grd_InitializeLayout hides the key columns and sets captions and order, and Grd_InitializeRow
' fills the computed USED and STATE cells, which the query returns empty.
Namespace Setting.ActiveXControls
Public Class sctlCiselneRady
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' AllowSave always returns False and SaveSetting does nothing, so changes here go through the
    ''' dialogs and record operations started from the toolbar.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Event SettingChange()

    Private iSettingChange As Boolean = False

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()
        Try


            ' ID, ID_Aktual and NCount feed the USED percentage and the dialogs but are hidden in
            ' the grid. The LEFT JOINs keep rows with no matching type or Stredisko, and in that
            ' case the combined texts built with + come back NULL in SQL Server. USED and STATE
            ' are empty placeholder columns so the grid has cells for Grd_InitializeRow to fill.
            Dim sSQL As String = "SELECT " _
            & "     GLOBAL_CiselneRady.ID, " _
            & "     GLOBAL_CiselneRady.ID_Aktual, " _
            & "     GLOBAL_CiselneRady.NCount, " _
            & "     GLOBAL_CiselneRady_Typy.Nazev + ' - ' + GLOBAL_CiselneRady.Nazev AS DruhRady, " _
            & "     GLOBAL_CiselneRady.Nazev AS NazevRady, " _
            & "     GLOBAL_CiselneRady.Datum_Od AS Platna_Od, " _
            & "     GLOBAL_CiselneRady.Datum_Do AS Platna_Do, " _
            & "     '[' + PROVOZOVNY_CIS_Strediska.Number + '] - ' + PROVOZOVNY_CIS_Strediska.Nazev AS Stredisko, " _
            & "     GLOBAL_CiselneRady.Nahled, " _
            & "     '' as USED, " _
            & "     '' as STATE " _
            & " FROM " _
            & "       GLOBAL_CiselneRady " _
            & "       LEFT JOIN " _
            & "       PROVOZOVNY_CIS_Strediska with (nolock)" _
            & "       ON GLOBAL_CiselneRady.ID_Stredisko = PROVOZOVNY_CIS_Strediska.ID " _
            & "       LEFT JOIN " _
            & "       GLOBAL_CiselneRady_Typy with (nolock)" _
            & "       ON GLOBAL_CiselneRady.ID_Typ = GLOBAL_CiselneRady_Typy.ID "


            ' The base query is wrapped as a derived table so the filter can use the aliases
            ' NazevRady and DruhRady, which a WHERE on the inner select could not reference.
            If AxFindBar1.FindedText <> "" Then
                sSQL = "SELECT * from (" & sSQL & ") DTBL where NazevRady like @FindText OR DruhRady like @FindText "
            End If

            Dim sda As SqlClient.SqlDataAdapter
            Dim ds As DataSet

            ds = New DataSet
            sda = New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            ' This test must match the wrapping test above, or the command would use @FindText
            ' without declaring it. The text is wrapped in % so that, for example, "abc" matches
            ' it anywhere in either column.
            If AxFindBar1.FindedText <> "" Then
                sda.SelectCommand.Parameters.AddWithValue("@FindText", "%" & AxFindBar1.FindedText & "%")
            End If

            ds.Clear()
            sda.Fill(ds, "Tbl")

            ' Marking the date columns read-only on the DataTable stops the grid from editing them
            ' inline.
            ds.Tables(0).Columns("Platna_Od").ReadOnly = True
            ds.Tables(0).Columns("Platna_Do").ReadOnly = True

            ' Rebinding raises InitializeLayout and InitializeRow again, so the layout and the
            ' USED and STATE values are rebuilt on every reload.
            Grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(sda)

            ' The previous selection may be gone after rebinding, so the button state is
            ' recomputed.
            Set_Tlacitka()
        Catch ex As Exception
            ' Depending on the user's InterfaceType, the error goes to the event list or to a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Public Sub SaveSetting()

    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Clicking selects the whole row and only one row can be selected, so the loops over
        ' Grd.Selected.Rows in the toolbar handler see at most one row.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

        Grd.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
        Grd.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray

        Grd.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False


        e.Layout.Bands(0).ColHeadersVisible = True

        ' Columns 0 to 2 are ID, ID_Aktual and NCount, following the order of the SELECT list.
        ' Reordering the query would hide other columns.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns("NazevRady").Hidden = True

        With e.Layout.Bands(0)
            .Columns("DruhRady").Header.Caption = Translator.LocalizedStringByKey("<LS:1084#>")
            .Columns("NazevRady").Header.Caption = Translator.LocalizedStringByKey("<LS:1085#>")
            .Columns("Platna_Od").Header.Caption = Translator.LocalizedStringByKey("<LS:1086#>")
            .Columns("Platna_Do").Header.Caption = Translator.LocalizedStringByKey("<LS:1087#>")
            .Columns("Stredisko").Header.Caption = Translator.LocalizedStringByKey("<LS:1088#>")
            .Columns("Nahled").Header.Caption = Translator.LocalizedStringByKey("<LS:1089#>")
            .Columns("NazevRady").Header.VisiblePosition = 1
            .Columns("DruhRady").Header.VisiblePosition = 2
            .Columns("Nahled").Header.VisiblePosition = 3
            .Columns("Stredisko").Header.VisiblePosition = 4
            .Columns("Platna_Od").Header.VisiblePosition = 5
            .Columns("Platna_Do").Header.VisiblePosition = 6
            .Columns("Platna_Od").Format = "dd.MM.yyyy"
            .Columns("Platna_Do").Format = "dd.MM.yyyy"
            .Columns("Platna_Od").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Columns("Platna_Do").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Columns("Nahled").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            .Columns("USED").Header.Caption = "Využito (%)"
            .Columns("USED").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Columns("STATE").Header.Caption = "Stav"
            .Columns("STATE").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        End With


        ' With fixed row sizing the user cannot resize rows, and every row uses this default
        ' height.
        e.Layout.Override.DefaultRowHeight = 4

        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed


        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0

        AxFindBar1.LoadVzhled(Grd, "CORE_SETIN_CISRADY_ASsdf4456DAJKSDJKS34654-s564794798-788879-sdrew")

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow


      
        Try
            ' The percentage is ID_Aktual against the largest number with NCount digits. For
            ' NCount 3 and ID_Aktual 250 that is 100 / 999 * 250, about 25.03, shown as "25 %". If
            ' a conversion throws, for example on a NULL count, the cell stays empty.
            e.Row.Cells("USED").Value = Format(100.0 / GetMaxID(e.Row.Cells("NCount").Value) * e.Row.Cells("ID_Aktual").Value, "00") & " %"
        Catch
        End Try

        ' STATE is decided against the server's time, not the local clock. A range that contains
        ' that time gets the first text in red. A start in the future or an end in the past gets
        ' one of the other texts. If both hold, the end test runs last and wins.
        Try
            Dim dDate As Date = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
            ' Appending "" turns DBNull into a string before Trim, so NULL dates do not throw
            ' here.
            Dim dDateOD As Date = Core.DateTime.mdDateTime.DateTimeFromString(Trim(e.Row.Cells("Platna_Od").Value & ""))
            Dim dDateDo As Date = Core.DateTime.mdDateTime.DateTimeFromString(Trim(e.Row.Cells("Platna_Do").Value & ""))


            If dDateOD <= dDate And dDateDo >= dDate Then
                e.Row.Cells("STATE").Value = Translator.LocalizedStringByKey("<LS:1090#>")
                e.Row.Cells("STATE").Appearance.ForeColor = Color.Red
            Else
                If dDateOD > dDate Then
                    e.Row.Cells("STATE").Value = Translator.LocalizedStringByKey("<LS:1091#>")
                End If

                If dDateDo < dDate Then
                    e.Row.Cells("STATE").Value = Translator.LocalizedStringByKey("<LS:1092#>")
                End If
            End If

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub


    ''' <summary>
    ''' Edit, Delete and CopyToNextYear read Grd.Selected.Rows, so they are enabled only while a row
    ''' is selected.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count > 0 Then
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools.Item("CopyToNextYear").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools.Item("CopyToNextYear").SharedProps.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Keyboard and mouse can change the selection, so both refresh the buttons.
    ''' </summary>
    Private Sub Grd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick

        Dim mGrd As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' The element under the pointer, or its RowUIElement ancestor, only decides whether to go
        ' on. A double-click on a header or on empty space exits without opening the dialog.
        Dim LastElement As Infragistics.Win.UIElement = mGrd.DisplayLayout.UIElement.LastElementEntered
        Dim rowElem As Infragistics.Win.UltraWinGrid.RowUIElement

        If TypeOf LastElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElem = LastElement
        Else
            rowElem = CType(LastElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)),  _
            Infragistics.Win.UltraWinGrid.RowUIElement)
            If rowElem Is Nothing Then
                Exit Sub
            End If
        End If


        Try
            Dim NewEditUC As New Core.Setting.ActiveXControls.EditForms.Add_CiselnaRada
            ' The dialog is given the first selected row's ID through Tag before Nacist and
            ' ShowDialog are called. The list is reloaded only when the dialog returns OK.
            NewEditUC.Tag = Val(Grd.Selected.Rows(0).Cells("ID").Text)
            NewEditUC.Nacist()
            If NewEditUC.ShowDialog() = Windows.Forms.DialogResult.OK Then
                LoadSetting()
            End If
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a string of nCount nines and converts it, so 3 gives 999. A count of zero or less
    ''' runs no loop iterations.
    ''' </summary>
    Private Function GetMaxID(ByVal nCount As Integer) As Integer
        Dim RetValStr As String = ""

        For i As Integer = 1 To nCount
            RetValStr = RetValStr & "9"
        Next

        Return Val(RetValStr)

    End Function

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick


        Dim sKey As String = e.Tool.Key
        Select Case sKey

            Case "Edit"
                Dim NewEditUC As New Core.Setting.ActiveXControls.EditForms.Add_CiselnaRada
                NewEditUC.Tag = Val(Grd.Selected.Rows(0).Cells("ID").Text)
                NewEditUC.Nacist()
                If NewEditUC.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LoadSetting()
                End If

            Case "Export"
                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
            Case "Add"
                Dim NewEditUC As New Core.Setting.ActiveXControls.EditForms.Add_CiselnaRada
                NewEditUC.AddNewMode = True
                ' In add mode the dialog gets a fresh ID from NewID before it is shown.
                NewEditUC.Tag = NETCore.Database.NewID("GLOBAL_CiselneRady")
                NewEditUC.Nacist()
                If NewEditUC.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LoadSetting()
                End If

            Case "Delete"
                ' Each selected row is passed with a confirmation prompt, and the list is reloaded
                ' once after the loop.
                For i As Integer = 0 To Grd.Selected.Rows.Count - 1
                    Core.Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_CiselneRady", Val(Grd.Selected.Rows(i).Cells("ID").Text), True, "Opravdu odstranit vybranou číselnou řadu?")
                Next
                LoadSetting()

            ' Both keys only reload the list.
            Case "mnRefresh", "Aktualizovat"
                LoadSetting()

            Case "CopyToNextYear"
                ' Each selected row is copied, then the list is reloaded once.
                For i As Integer = 0 To Grd.Selected.Rows.Count - 1
                    CopyToNext(Grd.Selected.Rows(i).Cells("ID").Value)
                Next
                LoadSetting()
        End Select
    End Sub

   
    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        LoadSetting()
    End Sub


    ''' <summary>
    ''' Copies one GLOBAL_CiselneRady row into the row for a new ID, shifted one year forward.
    ''' </summary>
    Private Sub CopyToNext(ByVal ID As Integer)

        Dim rs As New ADODB.Recordset
        Dim rs_n As New ADODB.Recordset


        rs.Open("SELECT * from GLOBAL_CiselneRady WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs_n.Open("SELECT * from GLOBAL_CiselneRady WHERE ID=" & NETCore.Database.NewID("GLOBAL_CiselneRady"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' The loop starts at 1, so field 0 is not copied to the new row.
        For i As Integer = 1 To rs.Fields.Count - 1
            rs_n.Fields(i).Value = rs.Fields(i).Value
        Next

        Dim DatumDo As Date = Core.DateTime.mdDateTime.DateTimeFromString(rs.Fields("Datum_Od").Value & "")
        Dim DatumOd As Date = Core.DateTime.mdDateTime.DateTimeFromString(rs.Fields("Datum_Do").Value & "")

        ' The new Datum_Od and Datum_Do are the source Datum_Od and Datum_Do each moved one year
        ' later. DateSerial rolls an invalid day over, so 29 February becomes 1 March in a
        ' non-leap year.
        rs_n.Fields("Datum_Od").Value = DateSerial(DatumDo.Year + 1, DatumDo.Month, DatumDo.Day)
        rs_n.Fields("Datum_Do").Value = DateSerial(DatumOd.Year + 1, DatumOd.Month, DatumOd.Day)

        ' Nazev becomes the year of the new Datum_Do, so a source range ending in year Y gives Y +
        ' 1. ID_Aktual restarts at 1.
        rs_n.Fields("Nazev").Value = DatumOd.Year + 1
        rs_n.Fields("ID_Aktual").Value = 1


        ' Update writes the new row, and both recordsets are then closed and released.
        rs_n.Update()
        rs_n.Close()
        rs.Close()

        rs_n = Nothing
        rs = Nothing

    End Sub

End Class
End Namespace
