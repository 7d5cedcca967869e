' Builds the content of one FM520 document: header data in _ParagonInfo, the summary totals
' derived from it for hardware.FM520Control, and an ordered list of line items. The constructor
' copies the per-rate totals from SouhrnDPH into a SouhrneUdajeParagonu2RamecData value and sets
' the plus and minus turnover according to IsStorno. Add then appends PolozkaDokladu_FM520 items
' with rounded values, which callers read back through Count and the default indexer. Items cannot
' change once created.
Namespace Printing
    Partial Public Class FiskalniModuly
        Public Class ObsahDokladu_FM520

            ''' <summary>
            ''' Totals for one rate. The constructor copies only DPH and CenasDPH into the summary;
            ''' ZakladDane is kept in the header but not copied.
            ''' </summary>
            Public Structure _SouhrnDPHRozpis
                Dim ZakladDane As Double
                Dim DPH As Double
                Dim CenasDPH As Double
            End Structure

            ''' <summary>
            ''' From SazbaOsvobozena the constructor takes only CenasDPH; no DPH value is copied for
            ''' it.
            ''' </summary>
            Public Structure _SouhrnDPH
                Dim SazbaZakladni As _SouhrnDPHRozpis
                Dim SazbaSnizena As _SouhrnDPHRozpis
                Dim SazbaOsvobozena As _SouhrnDPHRozpis
            End Structure

            Public Structure _Adresa
                Dim Nazev As String
                Dim Ulice As String
                Dim Mesto As String
                Dim PSC As String
            End Structure

            ''' <summary>
            ''' Stored whole in iParagonInfo; of its fields the constructor reads only
            ''' CelkovaCastkasDPH and SouhrnDPH.
            ''' </summary>
            Public Structure _ParagonInfo
                Dim ParagonID As Integer
                Dim CisloDokladu As String
                Dim MenaDokladu As String
                Dim CelkovaCastkasDPH As Double
                Dim CelkovaCastkabezDPH As Double
                Dim DatumVystaveni As Date
                Dim DPH As Double
                Dim Doprava As String
                Dim Vystavil As String
                Dim Poznamka As String
                Dim Odberatel As _Adresa
                Dim Prijemce As _Adresa
                Dim SouhrnDPH As _SouhrnDPH
                Dim Zaokrouhleni As Double
            End Structure


            Private iParagonInfo As _ParagonInfo
            ''' <summary>
            ''' Filled once in the constructor and returned unchanged through SouhrneUdaje.
            ''' </summary>
            Private iSouhrneUdajeParagonuProFiskal As hardware.FM520Control.SouhrneUdajeParagonu2RamecData
            ''' <summary>
            ''' Holds PolozkaDokladu_FM520 items in the order Add was called.
            ''' </summary>
            Private Polozky As New Collection

            Public Sub New(ByVal ParagonInfo As _ParagonInfo, ByVal IsStorno As Boolean)
                Dim IsStornoTrue As Boolean = True
                ' When IsStorno is False, the minus turnover is 0 and the plus turnover is the
                ' total with DPH. When it is True, the minus turnover is the absolute total while
                ' the plus turnover still gets the signed total; for example, a total of -120.5
                ' gives 120.5 and -120.5.
                If IsStorno = False Then

                    iSouhrneUdajeParagonuProFiskal.CelkovaSumaMinusovehoObratuSDPH = 0
                    iSouhrneUdajeParagonuProFiskal.CelkovaSumaPlusovehoObratuSDPH = ParagonInfo.CelkovaCastkasDPH

                ElseIf IsStorno = IsStornoTrue Then
                    ' je to STORNO
                    iSouhrneUdajeParagonuProFiskal.CelkovaSumaMinusovehoObratuSDPH = Math.Abs(ParagonInfo.CelkovaCastkasDPH)
                    iSouhrneUdajeParagonuProFiskal.CelkovaSumaPlusovehoObratuSDPH = ParagonInfo.CelkovaCastkasDPH

                End If

                ' Turnover per rate comes from CenasDPH: SazbaZakladni fills the Zvysena fields,
                ' SazbaSnizena the Snizena fields and SazbaOsvobozena the Osvobozena field.
                iSouhrneUdajeParagonuProFiskal.CelkovaSumaObratuVeSkupinaDPHOsvobozena = ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH
                iSouhrneUdajeParagonuProFiskal.CelkovaSumaObratuVeSkupinaDPHSnizena = ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH
                iSouhrneUdajeParagonuProFiskal.CelkovaSumaObratuVeSkupinaDPHZvysena = ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH

                iSouhrneUdajeParagonuProFiskal.SumaDPHSnizena = ParagonInfo.SouhrnDPH.SazbaSnizena.DPH
                iSouhrneUdajeParagonuProFiskal.SumaDPHZvysena = ParagonInfo.SouhrnDPH.SazbaZakladni.DPH

                iParagonInfo = ParagonInfo


            End Sub

            Public ReadOnly Property ParagonInfo() As _ParagonInfo
                Get
                    Return iParagonInfo
                End Get
            End Property

            Public ReadOnly Property SouhrneUdaje() As hardware.FM520Control.SouhrneUdajeParagonu2RamecData
                Get
                    Return iSouhrneUdajeParagonuProFiskal
                End Get
            End Property

            ''' <summary>
            ''' Each price and the quantity are rounded to 2 decimal places before the item is
            ''' built. Math.Round rounds halves to the nearest even digit by default, so 0.125
            ''' becomes 0.12. SazbaDPH is an Integer, so rounding leaves it unchanged. Pocet becomes
            ''' the item's Mnozstvi.
            ''' </summary>
            Public Sub Add(ByVal Nazev As String, ByVal CenaMJbezDPH As Double, ByVal CenaMJsDPH As Double, ByVal MJ As String, ByVal CenaCelkembezDPH As Double, ByVal CenaCelkemsDPH As Double, ByVal Pocet As Double, ByVal SazbaDPH As Integer)
                Polozky.Add(New PolozkaDokladu_FM520(Nazev, Math.Round(CenaMJbezDPH, 2), Math.Round(CenaMJsDPH, 2), MJ, Math.Round(CenaCelkembezDPH, 2), Math.Round(CenaCelkemsDPH, 2), Math.Round(Pocet, 2), Math.Round(SazbaDPH, 2)))
            End Sub

            Public ReadOnly Property Count() As Integer
                Get
                    Return Polozky.Count
                End Get
            End Property

            ''' <summary>
            ''' The index is 1-based because Polozky is a VB Collection, so Polozka(1) is the first
            ''' added item; an index outside 1 to Count throws.
            ''' </summary>
            Default Public ReadOnly Property Polozka(ByVal index As Integer) As PolozkaDokladu_FM520
                Get
                    Return Polozky(index)
                End Get
            End Property
        End Class

        ''' <summary>
        ''' A single line item whose values are set only in the constructor and exposed through
        ''' read-only properties. The constructor does no rounding of its own;
        ''' ObsahDokladu_FM520.Add rounds the values before it calls the constructor.
        ''' </summary>
        Public Class PolozkaDokladu_FM520
            Private iNazevPolozky As String
            Private iCenaMJbezDPH As Double
            Private iCenaMJsDPH As Double
            Private iCenaCelkembezDPH As Double
            Private iCenaCelkemsDPH As Double
            Private iMJ As String
            Private iMnozstvi As Double

            Private iSazbaDPH As Integer

            Public Sub New(ByVal NazevPolozky As String, ByVal CenaMJbezDPH As Double, ByVal CenaMJsDPH As Double, ByVal MJ As String, ByVal CenaCelkembezDPH As Double, ByVal CenaCelkemsDPH As Double, ByVal Mnozstvi As Double, ByVal SazbaDPH As Integer)
                iNazevPolozky = NazevPolozky
                iCenaMJbezDPH = CenaMJbezDPH
                iCenaMJsDPH = CenaMJsDPH
                iMJ = MJ
                iCenaCelkembezDPH = CenaCelkembezDPH
                iCenaCelkemsDPH = CenaCelkemsDPH
                iMnozstvi = Mnozstvi

                iSazbaDPH = SazbaDPH

            End Sub

            Public ReadOnly Property NazevPolozky() As String
                Get
                    Return iNazevPolozky
                End Get
            End Property

            Public ReadOnly Property CenaMJbezDPH() As Double
                Get
                    Return iCenaMJbezDPH
                End Get
            End Property

            Public ReadOnly Property CenaMJsDPH() As Double
                Get
                    Return iCenaMJsDPH
                End Get
            End Property

            Public ReadOnly Property MJ() As String
                Get
                    Return iMJ
                End Get
            End Property

            Public ReadOnly Property Mnozstvi() As Double
                Get
                    Return iMnozstvi
                End Get
            End Property

            Public ReadOnly Property CenaCelkembezDPH() As Double
                Get
                    Return iCenaCelkembezDPH
                End Get
            End Property

            Public ReadOnly Property CenaCelkemsDPH() As Double
                Get
                    Return iCenaCelkemsDPH
                End Get
            End Property

            Public ReadOnly Property SazbaDPH() As Integer
                Get
                    Return iSazbaDPH
                End Get
            End Property
        End Class

    End Class
End Namespace
