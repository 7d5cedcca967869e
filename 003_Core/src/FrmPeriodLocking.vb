' A form that lists monthly periods from 2006 up to the current month, grouped by year, and shows
' whether each one is locked. Nacist rebuilds the whole list. It creates one item per month, keyed
' as year and month joined by an underscore, and then overlays each row of PERIODY_Uzamceni onto
' the item with the matching key. Each toolbar command checks its own permission number, splits
' the keys of the selected items and passes them to Periody.Overovani, then calls Nacist so the
' list matches the database again. SetTlacitka enables the three lock tools only while at least
' one item is selected.
Imports VB = Microsoft.VisualBasic
Imports Core.NETCore.UserInterface


Public Class FrmPeriodLocking

    Sub New()
        MyBase.New()

        ' Toto volání je vyžadováno Návrhářem.
        InitializeComponent()

        ' Přidejte všechny inicializace po volání metody InitializeComponent().
        Nacist()
    End Sub

    ''' <summary>
    ''' Clears items and groups first, so each call, after a lock change or Refresh, rebuilds the
    ''' list from scratch instead of adding to it.
    ''' </summary>
    Private Sub Nacist()
        Dim X As Integer
        Dim Y As Integer

        lstObdobi.Items.Clear()
        lstObdobi.Groups.Clear()

        lstObdobi.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
        lstObdobi.SubItemColumns("Datum").SubItemAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        lstObdobi.SubItemColumns("Uzivatel").SubItemAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        lstObdobi.SubItemColumns("Lock1").SubItemAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        lstObdobi.SubItemColumns("Lock2").SubItemAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        lstObdobi.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Descending


        ' X + 2005 is the year, so the years run from 2006 to the current year. For example, in
        ' 2024 X goes from 1 to 19, which gives groups Y_2006 through Y_2024.
        For X = 1 To Now.Year - 2005
            lstObdobi.Groups.Add("Y_" & X + 2005, "Rok: " & X + 2005)

            For Y = 1 To 12
                ' Both items are created on every pass, but at most one is added to the list.
                Dim obdobiPuv As New Infragistics.Win.UltraWinListView.UltraListViewItem
                Dim obdobi As New Infragistics.Win.UltraWinListView.UltraListViewItem


                ' The current month gets the green italic style and the Refresh icon. Months later
                ' in the current year fall into the empty ElseIf branch and get no item. All other
                ' months take the Else branch. The key keeps the month unpadded, as in 2024_5,
                ' while the shown value pads it, as in 2024.05.
                If (X + 2005 = Now.Year And Y = Now.Month) Then
                    obdobiPuv.Key = X + 2005 & "_" & Y
                    obdobiPuv.Value = X + 2005 & "." & VB.Format(Y, "#00")
                    lstObdobi.Items.Add(obdobiPuv)
                    obdobiPuv.Group = lstObdobi.Groups("Y_" & X + 2005)
                    obdobiPuv.SubItems("Datum").Value = Translator.LocalizedStringByKey("<LS:2543#>")
                    obdobiPuv.SubItems("Uzivatel").Value = ""
                    obdobiPuv.SubItems("Lock1").Value = Translator.LocalizedStringByKey("<LS:2544#>")
                    obdobiPuv.SubItems("Lock2").Value = Translator.LocalizedStringByKey("<LS:2544#>")
                    obdobiPuv.Appearance.Image = My.Resources.Refresh_16
                    obdobiPuv.Appearance.ForeColor = Color.Green
                    obdobiPuv.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                ElseIf (X + 2005 = Now.Year And Y > Now.Month) Then
                Else
                    obdobi.Key = X + 2005 & "_" & Y
                    obdobi.Value = X + 2005 & "." & VB.Format(Y, "#00")
                    lstObdobi.Items.Add(obdobi)

                    obdobi.Group = lstObdobi.Groups("Y_" & X + 2005)

                    obdobi.SubItems("Datum").Value = Translator.LocalizedStringByKey("<LS:2545#>")
                    obdobi.SubItems("Uzivatel").Value = ""
                    obdobi.SubItems("Lock1").Value = Translator.LocalizedStringByKey("<LS:2547#>")
                    obdobi.SubItems("Lock2").Value = Translator.LocalizedStringByKey("<LS:2547#>")
                    obdobi.Appearance.Image = My.Resources.Secure1
                End If
            Next Y
        Next X

        ' The LEFT JOIN keeps lock rows whose ID_Uzamknul matches no user, so their user column is
        ' just empty.
        Dim PPL As New SqlClient.SqlCommand("SELECT PERIODY_Uzamceni.*, " & _
                                            "       v_UZIVATELE_Jmeno.Uzivatel " & _
                                            "FROM   PERIODY_Uzamceni " & _
                                            "       LEFT JOIN " & _
                                            "       v_UZIVATELE_Jmeno ON PERIODY_Uzamceni.ID_Uzamknul=v_UZIVATELE_Jmeno.ID", NETCore.Database.Connection)

        Dim PPLREad As SqlClient.SqlDataReader

        PPLREad = PPL.ExecuteReader

        While PPLREad.Read = True

            ' Builds the key the same way as the item loop. Rows for years before 2006 or for
            ' months not yet listed have no item and are skipped.
            If lstObdobi.Items.Exists(PPLREad("Rok") & "_" & PPLREad("Mesic")) Then

            Else
                Continue While
            End If

            ' Concatenating with "" turns a DBNull date or user into an empty string instead of
            ' failing.
            lstObdobi.Items(CStr(PPLREad("Rok") & "_" & PPLREad("Mesic"))).SubItems("Datum").Value = PPLREad("Datum_Uzamknul") & ""
            lstObdobi.Items(CStr(PPLREad("Rok") & "_" & PPLREad("Mesic"))).SubItems("Uzivatel").Value = PPLREad("Uzivatel") & ""
            lstObdobi.Items(CStr(PPLREad("Rok") & "_" & PPLREad("Mesic"))).SubItems("Lock1").Value = Translator.LocalizedStringByKey("<LS:2546#>")
            ' A Zamek_Ucto of 1 selects text 2546 and anything else selects 2547. A null value
            ' becomes "" and Val gives 0.
            lstObdobi.Items(CStr(PPLREad("Rok") & "_" & PPLREad("Mesic"))).SubItems("Lock2").Value = IIf(Val(PPLREad("Zamek_Ucto") & "") = 1, Translator.LocalizedStringByKey("<LS:2546#>"), Translator.LocalizedStringByKey("<LS:2547#>"))
            lstObdobi.Items(CStr(PPLREad("Rok") & "_" & PPLREad("Mesic"))).Appearance.Image = My.Resources.Secure

        End While

        ' Closes the reader before the grid is sorted, so the shared connection is free for later
        ' commands.
        NETCore.Database.Close(PPLREad, PPL)

        lstObdobi.Groups.Sort()

        ' Rebuilding the list leaves nothing selected, so the tools are refreshed here as well.
        SetTlacitka()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Handles all four tools. Lock, LockAll and Unlock share one pattern, and every path except a
    ''' failed permission check ends by reloading the list.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim Zmena As Boolean = False
        Dim Pom1 As Integer
        Dim Pom2() As String

        Select Case e.Tool.Key
            Case "Lock"

                ' When the permission check fails, the handler exits before any progress task is
                ' shown, so nothing is left open.
                If Uzivatele.Opravneni.OveritOpravneni(370) = False Then Exit Sub

                UI.TaskShow(Me, Translator.LocalizedStringByKey("<LS:2548#>"), Translator.LocalizedStringByKey("<LS:2549#>"), "")

                For Pom1 = 0 To lstObdobi.SelectedItems.Count - 1
                    UI.TaskChange(Translator.LocalizedStringByKey("<LS:2548#>"), Translator.LocalizedStringByKey("<LS:2549#>"), Translator.LocalizedStringByKey("<LS:2550#>") & lstObdobi.SelectedItems(Pom1).Text, Zmena)

                    ' Splitting a key such as 2024_5 gives Pom2(0) = "2024" and Pom2(1) = "5". The
                    ' month is therefore passed before the year.
                    Pom2 = Split(lstObdobi.SelectedItems(Pom1).Key, "_")

                    ' Lock receives False here and True in LockAll; otherwise the two branches are
                    ' identical apart from the permission number.
                    Periody.Overovani.Lock(False, Val(Pom2(1)), Val(Pom2(0)))
                Next Pom1

                ' Reloads once after the whole loop instead of once per period, and only then
                ' hides the progress task.
                Nacist()

                UI.TaskHide()

            Case "LockAll"
                If Uzivatele.Opravneni.OveritOpravneni(371) = False Then Exit Sub

                UI.TaskShow(Me, Translator.LocalizedStringByKey("<LS:2548#>"), Translator.LocalizedStringByKey("<LS:2549#>"), "")

                For Pom1 = 0 To lstObdobi.SelectedItems.Count - 1
                    UI.TaskChange(Translator.LocalizedStringByKey("<LS:2548#>"), Translator.LocalizedStringByKey("<LS:2549#>"), Translator.LocalizedStringByKey("<LS:2550#>") & lstObdobi.SelectedItems(Pom1).Text, Zmena)

                    Pom2 = Split(lstObdobi.SelectedItems(Pom1).Key, "_")

                    Periody.Overovani.Lock(True, Val(Pom2(1)), Val(Pom2(0)))
                Next Pom1

                Nacist()

                UI.TaskHide()


            Case "Unlock"
                If Uzivatele.Opravneni.OveritOpravneni(372) = False Then Exit Sub

                UI.TaskShow(Me, Translator.LocalizedStringByKey("<LS:2551#>"), Translator.LocalizedStringByKey("<LS:2552#>"), "")

                For Pom1 = 0 To lstObdobi.SelectedItems.Count - 1

                    UI.TaskChange(Translator.LocalizedStringByKey("<LS:2551#>"), Translator.LocalizedStringByKey("<LS:2552#>"), Translator.LocalizedStringByKey("<LS:2550#>") & lstObdobi.SelectedItems(Pom1).Text, Zmena)

                    Pom2 = Split(lstObdobi.SelectedItems(Pom1).Key, "_")

                    ' UnLock takes only the month and the year, with no flag.
                    Periody.Overovani.UnLock(Val(Pom2(1)), Val(Pom2(0)))
                Next Pom1

                Nacist()

                UI.TaskHide()

            Case "Refresh"
                Nacist()
        End Select
    End Sub

    ''' <summary>
    ''' Lock, LockAll and Unlock are switched together, since each of them works on the selected
    ''' items.
    ''' </summary>
    Private Sub SetTlacitka()
        If lstObdobi.SelectedItems.Count > 0 Then
            UltraToolbarsManager1.Tools("Lock").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("LockAll").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Unlock").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Lock").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("LockAll").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Unlock").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the tool state in step with every change in selection.
    ''' </summary>
    Private Sub lstObdobi_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles lstObdobi.ItemSelectionChanged
        SetTlacitka()
    End Sub
End Class
