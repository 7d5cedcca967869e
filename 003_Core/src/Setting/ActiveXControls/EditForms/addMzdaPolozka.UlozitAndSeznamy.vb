' Saves the edited wage item back to its row in MZDY_CIS_Skupiny_Polozky and fills the form's
' Infragistics combo boxes with enum values and Czech captions. Ulozit opens the single row whose
' ID equals iID, copies every control into its column, and calls Update. Its Finally block cancels
' any unfinished edit and closes the recordset. Each Nacist method clears a combo, adds fixed
' DataValue/caption pairs, selects the first item, and then moves the selection to the item
' matching the passed value. Ulozit reads SelectedItem.DataValue on many combos, so each of those
' combos must have a selected item before saving.
Namespace Setting.ActiveXControls.EditForms
Partial Public Class addMzdaPolozka
    Inherits System.Windows.Forms.Form

    Private Sub Ulozit()
        ' Open sits before the Try, so if Open throws, the Finally block never runs and there is
        ' no open recordset for it to close.
        Dim adoEdit As New ADODB.Recordset
        ' iID is concatenated straight into the SQL, so the query returns at most the row with
        ' that ID. A dynamic cursor with optimistic locking allows editing in place, and the row
        ' is locked only while Update runs.
        adoEdit.Open("SELECT * from MZDY_CIS_Skupiny_Polozky WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try

        ' When no row has this ID, nothing is written and no row is inserted, so Ulozit only ever
        ' edits an existing item.
        If Not adoEdit.EOF Then
            adoEdit.Fields("ID_Skupina").Value = iIDSkupina
            adoEdit.Fields("Nazev").Value = txtNazev.Text
            adoEdit.Fields("Popis").Value = txtPopis.Text

            ' Exactly one calculation type is expected to be checked. If none of the five options
            ' is checked, ID_Typ keeps the value already stored in the row.
            If Me.optPevnaCastka.Checked Then
                adoEdit.Fields("ID_Typ").Value = Core.Mzdy.Enums.TypyPolozkyMzdy.PevnaCastka
            ElseIf Me.optPevnyKoeficient.Checked Then
                adoEdit.Fields("ID_Typ").Value = Core.Mzdy.Enums.TypyPolozkyMzdy.PevnyKoeficient
            ElseIf Me.optCastkaNadrizeny.Checked Then
                adoEdit.Fields("ID_Typ").Value = Core.Mzdy.Enums.TypyPolozkyMzdy.PevnaCastka_Nadrizeny
            ElseIf Me.optKoeficientNadrizeny.Checked Then
                adoEdit.Fields("ID_Typ").Value = Core.Mzdy.Enums.TypyPolozkyMzdy.PevnyKoeficient_Nadrizeny
            ElseIf Me.optCastkaDlePromenne.Checked Then
                adoEdit.Fields("ID_Typ").Value = Core.Mzdy.Enums.TypyPolozkyMzdy.CastkaDlePromenne
            End If

            ' The settings of all five calculation types (the ID_Typ_1 to ID_Typ_5 column groups)
            ' are written whatever type is selected. The row therefore also keeps values for the
            ' unused types, and every combo in these groups needs a selected item.
            adoEdit.Fields("ID_Typ_1_Operator").Value = Me.cboOperator1.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_1_Castka").Value = Me.nmCastkaPevna.Value

            adoEdit.Fields("ID_Typ_2_Operator").Value = Me.cboOperator2.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_2_Koeficient").Value = Me.nmKoeficientPevny.Value
            adoEdit.Fields("ID_Typ_2_ZdrojovaCastka").Value = Me.cboZdrojovaCastka2.SelectedItem.DataValue

            adoEdit.Fields("ID_Typ_3_Operator").Value = Me.cboOperator3.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_3_MinCastka").Value = Me.nmCastkaNadrizenyMin.Value
            adoEdit.Fields("ID_Typ_3_MaxCastka").Value = Me.nmCastkaNadrizenyMax.Value

            adoEdit.Fields("ID_Typ_4_Operator").Value = Me.cboOperator4.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_4_MinKoeficient").Value = Me.nmKoeficientNadrizenyMin.Value
            adoEdit.Fields("ID_Typ_4_MaxKoeficient").Value = Me.nmKoeficientNadrizenyMax.Value
            adoEdit.Fields("ID_Typ_4_ZdrojovaCastka").Value = Me.cboZdrojovaCastka4.SelectedItem.DataValue

            adoEdit.Fields("ID_Typ_5_Operator").Value = Me.cboOperator5.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_5_Promenna").Value = Me.CboPromenna.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_5_PromennaOperator").Value = Me.CboOperatorVypocetPromenna.SelectedItem.DataValue
            adoEdit.Fields("ID_Typ_5_PromennaKoeficient").Value = Me.nmKoeficientPromenna.Value

            ' Each condition flag is stored as 1 or 0. Its companion columns are written even when
            ' the flag is off, so the last choices survive being switched off.
            If Me.chkPodminka.Checked Then
                adoEdit.Fields("Aplikace_Podminka").Value = 1
            Else
                adoEdit.Fields("Aplikace_Podminka").Value = 0
            End If
            ' cboPodminka is read even when chkPodminka is unchecked, so it must still hold a
            ' selection.
            adoEdit.Fields("Aplikace_Podminka_Promenna").Value = Me.cboPodminka.SelectedItem.DataValue

            ' Turnover growth condition: the flag, the period variable, the direction, and a
            ' From/To coefficient range taken from the two numeric editors.
            If Me.chkPodminkaNarustObratuObdobi.Checked Then
                adoEdit.Fields("Aplikace_NarustObratu").Value = 1
            Else
                adoEdit.Fields("Aplikace_NarustObratu").Value = 0
            End If
            adoEdit.Fields("Aplikace_NarustObratu_Promenna").Value = Me.cboPodminkaNarustObratuObdobi.SelectedItem.DataValue
            adoEdit.Fields("Aplikace_NarustObratu_Smer").Value = Me.cboSmerObrat.SelectedItem.DataValue
            adoEdit.Fields("Aplikace_NarustObratu_Koeficient_Od").Value = Me.nmPodminkaNarustObratuObdobi_Od.Value
            adoEdit.Fields("Aplikace_NarustObratu_Koeficient_Do").Value = Me.nmPodminkaNarustObratuObdobi_Do.Value

            ' Profit growth condition, stored in the same shape as the turnover block above, with
            ' its own controls and columns.
            If Me.chkPodminkaNarustZiskuObdobi.Checked Then
                adoEdit.Fields("Aplikace_NarustZisku").Value = 1
            Else
                adoEdit.Fields("Aplikace_NarustZisku").Value = 0
            End If
            adoEdit.Fields("Aplikace_NarustZisku_Promenna").Value = Me.cboPodminkaNarustZiskuObdobi.SelectedItem.DataValue
            adoEdit.Fields("Aplikace_NarustZisku_Smer").Value = Me.cboSmerZisk.SelectedItem.DataValue
            adoEdit.Fields("Aplikace_NarustZisku_Koeficient_Od").Value = Me.nmPodminkaNarustZiskuObdobi_Od.Value
            adoEdit.Fields("Aplikace_NarustZisku_Koeficient_Do").Value = Me.nmPodminkaNarustZiskuObdobi_Do.Value

            ' Worked-time condition: a limit type plus day, month and year counts entered as combo
            ' text.
            If Me.chkPodminkaOdpracovanaDoba.Checked Then
                adoEdit.Fields("Aplikace_OdpracovanaDoba").Value = 1
            Else
                adoEdit.Fields("Aplikace_OdpracovanaDoba").Value = 0
            End If
            adoEdit.Fields("Aplikace_OdpracovanaDoba_TypLimitu").Value = Me.cboTypLimituObdobi.SelectedItem.DataValue
            ' Val converts the combo text to a number: "12" gives 12, "3 dny" gives 3, and empty
            ' or non-numeric text gives 0. A typed value is therefore saved without raising an
            ' error.
            adoEdit.Fields("Aplikace_OdpracovanaDoba_Dny").Value = Val(Me.cboPodminkaDny.Text)
            adoEdit.Fields("Aplikace_OdpracovanaDoba_Mesice").Value = Val(Me.cboPodminkaMesice.Text)
            adoEdit.Fields("Aplikace_OdpracovanaDoba_Roky").Value = Val(Me.cboPodminkaRoky.Text)

            ' As with ID_Typ, if none of the three period options is checked, ID_ObdobiVyplaty
            ' keeps its stored value.
            If Me.optAplikaceMesicni.Checked Then
                adoEdit.Fields("ID_ObdobiVyplaty").Value = Mzdy.Enums.ObdobiVyplaty.Mesic
            ElseIf Me.optAplikaceKvartalni.Checked Then
                adoEdit.Fields("ID_ObdobiVyplaty").Value = Mzdy.Enums.ObdobiVyplaty.Kvartal
            ElseIf Me.optAplikaceRocni.Checked Then
                adoEdit.Fields("ID_ObdobiVyplaty").Value = Mzdy.Enums.ObdobiVyplaty.Rok
            End If
            ' The four quarterly month choices and the yearly month choice are saved whatever the
            ' payout period is, so switching the period later restores them.
            adoEdit.Fields("ID_ObdobiVyplaty_Q_Mesic1").Value = Me.cboAplikaceKvartal_1.SelectedItem.DataValue
            adoEdit.Fields("ID_ObdobiVyplaty_Q_Mesic2").Value = Me.cboAplikaceKvartal_2.SelectedItem.DataValue
            adoEdit.Fields("ID_ObdobiVyplaty_Q_Mesic3").Value = Me.cboAplikaceKvartal_3.SelectedItem.DataValue
            adoEdit.Fields("ID_ObdobiVyplaty_Q_Mesic4").Value = Me.cboAplikaceKvartal_4.SelectedItem.DataValue
            adoEdit.Fields("ID_ObdobiVyplaty_R_Mesic").Value = Me.cboAplikaceRok_1.SelectedItem.DataValue

            ' IIf evaluates both branches and returns an Object. With constant arguments this
            ' gives the same 1/0 result as the If blocks above.
            adoEdit.Fields("Pomerovat").Value = IIf(Me.chkPomerovatPoctemDni.Checked, 1, 0)

            ' Writes all assigned field values to the database in one step. If Update throws, the
            ' record stays in edit mode and the Finally block handles it.
            adoEdit.Update()
        End If

        Finally
        ' An exception between the first field assignment and Update leaves the recordset in edit
        ' mode. ADO raises an error when Close is called on a record with a pending edit, so
        ' CancelUpdate discards the changes first.
        If adoEdit.EditMode <> ADODB.EditModeEnum.adEditNone Then adoEdit.CancelUpdate()
        adoEdit.Close()
        adoEdit = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the three "last whole period" choices. Selecting index 0 first guarantees a selection,
    ''' and the loop then moves it to the first item whose DataValue equals Selected, e.g.
    ''' ZaPosledniKvartal ends at index 1. A value not in the list leaves the first item selected.
    ''' </summary>
    Public Sub NacistObdobiPrekroceniPlanu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.ObdobiPrekroceniPlanu)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.ObdobiPrekroceniPlanu.ZaPosledniMesic, "za poslední celý měsíc")
        Cbo.Items.Add(Mzdy.Enums.ObdobiPrekroceniPlanu.ZaPosledniKvartal, "za poslední celý kvartál")
        Cbo.Items.Add(Mzdy.Enums.ObdobiPrekroceniPlanu.ZaPosledniRok, "za poslední celý rok")
        Cbo.SelectedIndex = 0
        For i As Integer = 0 To Cbo.Items.Count - 1
            ' DataValue is an Object compared with an enum, so the comparison relies on late-bound
            ' numeric equality.
            If Cbo.Items(i).DataValue = Selected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the six turnover/profit growth comparison periods with the same default-then-search
    ''' pattern. For example, PosledniDvaRoky is found at index 4, while an unknown value keeps
    ''' index 0.
    ''' </summary>
    Public Sub NacistObdobiNarustuObratuZisku(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.ObdobiNarustuObratuZisku)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.ObdobiNarustuObratuZisku.PosledniDvaMesice, "mezi posledními dvěma celými měsíci")
        Cbo.Items.Add(Mzdy.Enums.ObdobiNarustuObratuZisku.PosledniDvaKvartaly, "mezi posledními dvěma celými kvartály")
        Cbo.Items.Add(Mzdy.Enums.ObdobiNarustuObratuZisku.PosledniCelyMesic_StejnyMesicPredchoziRok, "mezi posledním celým měsícem a stejným měsícem v předchozím roce")
        Cbo.Items.Add(Mzdy.Enums.ObdobiNarustuObratuZisku.PosledniCelyKvartal_StejnyKvartalPredchoziRok, "mezi posledním celým kvartálem a stejným kvartálem v předchozím roce")
        Cbo.Items.Add(Mzdy.Enums.ObdobiNarustuObratuZisku.PosledniDvaRoky, "mezi posledními dvěma roky za stejně dlouhé období")
        Cbo.Items.Add(Mzdy.Enums.ObdobiNarustuObratuZisku.PosledniDvaRokyCele, "mezi posledními dvěma celými roky")
        Cbo.SelectedIndex = 0
        For i As Integer = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = Selected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the direction combo with growth and decline. An unmatched Selected leaves growth
    ''' (index 0) selected.
    ''' </summary>
    Public Sub NacistSmerObratuZisku(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.SmerObratuZisku)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.SmerObratuZisku.Narust, "nárust")
        Cbo.Items.Add(Mzdy.Enums.SmerObratuZisku.Pokles, "pokles")
        Cbo.SelectedIndex = 0
        For i As Integer = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = Selected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses fixed indexes instead of a search, so the Case indexes must stay in step with the Add
    ''' order. Minimum maps to 0, Maximum to 1, and any other value keeps 0.
    ''' </summary>
    Public Sub NacistTypyLimitu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.TypyLimitu)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.TypyLimitu.Minimum, "nejméně")
        Cbo.Items.Add(Mzdy.Enums.TypyLimitu.Maximum, "nejvíce")
        Cbo.SelectedIndex = 0
        Select Case Selected
            Case Mzdy.Enums.TypyLimitu.Minimum
                Cbo.SelectedIndex = 0
            Case Mzdy.Enums.TypyLimitu.Maximum
                Cbo.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' Loads the five turnover ranking conditions (places 1 to 5 for last whole month). A Selected
    ''' value outside these five leaves place 1 selected.
    ''' </summary>
    Public Sub NacistPodminky(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.PodminkyAplikace)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.PodminkyAplikace.ObratHruby_1_Misto, "největší obrat za poslední celý měsíc 1. místo")
        Cbo.Items.Add(Mzdy.Enums.PodminkyAplikace.ObratHruby_2_Misto, "největší obrat za poslední celý měsíc 2. místo")
        Cbo.Items.Add(Mzdy.Enums.PodminkyAplikace.ObratHruby_3_Misto, "největší obrat za poslední celý měsíc 3. místo")
        Cbo.Items.Add(Mzdy.Enums.PodminkyAplikace.ObratHruby_4_Misto, "největší obrat za poslední celý měsíc 4. místo")
        Cbo.Items.Add(Mzdy.Enums.PodminkyAplikace.ObratHruby_5_Misto, "největší obrat za poslední celý měsíc 5. místo")
        Cbo.SelectedIndex = 0
        For i As Integer = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = Selected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads all 22 calculation variables in display order. The loop stops at the first match, e.g.
    ''' ZiskZaMesic_Celkovy at index 10. An unknown value leaves the per-employee monthly turnover
    ''' selected.
    ''' </summary>
    Public Sub NacistPromenne(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.PromenneVypoctu)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaMesic, "obrat za měsíc na zaměstnance")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaMesic_Celkovy, "obrat za měsíc celkový")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaMesic_VlastniPartneri, "obrat za měsíc na partnery")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaKvartal, "obrat za kvartál na zaměstnance")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaKvartal_Celkovy, "obrat za kvartál celkový")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaKvartal_VlastniPartneri, "obrat za kvartál na partnery")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaRok, "obrat za rok na zaměstnance")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaRok_Celkovy, "obrat za rok celkový")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaRok_VlastniPartneri, "obrat za rok na partnery")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObratZaMesic_Eshop, "obrat za měsíc vytvořený internetovým obchodem")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ZiskZaMesic_Celkovy, "zisk za měsíc celkový")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ZiskZaKvartal_Celkovy, "zisk za kvartál celkový")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ZiskZaRok_Celkovy, "zisk za rok celkový")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetZaMesic_Zamestnanec, "Počet objednávek zaměstnance za měsíc")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetPolozekZaMesic_Zamestnanec, "Počet položek objednávek zaměstnance za měsíc")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetKusuZaMesic_Zamestnanec, "Počet kusů v objednávkách zaměstnance za měsíc")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetZaKvartal_Zamestnanec, "Počet objednávek zaměstnance za kvartál")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetPolozekZaKvartal_Zamestnanec, "Počet položek objednávek zaměstnance za kvartál")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetKusuZaKvartal_Zamestnanec, "Počet kusů v objednávkách zaměstnance za kvartál")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetZaRok_Zamestnanec, "Počet objednávek zaměstnance za rok")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetPolozekZaRok_Zamestnanec, "Počet položek objednávek zaměstnance za rok")
        Cbo.Items.Add(Mzdy.Enums.PromenneVypoctu.ObjednavkyPocetKusuZaRok_Zamestnanec, "Počet kusů v objednávkách zaměstnance za rok")
        Cbo.SelectedIndex = 0
        For i As Integer = 0 To Cbo.Items.Count - 1
            If Cbo.Items(i).DataValue = Selected Then
                Cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the fixed-index pattern: ZakladniPlat maps to index 0 and HodnotaPoPredchozimVypoctu to
    ''' index 1. Reordering the Add calls would break the mapping.
    ''' </summary>
    Private Sub NacistZdrojoveCastky(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.ZdrojoveCastky)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.ZdrojoveCastky.ZakladniPlat, "počítat ze základního platu")
        Cbo.Items.Add(Mzdy.Enums.ZdrojoveCastky.HodnotaPoPredchozimVypoctu, "počítat z hodnoty po předchozím výpočtu")
        Cbo.SelectedIndex = 0
        Select Case Selected
            Case Mzdy.Enums.ZdrojoveCastky.ZakladniPlat
                Cbo.SelectedIndex = 0
            Case Mzdy.Enums.ZdrojoveCastky.HodnotaPoPredchozimVypoctu
                Cbo.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' Amount operators use the fixed-index pattern: Plus maps to 0, Minus to 1, and an unknown
    ''' value keeps Plus.
    ''' </summary>
    Private Sub NacistOperatoryCastky(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.OperatoryCastky)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.OperatoryCastky.Plus, "+")
        Cbo.Items.Add(Mzdy.Enums.OperatoryCastky.Minus, "-")
        Cbo.SelectedIndex = 0
        Select Case Selected
            Case Mzdy.Enums.OperatoryCastky.Plus
                Cbo.SelectedIndex = 0
            Case Mzdy.Enums.OperatoryCastky.Minus
                Cbo.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' Coefficient operators use the fixed-index pattern: Krat maps to 0, Lomeno to 1, and an
    ''' unknown value keeps Krat.
    ''' </summary>
    Private Sub NacistOperatoryKoeficientu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Mzdy.Enums.OperatoryKoeficientu)
        Cbo.Items.Clear()
        Cbo.Items.Add(Mzdy.Enums.OperatoryKoeficientu.Krat, "*")
        Cbo.Items.Add(Mzdy.Enums.OperatoryKoeficientu.Lomeno, "/")
        Cbo.SelectedIndex = 0
        Select Case Selected
            Case Mzdy.Enums.OperatoryKoeficientu.Krat
                Cbo.SelectedIndex = 0
            Case Mzdy.Enums.OperatoryKoeficientu.Lomeno
                Cbo.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' Each of the five calculation-type options calls SetTlacitka whenever its checked state
    ''' changes, so the form is refreshed on every type switch, before Ulozit reads which type is
    ''' checked.
    ''' </summary>
    Private Sub optPevnaCastka_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPevnaCastka.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optPevnyKoeficient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPevnyKoeficient.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optCastkaNadrizeny_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCastkaNadrizeny.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optKoeficientNadrizeny_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKoeficientNadrizeny.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optCastkaDlePromenne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCastkaDlePromenne.CheckedChanged
        SetTlacitka()
    End Sub

End Class
End Namespace
