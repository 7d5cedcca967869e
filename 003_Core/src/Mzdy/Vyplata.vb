' Builds monthly pay proposals and answers sales-based questions about people and periods, all
' through the ADODB connection that each Vyplata instance holds. NavrhnoutVyplatu(Rok, Mesic)
' creates a header row in MZDY_Navrhy and reads every active employment. For each one it gets a
' NavrhMzdy from the seven-argument overload and passes it to UlozitNavrhMzdyPolozky, which writes
' one MZDY_Navrhy_Polozky row and gives that row's new ID to UlozitNavrhMzdyDetaily for the
' per-line detail rows. GetPromenna, GetNadrizenyCastka, GetNadrizenyKoeficient and the Aplikace*
' functions only read. They sum, count or rank issued-invoice items, or read MZDY_Hodnoty and
' PERSONALISTIKA_PracovniPomer, over a month, three months, twelve months or whole years fixed by
' the payout year and month. Progress for the batch is shown through the Multitask calls of
' NETCore.UserInterface.UI, and errors in the Try-wrapped methods are reported through
' UI.RaiseErr.
Namespace Mzdy
Partial Public Class Vyplata

    ''' <summary>
    ''' Connection that every query and update in this class runs on. The constructor is the only
    ''' place that sets it, so one instance always works against the connection it was created with.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing

    ''' <summary>
    ''' Callers normally get instances through DefaultInstance or CustomInstance, which both end up
    ''' here; the connection is stored as given, with no check.
    ''' </summary>
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        Me.ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Creates a new Vyplata on every read, bound to CurrentConnection.mdCurrent.ADO as it is at
    ''' that moment. Two reads give two separate objects, and nothing is cached between them.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As Vyplata
        Get
            Return New Vyplata(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    ''' <summary>
    ''' Same as DefaultInstance but for a connection chosen by the caller. The seven-argument
    ''' NavrhnoutVyplatu uses it to forward work to a fresh instance on this instance's own
    ''' connection.
    ''' </summary>
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Vyplata
        Get
            Return New Vyplata(AdoCn)
        End Get
    End Property


    ''' <summary>
    ''' Result of one proposal for one person and one employment. UlozitNavrhMzdyPolozky writes its
    ''' ZakladniPlat and HrubyPlat into the item row, and UlozitNavrhMzdyDetaily walks Polozky to
    ''' write the detail rows.
    ''' </summary>
    Public Structure NavrhMzdy

        Dim IDNavrh As Integer
        Dim IDOsoba As Integer
        Dim IDPracPomer As Integer

        Dim ZakladniPlat As Double
        Dim PevnaOdmena As Double

        Dim HrubyPlat As Double

        ''' <summary>
        ''' VB Collection, indexed from 1, whose items must be boxed PolozkaMzdy values. A new
        ''' structure leaves it Nothing; reading Count on Nothing in UlozitNavrhMzdyDetaily raises
        ''' an error that ends in that method's Catch. A proposal therefore needs at least an empty
        ''' Collection before it is saved.
        ''' </summary>
        Dim Polozky As Collection

    End Structure

    ''' <summary>
    ''' One line of a proposal. Each field lands in a column of its own MZDY_Navrhy_Polozky_Detaily
    ''' row: Nazev and Popis by the same names, PodminkyPolozky in Podminky, TextPolozky in Text,
    ''' CastkaCela in Castka, CastkaPomerna in Castka_Pomerna and PomerovanoOdpracovanymiDny in
    ''' PomerovanoDny.
    ''' </summary>
    Public Structure PolozkaMzdy
        Dim PodminkyPolozky As String
        Dim TextPolozky As String
        Dim Nazev As String
        Dim Popis As String
        Dim CastkaCela As Decimal
        Dim CastkaPomerna As Decimal
        Dim PomerovanoOdpracovanymiDny As PolozkaMzdyPomerovani
    End Structure

    ''' <summary>
    ''' Values for PolozkaMzdy.PomerovanoOdpracovanymiDny. _NA is -1 and sits beside the two values
    ''' 0 and 1; whichever is set is what the detail save puts into the PomerovanoDny column.
    ''' </summary>
    Public Enum PolozkaMzdyPomerovani
        _NA = -1
        Nepomerovat = 0
        Pomerovat = 1
    End Enum


    ''' <summary>
    ''' Creates one proposal header for the given year and month, then builds and saves a proposal
    ''' for every active employment. The ID is put into the return value right after NewID, so an
    ''' error later in the run still returns the header's ID; an error inside NewID itself leaves
    ''' the Integer default of 0.
    ''' </summary>
    Public Function NavrhnoutVyplatu(ByVal Rok As Integer, ByVal Mesic As Integer) As Integer
        Try
            Dim RST As ADODB.Recordset
            Dim IDNavrh As Integer
            Dim IDOsoba As Integer
            Dim IDPracPomer As Integer

            RST = New ADODB.Recordset
            ' The header is filled by reopening the ID that NewID returned. If the SELECT finds no
            ' row with that ID, user, Rok and Mesic are never written, no error is raised, and the
            ' ID is still returned.
            IDNavrh = NETCore.Database.NewID("MZDY_Navrhy")
            NavrhnoutVyplatu = IDNavrh
            ' Opened editable so the fields can be set and saved with Update. The same RST object
            ' is closed and then reopened below for the employment query.
            RST.Open("SELECT * FROM MZDY_Navrhy WHERE ID=" & IDNavrh, ADO, 2, 3)
            If RST.EOF = False Then
                ' The creator recorded on the header is the user of CurrentConnection.mdCurrent,
                ' even when this instance was built on another connection through CustomInstance.
                RST.Fields("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                RST.Fields("Rok").Value = Rok
                RST.Fields("Mesic").Value = Mesic
                RST.Update()
            End If
            RST.Close()

            ' The progress window is shown before any per-person work, so it is visible while the
            ' employment list loads and entries are registered.
            NETCore.UserInterface.UI.MultitaskShow(Nothing, False)
            NETCore.UserInterface.UI.MultitaskChange(Translator.LocalizedStringByKey("<LS:959#>"), Translator.LocalizedStringByKey("<LS:959#>"), Translator.LocalizedStringByKey("<LS:960#>"))


            ' One row per active employment whose Vznik is not later than the current time, which
            ' is pasted into the SQL as text. A person with two active employments appears twice
            ' and gets two proposals, one per ID_PracPomer.
            RST.Open("SELECT UZIVATELE.ID, PERSONALISTIKA_PracovniPomer.ID as ID_PracPomer FROM " _
                     & "  UZIVATELE        JOIN        PERSONALISTIKA_PracovniPomer ON PERSONALISTIKA_PracovniPomer.ID_Zamestnanec=UZIVATELE.ID Where  PERSONALISTIKA_PracovniPomer.Aktivni=1 AND Vznik <= '" & Now & "'", ADO, 1, 1)
            ' First pass only registers a progress entry per row, keyed by person ID and labelled
            ' with Uzivatel.JmenoUzivatele. The calculation runs in the second pass, so every
            ' entry is listed before any of them advances. A person on several rows is passed to
            ' Multitask.Add once per row with the same ID.
            While RST.EOF <> True
                NETCore.UserInterface.UI.Multitask.Add(RST.Fields("ID").Value, Uzivatele.Uzivatel.JmenoUzivatele(RST.Fields("ID").Value, ""), Translator.LocalizedStringByKey("<LS:961#>"))
                RST.MoveNext()
            End While


            ' Overwritten for each employment row, so nothing from one person's proposal carries
            ' over to the next.
            Dim Navrh As NavrhMzdy
            ' With no active employment the recordset is empty, so MoveFirst is skipped, the loop
            ' does not run, and the header row written
            ' above is left with no items.
            If Not RST.BOF Then RST.MoveFirst()
            ' Second pass over the same rows, starting from the first row again after the rewind
            ' above.
            While RST.EOF = False
                'vypocet prijemci 20 hodin

                Dim NormaPracovni As Integer = 20
                ' Both the working norm and the worked days are fixed at 20 for every person. They
                ' reach the proposal as DnyPracovni and DnyOdpracovane, so any change to how days
                ' are counted has to start here.
                Dim Odpracovano As Integer = 20


                ' Month is passed before year here, to match the overload's VypMesic, VypRok
                ' order; this method's own parameters run the other way, Rok then Mesic.
                Navrh = NavrhnoutVyplatu(IDNavrh, RST.Fields("ID").Value, RST.Fields("ID_PracPomer").Value, Mesic, Rok, NormaPracovni, Odpracovano)

                ' Stores the proposal under the header ID. The call writes the item row first and
                ' then its detail rows, and it has its own error handler.
                UlozitNavrhMzdyPolozky(IDNavrh, RST.Fields("ID").Value, RST.Fields("ID_PracPomer").Value, Navrh)

                ' The task entry for the person is set to 100 as soon as saving returns. Because
                ' entries are keyed by person ID, a person with several employments is set to 100
                ' after the first of them.
                NETCore.UserInterface.UI.Multitask.TaskProgressValue(RST.Fields("ID").Value) = 100


                ' The status line appends the recordset's AbsolutePosition and RecordCount, so on
                ' the third of ten rows it ends in "3 z 10...". Both numbers count employment
                ' rows, not distinct people.
                NETCore.UserInterface.UI.MultitaskChange(Translator.LocalizedStringByKey("<LS:959#>"), Translator.LocalizedStringByKey("<LS:959#>") & ", " & Translator.LocalizedStringByKey("<LS:962#>") & " " & RST.AbsolutePosition & " z " & RST.RecordCount & "...", Translator.LocalizedStringByKey("<LS:960#>"))
                RST.MoveNext()
            End While

            RST.Close()

            ' Reached only if no error jumped to the Catch below.
            NETCore.UserInterface.UI.MultitaskHide()

        Catch

            ' Any error in the header, the employment query or the loop is reported through
            ' RaiseErr with its text and this method. The function then returns whatever ID had
            ' been assigned before the error.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)

        End Try

    End Function

    ''' <summary>
    ''' Writes the MZDY_Navrhy_Polozky row that ties one header, one person and one employment to
    ''' the proposal's ZakladniPlat and HrubyPlat. It then hands the new row's ID to
    ''' UlozitNavrhMzdyDetaily so the proposal lines hang off that row.
    ''' </summary>
    Private Sub UlozitNavrhMzdyPolozky(ByVal IDNavrh As Integer, ByVal IDOsoba As Integer, ByVal IDPracPomer As Integer, ByVal Navrh As NavrhMzdy)

        Try


            Dim RST As ADODB.Recordset
            Dim IDPolozkaNavrh As Integer

            RST = New ADODB.Recordset
            ' The item ID is drawn before anything is written, and it is passed on to the detail
            ' rows even if the SELECT below finds no row to fill.
            IDPolozkaNavrh = NETCore.Database.NewID("MZDY_Navrhy_Polozky")
            RST.Open("SELECT * FROM MZDY_Navrhy_Polozky WHERE ID=" & IDPolozkaNavrh, ADO, 2, 3)
            If RST.EOF = False Then
                RST.Fields("ID_Navrh").Value = IDNavrh
                RST.Fields("ID_Osoba").Value = IDOsoba
                RST.Fields("ID_PRacovniPomer").Value = IDPracPomer

                ' ZakladniPlat and HrubyPlat are Double values in the structure and are assigned
                ' to the fields as they are, with no rounding here.
                RST.Fields("ZakladniPlat").Value = Navrh.ZakladniPlat
                RST.Fields("HrubyPlat").Value = Navrh.HrubyPlat

                RST.Update()
            End If
            RST.Close()

            ' Detail rows are written only after the item row's Update, so each detail's
            ' ID_Polozka refers to an item row that has already been saved.
            Call UlozitNavrhMzdyDetaily(IDPolozkaNavrh, Navrh)

        Catch

            ' Errors raised in this method are reported here through RaiseErr rather than in
            ' NavrhnoutVyplatu's Catch. UlozitNavrhMzdyDetails handles its own errors the same
            ' way.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)

        End Try

    End Sub

    ''' <summary>
    ''' Writes one MZDY_Navrhy_Polozky_Detaily row per entry in Navrh.Polozky, each linked to
    ''' IDPolozkaNavrh through ID_Polozka. With an empty collection the loop does not run and no
    ''' detail rows are written.
    ''' </summary>
    Private Sub UlozitNavrhMzdyDetaily(ByVal IDPolozkaNavrh As Integer, ByVal Navrh As NavrhMzdy)

        Try

            Dim RST As ADODB.Recordset
            Dim i, j As Integer
            RST = New ADODB.Recordset

            ' Collection indexes start at 1, hence 1 To Count; the upper bound is read once, when
            ' the loop starts.
            For i = 1 To Navrh.Polozky.Count
                ' A fresh ID is drawn for every line and its row reopened by that ID. Ten lines
                ' mean ten NewID calls and ten open, update and close cycles on the same Recordset
                ' object.
                RST.Open("SELECT * FROM MZDY_Navrhy_Polozky_Detaily WHERE ID=" & NETCore.Database.NewID("MZDY_Navrhy_Polozky_Detaily"), ADO, 2, 3)
                ' As with the header and item rows, a line whose new ID returns no row is skipped
                ' without an error, and the loop moves on to the next line.
                If RST.EOF = False Then
                    RST.Fields("ID_Polozka").Value = IDPolozkaNavrh
                    ' Item(i) is unboxed with CType into a PolozkaMzdy copy for each field. An
                    ' item of another type raises a cast error that ends the loop in the Catch;
                    ' lines already updated stay written.
                    RST.Fields("Nazev").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).Nazev
                    RST.Fields("Popis").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).Popis

                    RST.Fields("Podminky").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).PodminkyPolozky
                    RST.Fields("Text").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).TextPolozky
                    RST.Fields("Castka").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).CastkaCela
                    RST.Fields("Castka_Pomerna").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).CastkaPomerna
                    RST.Fields("PomerovanoDny").Value = CType(Navrh.Polozky.Item(i), PolozkaMzdy).PomerovanoOdpracovanymiDny

                    RST.Update()
                End If
                ' Closing inside the loop is required because the next pass calls Open on this
                ' same Recordset, and ADO does not allow Open on a recordset that is still open.
                RST.Close()
            Next i

            RST = Nothing

        Catch

            ' Reports the first failing line's error. Rows written before it are not removed.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)

        End Try


    End Sub


    ''' <summary>
    ''' Looks up Zamestnanci.Zamestnanec.IDMzdovaSkupina for the employment and passes it as the
    ''' second argument to the eight-argument NavrhnoutVyplatu on a new instance bound to this
    ''' instance's connection. The resulting NavrhMzdy is returned unchanged. The lookup runs on
    ''' every call, so a batch does one lookup per employment row.
    ''' </summary>
    Public Function NavrhnoutVyplatu(ByVal IDNavrh As Integer, ByVal IDOsoba As Integer, ByVal IDPracPomer As Integer, ByVal VypMesic As Integer, ByVal VypRok As Integer, ByVal DnyPracovni As Integer, ByVal DnyOdpracovane As Integer) As NavrhMzdy

        Return CustomInstance(ADO).NavrhnoutVyplatu(IDNavrh, Zamestnanci.Zamestnanec.IDMzdovaSkupina(IDPracPomer), IDOsoba, IDPracPomer, VypMesic, VypRok, DnyPracovni, DnyOdpracovane)

    End Function


    ''' <summary>
    ''' Returns Hodnota from MZDY_Hodnoty for one item, person, employment, month and year, or 0.0
    ''' when no row matches. Only the first row is read, and the query has no ORDER BY, so with
    ''' several matches the order of rows decides which one is used.
    ''' </summary>
    Public Function GetNadrizenyCastka(ByVal IDOsoba As Integer, ByVal IDPolozka As Integer, ByVal IDPracPomer As Integer, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Double
        Dim RST As ADODB.Recordset
        Dim Castka As Double

        RST = New ADODB.Recordset
        RST.Open("SELECT * FROM MZDY_Hodnoty WHERE " _
                 & "     ID_Polozka=" & IDPolozka & " AND  " _
                 & "          ID_Osoba=" & IDOsoba & " AND  " _
                 & "          ID_PracovniPomer=" & IDPracPomer & " AND  " _
                 & "          Mesic=" & MesicVyplaty & " AND  " _
                 & "          Rok=" & RokVyplaty, ADO, 2, 1)
        If RST.EOF <> True Then
            ' Appending "" turns a database Null into an empty string, so cSysnum always receives
            ' text.
            Castka = NETCore.Database.cSysnum(RST.Fields("Hodnota").Value & "")
        Else
            Castka = 0.0
        End If
        ' No Try here, so an error from Open or from cSysnum goes straight to the caller.
        RST.Close()
        RST = Nothing

        Return Castka
    End Function

    ''' <summary>
    ''' Runs the same query with the same filters and the same conversion as GetNadrizenyCastka, so
    ''' for the same arguments both return the same number; only the local variable's name differs.
    ''' </summary>
    Public Function GetNadrizenyKoeficient(ByVal IDOsoba As Integer, ByVal IDPolozka As Integer, ByVal IDPracPomer As Integer, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Double
        Dim RST As ADODB.Recordset
        Dim Koeficient As Double

        RST = New ADODB.Recordset
        RST.Open("SELECT * FROM MZDY_Hodnoty WHERE " _
                 & "     ID_Polozka=" & IDPolozka & " AND  " _
                 & "          ID_Osoba=" & IDOsoba & " AND  " _
                 & "          ID_PracovniPomer=" & IDPracPomer & " AND  " _
                 & "          Mesic=" & MesicVyplaty & " AND  " _
                 & "          Rok=" & RokVyplaty, ADO, 2, 1)
        If RST.EOF <> True Then
            Koeficient = NETCore.Database.cSysnum(RST.Fields("Hodnota").Value & "")
        Else
            Koeficient = 0.0
        End If
        RST.Close()
        RST = Nothing

        Return Koeficient
    End Function

    ''' <summary>
    ''' Tells whether IDOsoba holds the place named by IDPodminka, from first to fifth, in the
    ''' ranking of sellers by discounted turnover on issued invoices in the given month and year.
    ''' Only items with a positive ID_Prodejce and a positive ID_Doklad count toward the ranking.
    ''' </summary>
    Public Function AplikacePodminka(ByVal IDPodminka As Enums.PodminkyAplikace, ByVal IDOsoba As Integer, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Boolean
        Dim RST As ADODB.Recordset
        Dim Pos As Integer
        Dim Obrat As Double = 0


        'Zjistime obrat pro poradi pouze za predchozi mesic
        RST = New ADODB.Recordset
        ' The inner query picks the item prices; the outer one groups by seller and sorts by
        ' total, highest first, so row order is the ranking. Sellers with equal totals have no
        ' fixed order among themselves. The month used is whatever MesicVyplaty the caller passes.
        RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid, ID_Prodejce FROM " _
                & "  (SELECT Cena_Celkem_PoSleve, DOKLADY_Polozky.ID_Prodejce FROM " _
                & "            DOKLADY_Polozky with (nolock)        JOIN        DOKLADY_Prijemky with (nolock) ON DOKLADY_Polozky.ID_Prijemka = DOKLADY_Prijemky.ID WHERE " _
                & " DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                & "        Month(DOKLADY_Prijemky.Datum)=" & MesicVyplaty & " AND " _
                & "        Year(DOKLADY_Prijemky.Datum)=" & RokVyplaty & "" _
                & " AND isnull(ID_Prodejce,-1)>0 AND isnull(ID_Doklad,-1)>0) DTBL GROUP BY ID_Prodejce ORDER BY SUM(isnull(Cena_Celkem_PoSleve,0.0)) Desc " _
                , ADO, 2, 1)
        ' Pos is the 1-based rank of the current row and goes up by one for every row, whether or
        ' not it matched.
        Pos = 1
        ' Default result. A person who is not in the ranking at all, or who holds a different
        ' place, gets False.
        AplikacePodminka = False
        While RST.EOF <> True
            ' ID_Prodejce is read as text and passed through Val, so a Null becomes 0 before the
            ' comparison.
            If Val(RST.Fields("ID_Prodejce").Value & "") = IDOsoba Then
                ' Example: totals of 900 for seller 7, 500 for seller 3 and 500 for seller 9. For
                ' IDOsoba 3 with ObratHruby_2_Misto, a match at Pos 2 returns True. If the tie
                ' puts seller 9 second, seller 3 sits at Pos 3 and the result is False.
                Select Case IDPodminka
                    Case Enums.PodminkyAplikace.ObratHruby_1_Misto
                        If Pos = 1 Then
                            AplikacePodminka = True
                            Exit While
                        End If
                    Case Enums.PodminkyAplikace.ObratHruby_2_Misto
                        If Pos = 2 Then
                            AplikacePodminka = True
                            Exit While
                        End If
                    Case Enums.PodminkyAplikace.ObratHruby_3_Misto
                        If Pos = 3 Then
                            AplikacePodminka = True
                            Exit While
                        End If
                    Case Enums.PodminkyAplikace.ObratHruby_4_Misto
                        If Pos = 4 Then
                            AplikacePodminka = True
                            Exit While
                        End If
                    Case Enums.PodminkyAplikace.ObratHruby_5_Misto
                        If Pos = 5 Then
                            AplikacePodminka = True
                            Exit While
                        End If
                    ' Any other condition value leaves False. The loop goes on, but GROUP BY gives
                    ' each seller only one row, so the person is not met again.
                    Case Else
                        AplikacePodminka = False
                End Select
            End If
            Pos = Pos + 1
            RST.MoveNext()
        End While

        ' Reached after both the Exit While in a matching case and the normal end of rows, so the
        ' recordset is closed either way.
        RST.Close()
        RST = Nothing

    End Function
    ''' <summary>
    ''' Compares total turnover on issued invoices across two periods chosen by IDPromenna, with no
    ''' seller or person filter. Predesla is the earlier period and Aktualni the later one. The
    ''' result is True only when the change falls strictly inside the ProcentoOd to ProcentoDo band,
    ''' in the direction Smer names.
    ''' </summary>
    Public Function AplikacePodminkaNarustObratu(ByVal IDPromenna As Enums.ObdobiNarustuObratuZisku, ByVal Smer As Enums.SmerObratuZisku, ByVal ProcentoOd As Double, ByVal ProcentoDo As Double, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Boolean
        Dim RST As ADODB.Recordset
        Dim Predesla, Aktualni As Double

        RST = New ADODB.Recordset
        ' Both totals start at 0. An IDPromenna not listed below runs no query, and 0 against 0
        ' fails every strict test, so the result is False.
        Predesla = 0
        Aktualni = 0
        Select Case IDPromenna
            Case Enums.ObdobiNarustuObratuZisku.PosledniCelyMesic_StejnyMesicPredchoziRok
                ' Same calendar month one year apart: MesicVyplaty of RokVyplaty-1 against
                ' MesicVyplaty of RokVyplaty, matched with Month() and Year() on Datum. Through
                ' the LEFT JOIN, an invoice with no items gives one row with a Null price, and
                ' isnull counts it as 0.
                RST.Open("SELECT " _
                         & "    SUM(isnull(Obrat,0.0)) as cid " _
                         & "FROM " _
                         & "    (SELECT " _
                         & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                         & "    FROM " _
                         & "        DOKLADY_Prijemky with (nolock) " _
                         & "        LEFT JOIN  " _
                         & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                         & "    WHERE " _
                         & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                         & "        Month(Datum)=" & MesicVyplaty & " AND " _
                         & "        Year(Datum)=" & RokVyplaty - 1 & ") DTBL " _
                         , ADO, 2, 1)
                ' An aggregate without GROUP BY always returns one row. With no matching items,
                ' cid is Null and reaches cSysnum as an empty string.
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                                        & "    SUM(isnull(Obrat,0.0)) as cid " _
                                        & "FROM " _
                                        & "    (SELECT " _
                                        & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                                        & "    FROM " _
                                        & "        DOKLADY_Prijemky with (nolock) " _
                                        & "        LEFT JOIN  " _
                                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                        & "    WHERE " _
                                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                        & "        Month(Datum)=" & MesicVyplaty & " AND " _
                                        & "        Year(Datum)=" & RokVyplaty & ") DTBL " _
                                        , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Three months ending with the payout month, in both years. Each span starts at
            ' DateSerial(year, MesicVyplaty-2, 1) and ends on the last day of MesicVyplaty.
            ' DateSerial carries a month below 1 into the previous year: for January 2024 the
            ' later span is 1.11.2023–31.1.2024 and the earlier one 1.11.2022–31.1.2023.
            Case Enums.ObdobiNarustuObratuZisku.PosledniCelyKvartal_StejnyKvartalPredchoziRok
                ' Bounds are written as dd.MM.yyyy text, from 00:00:01 on the first day to
                ' 23:59:59 on the last, and compared with Datum by the server.
                RST.Open("SELECT " _
                        & "    SUM(isnull(Obrat,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty - 1, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty - 1, MesicVyplaty, Date.DaysInMonth(RokVyplaty - 1, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                        & "    SUM(isnull(Obrat,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Previous month against the payout month. DateSerial(RokVyplaty, MesicVyplaty, 0) is
            ' the day before the 1st, the last day of the month before. For March 2024 the spans
            ' are 1.2.2024–29.2.2024 and 1.3.2024–31.3.2024.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaMesice
                RST.Open("SELECT " _
                         & "    SUM(isnull(Obrat,0.0)) as cid " _
                         & "FROM " _
                         & "    (SELECT " _
                         & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                         & "    FROM " _
                         & "        DOKLADY_Prijemky with (nolock) " _
                         & "        LEFT JOIN  " _
                         & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                         & "   WHERE " _
                         & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                         & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 1, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                         & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, 0), "dd.MM.yyyy") & " 23:59:59'" _
                         & "        ) DTBL " _
                         , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                ' The later span is the whole payout month; its last day comes from
                ' Date.DaysInMonth, so February of a leap year ends on the 29th.
                RST.Open("SELECT " _
                         & "    SUM(isnull(Obrat,0.0)) as cid " _
                         & "FROM " _
                         & "    (SELECT " _
                         & "        isnull(Cena_Celkem_PoSleve,0.0)  as Obrat " _
                         & "    FROM " _
                         & "        DOKLADY_Prijemky with (nolock) " _
                         & "        LEFT JOIN  " _
                         & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                         & "   WHERE " _
                         & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                         & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                         & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                         & "        ) DTBL " _
                         , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Two back-to-back three-month blocks. For June 2024 the earlier one runs from
            ' DateSerial(2024, 1, 1) to DateSerial(2024, 4, 0), which is 1.1.2024–31.3.2024, and
            ' the later one 1.4.2024–30.6.2024.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaKvartaly
                RST.Open("SELECT " _
                        & "    SUM(isnull(Obrat,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 5, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 0), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                        & "    SUM(isnull(Obrat,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0)  as Obrat " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Year to date against the same part of the previous year: 1 January to the end of
            ' MesicVyplaty, in RokVyplaty-1 and in RokVyplaty. For May 2024 that is
            ' 1.1.2023–31.5.2023 against 1.1.2024–31.5.2024.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaRoky
                RST.Open("SELECT " _
                       & "    SUM(isnull(Obrat,0.0)) as cid " _
                       & "FROM " _
                       & "    (SELECT " _
                       & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                       & "    FROM " _
                       & "        DOKLADY_Prijemky with (nolock) " _
                       & "        LEFT JOIN  " _
                       & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                       & "   WHERE " _
                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                       & "        Datum>='" & Format(DateSerial(RokVyplaty - 1, 1, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                       & "        Datum<='" & Format(DateSerial(RokVyplaty - 1, MesicVyplaty, Date.DaysInMonth(RokVyplaty - 1, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                       & "        ) DTBL " _
                       , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                       & "    SUM(isnull(Obrat,0.0)) as cid " _
                       & "FROM " _
                       & "    (SELECT " _
                       & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                       & "    FROM " _
                       & "        DOKLADY_Prijemky with (nolock) " _
                       & "        LEFT JOIN  " _
                       & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                       & "   WHERE " _
                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                       & "        Datum>='" & Format(DateSerial(RokVyplaty, 1, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                       & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                       & "        ) DTBL " _
                       , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Whole calendar years RokVyplaty-2 and RokVyplaty-1; MesicVyplaty and the payout year
            ' itself play no part. For a 2024 payout that is 2022 against 2023.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaRokyCele
                RST.Open("SELECT " _
                                       & "    SUM(isnull(Obrat,0.0)) as cid " _
                                       & "FROM " _
                                       & "    (SELECT " _
                                       & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                                       & "    FROM " _
                                       & "        DOKLADY_Prijemky with (nolock) " _
                                       & "        LEFT JOIN  " _
                                       & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                       & "   WHERE " _
                                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                       & "        Year(Datum)=" & RokVyplaty - 2 & ") DTBL " _
                                       , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                                & "    SUM(isnull(Obrat,0.0)) as cid " _
                                & "FROM " _
                                & "    (SELECT " _
                                & "        isnull(Cena_Celkem_PoSleve,0.0) as Obrat " _
                                & "    FROM " _
                                & "        DOKLADY_Prijemky with (nolock) " _
                                & "        LEFT JOIN  " _
                                & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                & "   WHERE " _
                                & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                & "        Year(Datum)=" & RokVyplaty - 1 & ") DTBL " _
                                , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
        End Select

        ' Narust: Aktualni must lie strictly between Predesla raised by ProcentoOd percent and
        ' Predesla raised by ProcentoDo percent. With Predesla 1000, Od 10 and Do 20 the bounds
        ' are 1100 and 1200, so 1150 is True and exactly 1100 or 1200 is False. When Predesla is 0
        ' both bounds are 0, so the result is False.
        Select Case Smer
            Case Enums.SmerObratuZisku.Narust
                If Aktualni > Predesla + (Predesla / 100 * ProcentoOd) And Aktualni < Predesla + (Predesla / 100 * ProcentoDo) Then AplikacePodminkaNarustObratu = True Else AplikacePodminkaNarustObratu = False
            ' Pokles: the roles swap, and the percentages are taken of the current total. Predesla
            ' must lie strictly between Aktualni plus Od percent and Aktualni plus Do percent.
            ' With Aktualni 1000, Od 10 and Do 20, a Predesla of 1150 gives True. A Smer other
            ' than these two leaves the function's default False.
            Case Enums.SmerObratuZisku.Pokles
                If Predesla > Aktualni + (Aktualni / 100 * ProcentoOd) And Predesla < Aktualni + (Aktualni / 100 * ProcentoDo) Then AplikacePodminkaNarustObratu = True Else AplikacePodminkaNarustObratu = False
        End Select


    End Function
    ''' <summary>
    ''' Same periods, date bounds and band test as AplikacePodminkaNarustObratu, but the two totals
    ''' are sums of profit per item instead of turnover. As there, no seller filter applies, and an
    ''' unlisted IDPromenna compares 0 with 0 and returns False.
    ''' </summary>
    Public Function AplikacePodminkaNarustZisku(ByVal IDPromenna As Enums.ObdobiNarustuObratuZisku, ByVal Smer As Enums.SmerObratuZisku, ByVal ProcentoOd As Double, ByVal ProcentoDo As Double, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Boolean
        Dim RST As ADODB.Recordset
        Dim Predesla, Aktualni As Double

        RST = New ADODB.Recordset
        Predesla = 0
        Aktualni = 0
        Select Case IDPromenna
            Case Enums.ObdobiNarustuObratuZisku.PosledniCelyMesic_StejnyMesicPredchoziRok
                ' Profit per item is the discounted line total minus Cena_MJ_Nakupni times
                ' Mnozstvi_Vydej, for example 1000 − 600 × 1 = 400. If Mnozstvi_Vydej is Null the
                ' whole expression is Null, and the outer isnull counts that line as 0, not as its
                ' price. Invoices without items also count 0.
                RST.Open("SELECT " _
                         & "    SUM(isnull(zisk,0.0)) as cid " _
                         & "FROM " _
                         & "    (SELECT " _
                         & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                         & "    FROM " _
                         & "        DOKLADY_Prijemky with (nolock) " _
                         & "        LEFT JOIN  " _
                         & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                         & "    WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                         & "        Month(Datum)=" & MesicVyplaty & " AND " _
                         & "        Year(Datum)=" & RokVyplaty - 1 & ") DTBL " _
                         , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                                        & "    SUM(isnull(zisk,0.0)) as cid " _
                                        & "FROM " _
                                        & "    (SELECT " _
                                        & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                                        & "    FROM " _
                                        & "        DOKLADY_Prijemky with (nolock) " _
                                        & "        LEFT JOIN  " _
                                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                        & "    WHERE " _
                                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                        & "        Month(Datum)=" & MesicVyplaty & " AND " _
                                        & "        Year(Datum)=" & RokVyplaty & ") DTBL " _
                                        , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Three months ending with the payout month in both years; for April 2024 that is
            ' 1.2.2024–30.4.2024 against 1.2.2023–30.4.2023.
            Case Enums.ObdobiNarustuObratuZisku.PosledniCelyKvartal_StejnyKvartalPredchoziRok
                RST.Open("SELECT " _
                        & "    SUM(isnull(zisk,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty - 1, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty - 1, MesicVyplaty, Date.DaysInMonth(RokVyplaty - 1, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                        & "    SUM(isnull(zisk,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Previous month against the payout month; for January 2024, DateSerial(2024, 0, 1)
            ' makes the earlier span 1.12.2023–31.12.2023.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaMesice
                RST.Open("SELECT " _
                         & "    SUM(isnull(zisk,0.0)) as cid " _
                         & "FROM " _
                         & "    (SELECT " _
                         & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                         & "    FROM " _
                         & "        DOKLADY_Prijemky with (nolock) " _
                         & "        LEFT JOIN  " _
                         & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                         & "   WHERE " _
                         & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                         & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 1, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                         & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, 0), "dd.MM.yyyy") & " 23:59:59'" _
                         & "        ) DTBL " _
                         , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                         & "    SUM(isnull(zisk,0.0)) as cid " _
                         & "FROM " _
                         & "    (SELECT " _
                         & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                         & "    FROM " _
                         & "        DOKLADY_Prijemky with (nolock) " _
                         & "        LEFT JOIN  " _
                         & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                         & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                         & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                         & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                         & "        ) DTBL " _
                         , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Two back-to-back three-month blocks; for March 2024 the earlier block is
            ' DateSerial(2024, -2, 1) to DateSerial(2024, 1, 0), which is 1.10.2023–31.12.2023,
            ' and the later one 1.1.2024–31.3.2024.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaKvartaly
                RST.Open("SELECT " _
                        & "    SUM(isnull(zisk,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 5, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 0), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                        & "    SUM(isnull(zisk,0.0)) as cid " _
                        & "FROM " _
                        & "    (SELECT " _
                        & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                        & "    FROM " _
                        & "        DOKLADY_Prijemky with (nolock) " _
                        & "        LEFT JOIN  " _
                        & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                        & "   WHERE " _
                        & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                        & "        ) DTBL " _
                        , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Year to date up to the end of MesicVyplaty, in the previous year and in the payout
            ' year.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaRoky
                RST.Open("SELECT " _
                       & "    SUM(isnull(zisk,0.0)) as cid " _
                       & "FROM " _
                       & "    (SELECT " _
                       & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                       & "    FROM " _
                       & "        DOKLADY_Prijemky with (nolock) " _
                       & "        LEFT JOIN  " _
                       & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                       & "   WHERE " _
                      & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                       & "        Datum>='" & Format(DateSerial(RokVyplaty - 1, 1, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                       & "        Datum<='" & Format(DateSerial(RokVyplaty - 1, MesicVyplaty, Date.DaysInMonth(RokVyplaty - 1, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                       & "        ) DTBL " _
                       , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                       & "    SUM(isnull(zisk,0.0)) as cid " _
                       & "FROM " _
                       & "    (SELECT " _
                       & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                       & "    FROM " _
                       & "        DOKLADY_Prijemky with (nolock) " _
                       & "        LEFT JOIN  " _
                       & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                       & "   WHERE " _
                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                       & "        Datum>='" & Format(DateSerial(RokVyplaty, 1, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                       & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                       & "        ) DTBL " _
                       , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
            ' Whole calendar years RokVyplaty-2 against RokVyplaty-1.
            Case Enums.ObdobiNarustuObratuZisku.PosledniDvaRokyCele
                RST.Open("SELECT " _
                                       & "    SUM(isnull(zisk,0.0)) as cid " _
                                       & "FROM " _
                                       & "    (SELECT " _
                                       & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                                       & "    FROM " _
                                       & "        DOKLADY_Prijemky with (nolock) " _
                                       & "        LEFT JOIN  " _
                                       & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                       & "   WHERE " _
                                       & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                       & "        Year(Datum)=" & RokVyplaty - 2 & ") DTBL " _
                                       , ADO, 2, 1)
                If RST.EOF <> True Then Predesla = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
                RST.Open("SELECT " _
                                & "    SUM(isnull(zisk,0.0)) as cid " _
                                & "FROM " _
                                & "    (SELECT " _
                                & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                                & "    FROM " _
                                & "        DOKLADY_Prijemky with (nolock) " _
                                & "        LEFT JOIN  " _
                                & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                & "   WHERE " _
                                & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                & "        Year(Datum)=" & RokVyplaty - 1 & ") DTBL " _
                                , ADO, 2, 1)
                If RST.EOF <> True Then Aktualni = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                RST.Close()
        End Select

        Select Case Smer
            Case Enums.SmerObratuZisku.Narust
                ' Profit can be negative, and the band then flips. With Predesla −100, Od 10 and
                ' Do 20 the bounds are −110 and −120. No Aktualni is both above −110 and below
                ' −120, so the result is False.
                If Aktualni > Predesla + (Predesla / 100 * ProcentoOd) And Aktualni < Predesla + (Predesla / 100 * ProcentoDo) Then AplikacePodminkaNarustZisku = True Else AplikacePodminkaNarustZisku = False
            Case Enums.SmerObratuZisku.Pokles
                ' Same test shape as the Pokles turnover check, with percentages taken of the
                ' later period's profit.
                If Predesla > Aktualni + (Aktualni / 100 * ProcentoOd) And Predesla < Aktualni + (Aktualni / 100 * ProcentoDo) Then AplikacePodminkaNarustZisku = True Else AplikacePodminkaNarustZisku = False
        End Select


    End Function

    ''' <summary>
    ''' Tells whether the time from the employment's Vznik to the last day of the payout month
    ''' reaches the limit built from DobaDny, DobaMesice and DobaRoky. Minimum gives True when the
    ''' days reach the limit; Maximum gives True when they stay below it. A missing employment row
    ''' gives False, and so does any TypLimitu other than the two handled.
    ''' </summary>
    Public Function AplikacePodminkaOdpracovanaDoba(ByVal IDOsoba As Integer, ByVal IDPracPomer As Integer, ByVal DobaDny As Integer, ByVal DobaMesice As Integer, ByVal DobaRoky As Integer, ByVal TypLimitu As Enums.TypyLimitu, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Boolean
        Dim RST As ADODB.Recordset
        Dim DnyOdpracovane, DnyPozadovane As Integer

        RST = New ADODB.Recordset
        RST.Open("SELECT * FROM PERSONALISTIKA_PracovniPomer WHERE ID=" & IDPracPomer, ADO, 2, 1)
        If RST.EOF <> True Then
            Dim Datum, DatumHledane As Date
            ' Vznik is read as text, with Null turned into an empty string, and parsed by
            ' mdDateTime.DateTimeFromString.
            Datum = Core.DateTime.mdDateTime.DateTimeFromString(RST.Fields("Vznik").Value & "")
            ' Last day of the payout month; for February 2024 that is 29.2.2024.
            DatumHledane = DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty))
            ' Days counted are the FinishedDays that mdDateTime.DaysBetweenDate returns for the
            ' start date and that month end.
            DnyOdpracovane = Core.DateTime.mdDateTime.DaysBetweenDate(Datum, DatumHledane).FinishedDays
            ' DnyPozadovane starts at the Integer default 0 and collects days, then months counted
            ' as 30.41 days, then years counted as 365 days, each step stored back into an
            ' Integer. Six months come to about 182 days and one year to 365.
            DnyPozadovane = DnyPozadovane + DobaDny
            DnyPozadovane = DnyPozadovane + Val(DobaMesice * 30.41)
            DnyPozadovane = DnyPozadovane + Val(DobaRoky * 365)
            Select Case TypLimitu
                Case Enums.TypyLimitu.Minimum
                    ' Both branches use the same >= test, so at exactly the limit Minimum is True
                    ' and Maximum is False. Example: a limit of 547 days and 600 days since Vznik
                    ' gives Minimum True and Maximum False.
                    If DnyOdpracovane >= DnyPozadovane Then AplikacePodminkaOdpracovanaDoba = True Else AplikacePodminkaOdpracovanaDoba = False
                Case Enums.TypyLimitu.Maximum
                    If DnyOdpracovane >= DnyPozadovane Then AplikacePodminkaOdpracovanaDoba = False Else AplikacePodminkaOdpracovanaDoba = True
            End Select
        Else
            ' Without an employment row with that ID, the result is False for both limit types.
            AplikacePodminkaOdpracovanaDoba = False
        End If
        RST.Close()
        RST = Nothing

    End Function

    ''' <summary>
    ''' Returns one figure chosen by IDPromenna for the payout month: turnover, invoice count, item
    ''' count, pieces or profit, over the month, the three months ending with it, or the twelve
    ''' months ending with it. Each case runs one aggregate over issued invoices and converts cid
    ''' with cSysnum. An IDPromenna with no case returns 0. After an error reported through
    ''' RaiseErr, the return value is whatever had been set before the error.
    ''' </summary>
    Public Function GetPromenna(ByVal IDPromenna As Enums.PromenneVypoctu, ByVal IDOsoba As Integer, ByVal IDPolozka As Integer, ByVal RokVyplaty As Integer, ByVal MesicVyplaty As Integer) As Double
        Try
            Dim RST As ADODB.Recordset
            Dim Datum As Date
            RST = New ADODB.Recordset
            Datum = DateSerial(RokVyplaty, MesicVyplaty, 1)

            Select Case IDPromenna
                Case Enums.PromenneVypoctu.ObratZaMesic
                    ' Seller's monthly turnover: discounted totals of items whose ID_Prodejce is
                    ' IDOsoba, on issued invoices with a positive ID_Doklad. The filter on a
                    ' DOKLADY_Polozky column drops invoices with no items, so the LEFT JOIN acts
                    ' as an inner join. The inner SUM has no GROUP BY and returns one row; the
                    ' outer SUM with isnull turns a Null total into 0.0 on the server.
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                    & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                    & "   DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                    & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                    & "        Month(Datum)=" & MesicVyplaty & " AND " _
                    & "        Year(Datum)=" & RokVyplaty & " AND " _
                    & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & ") DTBL " _
                    , ADO, 2, 1)
                    ' The aggregate returns a row even when nothing matches, so the Else branch
                    ' here and in the cases below is only a guard.
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Same month and invoice filters as above without the seller condition, so the
                ' figure is the same for every IDOsoba.
                Case Enums.PromenneVypoctu.ObratZaMesic_Celkovy
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                                   & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                                   & "   DOKLADY_Prijemky with (nolock) " _
                                   & "        LEFT JOIN " _
                                   & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                                   & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                                   & "        Month(Datum)=" & MesicVyplaty & " AND " _
                                   & "        Year(Datum)=" & RokVyplaty & " " _
                                   & "        ) DTBL " _
                                   , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing

                ' Turnover of invoices whose ID_Dodavatel contact in SYSTEM_Kontakty has
                ' ID_Vlastnik equal to IDOsoba, whoever the seller on the items is. Filtering on
                ' the contact makes invoices without a matching contact drop out despite the LEFT
                ' JOIN.
                Case Enums.PromenneVypoctu.ObratZaMesic_VlastniPartneri
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                   & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                   & "   DOKLADY_Prijemky with (nolock) " _
                   & "        LEFT JOIN " _
                   & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                   & "        LEFT JOIN " _
                   & "        SYSTEM_Kontakty ON DOKLADY_Prijemky.ID_Dodavatel = SYSTEM_Kontakty.ID WHERE " _
                   & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                   & "        Month(Datum)=" & MesicVyplaty & " AND " _
                   & "        Year(Datum)=" & RokVyplaty & " AND " _
                   & "        SYSTEM_Kontakty.ID_Vlastnik=" & IDOsoba & ") DTBL " _
                   , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing

                ' Three months ending with the payout month. For February 2024 the start is
                ' DateSerial(2024, 0, 1), which is 1.12.2023, and the end is 29.2.2024.
                Case Enums.PromenneVypoctu.ObratZaKvartal
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                    & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                    & "    DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                    & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                    & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                    & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                    & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & ") DTBL " _
                    , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Same three-month span and invoice filters as the seller's quarter, without any
                ' seller condition.
                Case Enums.PromenneVypoctu.ObratZaKvartal_Celkovy
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                    & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                    & "    DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                    & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                    & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                    & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                    & "        ) DTBL " _
                    , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Three-month span applied to invoices whose contact has ID_Vlastnik equal to
                ' IDOsoba.
                Case Enums.PromenneVypoctu.ObratZaKvartal_VlastniPartneri
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                                        & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                                        & "   DOKLADY_Prijemky with (nolock) " _
                                        & "        LEFT JOIN " _
                                        & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                                        & "        LEFT JOIN " _
                                        & "        SYSTEM_Kontakty ON DOKLADY_Prijemky.ID_Dodavatel = SYSTEM_Kontakty.ID WHERE " _
                                        & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                                        & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                                        & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                                        & "        SYSTEM_Kontakty.ID_Vlastnik=" & IDOsoba & ") DTBL " _
                                        , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing

                ' Twelve months ending with the payout month, starting at MesicVyplaty-11. For
                ' March 2024, DateSerial(2024, -8, 1) gives 1.4.2023, so the span is
                ' 1.4.2023–31.3.2024 rather than the calendar year.
                Case Enums.PromenneVypoctu.ObratZaRok
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                    & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                    & "   DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                    & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                    & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                    & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                    & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & ") DTBL " _
                    , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Rolling twelve months for all sellers.
                Case Enums.PromenneVypoctu.ObratZaRok_Celkovy
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                    & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                    & "   DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                    & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                    & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                    & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                    & "        ) DTBL " _
                    , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Rolling twelve months for invoices whose contact has ID_Vlastnik equal to
                ' IDOsoba.
                Case Enums.PromenneVypoctu.ObratZaRok_VlastniPartneri
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                    & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                    & "   DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                    & "        LEFT JOIN " _
                    & "        SYSTEM_Kontakty ON DOKLADY_Prijemky.ID_Dodavatel = SYSTEM_Kontakty.ID WHERE " _
                    & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                    & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                    & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                    & "        SYSTEM_Kontakty.ID_Vlastnik=" & IDOsoba & ") DTBL " _
                    , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing

                ' Counts issued invoices that carry at least one item sold by IDOsoba in the
                ' month. The inner query groups by invoice ID, so an invoice with five of the
                ' seller's items counts once. Unlike the turnover cases, there is no ID_Doklad
                ' condition here.
                Case Enums.PromenneVypoctu.ObjednavkyPocetZaMesic_Zamestnanec
                    RST.Open("SELECT count" & "(ID) as cid FROM " _
                                                  & "  (SELECT DOKLADY_Prijemky.ID FROM " _
                                                  & "   DOKLADY_Prijemky with (nolock) " _
                                                  & "        LEFT JOIN " _
                                                  & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                                                  & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                                  & "        Month(Datum)=" & MesicVyplaty & " AND " _
                                                  & "        Year(Datum)=" & RokVyplaty & " AND " _
                                                  & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & " GROUP BY DOKLADY_Prijemky.ID) DTBL " _
                                                  , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Same invoice count over the three months ending with the payout month.
                Case Enums.PromenneVypoctu.ObjednavkyPocetZaKvartal_Zamestnanec
                    RST.Open("SELECT count" & "(ID) as cid FROM " _
                     & "  (SELECT DOKLADY_Prijemky.ID FROM " _
                     & "   DOKLADY_Prijemky with (nolock) " _
                     & "        LEFT JOIN " _
                     & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                     & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                     & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                     & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                     & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & " GROUP BY DOKLADY_Prijemky.ID) DTBL " _
                     , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Same invoice count over the twelve months ending with the payout month.
                Case Enums.PromenneVypoctu.ObjednavkyPocetZaRok_Zamestnanec
                    RST.Open("SELECT count" & "(ID) as cid FROM " _
                    & "  (SELECT DOKLADY_Prijemky.ID FROM " _
                    & "   DOKLADY_Prijemky with (nolock) " _
                    & "        LEFT JOIN " _
                    & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                    & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                    & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                    & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                    & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & " GROUP BY DOKLADY_Prijemky.ID) DTBL " _
                    , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")
                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Counts the seller's item rows instead of invoices. Grouping by item ID leaves
                ' one row per item, so the five-item invoice from the invoice count adds 5 here.
                Case Enums.PromenneVypoctu.ObjednavkyPocetPolozekZaMesic_Zamestnanec
                    RST.Open("SELECT count" & "(ID) as cid FROM " _
                                              & "  (SELECT DOKLADY_Polozky.ID FROM " _
                                              & "   DOKLADY_Prijemky with (nolock) " _
                                              & "        LEFT JOIN " _
                                              & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                                              & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                                              & "        Month(Datum)=" & MesicVyplaty & " AND " _
                                              & "        Year(Datum)=" & RokVyplaty & " AND " _
                                              & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & " GROUP BY DOKLADY_Polozky.ID) DTBL " _
                                              , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Item count over the three months ending with the payout month.
                Case Enums.PromenneVypoctu.ObjednavkyPocetPolozekZaKvartal_Zamestnanec
                    RST.Open("SELECT count" & "(ID) as cid FROM " _
                     & "  (SELECT DOKLADY_Polozky.ID FROM " _
                     & "   DOKLADY_Prijemky with (nolock) " _
                     & "        LEFT JOIN " _
                     & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                     & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                     & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                     & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                     & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & " GROUP BY DOKLADY_Polozky.ID) DTBL " _
                     , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Item count over the rolling twelve months.
                Case Enums.PromenneVypoctu.ObjednavkyPocetPolozekZaRok_Zamestnanec
                    RST.Open("SELECT count" & "(ID) as cid FROM " _
                               & "  (SELECT DOKLADY_Polozky.ID FROM " _
                               & "   DOKLADY_Prijemky with (nolock) " _
                               & "        LEFT JOIN " _
                               & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                               & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                               & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                               & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                               & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & " GROUP BY DOKLADY_Polozky.ID) DTBL " _
                               , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Sums Mnozstvi over the seller's items in the month, so a line of 3 pieces and a
                ' line of 2 give 5. A Null quantity counts as 0.
                Case Enums.PromenneVypoctu.ObjednavkyPocetKusuZaMesic_Zamestnanec
                    RST.Open("SELECT SUM(isnull(Mnozstvi,0.0)) as cid FROM " _
                      & "  (SELECT Mnozstvi FROM " _
                      & "   DOKLADY_Prijemky with (nolock) " _
                      & "        LEFT JOIN " _
                      & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                     & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                      & "        Month(Datum)=" & MesicVyplaty & " AND " _
                      & "        Year(Datum)=" & RokVyplaty & " AND " _
                      & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & ") DTBL " _
                      , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Piece total over the three months ending with the payout month.
                Case Enums.PromenneVypoctu.ObjednavkyPocetKusuZaKvartal_Zamestnanec
                    RST.Open("SELECT SUM(isnull(Mnozstvi,0.0)) as cid FROM " _
                          & "  (SELECT Mnozstvi FROM " _
                          & "   DOKLADY_Prijemky with (nolock) " _
                          & "        LEFT JOIN " _
                          & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                         & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                          & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                          & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                          & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & ") DTBL " _
                          , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Piece total over the rolling twelve months.
                Case Enums.PromenneVypoctu.ObjednavkyPocetKusuZaRok_Zamestnanec
                    RST.Open("SELECT SUM(isnull(Mnozstvi,0.0)) as cid FROM " _
                          & "  (SELECT Mnozstvi FROM " _
                          & "   DOKLADY_Prijemky with (nolock) " _
                          & "        LEFT JOIN " _
                          & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                          & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                          & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                          & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59' AND " _
                          & "        DOKLADY_Polozky.ID_Prodejce=" & IDOsoba & ") DTBL " _
                          , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing

                ' Profit for all sellers in the month, per item the discounted total minus
                ' Cena_MJ_Nakupni times Mnozstvi_Vydej. A line with a Null Mnozstvi_Vydej adds 0.
                ' There is no ID_Doklad or seller condition.
                Case Enums.PromenneVypoctu.ZiskZaMesic_Celkovy
                    RST.Open("SELECT " _
                             & "    SUM(isnull(zisk,0.0)) as cid " _
                             & "FROM " _
                             & "    (SELECT " _
                             & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                             & "    FROM " _
                             & "        DOKLADY_Prijemky with (nolock) " _
                             & "        LEFT JOIN  " _
                             & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                             & "    WHERE " _
                             & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                             & "        Month(Datum)=" & MesicVyplaty & " AND " _
                             & "        Year(Datum)=" & RokVyplaty & "" _
                             & "        ) DTBL " _
                             , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Profit for all sellers over the three months ending with the payout month.
                Case Enums.PromenneVypoctu.ZiskZaKvartal_Celkovy
                    RST.Open("SELECT " _
                            & "    SUM(isnull(zisk,0.0)) as cid " _
                            & "FROM " _
                            & "    (SELECT " _
                            & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                            & "    FROM " _
                            & "        DOKLADY_Prijemky with (nolock) " _
                            & "        LEFT JOIN  " _
                            & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                            & "   WHERE " _
                            & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                            & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 2, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                            & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                            & "        ) DTBL " _
                            , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
                ' Profit for all sellers over the twelve months ending with the payout month.
                Case Enums.PromenneVypoctu.ZiskZaRok_Celkovy
                    RST.Open("SELECT " _
                            & "    SUM(isnull(zisk,0.0)) as cid " _
                            & "FROM " _
                            & "    (SELECT " _
                            & "        isnull(Cena_Celkem_PoSleve,0.0) - (isnull(Cena_MJ_Nakupni,0.0) * Mnozstvi_Vydej) as Zisk " _
                            & "    FROM " _
                            & "        DOKLADY_Prijemky with (nolock) " _
                            & "        LEFT JOIN  " _
                            & "       DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " _
                            & "   WHERE " _
                            & "        DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND " _
                            & "        Datum>='" & Format(DateSerial(RokVyplaty, MesicVyplaty - 11, 1), "dd.MM.yyyy") & " 00:00:01' AND " _
                            & "        Datum<='" & Format(DateSerial(RokVyplaty, MesicVyplaty, Date.DaysInMonth(RokVyplaty, MesicVyplaty)), "dd.MM.yyyy") & " 23:59:59'" _
                            & "        ) DTBL " _
                            , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing


                ' Monthly turnover filtered like ObratZaMesic, except that the seller condition is
                ' the fixed ID_Prodejce value -55 instead of IDOsoba. IDOsoba does not change the
                ' result of this case.
                Case Enums.PromenneVypoctu.ObratZaMesic_Eshop
                    RST.Open("SELECT SUM(isnull(Cena_Celkem_PoSleve,0.0)) as cid FROM " _
                     & "  (SELECT sum(DOKLADY_Polozky.Cena_Celkem_PoSleve) as Cena_Celkem_PoSleve FROM " _
                     & "   DOKLADY_Prijemky with (nolock) " _
                     & "        LEFT JOIN " _
                     & "        DOKLADY_Polozky with (nolock) ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID WHERE " _
                     & "         DOKLADY_Prijemky.ID_Typ=" & NETCore.DocumentsCore.HdDocumentsCommons.TypeHd.IssuedInvoice & " AND isnull(DOKLADY_Prijemky.ID_Doklad,-1)> 0 AND" _
                     & "        Month(Datum)=" & MesicVyplaty & " AND " _
                     & "        Year(Datum)=" & RokVyplaty & " AND " _
                     & "        DOKLADY_Polozky.ID_Prodejce=-55) DTBL " _
                     , ADO, 2, 1)
                    If RST.EOF <> True Then
                        GetPromenna = NETCore.Database.cSysnum(RST.Fields("cid").Value & "")

                    Else
                        GetPromenna = 0.0
                    End If
                    RST.Close()
                    RST = Nothing
            End Select
        Catch
            ' Reports the error with this method's name. A case that failed before its assignment
            ' leaves the function's default of 0.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Function

End Class
End Namespace
