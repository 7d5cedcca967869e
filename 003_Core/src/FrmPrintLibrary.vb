''' <summary>
''' Shows the print report library as a two-level grid, with report groups and their reports nested
''' beneath, filtered by the find bar's text. Nacist loads both tables into one DataSet, links them
''' with a relation and binds the grid, which raises the layout handler that hides the key columns.
''' Selecting a single report row previews it in the Crystal Reports viewer. Set_Tlacitka enables
''' Edit, Delete and Run only while a report row leads the selection. A search, the refresh tool and
''' a confirmed add, edit or delete all rebuild the grid from the database through Nacist.
''' </summary>
Public Class FrmPrintLibrary

    Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This must follow InitializeComponent, because Nacist reads the find bar and binds the
        ' grid that it creates.
        Call Nacist()

    End Sub

    Sub Nacist()
        ' The wait cursor is set on both this form and the main form, with DoEvents around it so
        ' the change is painted before the blocking queries run. The reset after the Try undoes
        ' both after success or error.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()
        Try

            Dim sSQL_Skupiny As String
            Dim sSQL_Reporty As String


            ' In VB a Nothing string compares equal to an empty one, so an unset find bar takes
            ' the unfiltered branch. The filtered query keeps only groups that own at least one
            ' matching report: the derived table yields each matching ID_Skupina once, and the
            ' inner join drops every other group.
            If AxFindBar1.FindedText <> "" Then
                sSQL_Skupiny = "SELECT      ID, " & _
                   "            Nazev" & _
                   "  FROM       PRINT_Report_Skupiny" & _
                   "            JOIN" & _
                   "            (SELECT ID_Skupina FROM (SELECT * FROM PRINT_Report where Nazev Like '%' + @Hledat + '%') DTBL GROUP BY ID_Skupina) Reporty" & _
                   "            ON Reporty.ID_Skupina=PRINT_Report_Skupiny.ID " & _
                   "ORDER BY   Nazev "

            Else
                sSQL_Skupiny = "SELECT      ID, " & _
                                "            Nazev" & _
                                "  FROM       PRINT_Report_Skupiny " & _
                                "ORDER BY   Nazev "
            End If



            ' Reports match by name substring. With an empty search text the pattern becomes '%%' and
            ' every report is returned.
            sSQL_Reporty = "SELECT     ID, " & _
                                       "           ID_Skupina , " & _
                                       "            Nazev, " & _
                                       "            '' as Ikona , " & _
                                       "           Default_Printer as Popis" & _
                " FROM       PRINT_Report" & _
                " WHERE      Nazev Like '%' + @Hledat + '%' " & _
                " ORDER BY   Nazev "


            Dim dssum As New System.Data.DataSet
            ' Both adapters use the shared connection and get the same @Hledat value, so groups
            ' and reports are filtered by one search text. If(..., "") turns a Nothing text into
            ' an empty string.
            Dim dtsn_Skupiny As New System.Data.SqlClient.SqlDataAdapter(sSQL_Skupiny, NETCore.Database.Connection)
            Dim dtsn_Reporty As New System.Data.SqlClient.SqlDataAdapter(sSQL_Reporty, NETCore.Database.Connection)
            dtsn_Skupiny.SelectCommand.Parameters.AddWithValue("@Hledat", If(AxFindBar1.FindedText, ""))
            dtsn_Reporty.SelectCommand.Parameters.AddWithValue("@Hledat", If(AxFindBar1.FindedText, ""))

            dssum.Clear()


            'Sumar skupin reportů bude podrazeným seznamem - INBAND => Grid.Band(1)
            Grd.DisplayLayout.Override.ExpansionIndicator = Infragistics.Win.UltraWinGrid.ShowExpansionIndicator.CheckOnExpand

            '//Naplneni dataset
            dtsn_Skupiny.Fill(dssum, "Skupiny")
            ' Both tables must be filled before the relation below is created, and the names
            ' Skupiny and Reporty are the keys that the relation and the binding look up.
            dtsn_Reporty.Fill(dssum, "Reporty")

            ' Adding the relation checks that every report's ID_Skupina exists in Skupiny. A
            ' report pointing at a missing group makes it throw, and the catch below shows the
            ' error. Both queries match by substring, so while searching the group of
            ' every listed report is always loaded.
            dssum.Relations.Add("Band 1", dssum.Tables("Skupiny").Columns("ID"), dssum.Tables("Reporty").Columns("ID_Skupina"))

            ' Binding to Skupiny makes groups band 0 and, through the relation, reports band 1.
            ' This raises Grd_InitializeLayout, which can address Bands(1) only because the
            ' relation already exists.
            Grd.SetDataBinding(dssum, "Skupiny")
            NETCore.Database.Close(dtsn_Skupiny)
            NETCore.Database.Close(dtsn_Reporty)

            ' The rebound grid may have no row selected, so the buttons are recomputed here.
            Call Set_Tlacitka()

        Catch ex As Exception
            ' For the Events interface the error goes to the event log instead of a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
        End Try
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        ' A click selects the whole row, and extended selection allows several rows. Run and the
        ' preview still act only when exactly one report row is selected.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended

        ' Column 0 of band 0 is the group ID, so only the group name shows.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False


        e.Layout.Bands(1).ColHeadersVisible = False
        e.Layout.Bands(1).Override.CellAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.Bands(1).Override.RowAppearance.BorderColor = System.Drawing.Color.White
        e.Layout.Bands(1).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

        e.Layout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dotted
        e.Layout.RowConnectorColor = Color.Gray

        e.Layout.Override.ExpansionIndicator = Infragistics.Win.UltraWinGrid.ShowExpansionIndicator.CheckOnExpand
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0

        Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True

        ' In band 1, columns 0 and 1 are ID and ID_Skupina from the report query. That leaves
        ' Nazev, the blank Ikona and the default printer shown as Popis.
        Grd.DisplayLayout.Bands(1).Columns(0).Hidden = True
        Grd.DisplayLayout.Bands(1).Columns(1).Hidden = True
        Grd.DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = System.Drawing.Color.White
        Grd.DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = System.Drawing.Color.White
        Grd.DisplayLayout.Bands(1).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False


        Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow

    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
    End Sub

    Private Sub Set_Tlacitka()
        ' Only the first selected row is tested. With a report row first and a group row after it,
        ' all three buttons are still enabled. Band index 1 holds reports and band 0 holds groups.
        If Grd.Selected.Rows.Count = 0 Then

            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Run").SharedProps.Enabled = False

        Else

            If Grd.Selected.Rows(0).Band.Index = 1 Then

                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Run").SharedProps.Enabled = True
            Else

                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Run").SharedProps.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Besides selection changes, button state is recomputed after each key and mouse action on the
    ''' grid, so it follows arrow-key navigation and clicks.
    ''' </summary>
    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Call Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Call Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseDown
        Call Set_Tlacitka()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                Call Add()
            Case "Edit"
                Call Edit()
            Case "Delete"
                Call Delete()
            Case "Aktualizovat"
                Call Nacist()
            Case "Export"
                Call NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
            Case "Run"
                ' This uses the same guard and call as the selection preview. The selected
                ' report's ID goes to ReportToObject with fixed remaining arguments, and the
                ' returned object becomes the viewer's source.
                If Grd.Selected.Rows.Count = 1 AndAlso Grd.Selected.Rows(0).Band.Index = 1 Then
                    Dim Exportoval = Printing.Print.ReportToObject(CType(Grd.Selected.Rows(0).Cells("ID").Value, Integer), "-1", "", "", "", "", Printing.Enums.QryType.Vychozi)

                    CrystalReportViewer1.ReportSource = Exportoval
                End If

        End Select
    End Sub

    Private Sub Add()
        ' A new ID is taken for PRINT_Report and passed with True, while Edit passes an existing
        ' ID with False. Either way the library reloads only when the dialog returns OK.
        Dim frm As New Setting.ActiveXControls.EditForms.Add_Report(NETCore.Database.NewID("PRINT_Report"), True)
        If frm.ShowDialog() = DialogResult.OK Then Call Nacist()
    End Sub
    Private Sub Edit()
        ' Val reads the leading number of the ID cell and gives 0 if there is none. Rows(0) is
        ' expected to exist, since Set_Tlacitka disables Edit when nothing is selected.
        Dim frm As New Setting.ActiveXControls.EditForms.Add_Report(CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), False)
        If frm.ShowDialog() = DialogResult.OK Then Call Nacist()
    End Sub
    Private Sub Delete()
        ' DeleteRecord receives the table, the first selected row's ID, True and the confirmation
        ' question. A False result leaves the grid unchanged.
        Dim _del As Boolean = Database.RecordControl.DefaultInstance.DeleteRecord("PRINT_Report", CInt(Val(Grd.Selected.Rows(0).Cells("ID").Value)), True, "Opravdu odstranit vybraný dokument ?")
        If _del = True Then
            Call Nacist()
        End If
    End Sub

    Private Sub Grd_AfterSelectChange(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        ' Exceptions from loading the preview are reported, the viewer is cleared and the
        ' buttons are refreshed.
        Try



            ' When a group row or several rows are selected, the viewer keeps the report it showed
            ' before, while the buttons are still refreshed.
            If Grd.Selected.Rows.Count = 1 AndAlso Grd.Selected.Rows(0).Band.Index = 1 Then
                Dim Exportoval = Printing.Print.ReportToObject(CType(Grd.Selected.Rows(0).Cells("ID").Value, Integer), "-1", "", "", "", "", Printing.Enums.QryType.Vychozi)

                CrystalReportViewer1.ReportSource = Exportoval
            End If

            Call Set_Tlacitka()

        Catch ex As Exception
            CrystalReportViewer1.ReportSource = Nothing
            Call Set_Tlacitka()
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
        End Try
    End Sub

    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        ' Each find action reloads both queries with the bar's current FindedText.
        Call Nacist()
    End Sub
End Class
