' Used by their callers (hardware/FT4000Control, Setting sctlSetFT4000): the FT4000 module's
' settings of a workstation (module name, shown payment kinds, extra payment kinds PL6-PL10 with their
' currency) and its templates (sale and storno receipts, cash deposit and withdrawal, invoice payment),
' kept per workstation in FISKALNIMODUL_Navrh, and the filling of the templates' <tags>.
Imports System.Globalization
Imports System.Text
Imports Core.Printing.FiskalniModuly

Namespace hardware

    Public Class FT4000_NavrhBase

        ''' <summary>Text, RTF for the editor, and the widths every FT4000 template has.</summary>
        Public Class Design
            ''' <summary>
            ''' Header and footer are the parts every FT4000 template has. The derived design
            ''' classes add their own item-line or purpose fields.
            ''' </summary>
            Public Zahlavi_Text As String = ""
            Public Zahlavi_RTF As String = ""
            Public Zapati_Text As String = ""
            Public Zapati_RTF As String = ""
            ''' <summary>
            ''' Both defaults, 10 and False, equal the fallbacks LoadInto uses.
            ''' </summary>
            Public ZarovnavatCastkyNaPocetZnaku As Integer = 10
            ''' <summary>
            ''' When True, the filled templates are stripped of accents by DiakritikaPodleNastaveni
            ''' after every tag has been replaced.
            ''' </summary>
            Public OdstranitDiakritiku As Boolean = False
        End Class

        Public Shared Function KeyFor(ByVal Key As String, ByVal ComputerName As String) As String
            ' Delegates to the FM520 key builder, so both modules share the "KEY|COMPUTERNAME"
            ' form and treat a blank name as this workstation.
            Return FM520_ParagonNavrhBase.KeyFor(Key, ComputerName)
        End Function

        Protected Shared Function LoadInto(ByVal Key As String, ByVal d As Design, ByVal DefaultZahlavi As String, ByVal DefaultZapati As String) As Dictionary(Of String, String)
            ' Always loads this workstation's entry, since the computer name passed is "".
            Dim v = FiskalniNavrhStore.Load(KeyFor(Key, ""))
            d.Zahlavi_Text = FiskalniNavrhStore.GetText(v, "Zahlavi_Text", DefaultZahlavi)
            d.Zapati_Text = FiskalniNavrhStore.GetText(v, "Zapati_Text", DefaultZapati)
            ' The RTF fields are read after the texts, so a missing RTF defaults to the text just
            ' loaded, converted by TextToRtf.
            d.Zahlavi_RTF = FiskalniNavrhStore.GetText(v, "Zahlavi_RTF", FiskalniNavrhStore.TextToRtf(d.Zahlavi_Text))
            d.Zapati_RTF = FiskalniNavrhStore.GetText(v, "Zapati_RTF", FiskalniNavrhStore.TextToRtf(d.Zapati_Text))
            d.ZarovnavatCastkyNaPocetZnaku = FiskalniNavrhStore.GetInt(v, "ZarovnavatCastkyNaPocetZnaku", 10)
            d.OdstranitDiakritiku = FiskalniNavrhStore.GetBool(v, "OdstranitDiakritiku", False)
            ' The raw dictionary is returned so that derived loaders can read their own extra
            ' keys, such as the item line or purpose length, without loading again.
            Return v
        End Function

        ''' <summary>Widths below zero are refused (ArgumentException) before anything is written.</summary>
        Protected Shared Function Values(ByVal d As Design) As Dictionary(Of String, String)
            ' Checks come first, so a refused design throws before any caller reaches Save.
            If d Is Nothing Then Throw New ArgumentNullException("Navrh")
            If d.ZarovnavatCastkyNaPocetZnaku < 0 Then Throw New ArgumentException("Délky a počty v návrhu dokladu nesmí být záporné.")
            Dim v As New Dictionary(Of String, String)
            v("Zahlavi_Text") = d.Zahlavi_Text
            v("Zahlavi_RTF") = FiskalniNavrhStore.RtfForSave(d.Zahlavi_RTF, d.Zahlavi_Text)
            v("Zapati_Text") = d.Zapati_Text
            v("Zapati_RTF") = FiskalniNavrhStore.RtfForSave(d.Zapati_RTF, d.Zapati_Text)
            v("ZarovnavatCastkyNaPocetZnaku") = d.ZarovnavatCastkyNaPocetZnaku.ToString
            ' Booleans are stored as "1" or "0" and read back through GetBool.
            v("OdstranitDiakritiku") = If(d.OdstranitDiakritiku, "1", "0")
            Return v
        End Function

        ''' <summary>Czech letters without their accents (for modules that can't print them).</summary>
        Public Shared Function BezDiakritiky(ByVal Text As String) As String
            Dim sb As New StringBuilder
            ' FormD splits an accented letter into its base letter plus combining marks. The
            ' NonSpacingMark characters are skipped, and FormC recombines what is left. For
            ' example, "Účel" becomes "Ucel" and "Čipové" becomes "Cipove"; Nothing gives ""
            ' through the & "".
            For Each c As Char In (Text & "").Normalize(NormalizationForm.FormD)
                If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then sb.Append(c)
            Next
            Return sb.ToString.Normalize(NormalizationForm.FormC)
        End Function

        Protected Shared Function DiakritikaPodleNastaveni(ByVal Text As String, ByVal OdstranitDiakritiku As Boolean) As String
            ' Accents are removed only after the tags are filled, so they also disappear from
            ' inserted data such as names and addresses.
            If OdstranitDiakritiku Then Return BezDiakritiky(Text)
            Return Text
        End Function

        ''' <summary>Tags of a receipt (sale or storno).</summary>
        Protected Shared Function ParagonVariables(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal OdstranitDiakritiku As Boolean, ByVal paragon As ObsahDokladu_FT4000) As String
            Dim i = paragon.ParagonInfo
            ' The receipt tags are the FM520 ones, except that the totals are <CD_CelkemsDPH> and
            ' <CD_CelkembezDPH>. The whole result then passes through the accent setting.
            Dim s As String = If(Text, "")
            s = s.Replace("<CisloDokladu>", i.CisloDokladu & "")
            s = s.Replace("<Datum>", i.DatumVystaveni.ToString("dd.MM.yyyy"))
            s = s.Replace("<CD_CelkemsDPH>", FiskalniNavrhStore.Castka(i.CelkovaCastkasDPH, ZarovnatCastky))
            s = s.Replace("<CD_CelkembezDPH>", FiskalniNavrhStore.Castka(i.CelkovaCastkabezDPH, ZarovnatCastky))
            ' "<DPH>" cannot match inside the <D_x_...> tags, so replacing it before them leaves
            ' them intact.
            s = s.Replace("<DPH>", FiskalniNavrhStore.Castka(i.DPH, ZarovnatCastky))
            s = s.Replace("<Zaokrouhleni>", FiskalniNavrhStore.Castka(i.Zaokrouhleni, ZarovnatCastky))
            ' Nothing values become "" through the & "".
            s = s.Replace("<Doprava>", i.Doprava & "")
            s = s.Replace("<Vystavil>", i.Vystavil & "")
            s = s.Replace("<ODB_Nazev>", i.Odberatel.Nazev & "").Replace("<ODB_Ulice>", i.Odberatel.Ulice & "").Replace("<ODB_Mesto>", i.Odberatel.Mesto & "").Replace("<ODB_PCS>", i.Odberatel.PSC & "")
            s = s.Replace("<PRJ_Nazev>", i.Prijemce.Nazev & "").Replace("<PRJ_Ulice>", i.Prijemce.Ulice & "").Replace("<PRJ_Mesto>", i.Prijemce.Mesto & "").Replace("<PRJ_PSC>", i.Prijemce.PSC & "")
            Dim d = i.SouhrnDPH
            s = s.Replace("<D_O_Zaklad>", FiskalniNavrhStore.Castka(d.SazbaOsvobozena.ZakladDane, ZarovnatCastky)).Replace("<D_O_Dan>", FiskalniNavrhStore.Castka(d.SazbaOsvobozena.DPH, ZarovnatCastky)).Replace("<D_O_SDani>", FiskalniNavrhStore.Castka(d.SazbaOsvobozena.CenasDPH, ZarovnatCastky))
            s = s.Replace("<D_S_Zaklad>", FiskalniNavrhStore.Castka(d.SazbaSnizena.ZakladDane, ZarovnatCastky)).Replace("<D_S_Dan>", FiskalniNavrhStore.Castka(d.SazbaSnizena.DPH, ZarovnatCastky)).Replace("<D_S_SDani>", FiskalniNavrhStore.Castka(d.SazbaSnizena.CenasDPH, ZarovnatCastky))
            s = s.Replace("<D_Z_Zaklad>", FiskalniNavrhStore.Castka(d.SazbaZakladni.ZakladDane, ZarovnatCastky)).Replace("<D_Z_Dan>", FiskalniNavrhStore.Castka(d.SazbaZakladni.DPH, ZarovnatCastky)).Replace("<D_Z_SDani>", FiskalniNavrhStore.Castka(d.SazbaZakladni.CenasDPH, ZarovnatCastky))
            Return DiakritikaPodleNastaveni(s, OdstranitDiakritiku)
        End Function

        ''' <summary>Tags of one receipt line; the quantity is right-aligned to ZarovnatKusy characters.</summary>
        Protected Shared Function PolozkaVariables(ByVal Text As String, ByVal DelkaNazvu As Integer, ByVal ZarovnatCastky As Integer, ByVal polozka As PolozkaDokladu_FT4000, ByVal OdstranitDiakritiku As Boolean, ByVal ZarovnatKusy As Integer) As String
            Dim s As String = If(Text, "")
            s = s.Replace("<NazevPolozky>", FiskalniNavrhStore.Nazev(polozka.NazevPolozky, DelkaNazvu))
            s = s.Replace("<CP_MJbezDPH>", FiskalniNavrhStore.Castka(polozka.CenaMJbezDPH, ZarovnatCastky))
            s = s.Replace("<CP_MJsDPH>", FiskalniNavrhStore.Castka(polozka.CenaMJsDPH, ZarovnatCastky))
            s = s.Replace("<CP_CelkembezDPH>", FiskalniNavrhStore.Castka(polozka.CenaCelkembezDPH, ZarovnatCastky))
            ' The item total with tax uses the tag <Fiskal_CelkemsDPH>, while the unit prices and
            ' the total without tax use the CP_ prefix.
            s = s.Replace("<Fiskal_CelkemsDPH>", FiskalniNavrhStore.Castka(polozka.CenaCelkemsDPH, ZarovnatCastky))
            ' The quantity has up to three decimals and is left-padded with spaces to ZarovnatKusy
            ' characters. Math.Max turns a negative width into 0, for which PadLeft would
            ' otherwise throw. For example, with width 5, 2.5 gives "  2.5" and 12 gives "   12";
            ' a longer value is not cut.
            s = s.Replace("<PocetMJ>", polozka.Mnozstvi.ToString("0.###").PadLeft(Math.Max(0, ZarovnatKusy)))
            s = s.Replace("<MJ>", polozka.MJ & "")
            ' Accent removal covers the inserted item name as well as the template text.
            Return DiakritikaPodleNastaveni(s, OdstranitDiakritiku)
        End Function
    End Class

    Public Class FT4000_ParagonNavrh
        Inherits FT4000_NavrhBase
        Public Const NavrhKey As String = "FT4000_PARAGON"

        Public Class Paragon
            Inherits Design
            ''' <summary>
            ''' The item-line fields of the sale receipt. The storno class declares the same four
            ''' fields, and both load and save them through LoadPolozky and PolozkyValues.
            ''' </summary>
            Public Polozky_Text As String = ""
            Public Polozky_RTF As String = ""
            Public DelkaNazvuPolozky As Integer = 20
            ''' <summary>
            ''' 20 and 5 equal the fallbacks in LoadPolozky.
            ''' </summary>
            Public ZarovnavatKusyNaPocetZnaku As Integer = 5
        End Class

        ''' <summary>
        ''' Fills the ByRef fields from a dictionary that LoadInto has already loaded. Rtf is read
        ''' after Text, so its default is built from the item text just read.
        ''' </summary>
        Friend Shared Sub LoadPolozky(ByVal Key As String, ByVal v As Dictionary(Of String, String), ByRef Text As String, ByRef Rtf As String, ByRef DelkaNazvu As Integer, ByRef ZarovnatKusy As Integer)
            ' The default item line is the name, the padded quantity, the unit and the total with
            ' tax, followed by a line feed.
            Text = FiskalniNavrhStore.GetText(v, "Polozky_Text", "<NazevPolozky><PocetMJ> <MJ><Fiskal_CelkemsDPH><LF>")
            Rtf = FiskalniNavrhStore.GetText(v, "Polozky_RTF", FiskalniNavrhStore.TextToRtf(Text))
            DelkaNazvu = FiskalniNavrhStore.GetInt(v, "DelkaNazvuPolozky", 20)
            ZarovnatKusy = FiskalniNavrhStore.GetInt(v, "ZarovnavatKusyNaPocetZnaku", 5)
        End Sub

        Friend Shared Function PolozkyValues(ByVal d As Design, ByVal Text As String, ByVal Rtf As String, ByVal DelkaNazvu As Integer, ByVal ZarovnatKusy As Integer) As Dictionary(Of String, String)
            ' The item-line checks run before Values, which then checks the design and the amount
            ' width. Any failure throws before Save is reached.
            If (Text & "").Trim = "" Then Throw New ArgumentException("Návrh účtenky musí mít řádek položky.")
            If DelkaNazvu < 0 OrElse ZarovnatKusy < 0 Then Throw New ArgumentException("Délky a počty v návrhu dokladu nesmí být záporné.")
            ' Starts from the header, footer, width and accent values and adds the item keys to
            ' the same dictionary.
            Dim v = Values(d)
            v("Polozky_Text") = Text
            v("Polozky_RTF") = FiskalniNavrhStore.RtfForSave(Rtf, Text)
            v("DelkaNazvuPolozky") = DelkaNazvu.ToString
            v("ZarovnavatKusyNaPocetZnaku") = ZarovnatKusy.ToString
            Return v
        End Function

        Public Shared Function LoadParagonDesign() As Paragon
            Dim p As New Paragon
            ' Header and footer defaults for a sale receipt. LoadInto returns v so that the item
            ' fields are read from the same load.
            Dim v = LoadInto(NavrhKey, p, "PRODEJKA<LF>Doklad: <CisloDokladu><LF>Datum: <Datum><LF>", "Vystavil: <Vystavil><LF>")
            LoadPolozky(NavrhKey, v, p.Polozky_Text, p.Polozky_RTF, p.DelkaNazvuPolozky, p.ZarovnavatKusyNaPocetZnaku)
            Return p
        End Function

        Public Shared Sub SaveParagonDesign(ByVal Navrh As Paragon, Optional ByVal ComputerName As String = "")
            ' PolozkyValues validates and builds the whole dictionary; only then is it saved under
            ' "FT4000_PARAGON|<computer name>".
            FiskalniNavrhStore.Save(KeyFor(NavrhKey, ComputerName), PolozkyValues(Navrh, Navrh.Polozky_Text, Navrh.Polozky_RTF, Navrh.DelkaNazvuPolozky, Navrh.ZarovnavatKusyNaPocetZnaku))
        End Sub

        Public Shared Function ReplaceVariables(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal OdstranitDiakritiku As Boolean, ByVal paragon As ObsahDokladu_FT4000) As String
            ' The sale and storno classes wrap the same base functions, so both fill identical
            ' tags.
            Return ParagonVariables(Text, ZarovnatCastky, OdstranitDiakritiku, paragon)
        End Function

        Public Shared Function ReplaceVariablesPolozka(ByVal Text As String, ByVal DelkaNazvu As Integer, ByVal ZarovnatCastky As Integer, ByVal polozka As PolozkaDokladu_FT4000, ByVal OdstranitDiakritiku As Boolean, ByVal ZarovnatKusy As Integer) As String
            Return PolozkaVariables(Text, DelkaNazvu, ZarovnatCastky, polozka, OdstranitDiakritiku, ZarovnatKusy)
        End Function
    End Class

    Public Class FT4000_ParagonStornoNavrh
        Inherits FT4000_NavrhBase
        Public Const NavrhKey As String = "FT4000_PARAGON_STORNO"

        Public Class ParagonStorno
            Inherits Design
            Public Polozky_Text As String = ""
            Public Polozky_RTF As String = ""
            Public DelkaNazvuPolozky As Integer = 20
            Public ZarovnavatKusyNaPocetZnaku As Integer = 5
        End Class

        Public Shared Function LoadParagonDesign() As ParagonStorno
            Dim p As New ParagonStorno
            ' Same as the sale receipt except for the key and the default header title "STORNO
            ' PRODEJKY".
            Dim v = LoadInto(NavrhKey, p, "STORNO PRODEJKY<LF>Doklad: <CisloDokladu><LF>Datum: <Datum><LF>", "Vystavil: <Vystavil><LF>")
            FT4000_ParagonNavrh.LoadPolozky(NavrhKey, v, p.Polozky_Text, p.Polozky_RTF, p.DelkaNazvuPolozky, p.ZarovnavatKusyNaPocetZnaku)
            Return p
        End Function

        Public Shared Sub SaveParagonDesign(ByVal Navrh As ParagonStorno, Optional ByVal ComputerName As String = "")
            ' Reuses the sale receipt's item validation and dictionary building.
            FiskalniNavrhStore.Save(KeyFor(NavrhKey, ComputerName), FT4000_ParagonNavrh.PolozkyValues(Navrh, Navrh.Polozky_Text, Navrh.Polozky_RTF, Navrh.DelkaNazvuPolozky, Navrh.ZarovnavatKusyNaPocetZnaku))
        End Sub

        Public Shared Function ReplaceVariables(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal OdstranitDiakritiku As Boolean, ByVal paragon As ObsahDokladu_FT4000) As String
            Return ParagonVariables(Text, ZarovnatCastky, OdstranitDiakritiku, paragon)
        End Function

        Public Shared Function ReplaceVariablesPolozka(ByVal Text As String, ByVal DelkaNazvu As Integer, ByVal ZarovnatCastky As Integer, ByVal polozka As PolozkaDokladu_FT4000, ByVal OdstranitDiakritiku As Boolean, ByVal ZarovnatKusy As Integer) As String
            Return PolozkaVariables(Text, DelkaNazvu, ZarovnatCastky, polozka, OdstranitDiakritiku, ZarovnatKusy)
        End Function
    End Class

    ''' <summary>Templates of a cash deposit or withdrawal: the purpose (<Ucel>) is cut to DelkaNazvuUcelu.</summary>
    Public Class FT4000_PokladnaNavrhBase
        Inherits FT4000_NavrhBase

        Public Class PokladnaDesign
            Inherits Design
            ''' <summary>
            ''' The length handed to Nazev for the &lt;Ucel&gt; tag; 30 is also its load fallback.
            ''' </summary>
            Public DelkaNazvuUcelu As Integer = 30
        End Class

        Protected Shared Sub LoadPokladna(ByVal Key As String, ByVal d As PokladnaDesign, ByVal Nadpis As String)
            ' The default header is the title followed by the number, purpose and amount lines.
            ' Only Nadpis differs between deposit and withdrawal.
            Dim v = LoadInto(Key, d, Nadpis & "<LF>Doklad: <CisloDokladu><LF>Účel: <Ucel><LF>Částka: <Castka><LF>", "Vystavil: <Vystavil><LF>")
            d.DelkaNazvuUcelu = FiskalniNavrhStore.GetInt(v, "DelkaNazvuUcelu", 30)
        End Sub

        Protected Shared Sub SavePokladna(ByVal Key As String, ByVal d As PokladnaDesign, ByVal ComputerName As String)
            ' Checks run before Values and Save, so nothing is written for a refused design.
            If d Is Nothing Then Throw New ArgumentNullException("Navrh")
            If d.DelkaNazvuUcelu < 0 Then Throw New ArgumentException("Délky a počty v návrhu dokladu nesmí být záporné.")
            Dim v = Values(d)
            v("DelkaNazvuUcelu") = d.DelkaNazvuUcelu.ToString
            FiskalniNavrhStore.Save(KeyFor(Key, ComputerName), v)
        End Sub

        Public Shared Function ReplaceVariables(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal DelkaUcelu As Integer, ByVal OdstranitDiakritiku As Boolean, ByVal obsah As ObsahPokladnaVkladVyber_FT4000) As String
            ' <Castka> is the sum of all nine payment-kind amounts. For example, 500 in cash plus
            ' 200 by card, with the rest 0, gives 700.
            Dim Celkem As Double = obsah.CastkaHotovost + obsah.CastkaPlatebniKarta + obsah.CastkaStravenky + obsah.CastkaSeky + obsah.CastkaPL6 + obsah.CastkaPL7 + obsah.CastkaPL8 + obsah.CastkaPL9 + obsah.CastkaPL10
            Dim s As String = If(Text, "")
            s = s.Replace("<CisloDokladu>", obsah.CisloPokladnihoDokladu & "")
            ' The printed date is the date when the template is filled, not a date taken from the
            ' document.
            s = s.Replace("<Datum>", Date.Now.ToString("dd.MM.yyyy"))
            ' The purpose goes through Nazev with DelkaUcelu, then trailing spaces are trimmed.
            s = s.Replace("<Ucel>", FiskalniNavrhStore.Nazev(obsah.Ucel, DelkaUcelu).TrimEnd)
            s = s.Replace("<Castka>", FiskalniNavrhStore.Castka(Celkem, ZarovnatCastky))
            s = s.Replace("<Vystavil>", obsah.Vystavil & "")
            Return DiakritikaPodleNastaveni(s, OdstranitDiakritiku)
        End Function
    End Class

    Public Class FT4000_VkladDoPokladnyNavrh
        Inherits FT4000_PokladnaNavrhBase
        Public Const NavrhKey As String = "FT4000_VKLAD"

        Public Class VkladDoPokladny
            Inherits PokladnaDesign
        End Class

        Public Shared Function LoadVkladDesign() As VkladDoPokladny
            Dim d As New VkladDoPokladny
            ' Deposit and withdrawal share LoadPokladna and SavePokladna and differ only in their
            ' key and title.
            LoadPokladna(NavrhKey, d, "VKLAD DO POKLADNY")
            Return d
        End Function

        Public Shared Sub SaveVkladDesign(ByVal Navrh As VkladDoPokladny, Optional ByVal ComputerName As String = "")
            SavePokladna(NavrhKey, Navrh, ComputerName)
        End Sub
    End Class

    Public Class FT4000_VyberZPokladnyNavrh
        Inherits FT4000_PokladnaNavrhBase
        Public Const NavrhKey As String = "FT4000_VYBER"

        Public Class VyberZPokladny
            Inherits PokladnaDesign
        End Class

        Public Shared Function LoadVyberDesign() As VyberZPokladny
            Dim d As New VyberZPokladny
            LoadPokladna(NavrhKey, d, "VÝBĚR Z POKLADNY")
            Return d
        End Function

        Public Shared Sub SaveVyberDesign(ByVal Navrh As VyberZPokladny, Optional ByVal ComputerName As String = "")
            SavePokladna(NavrhKey, Navrh, ComputerName)
        End Sub
    End Class

    Public Class FT4000_UhradaFaktury
        Inherits FT4000_NavrhBase
        Public Const NavrhKey As String = "FT4000_UHRADA"

        ''' <summary>
        ''' Does not derive from FT4000_PokladnaNavrhBase, so it repeats the purpose-length field,
        ''' its load and its check itself, with the same default of 30.
        ''' </summary>
        Public Class UhradaFaktury
            Inherits Design
            Public DelkaNazvuUcelu As Integer = 30
        End Class

        Public Shared Function LoadUhradaDesign() As UhradaFaktury
            Dim d As New UhradaFaktury
            Dim v = LoadInto(NavrhKey, d, "ÚHRADA FAKTURY<LF>Doklad: <CisloDokladu><LF>Účel: <Ucel><LF>Částka: <Castka><LF>", "Vystavil: <Vystavil><LF>")
            d.DelkaNazvuUcelu = FiskalniNavrhStore.GetInt(v, "DelkaNazvuUcelu", 30)
            Return d
        End Function

        Public Shared Sub SaveUhradaDesign(ByVal Navrh As UhradaFaktury, Optional ByVal ComputerName As String = "")
            If Navrh Is Nothing Then Throw New ArgumentNullException("Navrh")
            ' Checks run before Values and Save, with the same rules as the cash-desk templates.
            If Navrh.DelkaNazvuUcelu < 0 Then Throw New ArgumentException("Délky a počty v návrhu dokladu nesmí být záporné.")
            Dim v = Values(Navrh)
            v("DelkaNazvuUcelu") = Navrh.DelkaNazvuUcelu.ToString
            FiskalniNavrhStore.Save(KeyFor(NavrhKey, ComputerName), v)
        End Sub

        Public Shared Function ReplaceVariables(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal DelkaUcelu As Integer, ByVal OdstranitDiakritiku As Boolean, ByVal uhrada As ObsahPokladnaUhrada_FT4000) As String
            Dim i = uhrada.UhradaInfo
            Dim s As String = If(Text, "")
            ' <CisloDokladu> is the internal document number here, while the supplier's number has
            ' its own tag, <CisloDokladuDod>.
            s = s.Replace("<CisloDokladu>", i.InterniCisloDokladu & "")
            s = s.Replace("<CisloDokladuDod>", i.CisloDokladuDodavatele & "")
            ' Today's date, as on cash deposits and withdrawals.
            s = s.Replace("<Datum>", Date.Now.ToString("dd.MM.yyyy"))
            s = s.Replace("<Ucel>", FiskalniNavrhStore.Nazev(i.UcelUhrady, DelkaUcelu).TrimEnd)
            s = s.Replace("<Castka>", FiskalniNavrhStore.Castka(i.Castka, ZarovnatCastky))
            s = s.Replace("<Vystavil>", i.Vystavil & "")
            ' Only the customer address tags are filled here, so any recipient tags in the
            ' template stay as written.
            s = s.Replace("<ODB_Nazev>", i.Odberatel.Nazev & "").Replace("<ODB_Ulice>", i.Odberatel.Ulice & "").Replace("<ODB_Mesto>", i.Odberatel.Mesto & "").Replace("<ODB_PCS>", i.Odberatel.PSC & "")
            Return DiakritikaPodleNastaveni(s, OdstranitDiakritiku)
        End Function
    End Class

    Public Class FT4000_FiskalSettings

        Public Const NavrhKey As String = "FT4000_SETTINGS"

        Public Class Settings
            ''' <summary>
            ''' Empty on a new instance, but LoadFiskalSettings defaults it to this computer's name.
            ''' </summary>
            Public FiskalName As String = ""
            Public ShowPlatebniKarty As Boolean = True
            Public ShowStravenky As Boolean = False
            Public ShowSeky As Boolean = False
            ''' <summary>
            ''' With no initialiser these start as False, matching their load fallbacks.
            ''' </summary>
            Public Show_PL6 As Boolean
            Public Show_PL7 As Boolean
            Public Show_PL8 As Boolean
            Public Show_PL9 As Boolean
            Public Show_PL10 As Boolean
            Public PL6_Popis As String = ""
            Public PL7_Popis As String = ""
            Public PL8_Popis As String = ""
            Public PL9_Popis As String = ""
            Public PL10_Popis As String = ""
            ''' <summary>
            ''' -1 is the default currency ID for each extra payment kind, both here and on load.
            ''' </summary>
            Public PL6_IDMena As Integer = -1
            Public PL7_IDMena As Integer = -1
            Public PL8_IDMena As Integer = -1
            Public PL9_IDMena As Integer = -1
            Public PL10_IDMena As Integer = -1
        End Class

        ''' <summary>This workstation's settings; the module name defaults to the computer name.</summary>
        Public Shared Function LoadFiskalSettings() As Settings
            ' Always this workstation's settings, stored under "FT4000_SETTINGS|<computer name>".
            Dim v = FiskalniNavrhStore.Load(FT4000_NavrhBase.KeyFor(NavrhKey, ""))
            Dim s As New Settings
            s.FiskalName = FiskalniNavrhStore.GetText(v, "FiskalName", FiskalniModuly.GetComputerInfo.ComputerName)
            s.ShowPlatebniKarty = FiskalniNavrhStore.GetBool(v, "ShowPlatebniKarty", True)
            s.ShowStravenky = FiskalniNavrhStore.GetBool(v, "ShowStravenky", False)
            s.ShowSeky = FiskalniNavrhStore.GetBool(v, "ShowSeky", False)
            s.Show_PL6 = FiskalniNavrhStore.GetBool(v, "Show_PL6", False)
            s.Show_PL7 = FiskalniNavrhStore.GetBool(v, "Show_PL7", False)
            s.Show_PL8 = FiskalniNavrhStore.GetBool(v, "Show_PL8", False)
            s.Show_PL9 = FiskalniNavrhStore.GetBool(v, "Show_PL9", False)
            s.Show_PL10 = FiskalniNavrhStore.GetBool(v, "Show_PL10", False)
            s.PL6_Popis = FiskalniNavrhStore.GetText(v, "PL6_Popis", "")
            s.PL7_Popis = FiskalniNavrhStore.GetText(v, "PL7_Popis", "")
            s.PL8_Popis = FiskalniNavrhStore.GetText(v, "PL8_Popis", "")
            s.PL9_Popis = FiskalniNavrhStore.GetText(v, "PL9_Popis", "")
            s.PL10_Popis = FiskalniNavrhStore.GetText(v, "PL10_Popis", "")
            s.PL6_IDMena = FiskalniNavrhStore.GetInt(v, "PL6_IDMena", -1)
            s.PL7_IDMena = FiskalniNavrhStore.GetInt(v, "PL7_IDMena", -1)
            s.PL8_IDMena = FiskalniNavrhStore.GetInt(v, "PL8_IDMena", -1)
            s.PL9_IDMena = FiskalniNavrhStore.GetInt(v, "PL9_IDMena", -1)
            s.PL10_IDMena = FiskalniNavrhStore.GetInt(v, "PL10_IDMena", -1)
            Return s
        End Function

        ''' <summary>An empty module name is refused (ArgumentException): the print spooler routes by it.</summary>
        Public Shared Sub SaveFiskalSettings(ByVal s As Settings, Optional ByVal ComputerName As String = "")
            If s Is Nothing Then Throw New ArgumentNullException("Settings")
            ' A name that is Nothing or blank is refused before anything is built, and an accepted
            ' name is stored trimmed.
            If (s.FiskalName & "").Trim = "" Then Throw New ArgumentException("Název fiskálního modulu musí být vyplněn.")
            Dim v As New Dictionary(Of String, String)
            v("FiskalName") = s.FiskalName.Trim
            ' Flags are stored as "1" or "0", as in Values.
            v("ShowPlatebniKarty") = If(s.ShowPlatebniKarty, "1", "0")
            v("ShowStravenky") = If(s.ShowStravenky, "1", "0")
            v("ShowSeky") = If(s.ShowSeky, "1", "0")
            v("Show_PL6") = If(s.Show_PL6, "1", "0")
            v("Show_PL7") = If(s.Show_PL7, "1", "0")
            v("Show_PL8") = If(s.Show_PL8, "1", "0")
            v("Show_PL9") = If(s.Show_PL9, "1", "0")
            v("Show_PL10") = If(s.Show_PL10, "1", "0")
            v("PL6_Popis") = s.PL6_Popis
            v("PL7_Popis") = s.PL7_Popis
            v("PL8_Popis") = s.PL8_Popis
            v("PL9_Popis") = s.PL9_Popis
            v("PL10_Popis") = s.PL10_Popis
            v("PL6_IDMena") = s.PL6_IDMena.ToString
            v("PL7_IDMena") = s.PL7_IDMena.ToString
            v("PL8_IDMena") = s.PL8_IDMena.ToString
            v("PL9_IDMena") = s.PL9_IDMena.ToString
            v("PL10_IDMena") = s.PL10_IDMena.ToString
            ' ComputerName lets settings be written for another workstation, but
            ' LoadFiskalSettings always reads this one.
            FiskalniNavrhStore.Save(FT4000_NavrhBase.KeyFor(NavrhKey, ComputerName), v)
        End Sub
    End Class

End Namespace
