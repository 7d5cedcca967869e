' Used by its callers (hardware/FM520Control, Setting sctlSetFM520): the FM520 receipt template
' (header, item line, VAT summary, total, footer, as text with the <tags> of the legend and as RTF for
' the editor) and the filling of the tags with a receipt's data.
Namespace hardware

    Public Class FM520_ParagonDesign
        ''' <summary>
        ''' The header template as plain text with &lt;tags&gt;. Each *_Text field has an *_RTF twin
        ''' for the editor, and both are stored under their own field names.
        ''' </summary>
        Public Zahlavi_Text As String = ""
        Public Zahlavi_RTF As String = ""
        Public Polozky_Text As String = ""
        Public Polozky_RTF As String = ""
        Public SouhrnDPH_Text As String = ""
        Public SouhrnDPH_RTF As String = ""
        Public CelkovySoucet_TextPred As String = ""
        Public CelkovySoucet_TextPred_RTF As String = ""
        Public CelkovySoucet_TextPo As String = ""
        Public CelkovySoucet_TextPo_RTF As String = ""
        Public Zapati_Text As String = ""
        Public Zapati_RTF As String = ""
        ''' <summary>
        ''' SaveFrom refuses a negative value in this field, the amount width, the name length or
        ''' the line shift. ImpulzProOtevreniZasuvky is not checked.
        ''' </summary>
        Public PocetRidicichZnakuProOdtrzeni As Integer = 0
        ''' <summary>
        ''' 10 here and 20 below are the same fallbacks LoadInto uses when a stored template has no
        ''' value.
        ''' </summary>
        Public ZarovnavatCastkyNaPocetZnaku As Integer = 10
        Public DelkaNazvuPolozky As Integer = 20
        Public ImpulzProOtevreniZasuvky As Integer = 0
        Public PosunOPocetRadku As Integer = 0
        ''' <summary>
        ''' The three control-character fields are stored and loaded as text as they stand, with an
        ''' empty default.
        ''' </summary>
        Public RidiciZnak_Prvni As String = ""
        Public RidiciZnak_Druhy As String = ""
        Public RidiciZnak_Treti As String = ""
    End Class

    Public Class FM520_ParagonNavrhBase

        ''' <summary>Templates belong to a workstation (its printer): Key|COMPUTERNAME; an empty name
        ''' means this workstation.</summary>
        Public Shared Function KeyFor(ByVal Key As String, ByVal ComputerName As String) As String
            ' A blank or Nothing name falls back to this workstation's name (the & "" turns
            ' Nothing into ""). For example, key "FM520_PARAGON" with " pc01 " gives
            ' "FM520_PARAGON|PC01", so case and surrounding spaces never split one workstation
            ' into two keys.
            If (ComputerName & "").Trim = "" Then ComputerName = FiskalniModuly.GetComputerInfo.ComputerName
            Return Key & "|" & ComputerName.Trim.ToUpperInvariant
        End Function

        Protected Shared Sub LoadInto(ByVal Navrh As String, ByVal d As FM520_ParagonDesign, ByVal DefaultNadpis As String)
            ' Each value comes from v, or from the default written beside it where GetText or
            ' GetInt gives no stored value.
            Dim v = FiskalniNavrhStore.Load(Navrh)
            ' DefaultNadpis opens the default header, for example "PRODEJKA" for the sale receipt.
            ' It is followed by the document-number and date lines.
            d.Zahlavi_Text = FiskalniNavrhStore.GetText(v, "Zahlavi_Text", DefaultNadpis & "<LF>Doklad: <CisloDokladu><LF>Datum: <Datum><LF>")
            d.Polozky_Text = FiskalniNavrhStore.GetText(v, "Polozky_Text", "<NazevPolozky> <PocetMJ> <MJ> <CenaPolozkaCelkemsDPH><LF>")
            d.SouhrnDPH_Text = FiskalniNavrhStore.GetText(v, "SouhrnDPH_Text", "Základ <D_Z_Zaklad> DPH <D_Z_Dan><LF>Snížená <D_S_Zaklad> DPH <D_S_Dan><LF>")
            d.CelkovySoucet_TextPred = FiskalniNavrhStore.GetText(v, "CelkovySoucet_TextPred", "CELKEM ")
            d.CelkovySoucet_TextPo = FiskalniNavrhStore.GetText(v, "CelkovySoucet_TextPo", " Kč")
            d.Zapati_Text = FiskalniNavrhStore.GetText(v, "Zapati_Text", "Vystavil: <Vystavil><LF>Děkujeme za nákup<LF>")
            ' The RTF fields are read only after all the texts, because each RTF default is built
            ' by TextToRtf from the text just loaded. Moving these lines above the texts would
            ' base the defaults on the empty initial values.
            d.Zahlavi_RTF = FiskalniNavrhStore.GetText(v, "Zahlavi_RTF", FiskalniNavrhStore.TextToRtf(d.Zahlavi_Text))
            d.Polozky_RTF = FiskalniNavrhStore.GetText(v, "Polozky_RTF", FiskalniNavrhStore.TextToRtf(d.Polozky_Text))
            d.SouhrnDPH_RTF = FiskalniNavrhStore.GetText(v, "SouhrnDPH_RTF", FiskalniNavrhStore.TextToRtf(d.SouhrnDPH_Text))
            d.CelkovySoucet_TextPred_RTF = FiskalniNavrhStore.GetText(v, "CelkovySoucet_TextPred_RTF", FiskalniNavrhStore.TextToRtf(d.CelkovySoucet_TextPred))
            d.CelkovySoucet_TextPo_RTF = FiskalniNavrhStore.GetText(v, "CelkovySoucet_TextPo_RTF", FiskalniNavrhStore.TextToRtf(d.CelkovySoucet_TextPo))
            d.Zapati_RTF = FiskalniNavrhStore.GetText(v, "Zapati_RTF", FiskalniNavrhStore.TextToRtf(d.Zapati_Text))
            ' These numeric fallbacks match the field initialisers of FM520_ParagonDesign.
            d.PocetRidicichZnakuProOdtrzeni = FiskalniNavrhStore.GetInt(v, "PocetRidicichZnakuProOdtrzeni", 0)
            d.ZarovnavatCastkyNaPocetZnaku = FiskalniNavrhStore.GetInt(v, "ZarovnavatCastkyNaPocetZnaku", 10)
            d.DelkaNazvuPolozky = FiskalniNavrhStore.GetInt(v, "DelkaNazvuPolozky", 20)
            d.ImpulzProOtevreniZasuvky = FiskalniNavrhStore.GetInt(v, "ImpulzProOtevreniZasuvky", 0)
            d.PosunOPocetRadku = FiskalniNavrhStore.GetInt(v, "PosunOPocetRadku", 0)
            d.RidiciZnak_Prvni = FiskalniNavrhStore.GetText(v, "RidiciZnak_Prvni", "")
            d.RidiciZnak_Druhy = FiskalniNavrhStore.GetText(v, "RidiciZnak_Druhy", "")
            d.RidiciZnak_Treti = FiskalniNavrhStore.GetText(v, "RidiciZnak_Treti", "")
        End Sub

        ''' <summary>Saves the template; an amount width or name length below 0, or a template with
        ''' no item line, is refused with ArgumentException before anything is written.</summary>
        Protected Shared Sub SaveFrom(ByVal Navrh As String, ByVal d As FM520_ParagonDesign)
            ' All checks run before the dictionary is built and Save is called, so a refused
            ' template leaves the stored one unchanged.
            If d Is Nothing Then Throw New ArgumentNullException("Navrh")
            ' Zero is allowed for each of these; only negative values are refused.
            If d.ZarovnavatCastkyNaPocetZnaku < 0 OrElse d.DelkaNazvuPolozky < 0 OrElse d.PocetRidicichZnakuProOdtrzeni < 0 OrElse d.PosunOPocetRadku < 0 Then
                Throw New ArgumentException("Délky a počty v návrhu účtenky nesmí být záporné.")
            End If
            ' An item line that is Nothing, empty or only spaces is refused; the & "" lets Nothing
            ' reach the Trim.
            If (d.Polozky_Text & "").Trim = "" Then Throw New ArgumentException("Návrh účtenky musí mít řádek položky.")
            Dim v As New Dictionary(Of String, String)
            v("Zahlavi_Text") = d.Zahlavi_Text
            ' Each RTF is stored through RtfForSave together with its text, side by side under the
            ' field names LoadInto reads.
            v("Zahlavi_RTF") = FiskalniNavrhStore.RtfForSave(d.Zahlavi_RTF, d.Zahlavi_Text)
            v("Polozky_Text") = d.Polozky_Text
            v("Polozky_RTF") = FiskalniNavrhStore.RtfForSave(d.Polozky_RTF, d.Polozky_Text)
            v("SouhrnDPH_Text") = d.SouhrnDPH_Text
            v("SouhrnDPH_RTF") = FiskalniNavrhStore.RtfForSave(d.SouhrnDPH_RTF, d.SouhrnDPH_Text)
            v("CelkovySoucet_TextPred") = d.CelkovySoucet_TextPred
            v("CelkovySoucet_TextPred_RTF") = FiskalniNavrhStore.RtfForSave(d.CelkovySoucet_TextPred_RTF, d.CelkovySoucet_TextPred)
            v("CelkovySoucet_TextPo") = d.CelkovySoucet_TextPo
            v("CelkovySoucet_TextPo_RTF") = FiskalniNavrhStore.RtfForSave(d.CelkovySoucet_TextPo_RTF, d.CelkovySoucet_TextPo)
            v("Zapati_Text") = d.Zapati_Text
            v("Zapati_RTF") = FiskalniNavrhStore.RtfForSave(d.Zapati_RTF, d.Zapati_Text)
            ' Numbers are written with ToString and read back through GetInt on load.
            v("PocetRidicichZnakuProOdtrzeni") = d.PocetRidicichZnakuProOdtrzeni.ToString
            v("ZarovnavatCastkyNaPocetZnaku") = d.ZarovnavatCastkyNaPocetZnaku.ToString
            v("DelkaNazvuPolozky") = d.DelkaNazvuPolozky.ToString
            v("ImpulzProOtevreniZasuvky") = d.ImpulzProOtevreniZasuvky.ToString
            v("PosunOPocetRadku") = d.PosunOPocetRadku.ToString
            v("RidiciZnak_Prvni") = d.RidiciZnak_Prvni
            v("RidiciZnak_Druhy") = d.RidiciZnak_Druhy
            v("RidiciZnak_Treti") = d.RidiciZnak_Treti
            FiskalniNavrhStore.Save(Navrh, v)
        End Sub

        ''' <summary>Fills the receipt tags of the legend (number, date, totals, addresses, VAT summary).
        ''' The table-drawing tags stay for the printer.</summary>
        Public Shared Function ReplaceVariables(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal paragon As Printing.FiskalniModuly.ObsahDokladu_FM520) As String
            Dim i = paragon.ParagonInfo
            ' A Nothing template is treated as empty, which makes the result "".
            Dim s As String = If(Text, "")
            ' Tags are filled by plain string replacement. A tag absent from the text changes
            ' nothing, and any tag not handled here passes through unchanged.
            s = s.Replace("<CisloDokladu>", i.CisloDokladu & "")
            ' Only the date part of the issue date is printed, as day.month.year.
            s = s.Replace("<Datum>", i.DatumVystaveni.ToString("dd.MM.yyyy"))
            ' Every amount goes through FiskalniNavrhStore.Castka with the width the caller
            ' passes.
            s = s.Replace("<CenaCelkemsDPH>", FiskalniNavrhStore.Castka(i.CelkovaCastkasDPH, ZarovnatCastky))
            s = s.Replace("<CenaCelkembezDPH>", FiskalniNavrhStore.Castka(i.CelkovaCastkabezDPH, ZarovnatCastky))
            s = s.Replace("<DPH>", FiskalniNavrhStore.Castka(i.DPH, ZarovnatCastky))
            s = s.Replace("<Zaokrouhleni>", FiskalniNavrhStore.Castka(i.Zaokrouhleni, ZarovnatCastky))
            ' Text values use & "" so that a Nothing value becomes an empty string.
            s = s.Replace("<Doprava>", i.Doprava & "")
            s = s.Replace("<Vystavil>", i.Vystavil & "")
            s = s.Replace("<ODB_Nazev>", i.Odberatel.Nazev & "").Replace("<ODB_Ulice>", i.Odberatel.Ulice & "").Replace("<ODB_Mesto>", i.Odberatel.Mesto & "").Replace("<ODB_PCS>", i.Odberatel.PSC & "")
            s = s.Replace("<PRJ_Nazev>", i.Prijemce.Nazev & "").Replace("<PRJ_Ulice>", i.Prijemce.Ulice & "").Replace("<PRJ_Mesto>", i.Prijemce.Mesto & "").Replace("<PRJ_PSC>", i.Prijemce.PSC & "")
            Dim d = i.SouhrnDPH
            ' Each VAT group fills three tags: base, tax and price with tax. O reads
            ' SazbaOsvobozena, S reads SazbaSnizena and Z reads SazbaZakladni.
            s = s.Replace("<D_O_Zaklad>", FiskalniNavrhStore.Castka(d.SazbaOsvobozena.ZakladDane, ZarovnatCastky)).Replace("<D_O_Dan>", FiskalniNavrhStore.Castka(d.SazbaOsvobozena.DPH, ZarovnatCastky)).Replace("<D_O_SDani>", FiskalniNavrhStore.Castka(d.SazbaOsvobozena.CenasDPH, ZarovnatCastky))
            s = s.Replace("<D_S_Zaklad>", FiskalniNavrhStore.Castka(d.SazbaSnizena.ZakladDane, ZarovnatCastky)).Replace("<D_S_Dan>", FiskalniNavrhStore.Castka(d.SazbaSnizena.DPH, ZarovnatCastky)).Replace("<D_S_SDani>", FiskalniNavrhStore.Castka(d.SazbaSnizena.CenasDPH, ZarovnatCastky))
            s = s.Replace("<D_Z_Zaklad>", FiskalniNavrhStore.Castka(d.SazbaZakladni.ZakladDane, ZarovnatCastky)).Replace("<D_Z_Dan>", FiskalniNavrhStore.Castka(d.SazbaZakladni.DPH, ZarovnatCastky)).Replace("<D_Z_SDani>", FiskalniNavrhStore.Castka(d.SazbaZakladni.CenasDPH, ZarovnatCastky))
            Return s
        End Function

        ''' <summary>Fills the item tags for one receipt line.</summary>
        Public Shared Function ReplaceVariablesPolozka(ByVal Text As String, ByVal DelkaNazvu As Integer, ByVal ZarovnatCastky As Integer, ByVal polozka As Printing.FiskalniModuly.PolozkaDokladu_FM520) As String
            Dim s As String = If(Text, "")
            ' The item name goes through FiskalniNavrhStore.Nazev with the DelkaNazvu the caller
            ' passes.
            s = s.Replace("<NazevPolozky>", FiskalniNavrhStore.Nazev(polozka.NazevPolozky, DelkaNazvu))
            s = s.Replace("<CenaMJbezDPH>", FiskalniNavrhStore.Castka(polozka.CenaMJbezDPH, ZarovnatCastky))
            s = s.Replace("<CenaMJsDPH>", FiskalniNavrhStore.Castka(polozka.CenaMJsDPH, ZarovnatCastky))
            ' The quantity has up to three decimals and no trailing zeros, in the current
            ' culture's format. For example, 2 prints "2", 1.5 prints "1.5" and 0.3333 prints
            ' "0.333".
            s = s.Replace("<PocetMJ>", polozka.Mnozstvi.ToString("0.###"))
            s = s.Replace("<MJ>", polozka.MJ & "")
            s = s.Replace("<CenaPolozkaCelkembezDPHDPH>", FiskalniNavrhStore.Castka(polozka.CenaCelkembezDPH, ZarovnatCastky))
            s = s.Replace("<CenaPolozkaCelkemsDPH>", FiskalniNavrhStore.Castka(polozka.CenaCelkemsDPH, ZarovnatCastky))
            ' The rate is printed as it stands, followed by a percent sign; 21 gives "21%".
            s = s.Replace("<SazbaDPHPolozka>", polozka.SazbaDPH & "%")
            Return s
        End Function

        Public Shared Function ReplaceVariablesPreview(ByVal Text As String, ByVal ZarovnatCastky As Integer, ByVal paragon As Printing.FiskalniModuly.ObsahDokladu_FM520) As String
            ' The preview fills the same tags as the print, then hands the result to
            ' FiskalniNavrhStore.Grafika.
            Return FiskalniNavrhStore.Grafika(ReplaceVariables(Text, ZarovnatCastky, paragon))
        End Function

        Public Shared Function ReplaceVariablesPreviewPolozka(ByVal Text As String, ByVal DelkaNazvu As Integer, ByVal ZarovnatCastky As Integer, ByVal polozka As Printing.FiskalniModuly.PolozkaDokladu_FM520) As String
            Return FiskalniNavrhStore.Grafika(ReplaceVariablesPolozka(Text, DelkaNazvu, ZarovnatCastky, polozka))
        End Function

    End Class

    ''' <summary>
    ''' Sale, copy and storno receipts differ only in their store key, their nested design class and
    ''' the default header title. Loading and saving go through the shared base.
    ''' </summary>
    Public Class FM520_ParagonNavrh
        Inherits FM520_ParagonNavrhBase
        Public Const NavrhKey As String = "FM520_PARAGON"

        ''' <summary>
        ''' An empty subclass that gives the sale receipt its own type for LoadParagonDesign and
        ''' SaveParagonDesign.
        ''' </summary>
        Public Class Paragon
            Inherits FM520_ParagonDesign
        End Class

        Public Shared Function LoadParagonDesign() As Paragon
            Dim p As New Paragon
            ' Always loads this workstation's template, while saving can name another workstation
            ' through ComputerName.
            LoadInto(KeyFor(NavrhKey, ""), p, "PRODEJKA")
            Return p
        End Function

        Public Shared Sub SaveParagonDesign(ByVal Navrh As Paragon, Optional ByVal ComputerName As String = "")
            SaveFrom(KeyFor(NavrhKey, ComputerName), Navrh)
        End Sub
    End Class

    Public Class FM520_ParagonNavrhKopie
        Inherits FM520_ParagonNavrhBase
        Public Const NavrhKey As String = "FM520_PARAGON_KOPIE"

        Public Class ParagonKopie
            Inherits FM520_ParagonDesign
        End Class

        Public Shared Function LoadParagonDesign() As ParagonKopie
            Dim p As New ParagonKopie
            ' Same as the sale receipt except for the key and the default title "KOPIE PRODEJKY".
            LoadInto(KeyFor(NavrhKey, ""), p, "KOPIE PRODEJKY")
            Return p
        End Function

        Public Shared Sub SaveParagonDesign(ByVal Navrh As ParagonKopie, Optional ByVal ComputerName As String = "")
            SaveFrom(KeyFor(NavrhKey, ComputerName), Navrh)
        End Sub
    End Class

    Public Class FM520_ParagonNavrhStorno
        Inherits FM520_ParagonNavrhBase
        Public Const NavrhKey As String = "FM520_PARAGON_STORNO"

        Public Class ParagonStorno
            Inherits FM520_ParagonDesign
        End Class

        Public Shared Function LoadParagonDesign() As ParagonStorno
            Dim p As New ParagonStorno
            ' Same as the sale receipt except for the key and the default title "STORNO PRODEJKY".
            LoadInto(KeyFor(NavrhKey, ""), p, "STORNO PRODEJKY")
            Return p
        End Function

        Public Shared Sub SaveParagonDesign(ByVal Navrh As ParagonStorno, Optional ByVal ComputerName As String = "")
            SaveFrom(KeyFor(NavrhKey, ComputerName), Navrh)
        End Sub
    End Class

    Public Class FM520_SerialPortSettings

        ''' <summary>
        ''' The port settings are plain values. LoadSerPortSettings fills COM1, 9600, 8, 1, 0, 0 and
        ''' 1000 where nothing is stored.
        ''' </summary>
        Public Structure SerialPortSettings
            Dim Port As String
            Dim Baud As Integer
            Dim DataBits As Integer
            Dim StopBits As Integer
            Dim Parity As Integer
            Dim HandShake As Integer
            Dim TimeOutInterval As Integer
        End Structure

        ''' <summary>The FM520 port of this workstation (see FiskalniModuly.GetComputerInfo).</summary>
        Public Const NavrhKey As String = "FM520_SERPORT"

        Public Shared Function LoadSerPortSettings() As SerialPortSettings
            ' Uses the template key form, so the port is kept per workstation under
            ' "FM520_SERPORT|<computer name>".
            Dim v = FiskalniNavrhStore.Load(FM520_ParagonNavrhBase.KeyFor(NavrhKey, ""))
            Dim s As New SerialPortSettings
            s.Port = FiskalniNavrhStore.GetText(v, "Port", "COM1")
            s.Baud = FiskalniNavrhStore.GetInt(v, "Baud", 9600)
            s.DataBits = FiskalniNavrhStore.GetInt(v, "DataBits", 8)
            s.StopBits = FiskalniNavrhStore.GetInt(v, "StopBits", 1)
            s.Parity = FiskalniNavrhStore.GetInt(v, "Parity", 0)
            s.HandShake = FiskalniNavrhStore.GetInt(v, "HandShake", 0)
            s.TimeOutInterval = FiskalniNavrhStore.GetInt(v, "TimeOutInterval", 1000)
            Return s
        End Function

        Public Shared Sub SaveSerPortSettings(ByVal Settings As SerialPortSettings, Optional ByVal ComputerName As String = "")
            Dim v As New Dictionary(Of String, String)
            v("Port") = Settings.Port & ""
            v("Baud") = Settings.Baud.ToString
            v("DataBits") = Settings.DataBits.ToString
            v("StopBits") = Settings.StopBits.ToString
            v("Parity") = Settings.Parity.ToString
            v("HandShake") = Settings.HandShake.ToString
            v("TimeOutInterval") = Settings.TimeOutInterval.ToString
            ' ComputerName lets settings be written for another workstation, but
            ' LoadSerPortSettings always reads this one.
            FiskalniNavrhStore.Save(FM520_ParagonNavrhBase.KeyFor(NavrhKey, ComputerName), v)
        End Sub
    End Class

End Namespace
