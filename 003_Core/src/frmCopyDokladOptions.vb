' Dialog that lists the items of one document, or of one stock document, as checked rows so the
' user can pick which to copy or reverse. The constructor stores the document id, source kind and
' flags, sets the caption, then calls Nacist, which fills the list from a single SQL query. When
' negating, Nacist also unchecks or disables rows that already have storno or credit-note
' counterparts. Pressing OK sends the close through FormClosing into ValidateForm, which checks
' stock availability and an empty selection before letting the form close.
Imports Core.NETCore
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinToolbars
Public Class frmCopyDokladOptions

#Region "Declarations"

    ''' <summary>
    ''' Tells Nacist which id column the document id filters on and which numbering lookup the
    ''' constructor uses for the caption.
    ''' </summary>
    Public Enum CopyItemsSourceType
        _NA = -1
        doklad = 1
        skladovydoklad = 2
    End Enum

    ''' <summary>
    ''' Id of the document whose items are listed; used in both the caption lookup and the SQL
    ''' filter.
    ''' </summary>
    Private iIDDoklad As Integer = -1
    ''' <summary>
    ''' When True, quantities are sign-flipped in ValidateForm and Nacist marks rows already
    ''' reversed.
    ''' </summary>
    Private iNegate As Boolean = False
    ''' <summary>
    ''' Chooses between the storno check and the credit-note check in Nacist, and between the two
    ''' caption texts.
    ''' </summary>
    Private iStornoDoklad As Boolean = False
    Private iSource As CopyItemsSourceType = CopyItemsSourceType._NA

#End Region

#Region "Constructor"

    Public Sub New(ByVal IDDoklad As Integer, ByVal Source As CopyItemsSourceType, ByVal Negate As Boolean, ByVal StornoDoklad As Boolean, ByVal PrijmoutNaSklad As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        iIDDoklad = IDDoklad
        iSource = Source
        iNegate = Negate
        iStornoDoklad = StornoDoklad
        ' The check box starts from the caller's flag, but Nacist later disables it for
        ' stock-document sources.
        chkVyskladnit.Checked = PrijmoutNaSklad

        ' Caption and description depend on the storno flag and the source; for _NA no branch runs
        ' and the caption is left as designed.
        If iStornoDoklad = True Then
            Select Case iSource
                Case CopyItemsSourceType.doklad
                    AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:2489#>") & " (" & Translator.LocalizedStringByKey("<LS:2490#>") & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & ")"
                Case CopyItemsSourceType.skladovydoklad
                    AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:2489#>") & " (" & Translator.LocalizedStringByKey("<LS:2490#>") & NETCore.Sklad.Vydejka.Cislo(IDDoklad) & ")"
            End Select
            AxCaption1.Description = Translator.LocalizedStringByKey("<LS:2491#>")
        Else
            Select Case iSource
                Case CopyItemsSourceType.doklad
                    AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:2492#>") & " (" & Translator.LocalizedStringByKey("<LS:2493#>") & NETCore.Doklady.Vydane.Doklad.CisloDokladu(IDDoklad) & ")"
                Case CopyItemsSourceType.skladovydoklad
                    AxCaption1.Caption = Translator.LocalizedStringByKey("<LS:2492#>") & " (" & Translator.LocalizedStringByKey("<LS:2493#>") & NETCore.Sklad.Vydejka.Cislo(IDDoklad) & ")"
            End Select
            AxCaption1.Description = Translator.LocalizedStringByKey("<LS:2494#>")
        End If

        ' The list is filled here, so it is already populated and pre-checked before the caller
        ' shows the dialog.
        Me.Nacist()

    End Sub

#End Region

#Region "Methods"

    Private Sub Nacist()

        ' DoEvents before and after the cursor change lets the wait cursor actually paint before
        ' the blocking query runs.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew().SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Try


            Dim comm As SqlCommand
            Dim strQuery As String

            ' Base query over every item row; the filters below wrap it as nested derived tables
            ' instead of adding WHERE clauses to it.
            strQuery = "SELECT " & _
                       "    DOKLADY_Polozky.ID, " & _
                       "    DOKLADY_Polozky.ID_Doklad , " & _
                       "    DOKLADY_Polozky.ID_Typ, " & _
                       "    DOKLADY_Polozky.ID_Prijemka, " & _
                       "    DOKLADY_Polozky.ID_Produkt, " & _
                       "   DOKLADY_Polozky.ID_SkladKarta, " & _
                       "   DOKLADY_Polozky.ID_DruhPohybu, " & _
                       "    DOKLADY_Polozky.ID_MJednotka, " & _
                       "    DOKLADY_Polozky.ID_PolozkaZdroj, " & _
                       "    DOKLADY_Polozky.PrijmoutNaSklad , " & _
                       "    DOKLADY_Polozky.PrijmutoNaSklad , " & _
                       "    a_Ciselnik.Val_4 AS MJ_Format, " & _
                       "    DOKLADY_Polozky.Je_Zaokrouhleni, " & _
                       "    DOKLADY_Polozky_Typy.Nazev as TypPolozky , " & _
                       "   LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) AS Kod_AST, " & _
                       "    CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, ''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi, " & _
                       "    LTRIM(std_Produkty.Nazev_Polozky + N' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N'') + ' ' + ISNULL(std_Produkty.Nazev2, '')) AS Nazev, " & _
                       "    CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, '') + ' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '') + ' ' + isnull(std_Produkty.Nazev_Polozky,'') + ' ' + ISNULL(std_Produkty.Nazev2, '') + ' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi_Nazev, " & _
                       "   DOKLADY_Polozky.Mnozstvi_Vydej , " & _
                       "    DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej as Cena_Sklad , " & _
                       "    Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)  as Obchodni_Marze , " & _
                       "    CASE WHEN isnull(Cena_MJ_Nakupni,0)=0 OR Mnozstvi_Vydej=0 THEN 100 ELSE  100 / (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej) *  (Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)) END  as Obchodni_Marze_Procenta , " & _
                       "    DOKLADY_Polozky.Cena_MJ , " & _
                       "    DOKLADY_Polozky.Cena_Celkem , " & _
                       "    DOKLADY_Polozky.Cena_MJ_PoSleve , " & _
                       "    DOKLADY_Polozky.Cena_Celkem_PoSleve , " & _
                       "    DOKLADY_Polozky.DPHSazba, " & _
                       "   DOKLADY_Polozky.Sleva_Procenta, " & _
                       "    DOKLADY_Polozky.Sleva_Castka, " & _
                       "    a_Ciselnik.Val_3 AS MJ_Zkratka, " & _
                       "    DOKLADY_Prijemky.Cislo as CisloVydejky , " & _
                       "   DOKLADY_Polozky.Poznamka, " & _
                       "   '' as Stav" & _
                       " FROM       DOKLADY_Polozky with (nolock) " & _
                       "    LEFT OUTER JOIN " & _
                       "    SKLAD_PRODUKTY  with (nolock) ON SKLAD_Produkty.ID = DOKLADY_Polozky.ID_Produkt " & _
                       "    LEFT OUTER JOIN " & _
                       "    std_Produkty std_Produkty_1  with (nolock) ON std_Produkty_1.ID = SKLAD_Produkty.ID " & _
                       "    LEFT OUTER JOIN " & _
                       "    std_Kontakty  with (nolock) ON SKLAD_Produkty.ID_Dodavatel = std_Kontakty.ID " & _
                       "    LEFT OUTER JOIN " & _
                       "    DOKLADY_Prijemky  with (nolock) ON DOKLADY_Polozky.ID_Prijemka = DOKLADY_Prijemky.ID " & _
                       "    LEFT OUTER JOIN " & _
                       "    a_Ciselnik  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = a_Ciselnik.ID " & _
                       "    LEFT OUTER JOIN " & _
                       "    std_Produkty  with (nolock) ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                       "    LEFT OUTER JOIN " & _
                       "    DOKLADY_Polozky_Typy with (nolock) ON DOKLADY_Polozky.ID_Typ = DOKLADY_Polozky_Typy.ID "


            Select Case iSource
                Case CopyItemsSourceType.doklad
                    ' Stock-document sources filter on ID_Prijemka rather than ID_Doklad, so the
                    ' same id means a different row set depending on iSource.
                    strQuery = "SELECT * FROM (" & strQuery & ") DTBL WHERE ID_Doklad=" & iIDDoklad
                Case CopyItemsSourceType.skladovydoklad
                    strQuery = "SELECT * FROM (" & strQuery & ") DTBL WHERE ID_Prijemka=" & iIDDoklad
            End Select

            ' Rounding rows are dropped here, so the 'Zaokrouhleni' branches of the CASE
            ' expressions never reach the list.
            strQuery = "SELECT * FROM (" & strQuery & ") DTBL WHERE isnull(Je_Zaokrouhleni,0)=0 "

            ' Sorting by Kod_Zbozi happens in the outermost query, after both filters.
            strQuery = "SELECT * FROM (" & strQuery & ") DTBLORDER ORDER BY  Kod_Zbozi Asc "

            comm = New SqlCommand(strQuery, NETCore.Database.Connection)


            Dim dr As SqlDataReader = comm.ExecuteReader
            Dim lvItem As UltraListViewItem

            lstItems.Items.Clear()
            Do While dr.Read

                ' Key is "K_" plus the item id, e.g. id 57 gives key "K_57".
                lvItem = lstItems.Items.Add("K_" & CStr(dr("ID")))

                ' Appending "" turns a DBNull column into an empty string instead of raising an
                ' error.
                lvItem.Value = dr("Kod_Zbozi") & ""
                lvItem.SubItems("KodProduktu").Value = ""
                lvItem.SubItems("KodProduktu").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]

                lvItem.SubItems("Nazev").Value = dr("Nazev") & ""
                ' Quantity is shown with two decimals, e.g. 2.5 becomes 2.50; ValidateForm and the
                ' credit-note check later parse this displayed text back with cSysnum.
                lvItem.SubItems("Mnozstvi").Value = Format(NETCore.Database.cSysnum(dr("Mnozstvi_Vydej") & ""), "#0.00")
                lvItem.SubItems("Mnozstvi").Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                lvItem.SubItems("CenaMJ").Value = Format(NETCore.Database.cSysnum(dr("Cena_MJ_PoSleve") & ""), "# ### ##0.00")
                lvItem.SubItems("CenaMJ").Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                lvItem.SubItems("CenaCelkem").Value = Format(NETCore.Database.cSysnum(dr("Cena_Celkem_PoSleve") & ""), "# ### ##0.00")
                lvItem.SubItems("CenaCelkem").Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                lvItem.SubItems("ID").Value = Val(dr("ID") & "")
                ' The stock-card id is stored only for items with ID_Typ 1; other rows leave it
                ' empty, which ValidateForm reads as 0 and skips.
                If Val(dr("ID_Typ") & "") = 1 Then
                    lvItem.SubItems("ID_SkladKarta").Value = Val(dr("ID_SkladKarta") & "")
                End If

                ' Every row starts checked; the negation pass below can uncheck or disable it.
                lvItem.CheckState = CheckState.Checked

            Loop


            ' Reader and command are closed before the follow-up lookups, which run one call per
            ' row.
            NETCore.Database.Close(dr, comm)

            If iNegate = True Then

                ' In storno mode any item that already has a storno counterpart is disabled and
                ' unchecked, so it cannot be selected again.
                If iStornoDoklad = True Then

                    For i As Integer = 0 To lstItems.Items.Count - 1
                        If NETCore.Doklady.Vydane.Doklad.HasStornoItem(lstItems.Items(i).SubItems("ID").Value) = True Then
                            lstItems.Items(i).Enabled = False
                            lstItems.Items(i).CheckState = CheckState.Unchecked

                        End If

                    Next

                Else

                    For i As Integer = 0 To lstItems.Items.Count - 1
                        Dim mn As Double = 0
                        ' The lookup result is sign-flipped before it is compared with the
                        ' displayed quantity.
                        mn = -(NETCore.Doklady.Vydane.Doklad.HasDobropisItem(lstItems.Items(i).SubItems("ID").Value))

                        ' Zero means no prior credit note: the row stays checked.
                        If mn = 0 Then
                            lstItems.Items(i).CheckState = CheckState.Checked
                        ElseIf mn < NETCore.Database.cSysnum(lstItems.Items(i).SubItems("Mnozstvi").Value & "") Then
                            lstItems.Items(i).Appearance.Image = My.Resources.Warning_16
                            lstItems.Items(i).CheckState = CheckState.Unchecked



                        ElseIf mn >= NETCore.Database.cSysnum(lstItems.Items(i).SubItems("Mnozstvi").Value & "") Then
                            lstItems.Items(i).Enabled = False
                            lstItems.Items(i).CheckState = CheckState.Unchecked


                        End If
                    Next
                End If


            End If

            ' For stock-document sources the check box stays locked at the value passed to the
            ' constructor.
            If iSource = CopyItemsSourceType.skladovydoklad Then
                chkVyskladnit.Enabled = False
            Else
                chkVyskladnit.Enabled = True
            End If

        Catch ex As Exception
            ' With the Events interface the error is logged as an event and no message box is shown.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The exception is swallowed here, so the cursor reset below still runs and the
                ' form opens with whatever rows were added before the failure.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod().ToString() + " " + ex.ToString())
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod().ToString() + " " + ex.ToString(), MsgBoxStyle.Exclamation)
            End If
        End Try


        ' Restores the cursors set at the start, on both this form and the main form.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew().SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

#End Region

#Region "Event handlery"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Setting DialogResult to OK is what makes FormClosing run ValidateForm.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub


    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub


    ''' <summary>
    ''' Only OK closes are validated; Cancel or the window close button skip validation.
    ''' </summary>
    Private Sub frmCopyDokladOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.DialogResult = DialogResult.OK Then
            If Me.ValidateForm() = False Then
                ' A failed validation keeps the form open, and the result is set back to Cancel.
                e.Cancel = True
                Me.DialogResult = DialogResult.Cancel
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns True when the form may close with OK; shows its own messages on failure.
    ''' </summary>
    Private Function ValidateForm() As Boolean

        Try

            Dim err As Boolean = False

            ' Only checked rows are validated, and the first row short of stock ends the loop.
            For i As Integer = 0 To lstItems.CheckedItems.Count - 1
                Dim id As Integer = -1
                Dim amount As Double = 0
                id = CInt(Val(lstItems.CheckedItems(i).SubItems("ID_SkladKarta").Value & ""))
                amount = NETCore.Database.cSysnum(lstItems.CheckedItems(i).SubItems("Mnozstvi").Value & "")

                If iNegate = True Then
                    ' With negation, a positive quantity becomes negative and skips the stock
                    ' check; only rows that end up positive are compared with the available stock.
                    amount = amount * -1
                End If


                ' Rows without a stock card (id 0) or with a non-positive amount are not checked
                ' against stock.
                If (id > 0) And (amount > 0) Then

                    Dim x As NETCore.Sklad.SkladoveKarty.ZustatekSkladoveKarty
                    x = NETCore.Sklad.SkladoveKarty.Karta.MJZustatek(id)

                    ' Example: available 4 and amount 5.00 marks the row with a warning icon and a
                    ' red quantity.
                    If x.MJDispozice < amount Then

                        lstItems.CheckedItems(i).Appearance.Image = My.Resources.Warning_16
                        lstItems.CheckedItems(i).SubItems("Mnozstvi").Appearance.ForeColor = Color.Crimson

                        err = True
                    End If
                End If

                ' The error message is shown and False returned on the first failing row; later
                ' checked rows are not examined.
                If err = True Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2495#>"), MsgBoxStyle.Exclamation)
                    Return False
                End If

            Next

            ' An empty selection is allowed only if the user answers Yes to the confirmation.
            If lstItems.CheckedItems.Count = 0 Then

                If MsgBox(Translator.LocalizedStringByKey("<LS:2496#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If

            Else
                Return True
            End If


        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod().ToString() + " " + ex.ToString())
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod().ToString() + " " + ex.ToString(), MsgBoxStyle.Exclamation)
            End If
            ' Any exception during validation blocks the OK close.
            Return False
        End Try



    End Function

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key
            Case "SellAll"

                ' Only enabled rows are checked, so rows disabled by the storno or credit-note
                ' pass stay unchecked.
                For Each lvi As UltraListViewItem In Me.lstItems.Items
                    If lvi.Enabled = True Then
                        lvi.CheckState = CheckState.Checked
                    End If
                Next

            Case "SellNone"

                ' Unchecks every row, enabled or not.
                For Each lvi As UltraListViewItem In Me.lstItems.Items
                    lvi.CheckState = CheckState.Unchecked
                Next


        End Select

    End Sub


#End Region


End Class
