' Shows per-account balances of the accounting journal entries linked to one record, in a grid
' with a sum footer. The public Nacist stores the record ID and binding type in the form's fields
' and then runs the private Nacist, which builds a SQL query from them, fills a DataSet and binds
' it to Grd_Ukoly. Refresh and the checkbox reuse those stored fields, so the public Nacist must
' be called first to pick a record. Layout events format the grid, and mouse and key events re-run
' Set_Tlacitka to match the toolbar buttons to the selection and to the record's lock state.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class Ucto_Denik_Zustatky
    ''' <summary>
    ''' Stays -1 until the public Nacist sets it; the private Nacist and Set_Tlacitka both read it.
    ''' </summary>
    Dim iIDPrvDoklad As Integer = -1
    Dim iIDTypVazby As Ucto.Enums.TypVazbyDeniku = Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad

    ''' <summary>
    ''' Entry point: stores the ID and binding type so that later reloads without arguments rebuild
    ''' the same query.
    ''' </summary>
    Public Sub Nacist(ByVal IDPrvDoklad As Integer, ByVal IDTypVazby As Ucto.Enums.TypVazbyDeniku)
        iIDPrvDoklad = IDPrvDoklad
        iIDTypVazby = IDTypVazby
        Me.Nacist()
    End Sub


    ''' <summary>
    ''' The cursor reset sits after the Try block, so the wait cursor is cleared even when loading
    ''' fails.
    ''' </summary>
    Private Sub Nacist()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try
            Dim sSQL As String
            Dim iPodminka As String
            Dim iPocitadlo As String

            sSQL = ""
            iPodminka = ""
            iPocitadlo = ""

            ' Picks the journal column that holds the ID for the binding type. For example,
            ' VazbaNa_Uhradu with ID 42 gives "ID_Uhrada=42". For VazbaNa_Zapocet the rows match
            ' on either the offset or the document column.
            Select Case iIDTypVazby
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Doklad
                    iPodminka = "ID_Doklad=" & iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
                    iPodminka = "ID_Prijemka=" & iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Uhradu
                    iPodminka = "ID_Uhrada=" & iIDPrvDoklad
                Case Ucto.Enums.TypVazbyDeniku.VazbaNa_Zapocet
                    iPodminka = "ID_Zapocet=" & iIDPrvDoklad & " OR ID_Doklad=" & iIDPrvDoklad
            End Select

            ' The UNION of the debit (MD) and credit (DL) account codes, characters 9 to 14 of
            ' Uct_MD and Uct_DL, lists each account once. Separate grouped sums per side are
            ' left-joined to it. Castka is debit minus credit with missing sides taken as 0: MD
            ' 1000 and DL 400 give 600, and an account used only as DL 400 gives -400. Nazev is
            ' null when no UCTO_Predkontace row has that account number.
            sSQL = "SELECT      Denik.Ucet, " & vbTab & "        UCTO_Predkontace.Nazev , " & vbTab & "        isnull(SumaMD.Castka,0) - isnull(SumaDL.Castka,0) as Castka " &
                   "FROM       (    SELECT SUBSTRING(Uct_MD,9,6) as Ucet FROM (SELECT * fROM UCTO_Denik with (nolock) WHERE " & iPodminka & ") DenikMD " &
                   vbTab & "UNION     SELECT SUBSTRING(Uct_DL,9,6) as Ucet FROM (SELECT * fROM UCTO_Denik with (nolock) WHERE " & iPodminka & ") DenikDL ) Denik " &
                   "    LEFT OUTER JOIN     UCTO_Predkontace  with (nolock)    ON Denik.Ucet=UCTO_Predkontace.Cislo " &
                   "    LEFT OUTER JOIN     (SELECT SUBSTRING(UCT_MD,9,6) as Ucet ,SUM(UCT_MD_Castka) as Castka FROM (SELECT * FROM UCTO_Denik with (nolock) WHERE " & iPodminka & ") UCTO_Denik " &
                   "GROUP BY SUBSTRING(UCT_MD,9,6)) SumaMD    ON SumaMD.Ucet=Denik.Ucet " &
                   "    LEFT OUTER JOIN     (SELECT SUBSTRING(UCT_DL,9,6) as Ucet ,SUM(UCT_DL_Castka) as Castka FROM (SELECT * FROM UCTO_Denik with (nolock) WHERE " & iPodminka & ") UCTO_Denik " &
                   "GROUP BY SUBSTRING(UCT_DL,9,6)) SumaDL    ON SumaDL.Ucet=Denik.Ucet               "

            ' Wraps the query so the result can be sorted by the account alias.
            sSQL = "SELECT * FROM (" & sSQL & ") DTBL  ORDER BY Ucet"

            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(sSQL, Core.NETCore.Database.Connection)
            ds.Clear()
            da.Fill(ds, "tbl")

            ' Binding to table "tbl" raises InitializeLayout, which refers to the columns Ucet,
            ' Nazev and Castka by these names.
            Grd_Ukoly.SetDataBinding(ds, "tbl")
            Core.NETCore.Database.Close(da)

            ' Re-evaluates the toolbar buttons for the freshly bound rows.
            Set_Tlacitka()

        Catch ex As Exception
            ' The Events interface logs the error to the event list. Other interfaces show a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' Prefixes the error text with the failing method's signature.
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd_Ukoly.InitializeLayout
        e.Layout.Override.CellClickAction = CellClickAction.EditAndSelectText
        e.Layout.Override.SelectTypeRow = SelectType.ExtendedAutoDrag
        e.Layout.Override.GroupByColumnsHidden = DefaultableBoolean.False
        ' Two header lines give room for longer captions.
        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Override.HeaderAppearance.TextHAlign = HAlign.Center
        e.Layout.Override.AllowRowFiltering = DefaultableBoolean.True


        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").Header.Caption = Translator.LocalizedStringByKey("<LS:568#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:569#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Header.Caption = Translator.LocalizedStringByKey("<LS:570#>")

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").CellAppearance.TextHAlign = HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Nazev").CellAppearance.TextHAlign = HAlign.Left
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").CellAppearance.TextHAlign = HAlign.Right

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").CellAppearance.FontData.SizeInPoints = 10
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").CellAppearance.FontData.Name = "Arial"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").CellAppearance.FontData.Bold = DefaultableBoolean.True

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Ucet").Width = 80
        ' Gives Nazev the grid width left after the two 80-wide columns (2 × 80 = 160).
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Nazev").Width = Grd_Ukoly.Width - 160
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Format = "# ### ##0.00"

        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Clear()
        ' A sum of Castka under its own column totals the balances of all rows shown.
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries.Add("1", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka"), SummaryPosition.UseSummaryPositionColumn)

        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"
        Grd_Ukoly.DisplayLayout.Bands(0).Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.Solid
        Grd_Ukoly.DisplayLayout.Bands(0).Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted
        Grd_Ukoly.DisplayLayout.Bands(0).Override.SummaryFooterCaptionVisible = DefaultableBoolean.False

        ' Runs last, after the defaults above, and passes this grid together with a fixed key.
        AxFindBar2.LoadVzhled(Grd_Ukoly, "LIKVIDACE_DOKLADU_ZUSTATKY_5asdf6498495_SDRTZEWR_254524565465")
    End Sub

    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Ukoly.InitializeRow
        Try


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any exception from Edit is swallowed, so a double-click never shows an error.
    ''' </summary>
    Private Sub Grd_Ukoly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Ukoly.DoubleClick
        Try

            Me.Edit()

        Catch ex As Exception

        End Try
    End Sub


    Private Sub Set_Tlacitka()
        ' When Uzamceno reports the record as locked, Add, Edit and Delete are all disabled.
        ' Otherwise only Edit and Delete change, enabled exactly when at least one row is
        ' selected.
        If Periody.Overovani.Uzamceno(iIDPrvDoklad) = False Then

            ' --- SET TOOLBAR BUTTON ---

            If Grd_Ukoly.Selected.Rows.Count = 0 Then
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            Else
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

            End If
        Else
            ' --- DOKLAD JE UZAMCEN ------------------------
            ' --- SET TOOLBAR BUTTON ---
            UltraToolbarsManager1.Tools("Add").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Mouse and key releases can change the row selection, so both re-check the buttons.
    ''' </summary>
    Private Sub Grd_Ukoly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Ukoly.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_Ukoly_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Ukoly.KeyUp
        Set_Tlacitka()
    End Sub


    ''' <summary>
    ''' Dispatches on the tool key. Refresh reloads with the stored ID and binding type, and Export
    ''' passes the whole grid with the Vse option.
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
                NETCore.Exporting.DataExporter.ExportGrid(Grd_Ukoly, "", Core.Enums.ExportVyber.Vse)
        End Select
    End Sub

    Private Sub Add()

    End Sub
    Private Sub Edit()

    End Sub
    Private Sub Delete()

    End Sub

    ''' <summary>
    ''' Reloads with the stored ID and binding type.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Nacist()
    End Sub
End Class
