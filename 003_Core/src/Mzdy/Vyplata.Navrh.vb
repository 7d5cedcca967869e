' The rest of class Mzdy.Vyplata (Mzdy/Vyplata.vb): the proposal for one employment that its other overload of
' NavrhnoutVyplatu forwards to. Used by the callers and from the item settings that
' Setting/ActiveXControls/EditForms/addMzdaPolozka stores in MZDY_CIS_Skupiny_Polozky.
Namespace Mzdy
Partial Public Class Vyplata

    ''' <summary>
    ''' Computes the pay proposal of one employment for a month. The base pay (ZakladniPlat of the employment) is
    ''' prorated by worked days; then each item of the wage group, in ID order, that falls into the month and whose
    ''' switched-on conditions all hold adds (Plus) or takes off (Minus) its amount:
    ''' type 1 a fixed amount; type 2 the source amount (base pay or the value after the items before it) times or
    ''' divided by a fixed coefficient; type 3 the amount the superior entered in MZDY_Hodnoty, kept within its
    ''' minimum and maximum; type 4 the same with the superior's coefficient; type 5 a calculation variable
    ''' (turnover, profit, orders) times or divided by a coefficient. Items marked Pomerovat are prorated by
    ''' DnyOdpracovane / DnyPracovni. HrubyPlat is the prorated base pay plus all applied items.
    ''' </summary>
    Public Function NavrhnoutVyplatu(ByVal IDNavrh As Integer, ByVal IDMzdovaSkupina As Integer, ByVal IDOsoba As Integer, ByVal IDPracPomer As Integer, ByVal VypMesic As Integer, ByVal VypRok As Integer, ByVal DnyPracovni As Integer, ByVal DnyOdpracovane As Integer) As NavrhMzdy
        Dim Navrh As New NavrhMzdy
        Navrh.IDNavrh = IDNavrh
        Navrh.IDOsoba = IDOsoba
        Navrh.IDPracPomer = IDPracPomer
        Navrh.Polozky = New Collection

        Dim Pomer As Double = 1.0
        If DnyPracovni > 0 Then Pomer = Math.Max(0, DnyOdpracovane) / DnyPracovni

        Dim RST As New ADODB.Recordset
        RST.Open("SELECT ZakladniPlat FROM PERSONALISTIKA_PracovniPomer WHERE ID=" & IDPracPomer, ADO, 2, 1)
        If RST.EOF = False Then Navrh.ZakladniPlat = NETCore.Database.cSysnum(RST.Fields("ZakladniPlat").Value & "")
        RST.Close()

        Dim Hodnota As Double = Math.Round(Navrh.ZakladniPlat * Pomer, 2)

        RST = New ADODB.Recordset
        RST.Open("SELECT * FROM MZDY_CIS_Skupiny_Polozky WHERE ID_Skupina=" & IDMzdovaSkupina & " ORDER BY ID", ADO, 1, 1)
        While RST.EOF = False
            Dim IDPolozka As Integer = CInt(Val(RST.Fields("ID").Value & ""))
            If PolozkaVObdobi(RST, VypMesic) AndAlso PodminkySplneny(RST, IDOsoba, IDPracPomer, VypRok, VypMesic) Then
                Dim Zaklad As Double = IIf(CInt(Val(RST.Fields("ID_Typ_2_ZdrojovaCastka").Value & "")) = Enums.ZdrojoveCastky.HodnotaPoPredchozimVypoctu, Hodnota, Navrh.ZakladniPlat)
                Dim Castka As Double = 0
                Dim Operator_ As Integer = Enums.OperatoryCastky.Plus
                Select Case CInt(Val(RST.Fields("ID_Typ").Value & ""))
                    Case Enums.TypyPolozkyMzdy.PevnaCastka
                        Castka = Cislo(RST, "ID_Typ_1_Castka")
                        Operator_ = CInt(Val(RST.Fields("ID_Typ_1_Operator").Value & ""))
                    Case Enums.TypyPolozkyMzdy.PevnyKoeficient
                        Castka = Koeficientem(Zaklad, Cislo(RST, "ID_Typ_2_Koeficient"), CInt(Val(RST.Fields("ID_Typ_2_Operator").Value & "")))
                    Case Enums.TypyPolozkyMzdy.PevnaCastka_Nadrizeny
                        Castka = VMezich(GetNadrizenyCastka(IDOsoba, IDPolozka, IDPracPomer, VypRok, VypMesic), Cislo(RST, "ID_Typ_3_MinCastka"), Cislo(RST, "ID_Typ_3_MaxCastka"))
                        Operator_ = CInt(Val(RST.Fields("ID_Typ_3_Operator").Value & ""))
                    Case Enums.TypyPolozkyMzdy.PevnyKoeficient_Nadrizeny
                        Zaklad = IIf(CInt(Val(RST.Fields("ID_Typ_4_ZdrojovaCastka").Value & "")) = Enums.ZdrojoveCastky.HodnotaPoPredchozimVypoctu, Hodnota, Navrh.ZakladniPlat)
                        Dim Koef As Double = VMezich(GetNadrizenyKoeficient(IDOsoba, IDPolozka, IDPracPomer, VypRok, VypMesic), Cislo(RST, "ID_Typ_4_MinKoeficient"), Cislo(RST, "ID_Typ_4_MaxKoeficient"))
                        Castka = Koeficientem(Zaklad, Koef, CInt(Val(RST.Fields("ID_Typ_4_Operator").Value & "")))
                    Case Enums.TypyPolozkyMzdy.CastkaDlePromenne
                        Dim Promenna As Double = GetPromenna(CInt(Val(RST.Fields("ID_Typ_5_Promenna").Value & "")), IDOsoba, IDPolozka, VypRok, VypMesic)
                        Castka = Koeficientem(Promenna, Cislo(RST, "ID_Typ_5_PromennaKoeficient"), CInt(Val(RST.Fields("ID_Typ_5_PromennaOperator").Value & "")))
                        Operator_ = CInt(Val(RST.Fields("ID_Typ_5_Operator").Value & ""))
                End Select
                If Operator_ = Enums.OperatoryCastky.Minus Then Castka = -Castka

                Dim Polozka As New PolozkaMzdy
                Polozka.Nazev = Trim(RST.Fields("Nazev").Value & "")
                Polozka.Popis = Trim(RST.Fields("Popis").Value & "")
                Polozka.CastkaCela = CDec(Math.Round(Castka, 2))
                If Val(RST.Fields("Pomerovat").Value & "") = 1 Then
                    Polozka.PomerovanoOdpracovanymiDny = PolozkaMzdyPomerovani.Pomerovat
                    Polozka.CastkaPomerna = CDec(Math.Round(Castka * Pomer, 2))
                Else
                    Polozka.PomerovanoOdpracovanymiDny = PolozkaMzdyPomerovani.Nepomerovat
                    Polozka.CastkaPomerna = Polozka.CastkaCela
                End If
                Polozka.TextPolozky = Polozka.Nazev & ": " & Format(Polozka.CastkaPomerna, "# ### ##0.00")
                Polozka.PodminkyPolozky = PopisPodminek(RST)
                Navrh.Polozky.Add(Polozka)
                Hodnota += CDbl(Polozka.CastkaPomerna)
            End If
            RST.MoveNext()
        End While
        RST.Close()
        RST = Nothing

        Navrh.HrubyPlat = Math.Round(Hodnota, 2)
        Return Navrh
    End Function

    ''' <summary>
    ''' Monthly items apply every month; quarterly items in the four months chosen for them; yearly items in their
    ''' one month.
    ''' </summary>
    Private Function PolozkaVObdobi(ByVal RST As ADODB.Recordset, ByVal Mesic As Integer) As Boolean
        Select Case CInt(Val(RST.Fields("ID_ObdobiVyplaty").Value & ""))
            Case Enums.ObdobiVyplaty.Kvartal
                For i As Integer = 1 To 4
                    If CInt(Val(RST.Fields("ID_ObdobiVyplaty_Q_Mesic" & i).Value & "")) = Mesic Then Return True
                Next
                Return False
            Case Enums.ObdobiVyplaty.Rok
                Return CInt(Val(RST.Fields("ID_ObdobiVyplaty_R_Mesic").Value & "")) = Mesic
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Every condition switched on for the item must hold: the seller's rank, turnover or profit growth within the
    ''' given percentages, and the length of employment.
    ''' </summary>
    Private Function PodminkySplneny(ByVal RST As ADODB.Recordset, ByVal IDOsoba As Integer, ByVal IDPracPomer As Integer, ByVal Rok As Integer, ByVal Mesic As Integer) As Boolean
        If Val(RST.Fields("Aplikace_Podminka").Value & "") = 1 Then
            If Not AplikacePodminka(CInt(Val(RST.Fields("Aplikace_Podminka_Promenna").Value & "")), IDOsoba, Rok, Mesic) Then Return False
        End If
        If Val(RST.Fields("Aplikace_NarustObratu").Value & "") = 1 Then
            If Not AplikacePodminkaNarustObratu(CInt(Val(RST.Fields("Aplikace_NarustObratu_Promenna").Value & "")), CInt(Val(RST.Fields("Aplikace_NarustObratu_Smer").Value & "")), Cislo(RST, "Aplikace_NarustObratu_Koeficient_Od"), Cislo(RST, "Aplikace_NarustObratu_Koeficient_Do"), Rok, Mesic) Then Return False
        End If
        If Val(RST.Fields("Aplikace_NarustZisku").Value & "") = 1 Then
            If Not AplikacePodminkaNarustZisku(CInt(Val(RST.Fields("Aplikace_NarustZisku_Promenna").Value & "")), CInt(Val(RST.Fields("Aplikace_NarustZisku_Smer").Value & "")), Cislo(RST, "Aplikace_NarustZisku_Koeficient_Od"), Cislo(RST, "Aplikace_NarustZisku_Koeficient_Do"), Rok, Mesic) Then Return False
        End If
        If Val(RST.Fields("Aplikace_OdpracovanaDoba").Value & "") = 1 Then
            If Not AplikacePodminkaOdpracovanaDoba(IDOsoba, IDPracPomer, CInt(Val(RST.Fields("Aplikace_OdpracovanaDoba_Dny").Value & "")), CInt(Val(RST.Fields("Aplikace_OdpracovanaDoba_Mesice").Value & "")), CInt(Val(RST.Fields("Aplikace_OdpracovanaDoba_Roky").Value & "")), CInt(Val(RST.Fields("Aplikace_OdpracovanaDoba_TypLimitu").Value & "")), Rok, Mesic) Then Return False
        End If
        Return True
    End Function

    Private Function PopisPodminek(ByVal RST As ADODB.Recordset) As String
        Dim Popis As New List(Of String)
        If Val(RST.Fields("Aplikace_Podminka").Value & "") = 1 Then Popis.Add("pořadí v obratu")
        If Val(RST.Fields("Aplikace_NarustObratu").Value & "") = 1 Then Popis.Add("nárůst obratu")
        If Val(RST.Fields("Aplikace_NarustZisku").Value & "") = 1 Then Popis.Add("nárůst zisku")
        If Val(RST.Fields("Aplikace_OdpracovanaDoba").Value & "") = 1 Then Popis.Add("odpracovaná doba")
        Return String.Join(", ", Popis.ToArray())
    End Function

    Private Shared Function Cislo(ByVal RST As ADODB.Recordset, ByVal Pole As String) As Double
        Return NETCore.Database.cSysnum(RST.Fields(Pole).Value & "")
    End Function

    ''' <summary>
    ''' Krat multiplies, Lomeno divides (a zero divisor gives 0).
    ''' </summary>
    Private Shared Function Koeficientem(ByVal Zaklad As Double, ByVal Koeficient As Double, ByVal Operator_ As Integer) As Double
        If Operator_ = Enums.OperatoryKoeficientu.Lomeno Then
            If Koeficient = 0 Then Return 0
            Return Zaklad / Koeficient
        End If
        Return Zaklad * Koeficient
    End Function

    ''' <summary>
    ''' Keeps the value within Min and Max; a Max of 0 or less means no upper limit.
    ''' </summary>
    Private Shared Function VMezich(ByVal Hodnota As Double, ByVal Min As Double, ByVal Max As Double) As Double
        If Hodnota < Min Then Hodnota = Min
        If Max > 0 AndAlso Hodnota > Max Then Hodnota = Max
        Return Hodnota
    End Function

End Class
End Namespace
