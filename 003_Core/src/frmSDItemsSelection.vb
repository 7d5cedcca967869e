' Shows a selection dialog listing the items of one document, identified by the ID given to the
' constructor. Only items of type 1 that are not yet received into stock and are not rounding
' lines are listed. The constructor stores that ID, fills the warehouse combo and then calls
' Nacist, which builds a nested SQL query and loads one checked list-view row per item. Pressing
' OK runs ValidateForm through FormClosing, and the toolbar can check or uncheck all rows at once.
Imports System.Data.SqlClient

Public Class frmSDItemsSelection
    ''' <summary>
    ''' Stays -1 until the constructor sets it, and Nacist joins it straight into its WHERE clause
    ''' as a number.
    ''' </summary>
    Private iIDDoklad As Int32 = -1

    Public Sub New(ByVal IDDoklad As Int32)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.iIDDoklad = IDDoklad

        ' Passes the current connection's IDSklad with the combo, before the list is loaded.
        Sklad.UI.SeznamSkladu(cboSklad, CurrentConnection.mdCurrent.IDSklad)

        ' The list is loaded inside the constructor, so it is filled before the form is shown. A
        ' query error is reported from inside Nacist and does not stop construction.
        Nacist()

    End Sub


    ''' <summary>
    ''' Reads the document's items into lstItems with a wait cursor showing. Each query step wraps
    ''' the previous one as a derived table, so later filters and the ordering can use computed
    ''' columns such as Kod_Zbozi.
    ''' </summary>
    Private Sub Nacist()
        ' DoEvents before and after the cursor change lets the wait cursor paint before the
        ' blocking query runs.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()

        Dim sprSeznamSkladovychKaret As SqlClient.SqlCommand = Nothing
        Dim odrSeznamSkladovychKaret As SqlDataReader = Nothing

        Try

            Dim strSQL As String

            ' Computes margin columns. With Cena_MJ_Nakupni 10, Mnozstvi_Vydej 3 and
            ' Cena_Celkem_PoSleve 45, Cena_Sklad is 30, Obchodni_Marze is 15 and
            ' Obchodni_Marze_Procenta is 100/30*15 = 50. A null or zero purchase price gives 100.
            ' NULLIF turns a zero quantity into a NULL result instead of a division error.
            strSQL = "SELECT     DOKLADY_Polozky.ID, " & _
                     "            DOKLADY_Polozky.ID_Doklad , " & _
                     "            DOKLADY_Polozky.ID_Typ, " & _
                     "            DOKLADY_Polozky.ID_Prijemka, " & _
                     "            DOKLADY_Polozky.ID_Produkt, " & _
                     "            DOKLADY_Polozky.ID_SkladKarta, " & _
                     "           DOKLADY_Polozky.ID_DruhPohybu, " & _
                     "            DOKLADY_Polozky.ID_MJednotka, " & _
                     "            DOKLADY_Polozky.ID_PolozkaZdroj, " & _
                     "            DOKLADY_Polozky.PrijmoutNaSklad , " & _
                     "            DOKLADY_Polozky.PrijmutoNaSklad , " & _
                     "            a_Ciselnik.Val_4 AS MJ_Format, " & _
                     "            DOKLADY_Polozky.Je_Zaokrouhleni, " & _
                     "            DOKLADY_Polozky_Typy.Nazev as TypPolozky , " & _
                     "           LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + " & _
                     "  ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) AS Kod_AST, " & _
                     "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) " & _
                     "  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi, " & _
                     "            LTRIM(std_Produkty.Nazev_Polozky + N' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N'') + ' ' + ISNULL(std_Produkty.Nazev2, '')) AS Nazev, " & _
                     "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, '') + ' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '') + ' ' + isnull(std_Produkty.Nazev_Polozky,'') + ' ' + ISNULL(std_Produkty.Nazev2, '') + ' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi_Nazev, " & _
                     "           DOKLADY_Polozky.Mnozstvi_Vydej , " & _
                     "            DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej as Cena_Sklad , " & _
                     "            Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)  as Obchodni_Marze , " & _
                     "            CASE WHEN isnull(Cena_MJ_Nakupni,0)=0 THEN 100 ELSE  100 / NULLIF(DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej, 0) *  (Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)) END  as Obchodni_Marze_Procenta , " & _
                     "            DOKLADY_Polozky.Cena_MJ , " & _
                     "            DOKLADY_Polozky.Cena_Celkem , " & _
                     "            DOKLADY_Polozky.Cena_MJ_PoSleve , " & _
                     "            DOKLADY_Polozky.Cena_Celkem_PoSleve , " & _
                     "            DOKLADY_Polozky.DPHSazba, " & _
                     "           DOKLADY_Polozky.Sleva_Procenta, " & _
                     "            DOKLADY_Polozky.Sleva_Castka, " & _
                     "            a_Ciselnik.Val_3 AS MJ_Zkratka, " & _
                     "           DOKLADY_Prijemky.Cislo as CisloVydejky , " & _
                     "           DOKLADY_Polozky.Poznamka, " & _
                     "           '' as Stav " & _
                     "FROM       DOKLADY_Polozky with (nolock) " & _
                     "           LEFT OUTER JOIN " & _
                     "           SKLAD_PRODUKTY  with (nolock) ON SKLAD_Produkty.ID = DOKLADY_Polozky.ID_Produkt " & _
                     "           LEFT OUTER JOIN " & _
                     "           std_Produkty std_Produkty_1  with (nolock) ON std_Produkty_1.ID = SKLAD_Produkty.ID " & _
                     "           LEFT OUTER JOIN " & _
                     "           std_Kontakty  with (nolock) ON SKLAD_Produkty.ID_Dodavatel = std_Kontakty.ID " & _
                     "           LEFT OUTER JOIN " & _
                     "           DOKLADY_Prijemky  with (nolock) ON DOKLADY_Polozky.ID_Prijemka = DOKLADY_Prijemky.ID " & _
                     "           LEFT OUTER JOIN " & _
                     "           a_Ciselnik  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = a_Ciselnik.ID " & _
                     "           LEFT OUTER JOIN " & _
                     "           std_Produkty  with (nolock) ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                     "           LEFT OUTER JOIN " & _
                     "           DOKLADY_Polozky_Typy with (nolock) ON DOKLADY_Polozky.ID_Typ = DOKLADY_Polozky_Typy.ID " & _
                     "WHERE DOKLADY_Polozky.ID_Typ=1 AND isnull(PrijmutoNaSklad,0)=0 "

            ' Restricts the rows to this dialog's document.
            strSQL = "SELECT * FROM (" & strSQL & ") DTBL " & _
                     "WHERE ID_Doklad=" & Me.iIDDoklad

            ' Drops rounding lines, so the 'Zaokrouhleni' branch of Kod_Zbozi never reaches the
            ' list.
            strSQL = "SELECT * FROM (" & strSQL & ") DTBL " & _
                     "WHERE isnull(Je_Zaokrouhleni,0)=0 "


            ' Sorts the rows by the computed Kod_Zbozi text.
            strSQL = "SELECT * FROM (" & strSQL & ") DTBLORDER " & _
                     "ORDER BY  Kod_Zbozi Asc "

            ' Runs on the shared NETCore.Database.Connection; nothing here opens or closes that
            ' connection.
            sprSeznamSkladovychKaret = New SqlClient.SqlCommand(strSQL, NETCore.Database.Connection)

            odrSeznamSkladovychKaret = sprSeznamSkladovychKaret.ExecuteReader

            ' The list is cleared only after ExecuteReader succeeds, so a failing query leaves the
            ' earlier items in place.
            lstItems.Items.Clear()

            Do While odrSeznamSkladovychKaret.Read
                Dim uliNewListBoxItem As Infragistics.Win.UltraWinListView.UltraListViewItem
                ' The row ID is the item's key and the product code is its displayed value.
                ' Appending "" turns a DBNull into an empty string.
                uliNewListBoxItem = lstItems.Items.Add(odrSeznamSkladovychKaret.Item("ID"))
                uliNewListBoxItem.Value = odrSeznamSkladovychKaret.Item("Kod_Zbozi") & ""

                ' The product-code subitem is left empty but bold.
                uliNewListBoxItem.SubItems("KodProduktu").Value = ""
                uliNewListBoxItem.SubItems("KodProduktu").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                uliNewListBoxItem.SubItems("Nazev").Value = odrSeznamSkladovychKaret.Item("Nazev") & ""
                ' cSysnum converts the text to a number before formatting with two decimals, so 3
                ' shows as "3.00".
                uliNewListBoxItem.SubItems("Mnozstvi").Value = Format(NETCore.Database.cSysnum(odrSeznamSkladovychKaret.Item("Mnozstvi_Vydej") & ""), "#0.00")
                uliNewListBoxItem.SubItems("Mnozstvi").Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' The spaces in the pattern group the integer digits in threes, and two decimals
                ' are always shown.
                uliNewListBoxItem.SubItems("CenaMJ").Value = Format(NETCore.Database.cSysnum(odrSeznamSkladovychKaret.Item("Cena_MJ_PoSleve") & ""), "# ### ##0.00")
                uliNewListBoxItem.SubItems("CenaMJ").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                uliNewListBoxItem.SubItems("CenaCelkem").Value = Format(NETCore.Database.cSysnum(odrSeznamSkladovychKaret.Item("Cena_Celkem_PoSleve") & ""), "# ### ##0.00")
                uliNewListBoxItem.SubItems("CenaCelkem").Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' Val of the text gives 0 when the column is null, so these hidden-value subitems
                ' always hold numbers.
                uliNewListBoxItem.SubItems("ID").Value = Val(odrSeznamSkladovychKaret.Item("ID") & "")
                uliNewListBoxItem.SubItems("ID_SkladKarta").Value = Val(odrSeznamSkladovychKaret.Item("ID_SkladKarta") & "")

                ' Every loaded row starts checked, so by default the whole selection is accepted.
                uliNewListBoxItem.CheckState = CheckState.Checked

            Loop 'odrSeznamSkladovychKaret.Read


        Catch objException As Exception

            ' In the events interface the error is logged as an event instead of a message box.
            ' Both carry the method name and the full exception text.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & objException.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & objException.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            ' Guarded by the command only. The reader may still be Nothing if ExecuteReader threw,
            ' and NETCore.Database.Close receives it as it is.
            If sprSeznamSkladovychKaret IsNot Nothing Then NETCore.Database.Close(odrSeznamSkladovychKaret, sprSeznamSkladovychKaret)
            If sprSeznamSkladovychKaret IsNot Nothing Then sprSeznamSkladovychKaret.Dispose()

        End Try

        ' The cursor is reset after the Try block, so it returns to the default after an error
        ' too.
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, where the OK result is validated before the form may close.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only an OK close is validated. On failure the close is cancelled and the result is reset to
    ''' Cancel, so the form stays open and OK must be pressed again.
    ''' </summary>
    Private Sub frmCopyDokladOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Not ValidateForm() Then
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one item is checked. With nothing checked it asks a yes/no
    ''' question, and Yes lets the dialog close with OK and an empty selection. An exception is
    ''' reported in the same way as in Nacist and counts as a failed validation.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Try
            If lstItems.CheckedItems.Count = 0 Then
                'Chyba validace: '2496  'Nevybrali jste žádnou položku!

                If MsgBox(Translator.LocalizedStringByKey("<LS:2496#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If

            End If

            Return True

        Catch objException As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & objException.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & objException.ToString, MsgBoxStyle.Exclamation)
            End If

            Return False

        End Try

    End Function


    ''' <summary>
    ''' The keys are matched as literal strings, so any other tool key does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim uliItem As Infragistics.Win.UltraWinListView.UltraListViewItem
        Select Case e.Tool.Key
            Case "SellAll"
                'Zaškrtni vše

                For Each uliItem In Me.lstItems.Items

                    ' "SellAll" skips disabled items, leaving their check state unchanged.
                    If uliItem.Enabled = True Then
                        uliItem.CheckState = CheckState.Checked
                    End If

                Next


            Case "SellNone"
                'Odškrtni vše

                For Each uliItem In Me.lstItems.Items
                    ' "SellNone" unchecks every item, disabled ones included.
                    uliItem.CheckState = CheckState.Unchecked
                Next

        End Select
    End Sub

End Class
