' Shows rows of the DOKLADY_Uhrady table in an Infragistics grid, joined to lookup tables for
' currencies, user, type and document, and narrowed by the AxFindBar control. Nacist builds the
' SQL, lets the find bar add its date and text conditions, optionally wraps the query in an amount
' range, then fills a DataSet and binds it. Binding triggers the grid's InitializeLayout and
' InitializeRow handlers, which shape the columns and mark system rows. Toolbar clicks go to Add,
' Edit, Delete, reload, export, opening the linked document and Zauctovat, and every editing path
' ends by calling Nacist again. Set_Tlacitka enables Edit and Delete only while rows are selected,
' and runs after each load and after mouse or key release on the grid.
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports ADODB.CursorLocationEnum
Imports System.Data.SqlClient

Public Class Synaptic_Uhrady_Seznam

#Region "View"

    ''' <summary>
    ''' Sets up the find bar before any load, so the first Nacist already sees the date range and
    ''' the searchable columns.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        AxFindBar1.FilterDate = True
        ' DateSerial rolls values that fall out of range forward, so the default start is one
        ' month back. In January, Month - 1 is 0 and becomes December of the previous year; on
        ' March 31, February 31 rolls into early March.
        AxFindBar1.FilterDateFrom = DateSerial(Now.Year, Now.Month - 1, Now.Day)
        AxFindBar1.FilterDateTo = Now
        ' Entries are name:caption pairs separated by semicolons, and the names match column
        ' aliases from the query in Nacist. Datum is passed as the date column, and the date
        ' filter set above uses it.
        AxFindBar1.Init_FindBar("CisloDokladu:Číslo dokladu;" & _
            "Poznamka:Poznámka;" & _
            "UCT_Ucet_MD:Účet MD;" & _
            "UCT_Ucet_Dl:Účet DL" _
            , "<ALL>", "Datum:Datum platby", "Datum")

    End Sub
    
    ''' <summary>
    ''' Only shows or hides the find bar; its filter settings stay in effect for later loads.
    ''' </summary>
    Public Property ViewFindBar() As Boolean
        Get
            Return AxFindBar1.Visible
        End Get
        Set(ByVal value As Boolean)
            AxFindBar1.Visible = value
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Reloads the grid from the database. The wait cursor is set on this control and on the main
    ''' form, and DoEvents lets the cursor change paint before the blocking query runs.
    ''' </summary>
    Public Sub Nacist()
        Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew().SetCursor(System.Windows.Forms.Cursors.WaitCursor)

        Application.DoEvents()

        Try


            Dim strSQL As String

            ' Every join is LEFT OUTER, so a row with no currency, user, type or document still
            ' appears, with NULLs in those columns. Each part of CisloDokladu goes through isnull,
            ' so one missing part becomes an empty string instead of making the whole text NULL: a
            ' document number 'X' with no type gives 'X '. substring(...,9,6) keeps characters 9
            ' through 14 of each account string. No WHERE or ORDER BY is written here because
            ' later steps append them.
            strSQL = "SELECT      dbo.DOKLADY_Uhrady.ID, " & _
                                "            dbo.DOKLADY_Uhrady.ID_Doklad, " & _
                                "            dbo.DOKLADY_Uhrady.ID_Uhrada, " & _
                                "            dbo.DOKLADY_Uhrady.ID_Uhrada_Typ," & _
                                "            dbo.DOKLADY_Uhrady.ID_Mena, " & _
                                "            dbo.DOKLADY_Uhrady.ID_Uzivatel, " & _
                                "            isnull(DOKLADY.Cislo_Dokladu,'') + ' ' + isnull(DOKLADY_CIS_Typy.Nazev,'') AS CisloDokladu , " & _
                                "            dbo.DOKLADY_Uhrady_Typy.Nazev AS TypUhrady, " & _
                                "            dbo.DOKLADY_Uhrady.Datum, " & _
                                "            dbo.DOKLADY_Uhrady.Castka , " & _
                                "            CisMena.Val_4 AS Mena, " & _
                                "            dbo.DOKLADY_Uhrady.Castka_Cizi , " & _
                                "            CisMenaCizi.Val_4 AS Mena_Cizi, " & _
                                "            dbo.DOKLADY_Uhrady.Poznamka , " & _
                                "             dbo.std_Uzivatele.Uzivatel, " & _
                                "                                 substring(DOKLADY_Uhrady.UCT_Ucet_MD,9,6) as UCT_Ucet_MD ," & _
                                "            substring(DOKLADY_Uhrady.UCT_Ucet_DL,9,6) as UCT_Ucet_DL  " & _
                                " FROM       dbo.DOKLADY_Uhrady " & _
                                "            LEFT OUTER JOIN" & _
                                "            dbo.a_Ciselnik CisMena ON dbo.DOKLADY_Uhrady.ID_Mena = CisMena.ID" & _
                                "            LEFT OUTER JOIN" & _
                                "            dbo.a_Ciselnik CisMenaCizi ON dbo.DOKLADY_Uhrady.ID_Mena_Cizi = CisMenaCizi.ID" & _
                                "            LEFT OUTER JOIN" & _
                                "            dbo.std_Uzivatele ON dbo.DOKLADY_Uhrady.ID_Uzivatel = dbo.std_Uzivatele.ID" & _
                                " LEFT OUTER JOIN" & _
                                "            dbo.DOKLADY_Uhrady_Typy ON dbo.DOKLADY_Uhrady.ID_Uhrada_Typ = dbo.DOKLADY_Uhrady_Typy.ID" & _
                                "            LEFT OUTER JOIN" & _
                                "            DOKLADY ON DOKLADY_Uhrady.ID_Doklad = DOKLADY.ID" & _
                                "            LEFT OUTER JOIN" & _
                                "            DOKLADY_CIS_Typy ON DOKLADY.ID_TypDokladu= DOKLADY_CIS_Typy.ID    "


            ' Each call takes the whole query string and returns a new one, so the text conditions
            ' are added on top of the result of the date step.
            strSQL = AxFindBar1.SQL_GetDateQry(strSQL)
            strSQL = AxFindBar1.SQL_GetTextQry(strSQL)

            ' The amount range is applied to an outer SELECT over the derived table DTBLCASTKA.
            ' The WHERE then filters the output column Castka, and any conditions the find bar
            ' already added stay inside. For bounds 100 and 500 the result is SELECT * from (...)
            ' DTBLCASTKA WHERE Castka>=100 AND Castka <=500, and both bounds are inclusive.
            If AxFindBar1.FilterValue Then
                Dim strBlok As String = " WHERE Castka>=" & AxFindBar1.FilterValueFrom & _
                "  AND Castka <=" & AxFindBar1.FilterValueTo & " "
                strSQL = "SELECT * from (" & strSQL & ") DTBLCASTKA " & strBlok

            End If

            ' Appended last, outside any wrapper, so the sort holds in both query shapes. The
            ' highest IDs come first, and SELECT * keeps ID visible to this clause.
            strSQL &= "  ORDER BY ID Desc"


            '*** SQL RETURN VALUE ************************************
            Dim ds As New System.Data.DataSet

            Dim SqlAdapt As New System.Data.SqlClient.SqlDataAdapter(strSQL, NETCore.Database.Connection)

            ds.Clear()
            SqlAdapt.Fill(ds, "tbl")
            ' Binding raises the grid's InitializeLayout, which finds columns both by name and by
            ' position. Column aliases and the order of the first six columns in the SELECT must
            ' therefore stay as they are.
            Grd_Ukoly.SetDataBinding(ds, "tbl")
            NETCore.Database.Close(SqlAdapt)


            ' Marks Datum read-only on the bound DataTable, so it cannot be edited in the grid.
            ds.Tables(0).Columns("Datum").ReadOnly = True
            ' Recomputes whether Edit and Delete are enabled against the grid's selection once the
            ' new data is bound.
            Set_Tlacitka()



        Catch ex As Exception
            ' Errors are not rethrown. Under the Events interface type the full exception text is
            ' logged as an event; otherwise it is shown in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
        ' Runs whether or not the query failed, because the Catch above swallows the exception, so
        ' the wait cursor is always restored.
        Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        NETCore.UserInterface.MainForm.GetNew().SetCursor(System.Windows.Forms.Cursors.Default)

        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Runs when data is bound, which happens on every Nacist, so each setting here is reapplied on
    ''' each reload.
    ''' </summary>
    Private Sub Grd_Ukoly_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd_Ukoly.InitializeLayout
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended

        e.Layout.Bands(0).ColHeaderLines = 2

        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.LightGray
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.LightGray
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Override.RowSpacingAfter = 0

        ' Indexes 0 to 5 are ID, ID_Doklad, ID_Uhrada, ID_Uhrada_Typ, ID_Mena and ID_Uzivatel, in
        ' SELECT order. They are hidden but stay in the rows, because InitializeRow, Edit, Delete,
        ' OpenDoklad and Zauctovat read them.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(0).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(1).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(2).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(3).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(4).Hidden = True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns(5).Hidden = True

        ' Poznamka is hidden as a column but still shown, through the row preview set up below.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Poznamka").Hidden = True

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("CisloDokladu").Header.Caption = Translator.LocalizedStringByKey("<LS:113#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").Header.Caption = Translator.LocalizedStringByKey("<LS:114#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Header.Caption = Translator.LocalizedStringByKey("<LS:115#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").Header.Caption = Translator.LocalizedStringByKey("<LS:116#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Header.Caption = Translator.LocalizedStringByKey("<LS:117#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:118#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Cizi").Header.Caption = Translator.LocalizedStringByKey("<LS:119#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Poznamka").Header.Caption = Translator.LocalizedStringByKey("<LS:120#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:121#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").Header.Caption = Translator.LocalizedStringByKey("<LS:122#>")
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").Header.Caption = Translator.LocalizedStringByKey("<LS:123#>")

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Cizi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Cizi").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Poznamka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Uzivatel").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Cizi").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Width = 80
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").Width = 45
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Cizi").Width = 45
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Width = 90
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").Width = 90
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").Width = 90

        ' Sets the display order of the visible columns. TypUhrady comes first, Poznamka is last,
        ' and the hidden ID columns keep their own positions.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").Header.VisiblePosition = 1
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("CisloDokladu").Header.VisiblePosition = 2
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Header.VisiblePosition = 3
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Cizi").Header.VisiblePosition = 4
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Cizi").Header.VisiblePosition = 5
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Header.VisiblePosition = 6
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").Header.VisiblePosition = 7
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Uzivatel").Header.VisiblePosition = 8
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").Header.VisiblePosition = 9
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").Header.VisiblePosition = 10

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Poznamka").Header.VisiblePosition = 11


        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").Format = ""
        ' Formats apply to display only; the bound values keep their database types, so filters
        ' and sums work on the raw numbers and dates.
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Datum").Format = "dd.MM.yyyy"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka_Cizi").Format = "# ### ##0.00"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Castka").Format = "# ### ##0.00"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena").Format = ""
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Mena_Cizi").Format = ""
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Uzivatel").Format = ""
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("Poznamka").Format = ""
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_MD").CellAppearance.FontData.Name = "Arial"
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("UCT_Ucet_DL").CellAppearance.FontData.Name = "Arial"

        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").CellAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.[True]
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").CellAppearance.ForeColor = Color.DimGray
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        Grd_Ukoly.DisplayLayout.Bands(0).Columns("TypUhrady").CellAppearance.FontData.Name = "Arial"

        ' Shows each row's Poznamka as a single indented preview line under the row, in place of a
        ' column.
        e.Layout.Bands(0).AutoPreviewField = "Poznamka"
        e.Layout.Bands(0).AutoPreviewEnabled = True
        e.Layout.Bands(0).AutoPreviewMaxLines = 1
        e.Layout.Bands(0).AutoPreviewIndentation = 50
        e.Layout.Bands(0).Override.RowPreviewAppearance.ForeColor = Color.SteelBlue
        e.Layout.Bands(0).Override.RowPreviewAppearance.BackColor = Color.White

        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]

        ' Cleared first so that layout initialization on each reload does not stack extra
        ' summaries. Summaries(0) is Castka_Cizi and Summaries(1) is Castka, in the order they are
        ' added.
        e.Layout.Bands(0).Summaries.Clear()
        e.Layout.Bands(0).Summaries.Add("Castka_Cizi", Infragistics.Win.UltraWinGrid.SummaryType.Sum, e.Layout.Bands(0).Columns("Castka_Cizi"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
        e.Layout.Bands(0).Summaries.Add("Castka", Infragistics.Win.UltraWinGrid.SummaryType.Sum, e.Layout.Bands(0).Columns("Castka"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
        e.Layout.Bands(0).Summaries(0).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        e.Layout.Bands(0).Summaries(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        e.Layout.Bands(0).Summaries(0).DisplayFormat = "{0:# ### ##0.00}"
        e.Layout.Bands(0).Summaries(1).DisplayFormat = "{0:# ### ##0.00}"
        e.Layout.Bands(0).Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        e.Layout.Bands(0).Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted

        e.Layout.Bands(0).Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]

        e.Layout.Override.SummaryValueAppearance.BackColor = Color.White
        e.Layout.Override.SummaryValueAppearance.ForeColor = Color.DimGray
        e.Layout.Override.SummaryValueAppearance.FontData.SizeInPoints = 8
        e.Layout.Override.SummaryValueAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.[True]
        e.Layout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.None

        ' This band-level value comes after the Dotted one set earlier for the same band, so
        ' summary values end up with no border.
        e.Layout.Bands(0).Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.None

        ' Called after all the defaults above, so whatever it applies to the grid takes precedence
        ' over them. The string is passed as it stands as a key.
        AxFindBar1.LoadVzhled(Grd_Ukoly, "SEZNAM_UHRAD_SDRSDFS_4564564_SFSE")

    End Sub

    ''' <summary>
    ''' Val turns the user ID cell into a number. A negative value replaces the Uzivatel text with a
    ''' fixed marker and the system image; zero or a positive value keeps the name and gets the user
    ''' image. A failure is reported through RaiseErr and does not stop other rows from
    ''' initializing.
    ''' </summary>
    Private Sub Grd_Ukoly_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd_Ukoly.InitializeRow

        Try
            If Val(e.Row.Cells("ID_Uzivatel").Value) < 0 Then
                e.Row.Cells("Uzivatel").Value = "<---<SYSTEM>--->"
                e.Row.Cells("Uzivatel").Appearance.Image = ImgSystem.Image
            Else
                e.Row.Cells("Uzivatel").Appearance.Image = ImgUser.Image
            End If
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod(), False)
        End Try

    End Sub

    ''' <summary>
    ''' Edit reads the first selected row, so a double-click with nothing selected throws, and the
    ''' Catch reports it instead of crashing.
    ''' </summary>
    Private Sub Grd_Ukoly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Ukoly.DoubleClick
        Try
            Edit()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod(), False)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Edit and Delete usable only when at least one row is selected, since both work from
    ''' Selected.Rows.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If Grd_Ukoly.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If

    End Sub


    Private Sub Grd_Ukoly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_Ukoly.MouseUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_Ukoly_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Ukoly.KeyUp
        Set_Tlacitka()
    End Sub

  
    ''' <summary>
    ''' Reserves a new ID before the dialog opens. The True argument, unlike the False one in Edit,
    ''' tells Add_Uhrada it is creating a row, and the grid reloads only when the dialog returns OK.
    ''' </summary>
    Private Sub Add()
        Dim new_ID As Integer
        new_ID = NETCore.Database.NewID("DOKLADY_Uhrady")

        Dim Frm As Add_Uhrada = New Add_Uhrada(new_ID, True)
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
        Frm.Dispose()
    End Sub
    Private Sub Edit()
        ' Only the first selected row is edited, even when several are selected.
        Dim Frm As Add_Uhrada = New Add_Uhrada(Grd_Ukoly.Selected.Rows(0).Cells("ID").Value, False)
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
        Frm.Dispose()
    End Sub
    ''' <summary>
    ''' One confirmation covers the whole selection. Each row is then checked against the locked
    ''' periods using its Datum, and &amp; "" turns a null date into an empty string before parsing.
    ''' Locked rows get their own message and are skipped, and the rest are deleted one at a time by
    ''' ID. The grid reloads only after the loop, so the selection being walked does not change
    ''' under it. Nacist also runs when the user answers No.
    ''' </summary>
    Private Sub Delete()
        If MsgBox(Translator.LocalizedStringByKey("<LS:124#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For i As Integer = 0 To Grd_Ukoly.Selected.Rows.Count - 1
                '-- kontrola zamceni nelze menit doklady ktere spadaji pod uzavrene obdobi nebo rok

                If Periody.Overovani.Uzamceno(DateTime.mdDateTime.DateTimeFromString(Grd_Ukoly.Selected.Rows(i).Cells("Datum").Value & "")) = False Then
                    Dim rs As New ADODB.Recordset
                    ' The DELETE goes through an ADODB Recordset on the ADO connection rather than
                    ' the SqlClient connection used for loading, and it returns no rows.
                    rs.Open("DELETE " & _
                              "DOKLADY_Uhrady " & _
                              " WHERE ID=" & CInt(Grd_Ukoly.Selected.Rows(i).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs = Nothing
                Else
                    MsgBox(Translator.LocalizedStringByKey("<LS:125#>"), MsgBoxStyle.Information)
                End If
            Next
        End If
        Nacist()
    End Sub


    ''' <summary>
    ''' Dispatches on the tool key; keys not listed here are ignored.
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
                ' Exports the grid as displayed, with the Vse choice.
                NETCore.Exporting.DataExporter.ExportGrid(Me.Grd_Ukoly, "", Enums.ExportVyber.Vse)

            Case "OpenDoklad"
                ' Opens only the first selected row; with none selected it does nothing.
                If Me.Grd_Ukoly.Selected.Rows.Count > 0 Then
                    NETCore.Doklady.UniversalController.Open(Me.Grd_Ukoly.Selected.Rows(0).Cells("ID_Doklad").Value)
                End If

            ' Only supervisors may run this, and they must confirm. Each selected row is then
            ' re-posted by its ID, with progress reported before each one: three rows report 0, 1
            ' and 2 out of 3.
            Case "Zauctovat"
                If Not CurrentConnection.mdCurrent.User.IsSupervisor Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:126#>"), MsgBoxStyle.Information)
                    Exit Sub
                End If

                If MsgBox(Translator.LocalizedStringByKey("<LS:127#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

                For i As Integer = 0 To Me.Grd_Ukoly.Selected.Rows.Count - 1
                    NETCore.UserInterface.MainForm.GetNew().RaiseProgress(Me.Grd_Ukoly.Selected.Rows.Count, i, Translator.LocalizedStringByKey("<LS:128#>"))
                    Ucto.Uctovani.DefaultInstance.PreuctovatUhradu(Grd_Ukoly.Selected.Rows(i).Cells("ID").Value)
                Next

                ' Called with no arguments once all rows are processed. The grid is not reloaded
                ' afterwards.
                NETCore.UserInterface.MainForm.GetNew.RaiseProgress()

        End Select
    End Sub

    ''' <summary>
    ''' Each find request from the bar reloads the grid with its current date, text and amount
    ''' filters.
    ''' </summary>
    Private Sub AxFindBar1_Find(ByVal e As Core.AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find

        Nacist()

    End Sub


End Class
