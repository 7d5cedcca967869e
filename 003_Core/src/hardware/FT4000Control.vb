' Builds fiscal-module print jobs as code page 1250 text and passes them through the
' FISKALNIMODUL_PrintSpooler database table. Each Print method loads its design template and
' writes into a MemoryStream in a fixed order: a start code from FT4000ControlCodes, the header
' lines, the amount or payment lines, the footer lines and the end code. It then hands the stream
' to SendFiskalDataToSpooler. That method stores the bytes in a spooler row with PrintStatus -1
' and polls the row once a second in two phases. The row is deleted and Failed returned unless the
' final status is 1. The calling thread sleeps during polling, so a call can block for roughly 200
' seconds plus query time.
Imports System.Text
Imports Core.NETCore.Database
Imports Core.NETCore.UserInterface
Imports Core.CurrentConnection
Imports Core.Printing
Imports Core.Printing.FiskalniModuly

Namespace hardware
''' <summary>
''' Every member except the empty constructor is shared, so the class is used without creating
''' instances.
''' </summary>
Public Class FT4000Control

    Public Sub New()
        Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Supplies the control sequences the Print methods write. Most are the escape character,
    ''' Chr(27), followed by one or more command characters. All of them are built on each read
    ''' rather than stored.
    ''' </summary>
    Public Class FT4000ControlCodes

        Public Shared ReadOnly Property ParagonStart As String
            Get
                ' Opens a receipt. Both receipt methods write it with Write rather than WriteLine,
                ' so the first header line follows the code directly on the same line.
                Return Chr(27) & "b"
            End Get
        End Property

        ''' <summary>
        ''' Opens an invoice payment document in PrintUhrada. It differs from ParagonStart only in
        ''' letter case, so the case of the command character matters.
        ''' </summary>
        Public Shared ReadOnly Property UhradaFakturyStart As String
            Get
                Return Chr(27) & "B"
            End Get
        End Property

        ''' <summary>
        ''' Precedes a total. Callers append the amount as text on the same line, as PrintParagon
        ''' does with CelkovaCastkasDPH and PrintUhrada does with Castka.
        ''' </summary>
        Public Shared ReadOnly Property CelkovaCastka As String
            Get
                Return Chr(27) & "k"
            End Get
        End Property

        ''' <summary>
        ''' Picks one of six item codes from the sign and the VAT rate. Positive amounts give 1, 2
        ''' and 3 and negative ones give 4, 5 and 6, for the base, reduced and exempt rate in that
        ''' order. An unknown rate falls back to the base-rate code of the same sign, and an unknown
        ''' sign gives the positive base-rate code. For example, Zaporna with Snizena gives escape
        ''' plus 5, and Zaporna with an out-of-range rate gives escape plus 4.
        ''' </summary>
        Public Shared ReadOnly Property SkupinaPolozka(ByVal DruhCastka As PolozkaDruhCastka, ByVal SazbaDPH As SazbaDPH) As String
            Get
                Select Case DruhCastka
                    Case PolozkaDruhCastka.Kladna
                        Select Case SazbaDPH
                            Case SazbaDPH.Zakladni : Return Chr(27) & "1"
                            Case SazbaDPH.Snizena : Return Chr(27) & "2"
                            Case SazbaDPH.Osvobozena : Return Chr(27) & "3"
                            Case Else : Return Chr(27) & "1"
                        End Select
                    Case PolozkaDruhCastka.Zaporna
                        Select Case SazbaDPH
                            Case SazbaDPH.Zakladni : Return Chr(27) & "4"
                            Case SazbaDPH.Snizena : Return Chr(27) & "5"
                            Case SazbaDPH.Osvobozena : Return Chr(27) & "6"
                            Case Else : Return Chr(27) & "4"
                        End Select
                    Case Else : Return Chr(27) & "1"
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Only Zaporna gives escape plus 9. Kladna, and any value outside the enum, gives escape
        ''' plus 0.
        ''' </summary>
        Public Shared ReadOnly Property TypUhradyFa(ByVal DruhCastka As PolozkaDruhCastka) As String
            Get
                Select Case DruhCastka
                    Case PolozkaDruhCastka.Kladna : Return Chr(27) & "0"
                    Case PolozkaDruhCastka.Zaporna : Return Chr(27) & "9"
                    Case Else : Return Chr(27) & "0"
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Maps a FormaPlatby member to escape, P and exactly one character. Values 1 to 4 give P1
        ''' to P4. Platidlo6 to Platidlo9, values 5 to 8, give P6 to P9, so no value produces P5 and
        ''' the code digit does not equal the enum value for them. Platidlo10 uses a colon, which
        ''' keeps the code one character long. Any other value falls back to cash, P1; for example
        ''' -1 cast in from FormaUhrady.NeniNastaveno ends up as P1.
        ''' </summary>
        Public Shared ReadOnly Property ZpusobUhrady(ByVal FormaPlatby As FormaPlatby) As String
            Get
                Select Case FormaPlatby
                    Case FT4000Control.FormaPlatby.Hotovost : Return Chr(27) & "P1"
                    Case FT4000Control.FormaPlatby.KreditniKarta : Return Chr(27) & "P2"
                    Case FT4000Control.FormaPlatby.Stravenky : Return Chr(27) & "P3"
                    Case FT4000Control.FormaPlatby.Seky : Return Chr(27) & "P4"
                    Case FT4000Control.FormaPlatby.Platidlo6 : Return Chr(27) & "P6"
                    Case FT4000Control.FormaPlatby.Platidlo7 : Return Chr(27) & "P7"
                    Case FT4000Control.FormaPlatby.Platidlo8 : Return Chr(27) & "P8"
                    Case FT4000Control.FormaPlatby.Platidlo9 : Return Chr(27) & "P9"
                    Case FT4000Control.FormaPlatby.Platidlo10 : Return Chr(27) & "P:"
                    Case Else : Return Chr(27) & "P1"
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Ends every document. The Print methods append vbNewLine to it before WriteLine, so the
        ''' code is followed by two line breaks.
        ''' </summary>
        Public Shared ReadOnly Property KonecDokladu As String
            Get
                Return Chr(27) & "e"
            End Get
        End Property

        ''' <summary>
        ''' Builds the request to reprint a stored document: escape, CB, the date as eight digits in
        ''' year-month-day order, the number with no padding, and a carriage return. For example,
        ''' number 42 yields escape, CB, the eight date digits, 42 and CR, while number 7 yields a
        ''' single digit.
        ''' </summary>
        Public Shared ReadOnly Property Kopie(Datum As Date, CislODokladu As Integer)
            Get
                Return Chr(27) & "CB" & Format(Datum, "yyyyMMdd") & CislODokladu & vbCr
            End Get
        End Property

        ''' <summary>
        ''' Starts text for the display. DisplayZobrazeniKonec, which is character code 3 rather
        ''' than an escape sequence, closes it.
        ''' </summary>
        Public Shared ReadOnly Property DisplayZobrazeniStart As String
            Get
                Return Chr(27) & ">"
            End Get
        End Property

        ''' <summary>
        ''' Unlike the escape-based codes, this and NormalniPismo are plain two-character text. They
        ''' can therefore sit inside template or item text, and NormalniPismo switches back to the
        ''' normal font.
        ''' </summary>
        Public Shared ReadOnly Property TucnePismo As String
            Get
                Return "^B"
            End Get
        End Property

        Public Shared ReadOnly Property NormalniPismo As String
            Get
                Return "^N"
            End Get
        End Property

        Public Shared ReadOnly Property DisplayZobrazeniKonec As String
            Get
                Return Chr(3)
            End Get
        End Property

        ''' <summary>
        ''' Deposit and withdrawal start codes, uppercase V and lowercase v. Like the receipt and
        ''' invoice pair, they differ only in letter case.
        ''' </summary>
        Public Shared ReadOnly Property VkladDoPokladnyStart As String
            Get
                Return Chr(27) & "V"
            End Get
        End Property

        Public Shared ReadOnly Property VyberZPokladnyStart As String
            Get
                Return Chr(27) & "v"
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Looks up the fiscal payment form stored for a payment-form record ID. A missing row yields
    ''' NeniNastaveno (-1). A stored 3 yields Stravenky. A null column yields 0, which matches no
    ''' named member and which ZpusobUhrady would treat as cash.
    ''' </summary>
    Public Shared ReadOnly Property GetFormaPlatby(ByVal IDFormaUhrady As Integer) As FormaUhrady
        Get
            Dim Command As New SqlClient.SqlCommand("SELECT FiskalFormaUhrady FROM DOKLADY_CIS_FormyUhrady WHERE ID=" & IDFormaUhrady, Connection)
            Dim Vysledek As FormaUhrady
            Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader

            If Reader.Read Then
                ' Concatenating with an empty string turns DBNull into text that Val can parse;
                ' null or non-numeric text becomes 0.
                Vysledek = Val(Reader("FiskalFormaUhrady") & "")
            Else
                Vysledek = FormaUhrady.NeniNastaveno
            End If
            ' The reader is closed before returning because an open SqlDataReader keeps its
            ' connection busy, and every command in this class runs on the same Connection.
            Close(Reader, Command)
            Return Vysledek
        End Get
    End Property

    ''' <summary>
    ''' Values 1 to 4 equal those of FormaPlatby.Hotovost to Seky, so a numeric cast between the two
    ''' enums keeps the meaning. NeniNastaveno has no FormaPlatby counterpart.
    ''' </summary>
    Public Enum FormaUhrady
        NeniNastaveno = -1
        Hotove = 1
        KreditniKarta = 2
        Stravenky = 3
        Seky = 4
    End Enum

    ''' <summary>
    ''' These numbers do not line up with TypDatovehoStreamu; for example, Vklad is 3 here but 2
    ''' there, so the two enums are not interchangeable by value.
    ''' </summary>
    Public Enum DesignTypes
        Paragon = 1
        ParagonStorno = 2
        Vklad = 3
        Vyber = 4
        UhradaFaktury = 5
    End Enum

    ''' <summary>
    ''' Failed is 0, so an uninitialised variable of this type reads as Failed.
    ''' </summary>
    Public Enum FiskalDataProcessedResult
        Success = 1
        Failed = 0
    End Enum

#Region "Paragon" 'Tisk paragonu

    ''' <summary>
    ''' Builds a receipt stream in this order: the start code, the header lines, one rendered
    ''' template block per item, the total, one payment line, the footer lines and the end code. It
    ''' then queues the stream under ParagonID as stream type Blocek. An exception thrown before
    ''' SendFiskalDataToSpooler is caught and returned as Failed with no message; errors inside the
    ''' spooler call show their own message.
    ''' </summary>
    Public Shared Function PrintParagon(ByVal paragon As ObsahDokladu_FT4000, ByVal ShowProgress As Boolean) As FiskalDataProcessedResult
        Try
            Dim FiskalSettings As FT4000_FiskalSettings.Settings = FT4000_FiskalSettings.LoadFiskalSettings
            'Struktura pro tisk dat na fiskální modul
            Dim MStream As New System.IO.MemoryStream
            ' The text is encoded with code page 1250, so characters outside that code page cannot
            ' reach the module unchanged.
            Dim freader As New System.IO.StreamWriter(MStream, System.Text.Encoding.GetEncoding(1250))

            'Načtení designu
            Dim design As FT4000_ParagonNavrh.Paragon = FT4000_ParagonNavrh.LoadParagonDesign

            'Záhlaví
            freader.Write(FT4000Control.FT4000ControlCodes.ParagonStart)


            'Odstranění ODB bloku pokud se nemá tisknout na paragonu
            If paragon.ParagonInfo.HideOdberatel And design.Zahlavi_Text.Contains("<ODB>") And design.Zahlavi_Text.Contains("</ODB>") Then 'Odstranění odběratele
                ' Cuts the customer block when the receipt hides the customer. It removes
                ' everything from the last <ODB> through the end of the last </ODB>, adding 6 for
                ' the length of the closing tag. For "A<ODB>x</ODB>B", the start is 1 and the end
                ' tag starts at 7, so 7-1+6 = 12 characters are removed and "AB" remains. Only the
                ' last pair is removed.
                Dim PoziceZacatku As Integer = design.Zahlavi_Text.LastIndexOf("<ODB>")
                Dim PoziceKonce As Integer = design.Zahlavi_Text.LastIndexOf("</ODB>")
                Dim Odstrante = (PoziceKonce - PoziceZacatku) + 6
                design.Zahlavi_Text = design.Zahlavi_Text.Remove(PoziceZacatku, Odstrante)
            End If

            'Formátování a tisk záhlaví
            Dim RadkyZahlavi = Split(Replace(FT4000_ParagonNavrh.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, design.OdstranitDiakritiku, paragon), vbLf, "", 1), "<LF>")
            Dim f As Integer = 0
            For f = 0 To RadkyZahlavi.Length - 1
                freader.WriteLine(RadkyZahlavi(f))
            Next

            'Přeformátování položek
            Dim Polozky As String = ""
            Dim j As Integer = 1
            ' Polozka is indexed from 1 to Count. With no items the string stays empty, but Split
            ' still returns one empty element, so one blank line is written.
            For j = 1 To paragon.Count
                Polozky = Polozky & FT4000_ParagonNavrh.ReplaceVariablesPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon.Polozka(j), design.OdstranitDiakritiku, design.ZarovnavatKusyNaPocetZnaku)
            Next
            Dim RadkyPolozek = Split(Replace(Polozky, vbLf, "", 1), "<LF>") 'Rozsekání na položky pro tisk

            'Tisk položek
            Dim k As Integer = 0
            For k = 0 To RadkyPolozek.Length - 1
                freader.WriteLine(RadkyPolozek(k))
            Next

            'Celková cena
            freader.WriteLine(FT4000ControlCodes.CelkovaCastka & paragon.ParagonInfo.CelkovaCastkasDPH)

            'Forma platby
            freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(paragon.ParagonInfo.FormaUhrady) & paragon.ParagonInfo.CelkovaCastkasDPH)

            'Zápatí
            Dim RadkyZapati = Split(Replace(FT4000_ParagonNavrh.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, design.OdstranitDiakritiku, paragon), vbLf, "", 1), "<LF>")
            ' The footer is rendered like the header. The total line and the payment line before
            ' it both carry CelkovaCastkasDPH, so the whole receipt is paid in the single payment
            ' form held in ParagonInfo.
            Dim g As Integer = 0
            For g = 0 To RadkyZapati.Length - 1
                freader.WriteLine(RadkyZapati(g))
            Next

            'Konec dokladu
            freader.WriteLine(FT4000ControlCodes.KonecDokladu & vbNewLine)

            'Close filestream
            freader.Close()

            'Odeslat data do tiskové fronty
            Return FT4000Control.SendFiskalDataToSpooler(MStream, paragon.ParagonInfo.ParagonID, FT4000Control.TypDatovehoStreamu.Blocek)

        Catch
            Return FiskalDataProcessedResult.Failed
        End Try
    End Function

    ''' <summary>
    ''' Builds the stream exactly as PrintParagon does, with the same start code and the same Blocek
    ''' stream type. Only the design and its ReplaceVariables routines come from
    ''' FT4000_ParagonStornoNavrh, so any storno-specific text or signs must come from that design
    ''' or from the item data.
    ''' </summary>
    Public Shared Function PrintParagonStorno(ByVal paragon As ObsahDokladu_FT4000, ByVal ShowProgress As Boolean) As FiskalDataProcessedResult
        Try
            Dim FiskalSettings As FT4000_FiskalSettings.Settings = FT4000_FiskalSettings.LoadFiskalSettings

            'Struktura pro tisk dat na fiskální modul
            Dim MStream As New System.IO.MemoryStream
            Dim freader As New System.IO.StreamWriter(MStream, System.Text.Encoding.GetEncoding(1250))

            'Vstupní nastavení
            Dim design As FT4000_ParagonStornoNavrh.ParagonStorno = FT4000_ParagonStornoNavrh.LoadParagonDesign

            'Záhlaví
            freader.Write(FT4000ControlCodes.ParagonStart)

            'Odstranění ODB bloku pokud se nemá tisknout na paragonu
            If paragon.ParagonInfo.HideOdberatel And design.Zahlavi_Text.Contains("<ODB>") And design.Zahlavi_Text.Contains("</ODB>") Then 'Odstranění odběratele
                Dim PoziceZacatku As Integer = design.Zahlavi_Text.LastIndexOf("<ODB>")
                Dim PoziceKonce As Integer = design.Zahlavi_Text.LastIndexOf("</ODB>")
                Dim Odstrante = (PoziceKonce - PoziceZacatku) + 6
                design.Zahlavi_Text = design.Zahlavi_Text.Remove(PoziceZacatku, Odstrante)
            End If

            'Formátování a tisk záhlaví
            Dim RadkyZahlavi = Split(Replace(FT4000_ParagonStornoNavrh.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, design.OdstranitDiakritiku, paragon), vbLf, "", 1), "<LF>")
            Dim f As Integer = 0
            For f = 0 To RadkyZahlavi.Length - 1
                freader.WriteLine(RadkyZahlavi(f))
            Next

            'Přeformátování položek
            Dim Polozky As String = ""
            Dim j As Integer = 1
            For j = 1 To paragon.Count
                Polozky = Polozky & FT4000_ParagonStornoNavrh.ReplaceVariablesPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon.Polozka(j), design.OdstranitDiakritiku, design.ZarovnavatKusyNaPocetZnaku)
            Next
            Dim RadkyPolozek = Split(Replace(Polozky, vbLf, "", 1), "<LF>") 'Rozsekání na položky pro tisk

            'Tisk položek
            Dim k As Integer = 0
            For k = 0 To RadkyPolozek.Length - 1
                freader.WriteLine(RadkyPolozek(k))
            Next

            'Celková cena
            freader.WriteLine(FT4000ControlCodes.CelkovaCastka & paragon.ParagonInfo.CelkovaCastkasDPH)

            'Forma platby
            freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(paragon.ParagonInfo.FormaUhrady) & paragon.ParagonInfo.CelkovaCastkasDPH)

            'Zápatí
            Dim RadkyZapati = Split(Replace(FT4000_ParagonStornoNavrh.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, design.OdstranitDiakritiku, paragon), vbLf, "", 1), "<LF>")
            Dim g As Integer = 0
            For g = 0 To RadkyZapati.Length - 1
                freader.WriteLine(RadkyZapati(g))
            Next

            'Konec dokladu
            freader.WriteLine(FT4000ControlCodes.KonecDokladu & vbNewLine)

            'Close filestream
            freader.Close()

            'Odeslat data do tiskové fronty
            Return FT4000Control.SendFiskalDataToSpooler(MStream, paragon.ParagonInfo.ParagonID, FT4000Control.TypDatovehoStreamu.Blocek)

        Catch
            Return FiskalDataProcessedResult.Failed
        End Try
    End Function

#End Region

#Region "Vklad do pokladny"

    ''' <summary>
    ''' Builds a cash deposit in this order: the start code, the header rendered with the
    ''' purpose-length setting, one payment line per non-zero amount, the footer and the end code.
    ''' It queues the stream under IDDoklad as stream type Vklad. No total line is written, so the
    ''' module receives only the amounts per payment form.
    ''' </summary>
    Public Shared Function PrintVklad(ByVal vklad As ObsahPokladnaVkladVyber_FT4000, ByVal ShowProgress As Boolean) As FiskalDataProcessedResult
        Try
            Dim FiskalSettings As FT4000_FiskalSettings.Settings = FT4000_FiskalSettings.LoadFiskalSettings

            'Struktura pro tisk dat na fiskální modul
            Dim MStream As New System.IO.MemoryStream
            Dim freader As New System.IO.StreamWriter(MStream, System.Text.Encoding.GetEncoding(1250))

            'Načtení designu
            Dim design As FT4000_VkladDoPokladnyNavrh.VkladDoPokladny = FT4000_VkladDoPokladnyNavrh.LoadVkladDesign

            'Záhlaví
            freader.Write(FT4000ControlCodes.VkladDoPokladnyStart)

            'Formátování a tisk záhlaví
            Dim RadkyZahlavi = Split(Replace(FT4000_VkladDoPokladnyNavrh.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, design.DelkaNazvuUcelu, design.OdstranitDiakritiku, vklad), vbLf, "", 1), "<LF>")
            Dim b As Integer = 0
            For b = 0 To RadkyZahlavi.Length - 1
                freader.WriteLine(RadkyZahlavi(b))
            Next


            'Formy platby
            If vklad.CastkaHotovost <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Hotovost) & vklad.CastkaHotovost)
            ' As with cash, an amount of exactly 0 is skipped and any other amount, negative ones
            ' included, gets its own line. The lines follow a fixed order; for example, cash 500
            ' with card 0 gives only the line escape, P1, 500.
            If vklad.CastkaPlatebniKarta <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.KreditniKarta) & vklad.CastkaPlatebniKarta)
            If vklad.CastkaStravenky <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Stravenky) & vklad.CastkaStravenky)
            If vklad.CastkaSeky <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Seky) & vklad.CastkaSeky)
            ' The extra payment forms use the members Platidlo6 to Platidlo10, which ZpusobUhrady
            ' turns into P6 to P9 and P colon.
            If vklad.CastkaPL6 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo6) & vklad.CastkaPL6)
            If vklad.CastkaPL7 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo7) & vklad.CastkaPL7)
            If vklad.CastkaPL8 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo8) & vklad.CastkaPL8)
            If vklad.CastkaPL9 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo9) & vklad.CastkaPL9)
            If vklad.CastkaPL10 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo10) & vklad.CastkaPL10)

            'Zápatí
            Dim RadkyZapati = Split(Replace(FT4000_VkladDoPokladnyNavrh.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, design.DelkaNazvuUcelu, design.OdstranitDiakritiku, vklad), vbLf, "", 1), "<LF>")
            Dim g As Integer = 0
            For g = 0 To RadkyZapati.Length - 1
                freader.WriteLine(RadkyZapati(g))
            Next

            'Konec dokladu
            freader.WriteLine(FT4000ControlCodes.KonecDokladu & vbNewLine)

            ' Closing the writer flushes its buffered text into MStream. MemoryStream.ToArray
            ' still works after the stream is closed, and the spooler call relies on that.
            freader.Close()

            'Odeslat data do tiskové fronty
            Return FT4000Control.SendFiskalDataToSpooler(MStream, vklad.IDDoklad, FT4000Control.TypDatovehoStreamu.Vklad)

        Catch
            Return FiskalDataProcessedResult.Failed
        End Try
    End Function

    ''' <summary>
    ''' Mirrors PrintVklad, using the withdrawal start code, the VyberZPokladny design and stream
    ''' type Vyber. Amounts are written with whatever sign they carry; this method does not negate
    ''' them.
    ''' </summary>
    Public Shared Function PrintVyber(ByVal vyber As ObsahPokladnaVkladVyber_FT4000, ByVal ShowProgress As Boolean) As FiskalDataProcessedResult
        Try
            Dim FiskalSettings As FT4000_FiskalSettings.Settings = FT4000_FiskalSettings.LoadFiskalSettings

            'Struktura pro tisk dat na fiskální modul
            Dim MStream As New System.IO.MemoryStream
            Dim freader As New System.IO.StreamWriter(MStream, System.Text.Encoding.GetEncoding(1250))

            'Načtení designu
            Dim design As FT4000_VyberZPokladnyNavrh.VyberZPokladny = FT4000_VyberZPokladnyNavrh.LoadVyberDesign

            'Záhlaví
            freader.Write(FT4000ControlCodes.VyberZPokladnyStart)

            'Formátování a tisk záhlaví
            Dim RadkyZahlavi = Split(Replace(FT4000_VyberZPokladnyNavrh.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, design.DelkaNazvuUcelu, design.OdstranitDiakritiku, vyber), vbLf, "", 1), "<LF>")
            Dim b As Integer = 0
            For b = 0 To RadkyZahlavi.Length - 1
                freader.WriteLine(RadkyZahlavi(b))
            Next

            'Formy platby
            If vyber.CastkaHotovost <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Hotovost) & vyber.CastkaHotovost)
            If vyber.CastkaPlatebniKarta <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.KreditniKarta) & vyber.CastkaPlatebniKarta)
            If vyber.CastkaStravenky <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Stravenky) & vyber.CastkaStravenky)
            If vyber.CastkaSeky <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Seky) & vyber.CastkaSeky)
            If vyber.CastkaPL6 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo6) & vyber.CastkaPL6)
            If vyber.CastkaPL7 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo7) & vyber.CastkaPL7)
            If vyber.CastkaPL8 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo8) & vyber.CastkaPL8)
            If vyber.CastkaPL9 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo9) & vyber.CastkaPL9)
            If vyber.CastkaPL10 <> 0 Then freader.WriteLine(FT4000ControlCodes.ZpusobUhrady(FormaPlatby.Platidlo10) & vyber.CastkaPL10)

            'Zápatí
            Dim RadkyZapati = Split(Replace(FT4000_VyberZPokladnyNavrh.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, design.DelkaNazvuUcelu, design.OdstranitDiakritiku, vyber), vbLf, "", 1), "<LF>")
            Dim g As Integer = 0
            For g = 0 To RadkyZapati.Length - 1
                freader.WriteLine(RadkyZapati(g))
            Next

            'Konec dokladu
            freader.WriteLine(FT4000ControlCodes.KonecDokladu & vbNewLine)

            freader.Close()

            'Odeslat data do tiskové fronty
            Return FT4000Control.SendFiskalDataToSpooler(MStream, vyber.IDDoklad, FT4000Control.TypDatovehoStreamu.Vyber)

        Catch
            Return FiskalDataProcessedResult.Failed
        End Try
    End Function

#End Region

#Region "Uhrada faktury"

    ''' <summary>
    ''' Builds an invoice payment document in this order: the start code, the header, the amount as
    ''' a total line, the footer and the end code. It queues the stream under UhradaID as stream
    ''' type Uhrada. Unlike a receipt, it writes no payment-form line.
    ''' </summary>
    Public Shared Function PrintUhrada(ByVal uhrada As ObsahPokladnaUhrada_FT4000, ByVal ShowProgress As Boolean) As FiskalDataProcessedResult
        Try
            Dim FiskalSettings As FT4000_FiskalSettings.Settings = FT4000_FiskalSettings.LoadFiskalSettings

            'Struktura pro tisk dat na fiskální modul
            Dim MStream As New System.IO.MemoryStream
            Dim freader As New System.IO.StreamWriter(MStream, System.Text.Encoding.GetEncoding(1250))

            'Načtení designu
            Dim design As FT4000_UhradaFaktury.UhradaFaktury = FT4000_UhradaFaktury.LoadUhradaDesign

            'Záhlaví
            freader.Write(FT4000ControlCodes.UhradaFakturyStart)

            'Formátování a tisk záhlaví
            Dim RadkyZahlavi = Split(Replace(FT4000_UhradaFaktury.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, design.DelkaNazvuUcelu, design.OdstranitDiakritiku, uhrada), vbLf, "", 1), "<LF>")
            Dim b As Integer = 0
            For b = 0 To RadkyZahlavi.Length - 1
                freader.WriteLine(RadkyZahlavi(b))
            Next

            'Částka k úhradě
            freader.WriteLine(FT4000ControlCodes.CelkovaCastka & uhrada.UhradaInfo.Castka)


            'Zápatí
            Dim RadkyZapati = Split(Replace(FT4000_UhradaFaktury.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, design.DelkaNazvuUcelu, design.OdstranitDiakritiku, uhrada), vbLf, "", 1), "<LF>")
            Dim g As Integer = 0
            For g = 0 To RadkyZapati.Length - 1
                freader.WriteLine(RadkyZapati(g))
            Next

            'Konec dokladu
            freader.WriteLine(FT4000ControlCodes.KonecDokladu & vbNewLine)

            freader.Close()

            'Odeslat data do tiskové fronty
            Return FT4000Control.SendFiskalDataToSpooler(MStream, uhrada.UhradaInfo.UhradaID, FT4000Control.TypDatovehoStreamu.Uhrada)

        Catch
            Return FiskalDataProcessedResult.Failed
        End Try
    End Function

#End Region

#Region "Fiskální kopie"

    ''' <summary>
    ''' Queues only the copy request built by Kopie. The spooler row gets -1 as its document ID and
    ''' stores the caller's TypDoklad unchanged. This method has no Try block, so an exception while
    ''' building the stream reaches the caller. Errors inside SendFiskalDataToSpooler are still
    ''' caught there.
    ''' </summary>
    Public Shared Function PrintKopie(ByVal Datum As Date, ByVal Poradi As Integer, ByVal TypDoklad As TypDatovehoStreamu) As FiskalDataProcessedResult
        'Struktura pro tisk dat na fiskální modul
        Dim MStream As New System.IO.MemoryStream
        Dim freader As New System.IO.StreamWriter(MStream, System.Text.Encoding.GetEncoding(1250))

        freader.WriteLine(FT4000ControlCodes.Kopie(Datum, Poradi))
        ' Kopie already ends with a carriage return, and WriteLine adds the writer's newline after
        ' it. Closing the writer flushes the text before the bytes are read.
        freader.Close()
        Return FT4000Control.SendFiskalDataToSpooler(MStream, -1, TypDoklad)
    End Function

#End Region

    ''' <summary>
    ''' Each member is stored as its integer in the TypDokladu column, so renumbering members
    ''' changes the meaning of saved rows.
    ''' </summary>
    Public Enum TypDatovehoStreamu
        Neznamy = 0
        Blocek = 1
        Vklad = 2
        Vyber = 3
        Uhrada = 4
        KopieBlocek = 5
        KopieVkladVyber = 6
        KopieUhrada = 7
    End Enum

    ''' <summary>
    ''' The values run from 1 to 9 without gaps even though the printed codes skip P5. ZpusobUhrady,
    ''' not the numeric value, decides which code is printed.
    ''' </summary>
    Public Enum FormaPlatby
        Hotovost = 1
        KreditniKarta = 2
        Stravenky = 3
        Seky = 4
        Platidlo6 = 5
        Platidlo7 = 6
        Platidlo8 = 7
        Platidlo9 = 8
        Platidlo10 = 9
    End Enum

    ''' <summary>
    ''' SkupinaPolozka and TypUhradyFa handle these members explicitly and send any other value to
    ''' their fallbacks.
    ''' </summary>
    Public Enum PolozkaDruhCastka
        Kladna = 1
        Zaporna = 2
    End Enum

    Public Enum SazbaDPH
        Zakladni = 1
        Snizena = 2
        Osvobozena = 3
    End Enum

    ''' <summary>
    ''' Writes the bytes into a spooler row and waits for that row to be processed, showing four
    ''' progress steps. The code treats PrintStatus -1, which it writes itself, as not yet taken, 0
    ''' as still in progress, and 1 as success. Any other value, or a status still -1 or 0 when
    ''' polling stops, ends as Failed and deletes the row.
    ''' </summary>
    Public Shared Function SendFiskalDataToSpooler(ByVal Datastream As System.IO.MemoryStream, ByVal IDDoklad As Integer, ByVal TypDoklad As TypDatovehoStreamu) As FiskalDataProcessedResult
        Try
            ' Opens the progress window with no owner. The four steps are registered under the
            ' keys 1 to 4, which the TaskProgressValue calls below refer to.
            NETCore.UserInterface.UI.MultitaskShow(Nothing, False)
            NETCore.UserInterface.UI.MultitaskChange("Tisk dokladu", "Tisk dokladu přes fiskálni modul", "")

            NETCore.UserInterface.UI.Multitask.Add("1", "Generování obsahu dokladu", "")
            NETCore.UserInterface.UI.Multitask.Add("2", "Předání dokladu ke spracování", "")
            NETCore.UserInterface.UI.Multitask.Add("3", "Čekám na převzetí dokladu fiskálním server", "")
            NETCore.UserInterface.UI.Multitask.Add("4", "Čekám na odpoveď fiskálního modulu", "")

            NETCore.UserInterface.UI.Multitask.TaskProgressValue("1") = 100
            ' ToArray copies the stream contents and works even though the Print method has
            ' already closed the writer and its stream.
            Dim Data As Byte() = Datastream.ToArray
            ' NewID supplies the row ID. The statement below is an UPDATE, not an INSERT, so it
            ' only takes effect if a row with that ID already exists. The data and PrintStatus -1
            ' are set in the same statement.
            Dim SpoolerID As Integer = NewID("FISKALNIMODUL_PrintSpooler")

            ' Along with the data, the row records the current user's ID, the fiscal module name
            ' from freshly loaded settings and this computer's name. The binary payload is passed
            ' as a parameter.
            Dim com As New SqlClient.SqlCommand("UPDATE FISKALNIMODUL_PrintSpooler SET ID_Doklad =" & IDDoklad & ", TypDokladu=" & TypDoklad & ", ID_Uzivatel=" & mdCurrent.User.ID & ", FiskalName=@fiskalname, ComputerName=@computername, Data=@data , PrintStatus=-1 WHERE ID=" & SpoolerID, Connection)
            com.Parameters.AddWithValue("@fiskalname", FT4000_FiskalSettings.LoadFiskalSettings.FiskalName)
            com.Parameters.AddWithValue("@computername", hardware.FiskalniModuly.GetComputerInfo.ComputerName)
            com.Parameters.AddWithValue("@data", Data)
            com.ExecuteNonQuery()
            Close(com)
            ' The stream is disposed here, so callers must not use it after this call.
            Datastream.Dispose()

            NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 100
            NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 0

            ' Phase one polls once a second while PrintStatus is still -1, up to 100 polls.
            ' Comparisons bind tighter than Not, so the condition reads as PrinterStatus = -1 And
            ' f <> 100. Val turns a null status, or a missing row that makes ExecuteScalar return
            ' Nothing, into 0, and 0 also ends this loop.
            Dim PrinterStatus As Integer = -1
            Dim f As Integer = 0
            Do While Not PrinterStatus <> -1 And Not f = 100
                Dim com2 As New SqlClient.SqlCommand("SELECT PrintStatus FROM FISKALNIMODUL_PrintSpooler WHERE ID=" & SpoolerID, Connection)
                PrinterStatus = Val(com2.ExecuteScalar & "")
                Close(com2)

                ' The sleep follows every read, including the read that sees the change, so each
                ' phase adds one second after the status moves. Step 3's progress equals the poll
                ' count.
                Threading.Thread.Sleep(1000)
                f = f + 1
                NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = f
            Loop
            NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 100
            Dim PrinterSpoolerStatus As Integer
            ' Phase two runs only if the status left -1. The variable starts at 0 so the loop is
            ' entered, and the loop re-reads the row until the status is anything other than 0,
            ' again up to 100 polls. If phase one already saw 1, the first read here returns 1 and
            ' the loop ends after one second.
            If PrinterStatus <> -1 Then
                PrinterSpoolerStatus = 0
                Dim h As Integer = 0
                Do While PrinterSpoolerStatus = 0 And Not h = 100
                    Dim com2 As New SqlClient.SqlCommand("SELECT PrintStatus FROM FISKALNIMODUL_PrintSpooler WHERE ID=" & SpoolerID, Connection)
                    PrinterSpoolerStatus = Val(com2.ExecuteScalar & "")
                    Close(com2)

                    Threading.Thread.Sleep(1000)
                    h = h + 1
                    NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = h
                Loop
                NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 100
            End If


            NETCore.UserInterface.UI.MultitaskHide()

            ' Only a final status of 1 returns Success and leaves the row in place. Every other
            ' outcome deletes the row and returns Failed. For example, -1, then 0 after 3 seconds,
            ' then 1 after 5 more succeeds; -1 then 2 fails in the second branch, as does 0 still
            ' showing after 100 polls.
            If PrinterStatus = -1 Then
                'Nenastavil se status tisku => chybná odpověď na server, neběží služba, nevytvořila se kopie paragonu
                'odstranit položku z fronty
                Dim comD As New SqlClient.SqlCommand("DELETE FISKALNIMODUL_PrintSpooler WHERE ID=" & SpoolerID, Connection)
                comD.ExecuteNonQuery()
                Close(comD)

                MsgBox("Chyba při zpracování dokladu. Fiskální server není pravděpodobně spuštěn, nebo fiskální modul není ve stavu OnLine." & vbNewLine & "Doklad byl odstraněn z tiskové fronty.", vbCritical)
                Return FiskalDataProcessedResult.Failed
            ElseIf PrinterSpoolerStatus <> 1 Then
                'Došlo k přetečení při cashování dat nebo chyba formátu vstupních dat => odstranit položku z fronty
                Dim comD As New SqlClient.SqlCommand("DELETE FISKALNIMODUL_PrintSpooler WHERE ID=" & SpoolerID, Connection)
                comD.ExecuteNonQuery()
                Close(comD)

                MsgBox("Chyba při zpracování dokladu fiskálním modulem! Pravděpodobně špatný formát vstupních dat." & vbNewLine & "Doklad byl odstraněn z tiskové fronty.", vbCritical)
                Return FiskalDataProcessedResult.Failed
            Else
                Return FiskalDataProcessedResult.Success
            End If

        Catch ex As Exception
            ' Any exception, whether from the database or the progress window, shows its full text
            ' and returns Failed.
            MsgBox("Chyba při zpracování dat pro zápis do tiskové fronty! " & vbNewLine & ex.ToString)
            Return FiskalDataProcessedResult.Failed
        End Try
    End Function

End Class
End Namespace
