''' <summary>
''' A list control that shows the DOPRAVA_CIS_SeznamDoprav rows of one group and lets the user add,
''' edit, delete, export and reload them. The public Nacist(IDDoprava) stores the group id, and each
''' reload then fills a DataSet, binds it to Grd, refreshes the toolbar buttons and raises
''' OnLoadItems. Toolbar clicks go to Add, Edit, Delete, export or reload. Add, Edit and Delete
''' refuse to run while iReadOnly is set; after a change they reload the grid and raise OdEdit.
''' Selection changes, key release and mouse release all re-evaluate which buttons are enabled, and
''' a double-click on a row edits it when exactly one row is selected.
''' </summary>
Public Class Nastaveni_Dopravy_Polozky
    Public iReadOnly As Boolean = False
    ''' <summary>
    ''' Stays -1 until Nacist(IDDoprava) is called; the query filters SkupinaID by it, and Add and
    ''' Edit pass it to the dialog.
    ''' </summary>
    Private iIDDoprava As Integer = -1
    Sub Nacist(ByVal IDDoprava As Integer)
        iIDDoprava = IDDoprava
        Nacist()
    End Sub

    ''' <summary>
    ''' Carries the grid's row count after a successful load, e.g. 3 when the query returned three
    ''' rows.
    ''' </summary>
    Public Event OnLoadItems(ByVal Items As Integer)

    ''' <summary>
    ''' Raised after a dialog closes with OK, and once for every row removed by Delete.
    ''' </summary>
    Public Event OdEdit()

    Private Sub Nacist()
        Try
            ' Popis is aliased to Poznamka because InitializeLayout looks the column up by that
            ' name and uses it as the row preview text.
            Dim sSQL As String = "" & _
            "SELECT      " & _
            "ID,            " & _
            "NazevDopravy,              " & _
            "Popis as Poznamka   " & _
            "FROM       DOPRAVA_CIS_SeznamDoprav " & _
            "WHERE      SkupinaID=" & iIDDoprava

            Dim da As New SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            Dim ds As New DataSet()

            da.Fill(ds, "Tbl")

            ' Binding fires Grd_InitializeLayout, which expects the columns ID, NazevDopravy and
            ' Poznamka in that order.
            Grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(da)

            'nastaví stavy tlačítek
            Set_Tlacitka()

            ' An exception anywhere above skips this event and the button refresh.
            RaiseEvent OnLoadItems(Grd.Rows.Count)

        Catch ex As Exception
            ' Errors go to the private event list for users of the Events interface type,
            ' otherwise to a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            'vlastnosti gridu
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            e.Layout.Override.DefaultRowHeight = 4
            e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
            e.Layout.Grid.Height = 0
            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0
            e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.White
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.White
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

            ' Index 0 is ID because the SELECT lists it first.
            e.Layout.Bands(0).Columns(0).Hidden = True 'ID
            e.Layout.Bands(0).Columns("Poznamka").Hidden = True
            e.Layout.Bands(0).Columns("NazevDopravy").Header.Caption = Translator.LocalizedStringByKey("<LS:1419#>")


            ' Poznamka is hidden as a column but shown under each row as crimson preview text, up
            ' to four lines.
            e.Layout.Bands(0).AutoPreviewField = "Poznamka"
            e.Layout.Bands(0).AutoPreviewEnabled = True
            e.Layout.Bands(0).AutoPreviewMaxLines = 4
            e.Layout.Bands(0).Override.RowPreviewAppearance.ForeColor = System.Drawing.Color.Crimson
            e.Layout.Bands(0).Override.RowPreviewAppearance.BackColor = System.Drawing.Color.White

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    ''' <summary>
    ''' No selection disables both Edit and Delete. One row enables both. Two or more rows enable
    ''' only Delete, because Edit works on a single row.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Select Case Grd.Selected.Rows.Count
            Case 0
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            Case 1
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            Case Else
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End Select
    End Sub

    Sub Add()
        If iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1420#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        'naplní nově vytvořený dialog a promítne jej na obraz
        Dim iNew_ID As Integer = NETCore.Database.NewID("DOPRAVA_CIS_SeznamDoprav")
        Dim dialog As Add_Doprava_Polozka

        dialog = New Add_Doprava_Polozka(iNew_ID, iIDDoprava, True)

        ' The grid is reloaded only when the dialog returns OK; Cancel leaves it as it was.
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            'opětovně nastaví obsah Gridu
            Nacist()
            RaiseEvent OdEdit()

        End If
    End Sub
    Private Sub Edit()
        If iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1420#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Reads the first selected row. The toolbar enables Edit only with exactly one selected
        ' row, and the double-click handler checks the same count.
        Dim dialog As New Add_Doprava_Polozka(CInt(Grd.Selected.Rows(0).Cells("ID").Value), iIDDoprava, False)

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            'opětovně nastaví obsah Gridu
            Nacist()
            RaiseEvent OdEdit()

        End If
    End Sub
    Private Sub Delete()
        If iReadOnly Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1420#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Any answer other than Yes cancels the whole deletion.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1421#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim rs As New ADODB.Recordset
        Dim idx As Integer

        ' Each selected row is deleted by its own statement, and OdEdit is raised per row, so
        ' deleting three rows raises it three times. The grid is reloaded once afterwards.
        For idx = 0 To Grd.Selected.Rows.Count - 1
            rs.Open("DELETE DOPRAVA_CIS_SeznamDoprav WHERE ID=" & Grd.Selected.Rows(idx).Cells("ID").Value, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RaiseEvent OdEdit()
        Next

        Nacist()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' The cases match the toolbar tool keys, and other keys do nothing. Add, Edit and
            ' Delete have no handler of their own, so their exceptions are reported by the Catch
            ' below.
            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()
                Case "Delete"
                    Delete()
                Case "Export"
                    NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
                Case "mnRefresh"
                    Nacist()
            End Select
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub


    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        ' The element last entered by the mouse decides whether the double-click landed on a row.
        ' Walking up to a RowUIElement ancestor lets clicks on a cell count, while headers and
        ' empty grid space exit.
        Dim objElement As Infragistics.Win.UIElement = Grid.DisplayLayout.UIElement.LastElementEntered
        Dim RowElement As Infragistics.Win.UltraWinGrid.RowUIElement

        If TypeOf objElement Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            RowElement = objElement
        Else
            RowElement = objElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
            If RowElement Is Nothing Then Exit Sub
        End If

        If Grd.Selected.Rows.Count = 1 Then Edit()

    End Sub

    ''' <summary>
    ''' This handler, together with the key-up and mouse-up handlers below, keeps the Edit and
    ''' Delete buttons in step with the current selection.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub
    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub
End Class
