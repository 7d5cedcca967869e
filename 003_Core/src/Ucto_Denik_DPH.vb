' Loads the rows of UCTO_DPH, joined to their rate names in UCTO_DPH_CIS_Sazby, for one document
' and shows them in the Grd_Ukoly grid with footer sums, and lets the user add, edit and delete
' them. Callers start with the public Nacist, which stores the document ID and link type in two
' fields that every later step reads. The private Nacist then builds the query, binds the result
' and calls Set_Tlacitka. Set_Tlacitka enables the toolbar from the link type, the period lock,
' the TempUnlocked flag and the current selection. Add, Edit and Delete change the table and then
' call Nacist again, so the grid always shows the stored state after a change.
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.UserInterface

Public Class Ucto_Denik_DPH

    ''' <summary>
    ''' Public entry point. It must run before anything else, because until then the document ID is
    ''' -1 and the link type is the document link.
    ''' </summary>
    Sub Nacist(ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As Core.Ucto.Enums.TypVazbyDeniku)
        iIDPrvDoklad = IDPrvDoklad
        iIDTypVazby = IDTypVazby
        Nacist()
    End Sub

    ''' <summary>
    ''' These fields are read by Nacist, Set_Tlacitka, Add and Delete.
    ''' </summary>
    Dim iIDPrvDoklad As Integer = -1
    Dim iIDTypVazby As Core.Ucto.Enums.TypVazbyDeniku = Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad

    ''' <summary>
    ''' Only InfoLabel1_OnUlock sets this flag, and no shown code sets it back to False, so once
    ''' unlocked the instance stays unlocked.
    ''' </summary>
    Private TempUnlocked As Boolean = False

    ''' <summary>
    ''' Reloads the grid for the stored document and link type, or shows an info message instead of
    ''' the grid for link types that have no rows here.
    ''' </summary>
    Private Sub Nacist()
        ' DoEvents before and after the cursor change lets the wait cursor paint before the query
        ' blocks the UI thread.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew().SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        ' Clears any message left by the previous load; Set_Tlacitka or the branch below may set a
        ' new one.
        Me.InfoLabel1.SetInfoText("", Me.Height)
        Me.InfoLabel1.Visible = False

        Try

            ' Iko is an empty placeholder that InitializeRow fills with an image. UCTMesic and
            ' UCTRok come from Datum, and Celkem is Zaklad plus Dan, so 1000 plus 210 gives 1210.
            ' The left join keeps rows whose ID_Sazba has no match, and NazevSazby is then null.
            Dim sSQL As String = <sql><![CDATA[SELECT  UCTO_DPH.ID, 
       UCTO_DPH.ID_Doklad , 
       UCTO_DPH.ID_Sazba , 
       UCTO_DPH.Uzamceno , 
       '' as Iko , 
       UCTO_DPH.ID_Radek , 
       month(UCTO_DPH.Datum) as UCTMesic , 
       year(UCTO_DPH.Datum) as UCTRok,
       UCTO_DPH.Datum,
       UCTO_DPH.Sazba,
       UCTO_DPH_CIS_Sazby.Nazev as NazevSazby , 
       UCTO_DPH.Zaklad,
       UCTO_DPH.Dan,
       UCTO_DPH.Zaklad + UCTO_DPH.Dan as Celkem
FROM   UCTO_DPH  with (nolock)
        LEFT OUTER JOIN
       UCTO_DPH_CIS_Sazby with (nolock)
       ON UCTO_DPH.ID_Sazba = UCTO_DPH_CIS_Sazby.ID 
        ]]></sql>


            Select Case iIDTypVazby
                Case Core.Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad

                    ' Wraps the query as a derived table and appends the ID as text, so document
                    ' 42 gives "... ) DTBL WHERE ID_Doklad=42".
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_Doklad=" & iIDPrvDoklad

                    Grd_Ukoly.Visible = True
                    UltraToolbarsManager1.Visible = True
                    Me.AxFindBar2.Visible = True

                ' These three link types load nothing. The cursor is reset here because Exit Sub
                ' skips the reset at the end of the method.
                Case Core.Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem, _
                     Core.Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu, _
                     Core.Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet

                    Me.InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:528#>"), Me.Height)
                    Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
                    Me.InfoLabel1.Visible = True
                    Grd_Ukoly.Visible = False
                    UltraToolbarsManager1.Visible = False
                    Me.AxFindBar2.Visible = False

                    Me.Cursor = Cursors.Default
                    MainForm.GetNew().SetCursor(Cursors.Default)
                    Exit Sub
                ' Any other link type keeps the unfiltered query, so every UCTO_DPH row is loaded,
                ' and grid visibility is left as it was.
                Case Else

            End Select

            Dim cmd As SqlClient.SqlDataAdapter
            Dim dsData As New DataSet

            ' Each load fills a new DataSet, so the grid is bound to a new table every time.
            cmd = New System.Data.SqlClient.SqlDataAdapter(sSQL, Core.NETCore.Database.Connection)

            dsData.Clear()
            cmd.Fill(dsData, "tbl")

            ' Binding raises the grid's InitializeLayout and InitializeRow events, which hide
            ' columns, set captions and sums, and place the lock icons.
            Grd_Ukoly.SetDataBinding(dsData, "tbl")

            Database.Close(cmd)

            ' Marks Datum read-only in the bound DataTable.
            dsData.Tables(0).Columns("Datum").ReadOnly = True

            ' Runs after binding because Set_Tlacitka reads the grid's selected row count.
            Set_Tlacitka()


        Catch ex As Exception

            ' Events-interface users get the error as an event. Everyone else gets a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
        ' Reached after a normal load and after the Catch block; the early-exit branch above
        ' resets the cursor itself.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MainForm.GetNew().SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Runs on each rebinding, so every Nacist re-applies this layout.
    ''' </summary>
    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd_Ukoly.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        e.Layout.Override.GroupByColumnsHidden = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands.Item(0).ColHeaderLines = 2
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        ' Columns 0 to 3 are hidden by position; in the SELECT order these are ID, ID_Doklad,
        ' ID_Sazba and Uzamceno, so reordering the query changes which columns are hidden.
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item(0).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item(1).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item(2).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item(3).Hidden = True


        ' The full date stays hidden, and the month and year columns show it instead. Its caption,
        ' width and format below apply only if it is shown again.
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Datum").Hidden = True

        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Iko").Header.Caption = ""

        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("ID_Radek").Header.Caption = Translator.LocalizedStringByKey("<LS:529#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Celkem").Header.Caption = Translator.LocalizedStringByKey("<LS:530#>")

        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTMesic").Header.Caption = Translator.LocalizedStringByKey("<LS:531#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTRok").Header.Caption = Translator.LocalizedStringByKey("<LS:532#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Datum").Header.Caption = Translator.LocalizedStringByKey("<LS:533#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").Header.Caption = Translator.LocalizedStringByKey("<LS:534#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("NazevSazby").Header.Caption = Translator.LocalizedStringByKey("<LS:535#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Zaklad").Header.Caption = Translator.LocalizedStringByKey("<LS:536#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Dan").Header.Caption = Translator.LocalizedStringByKey("<LS:537#>")
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Celkem").Header.Caption = Translator.LocalizedStringByKey("<LS:538#>")

        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTMesic").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTRok").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Datum").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("NazevSazby").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Zaklad").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Dan").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Celkem").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").CellAppearance.FontData.SizeInPoints = 10
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").CellAppearance.FontData.Name = "Arial"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True


        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Iko").Width = 35
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTMesic").Width = 50
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTRok").Width = 50
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Datum").Width = 70
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").Width = 50
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("NazevSazby").Width = 350
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Zaklad").Width = 60
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Dan").Width = 60
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Celkem").Width = 60

        ' The money columns and the summaries below use the same pattern, so the footer totals
        ' line up with the cell text.
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTMesic").Format = "#0"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("UCTRok").Format = "#0"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Datum").Format = "dd.MM.yyyy"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Sazba").Format = "#0"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Zaklad").Format = "# ### ##0.00"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Dan").Format = "# ### ##0.00"
        Grd_Ukoly.DisplayLayout.Bands.Item(0).Columns.Item("Celkem").Format = "# ### ##0.00"

        ' Clearing first stops a second run of this handler from adding sums with the same keys
        ' again.
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Clear()
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Add("1", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd_Ukoly.DisplayLayout.Bands(0).Columns.Item("Zaklad"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Add("2", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd_Ukoly.DisplayLayout.Bands(0).Columns.Item("Dan"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Add("3", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd_Ukoly.DisplayLayout.Bands(0).Columns.Item("Celkem"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)

        ' Summary indexes follow the order of the Add calls: 0 is Zaklad, 1 is Dan, 2 is Celkem.
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(1).DisplayFormat = "{0:# ### ##0.00}"
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(2).DisplayFormat = "{0:# ### ##0.00}"

        Grd_Ukoly.DisplayLayout.Bands(0).Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.Solid
        Grd_Ukoly.DisplayLayout.Bands(0).Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
        Grd_Ukoly.DisplayLayout.Bands(0).Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

        ' Called last, after all the layout settings above.
        AxFindBar2.LoadVzhled(Me.Grd_Ukoly, "DPH_LIKVIDACE_DOKLADU_56498495_SDRTZEWR_2545245465")

    End Sub

    ''' <summary>
    ''' Appending "" turns a DBNull Uzamceno into an empty string, and Val gives 0, so null or any
    ''' value other than 1 shows no icon. Errors are swallowed so that one bad row does not stop the
    ''' others from initializing.
    ''' </summary>
    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Ukoly.InitializeRow
        Try
            If Val(e.Row.Cells("Uzamceno").Value & "") = 1 Then
                e.Row.Cells("Iko").Appearance.Image = My.Resources.Secure
            Else
                e.Row.Cells("Iko").Appearance.Image = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-click edits only when the Edit tool is enabled, so it follows the same lock and
    ''' selection rules as the toolbar button.
    ''' </summary>
    Private Sub Grd_Ukoly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Ukoly.DoubleClick

        Try

            If UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled Then Edit()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only the document link type can enable any tool. Add needs an unlocked period or
    ''' TempUnlocked. Edit and Delete need that and at least one selected row.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If iIDTypVazby = Core.Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad Then

            If Not Core.Periody.Overovani.Uzamceno(iIDPrvDoklad) Or TempUnlocked = True Then

                If Grd_Ukoly.Selected.Rows.Count = 0 Then

                    UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False

                Else

                    UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
                    UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True

                End If

                UltraToolbarsManager1.Tools.Item("Add").SharedProps.Enabled = True
                ' Removes a lock message shown earlier, for example after the user unlocks.
                Me.InfoLabel1.ResetInfoText()

            Else
                Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.LOCK
                Me.InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:539#>"))
                ' The unlock button raises OnUlock, which is handled in InfoLabel1_OnUlock.
                Me.InfoLabel1.UnlockButton = True
                UltraToolbarsManager1.Tools.Item("Add").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
            End If

        Else
            UltraToolbarsManager1.Tools.Item("Add").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Mouse and key actions can change the selection, so the tool states are computed again after
    ''' each one.
    ''' </summary>
    Private Sub Grd_Ukoly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Ukoly.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_Ukoly_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Ukoly.KeyUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Export sends the whole grid, with an empty second argument and ExportVyber.Vse.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "mn_Refresh"
                Nacist()
            Case "Export"

                Exporting.DataExporter.ExportGrid(Grd_Ukoly, "", Core.Enums.ExportVyber.Vse)

        End Select

    End Sub

    Private Sub Add()
        ' A new ID is taken from Database.NewID before the dialog opens. The grid is reloaded only
        ' when the dialog returns OK.
        Dim frm As New AddUctoDPH(Database.NewID("UCTO_DPH"), iIDPrvDoklad, True)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Edit()
        ' Edits the first selected row. It relies on Set_Tlacitka, which enables Edit only when at
        ' least one row is selected.
        Dim frm As New AddUctoDPH(CInt(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value), False)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub

    Private Sub Delete()
        Dim oRs As New ADODB.Recordset
        ' This lock check uses Zamek with the document ID and link type, separate from the period
        ' check in Set_Tlacitka, and TempUnlocked does not bypass it.
        If Core.Ucto.Zamek.DefaultInstance.Uzamceno(iIDPrvDoklad, iIDTypVazby) = Core.Ucto.Enums.StavZamku.Uzamceno Then
            MsgBox(Core.Translator.LocalizedStringByKey("<LS:540#>"), MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox(Core.Translator.LocalizedStringByKey("<LS:541#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Deletes only the first selected row by its ID, even though the grid allows extended
            ' selection, and then reloads the grid.
            oRs.Open("DELETE UCTO_DPH WHERE ID=" & Grd_Ukoly.Selected.Rows(0).Cells("ID").Value, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            oRs = Nothing
            Nacist()
        End If
    End Sub

    ''' <summary>
    ''' Reloads using the stored document ID and link type.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Nacist()
    End Sub

    ''' <summary>
    ''' If the permission check fails, nothing changes. Otherwise the flag is set and the tool
    ''' states are recomputed without querying the data again.
    ''' </summary>
    Private Sub InfoLabel1_OnUlock() Handles InfoLabel1.OnUlock
        If Uzivatele.Opravneni.OveritOpravneni(372) = False Then Exit Sub
        TempUnlocked = True
        Set_Tlacitka()
    End Sub
End Class
