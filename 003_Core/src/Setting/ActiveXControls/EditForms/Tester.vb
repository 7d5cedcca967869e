' For every product that has rows in AUTOMAT, the code picks one matching row for the contact,
' Doprava, Stat and Castka, and acts on that row. Depending on its ID_Akce, it may write a
' one-unit line to DOKLADY_Polozky for the given ID_Doklad. AUTOMAT_AddAutomatickePolozky drives
' the loop over products, and internal_Automat_Vyhodnotit runs the ranked lookups. AddItem turns
' the chosen action into a unit price and sleva, and Add_PolozkaDokladu_Sluzba fills the line and
' its DPH amounts. The ID_Kontakt used for matching and pricing is read from TextBox1 at each step
' rather than passed in, so it must hold the intended number while the loop runs.
Imports Core.CurrentConnection
Imports ADODB
Imports Core.CoreOld
Imports Core.MdCore
Imports Core.NETCore
Imports Core.NETCore.Dopravy
Imports Core.NETCore.Database
Imports Core.NETCore.Produkty.Skupina
Imports Core.NETCore.UserInterface
Namespace Setting.ActiveXControls.EditForms
''' <summary>
''' A form: TextBox1 supplies the ID_Kontakt value both for rule matching and for the price lookups
''' in AddItem, and Val turns non-numeric text there into 0.
''' </summary>
Public Class Tester
    ''' <summary>
    ''' Fills cboDoprava, and CboStat sorted ascending by sort index, each with a localized leading
    ''' entry, and resets nm_CastkaOd to 0. The rule methods below do not read these controls; they
    ''' take Doprava, Stat and Castka as parameters.
    ''' </summary>
    Sub Nacist()
        NETCore.Dopravy.Doprava.ListOfDopravy(cboDoprava, -1, True, Translator.LocalizedStringByKey("<LS:1308#>"))
        df.CISELNIK_GetCiselnik(5, CboStat, 1, -1, True, Translator.LocalizedStringByKey("<LS:1309#>"), enums_CntrSortType.OrderBy_SortIndex, enums_CntrSortOrder.Order_Asc)
        nm_CastkaOd.Value = 0
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.Close()
    End Sub
    Sub Vyhodnotit()

    End Sub
    ''' <summary>
    ''' GROUP BY yields one row per distinct ID_Produkt, so each product is searched once and gets
    ''' at most one line per call, however many rules it has. Nothing here checks for lines already
    ''' on ID_Doklad, so a second call adds them again.
    ''' </summary>
    Sub AUTOMAT_AddAutomatickePolozky(ByVal ID_Doklad As Integer, ByVal ID_Doprava As Integer, ByVal ID_Stat As Integer, ByVal Castka As Double)
        Dim rs1 As New ADODB.Recordset
        rs1.Open("SELECT ID_Produkt from AUTOMAT group by ID_Produkt", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Do Until rs1.EOF
            ' Appending "" turns a Null field into an empty string, which Val reads as 0.
            ' Val(TextBox1.Text) is converted to the Integer parameter.
            internal_Automat_Vyhodnotit(ID_Doklad, Val(rs1.Fields("ID_Produkt").Value & ""), Val(TextBox1.Text), ID_Doprava, ID_Stat, Castka)
            rs1.MoveNext()
        Loop
        rs1.Close()
    End Sub

    ''' <summary>
    ''' Runs up to fourteen queries in fixed priority and stops at the first that returns a row,
    ''' passing that row's ID_Akce, RS_PevnaCena and RS_Sleva to AddItem. The first seven require
    ''' the exact ID_Kontakt; the last seven repeat the same order with ID_Kontakt=-1. A stored -1
    ''' in a column serves as the fallback for that criterion. If no query returns a row, nothing is
    ''' added.
    ''' </summary>
    Sub internal_Automat_Vyhodnotit(ByVal ID_Doklad As Integer, ByVal ID_Produkt As Integer, ByVal IDKontakt As Integer, ByVal ID_Doprava As Integer, ByVal ID_Stat As Integer, ByVal Castka As Double)
        Dim rs1 As New ADODB.Recordset
        ' Most specific step: exact Doprava and Stat, with Castka inside the inclusive range
        ' Pod_CastkaOd to Pod_CastkaDo.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                 "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                 "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                 "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                 "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Only the first returned row is used. The query has no ORDER BY, so when several rows
        ' match, which one wins depends on the database.
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        ' Second step: Doprava relaxed to rows stored with -1; Stat and the amount range still
        ' must match.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                    "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                    "           Pod_ID_Doprava=-1  AND " & _
                    "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                    "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                    "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        ' Third step: Stat relaxed to -1 instead, with the exact Doprava and the amount range
        ' still required.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                   "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                   "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                   "           Pod_ID_Stat=-1 AND " & _
                   "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                   "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        ' Fourth step: the constant bounds replace Castka, so the range is effectively ignored.
        ' For Castka 500, a rule with range 1000 to 2000 fails the earlier steps but passes here,
        ' because 1000<=10000000 and 2000>=-10000000. An exact Doprava and Stat rule therefore
        ' outranks the both -1 rule at the next step even when its amount does not fit.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                        "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                        "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                        "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                        "           Pod_CastkaOd<=10000000 AND " & _
                        "           Pod_CastkaDo>=-10000000 ", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        ' Fifth step: both Doprava and Stat at -1, but Castka must still lie in the range.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                    "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                    "           Pod_ID_Doprava=-1 AND " & _
                    "           Pod_ID_Stat=-1 AND " & _
                    "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                    "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        ' Sixth step: exact Doprava, Stat -1, any amount.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                  "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                  "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                  "           Pod_ID_Stat=-1 AND " & _
                  "           Pod_CastkaOd<=10000000 AND " & _
                  "           Pod_CastkaDo>=-10000000 ", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        ' Seventh step: Doprava -1, exact Stat, any amount. This ends the contact-specific half.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                 "           Pod_ID_Doprava=-1 AND " & _
                 "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                 "           Pod_CastkaOd<=10000000 AND " & _
                 "           Pod_CastkaDo>=-10000000 ", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        ' The same seven steps are repeated for ID_Kontakt=-1. Any contact-specific match, even an
        ' amount-free one, is therefore chosen before every general rule.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                 "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                 "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                 "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=-1  AND " & _
                 "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                 "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                 "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                 "           Pod_ID_Stat=-1 AND " & _
                 "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                 "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                 "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                 "           Pod_CastkaOd<=10000000 AND " & _
                 "           Pod_CastkaDo>=-10000000 ", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        ' Neither half has a step with Doprava and Stat both -1 and the amount ignored. Such a row
        ' is found only when Castka lies in its range.
        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=-1 AND " & _
                 "           Pod_ID_Stat=-1 AND " & _
                 "           Pod_CastkaOd<=" & cSQLnum(Castka) & " AND " & _
                 "           Pod_CastkaDo>=" & cSQLnum(Castka), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                 "           Pod_ID_Stat=-1 AND " & _
                 "           Pod_CastkaOd<=10000000 AND " & _
                 "           Pod_CastkaDo>=-10000000 ", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        rs1.Open("SELECT * from AUTOMAT WHERE " & _
                 "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                 "           Pod_ID_Doprava=-1 AND " & _
                 "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                 "           Pod_CastkaOd<=10000000 AND " & _
                 "           Pod_CastkaDo>=-10000000 ", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF = False Then
            AddItem(Val(rs1.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, cSysnum(rs1.Fields("RS_PevnaCena").Value & ""), cSysnum(rs1.Fields("RS_Sleva").Value & ""))
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()
    End Sub

    ''' <summary>
    ''' Converts the action into a unit price and percentage sleva, then writes one unit in the
    ''' product's base unit from PRODUKTY_GetIDMernaJednotka_Zakladni, with a localized note. There
    ''' is no Case Else, so any Akce value other than the three Zauctovat cases adds nothing,
    ''' exactly like Nezauctovat.
    ''' </summary>
    Sub AddItem(ByVal Akce As enums_AutomatickaPolozkaAkce, ByVal ID_Produkt As Integer, ByVal ID_Doklad As Integer, ByVal PevnaCena As Double, ByVal PevnaSleva As Double)
        Dim CenaMJ As Double 'cena za mnozstvi produktu 
        Dim sleva As Double 'sleva v procentech
        Select Case Akce
            Case enums_AutomatickaPolozkaAkce.Nezauctovat
                Exit Sub
            Case enums_AutomatickaPolozkaAkce.Zauctovat_CenazKarty
                ' Price comes from CenaProdejni for the contact in TextBox1; the rule's
                ' RS_PevnaCena and RS_Sleva are not used in this case.
                CenaMJ = NETCore.Ceny.Prodejni.Zakaznika.Cena(Val(TextBox1.Text), ID_Produkt).CenaProdejni
                sleva = 0
                Add_PolozkaDokladu_Sluzba(ID_Doklad, ID_Produkt, df.PRODUKTY_GetIDMernaJednotka_Zakladni(ID_Produkt), 1, Translator.LocalizedStringByKey("<LS:1310#>"), CenaMJ, sleva)
            Case enums_AutomatickaPolozkaAkce.Zauctovat_JinaCena
                ' The rule's RS_PevnaCena is taken as the unit price, and RS_Sleva is ignored.
                CenaMJ = PevnaCena
                sleva = 0
                Add_PolozkaDokladu_Sluzba(ID_Doklad, ID_Produkt, df.PRODUKTY_GetIDMernaJednotka_Zakladni(ID_Produkt), 1, Translator.LocalizedStringByKey("<LS:1310#>"), CenaMJ, sleva)
            Case enums_AutomatickaPolozkaAkce.Zauctovat_PridatSlevu
                ' Starts from CenaPultova rather than CenaProdejni. For example, 200 with sleva 15
                ' gives 200 - (200/100)*15 = 170. The reduced 170 becomes CenaMJ, and 15 is still
                ' passed on and stored as Sleva_Procenta.
                CenaMJ = NETCore.Ceny.Prodejni.Zakaznika.Cena(Val(TextBox1.Text), ID_Produkt).CenaPultova
                sleva = PevnaSleva
                CenaMJ = CenaMJ - ((CenaMJ / 100) * sleva)
                Add_PolozkaDokladu_Sluzba(ID_Doklad, ID_Produkt, df.PRODUKTY_GetIDMernaJednotka_Zakladni(ID_Produkt), 1, Translator.LocalizedStringByKey("<LS:1310#>"), CenaMJ, sleva)
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ListBox1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Fills the DOKLADY_Polozky row whose ID is returned by NewID and returns that ID. It returns
    ''' -1 when the SELECT finds no row or any step throws. ID_Prijemka, ID_DodaciList and
    ''' ID_SkladKarta are set to -1, and the three sklad/rounding flags to 0.
    ''' </summary>
    Function Add_PolozkaDokladu_Sluzba(ByVal ID_Doklad As Integer, ByVal ID_Produkt As Integer, ByVal ID_MJednotka As Integer, ByVal Mnozstvi As Double, ByVal Poznamka As String, ByVal CenaMJ As Double, ByVal Sleva As Double) As Integer
        Try
            Dim rs1 As New ADODB.Recordset
            ' Only a row already present with that ID is edited. The dynamic cursor with
            ' optimistic locking lets the fields be assigned and written back by Update.
            rs1.Open("SELECT * from DOKLADY_Polozky Where ID=" & NewID("DOKLADY_Polozky"), ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Dim DPH As Structure_DPH
            Dim DPHCeleCastk As Structure_DPH
            If rs1.EOF = False Then
                rs1.Fields("ID_Prijemka").Value = -1
                rs1.Fields("ID_Doklad").Value = ID_Doklad
                rs1.Fields("ID_DodaciList").Value = -1
                rs1.Fields("ID_Produkt").Value = ID_Produkt
                rs1.Fields("ID_SkladKarta").Value = -1
                rs1.Fields("ID_DruhPohybu").Value = enums_DruhPohybuZbozi.dp_ZakaznickyVydej
                rs1.Fields("ID_MJednotka").Value = ID_MJednotka
                ' DPHSazba(ID_Produkt) is evaluated twice, once for IDSazba and once for Sazba.
                rs1.Fields("ID_DPH").Value = Produkty.Skupina.DPHSazba(ID_Produkt).IDSazba
                rs1.Fields("DPHSazba").Value = Produkty.Skupina.DPHSazba(ID_Produkt).Sazba
                rs1.Fields("ID_Typ").Value = Doklady.Enums.TypPolozky.Sluzba
                rs1.Fields("Mnozstvi_Vydej").Value = Mnozstvi
                rs1.Fields("Cizi_Nazev").Value = ""
                rs1.Fields("Cizi_Kod").Value = ""
                ' Every unit price column gets the same CenaMJ, and every total is CenaMJ *
                ' Mnozstvi. Since AddItem always passes 1, a unit price of 170 also gives totals
                ' of 170.
                rs1.Fields("Cena_MJ_Pult").Value = CenaMJ
                rs1.Fields("Cena_MJ").Value = CenaMJ
                rs1.Fields("Cena_Celkem").Value = CenaMJ * Mnozstvi
                rs1.Fields("Cena_MJ_PoSleve").Value = CenaMJ
                rs1.Fields("Cena_Celkem_PoSleve").Value = CenaMJ * Mnozstvi
                ' The DPH amounts for the unit and for the whole total come from separate calls.
                ' Both use the rate just written to DPHSazba and the standard method, and only
                ' DPHCastka is stored.
                DPH = NUMERIC_DPH_Vypocet(CenaMJ, rs1.Fields("DPHSazba").Value, enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
                DPHCeleCastk = NUMERIC_DPH_Vypocet(CenaMJ * Mnozstvi, rs1.Fields("DPHSazba").Value, enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
                rs1.Fields("Cena_MJ_DPH").Value = DPH.DPHCastka
                rs1.Fields("Cena_Celkem_DPH").Value = DPHCeleCastk.DPHCastka
                rs1.Fields("Cena_MJ_Cizi").Value = CenaMJ
                rs1.Fields("Cena_Celkem_Cizi").Value = CenaMJ * Mnozstvi
                rs1.Fields("Sleva_Procenta").Value = Sleva
                rs1.Fields("Sleva_Castka").Value = (CenaMJ * Mnozstvi) - (CenaMJ * Mnozstvi)
                rs1.Fields("PrijmoutNaSklad").Value = 0
                rs1.Fields("PrijmutoNaSklad").Value = 0
                rs1.Fields("Je_Zaokrouhleni").Value = 0
                rs1.Update()
                ' The ID read back after Update is the function result; AddItem discards it.
                Add_PolozkaDokladu_Sluzba = rs1.Fields("ID").Value
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:1311#>"), MsgBoxStyle.Exclamation)
                Return -1
            End If
            rs1.Close()
        Catch
            ' Err.Description is appended to the localized message, and RaiseErr receives the
            ' current method. The function then returns -1 instead of letting the error reach the
            ' caller.
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:1312#>") & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
            Return -1
        End Try

    End Function
End Class
End Namespace
