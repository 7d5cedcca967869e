Imports Core.Doklady

Namespace Printing
    Partial Public Class FiskalniModuly
        ''' <summary>
        ''' Receipt content for the FT4000. Unlike the FM520 content, it derives no totals:
        ''' ParagonInfo is kept as passed, and IsStorno changes nothing stored.
        ''' </summary>
        Public Class ObsahDokladu_FT4000

            ''' <summary>
            ''' One VAT rate's amounts: tax base, VAT and price including VAT. Nothing in this class
            ''' fills or cross-checks them, so whoever builds the value must keep CenasDPH
            ''' consistent with ZakladDane plus DPH.
            ''' </summary>
            Public Structure _SouhrnDPHRozpis
                Dim ZakladDane As Double
                Dim DPH As Double
                Dim CenasDPH As Double
            End Structure

            ''' <summary>
            ''' Holds one breakdown per rate: basic, reduced and exempt. Because these are
            ''' structures, a default _SouhrnDPH has all nine amounts at zero rather than Nothing,
            ''' so an unused rate reads as zero.
            ''' </summary>
            Public Structure _SouhrnDPH
                Dim SazbaZakladni As _SouhrnDPHRozpis
                Dim SazbaSnizena As _SouhrnDPHRozpis
                Dim SazbaOsvobozena As _SouhrnDPHRozpis
            End Structure

            ''' <summary>
            ''' The string fields of a default _Adresa are Nothing, not empty strings, so code that
            ''' reads an address that was never filled must allow for Nothing.
            ''' </summary>
            Public Structure _Adresa
                Dim Nazev As String
                Dim Ulice As String
                Dim Mesto As String
                Dim PSC As String
            End Structure

            ''' <summary>
            ''' Same fields as the FM520 _ParagonInfo plus FormaUhrady and HideOdberatel. It is
            ''' still a separate type, so copy field by field between the two.
            ''' </summary>
            Public Structure _ParagonInfo
                Dim ParagonID As Integer
                Dim CisloDokladu As String
                Dim MenaDokladu As String
                ''' <summary>
                ''' Both totals are stored exactly as the caller sets them. Nothing here sums them
                ''' from the items added through Add, so they can differ from the item lines.
                ''' </summary>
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
                ''' <summary>
                ''' Stored as given. No code in this class adds it to the totals or to the items.
                ''' </summary>
                Dim Zaokrouhleni As Double
                ''' <summary>
                ''' Typed by the hardware enum. A default _ParagonInfo holds that enum's zero value
                ''' here.
                ''' </summary>
                Dim FormaUhrady As hardware.FT4000Control.FormaUhrady
                ''' <summary>
                ''' A default _ParagonInfo has this as False.
                ''' </summary>
                Dim HideOdberatel As Boolean
            End Structure


            ''' <summary>
            ''' A structure copy taken when the constructor runs or ParagonInfo is set. Every field
            ''' is a value type, a string or another structure, so later changes to the caller's own
            ''' variable do not reach this copy.
            ''' </summary>
            Private iParagonInfo As _ParagonInfo
            ''' <summary>
            ''' An untyped, 1-based Visual Basic Collection of PolozkaDokladu_FT4000 objects. It is
            ''' private and only Add puts items in it, with nothing removing them, so its order is
            ''' the order of the Add calls.
            ''' </summary>
            Private Polozky As New Collection

            ''' <summary>
            ''' Items start empty, so Count is 0 until the first Add. The header is the only thing
            ''' the constructor stores.
            ''' </summary>
            Public Sub New(ByVal ParagonInfo As _ParagonInfo, ByVal IsStorno As Boolean)
                iParagonInfo = ParagonInfo
            End Sub

            ''' <summary>
            ''' _ParagonInfo is a Structure, so the getter returns a copy. To change one field, read
            ''' the value into a variable, change it there and assign the whole value back.
            ''' </summary>
            Public Property ParagonInfo() As _ParagonInfo
                Get
                    Return iParagonInfo
                End Get
                Set(ByVal value As _ParagonInfo)
                    iParagonInfo = value
                End Set
            End Property


            ''' <summary>
            ''' Uses the same rounding as the FM520 content: 2 places, to even, so 2.125 becomes
            ''' 2.12. TypPlozky is stored unchanged.
            ''' </summary>
            Public Sub Add(ByVal Nazev As String, ByVal CenaMJbezDPH As Double, ByVal CenaMJsDPH As Double, ByVal MJ As String, ByVal CenaCelkembezDPH As Double, ByVal CenaCelkemsDPH As Double, ByVal Pocet As Double, ByVal SazbaDPH As Integer, ByVal TypPlozky As Doklady.Enums.TypPolozky)
                ' Each price, total and the quantity is rounded to two places before the item is
                ' built, so 3.456 becomes 3.46. SazbaDPH is an Integer, so rounding it changes
                ' nothing: 21 stays 21. The arguments keep Add's order, with MJ before the totals,
                ' and the item constructor uses that same order. Adding the same name twice gives
                ' two separate lines. The totals are taken as given and never computed from price
                ' times quantity.
                Polozky.Add(New PolozkaDokladu_FT4000(Nazev, Math.Round(CenaMJbezDPH, 2), Math.Round(CenaMJsDPH, 2), MJ, Math.Round(CenaCelkembezDPH, 2), Math.Round(CenaCelkemsDPH, 2), Math.Round(Pocet, 2), Math.Round(SazbaDPH, 2), TypPlozky))
            End Sub

            Public ReadOnly Property Count() As Integer
                Get
                    ' Equals the number of Add calls made on this instance, because no code here
                    ' removes items.
                    Return Polozky.Count
                End Get
            End Property


            ''' <summary>
            ''' 1-based, because Collection is.
            ''' </summary>
            Default Public ReadOnly Property Polozka(ByVal index As Integer) As PolozkaDokladu_FT4000
                Get
                    ' Valid indices run from 1 to Count, and any other index makes the Collection
                    ' throw. The element comes back as Object and is converted to
                    ' PolozkaDokladu_FT4000 on return, which works because Add stores only that
                    ' type.
                    Return Polozky(index)
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Immutable item line; TypPolozky is stored as given to the constructor.
        ''' </summary>
        Public Class PolozkaDokladu_FT4000
            Private iNazevPolozky As String
            Private iCenaMJbezDPH As Double
            Private iCenaMJsDPH As Double
            Private iCenaCelkembezDPH As Double
            Private iCenaCelkemsDPH As Double
            Private iMJ As String
            Private iMnozstvi As Double
            Private iSazbaDPH As Integer

            Private iTypPolozky As Doklady.Enums.TypPolozky

            ''' <summary>
            ''' Copies every argument into a field unchanged, with no rounding or validation. Items
            ''' built here directly, rather than through Add, keep their full precision. MJ comes
            ''' before the two totals, the same order as in Add.
            ''' </summary>
            Public Sub New(ByVal NazevPolozky As String, ByVal CenaMJbezDPH As Double, ByVal CenaMJsDPH As Double, ByVal MJ As String, ByVal CenaCelkembezDPH As Double, ByVal CenaCelkemsDPH As Double, ByVal Mnozstvi As Double, ByVal SazbaDPH As Integer, ByVal TypPolozky As Doklady.Enums.TypPolozky)
                iNazevPolozky = NazevPolozky
                iCenaMJbezDPH = CenaMJbezDPH
                iCenaMJsDPH = CenaMJsDPH
                iMJ = MJ
                iCenaCelkembezDPH = CenaCelkembezDPH
                iCenaCelkemsDPH = CenaCelkemsDPH
                iMnozstvi = Mnozstvi
                iSazbaDPH = SazbaDPH
                iTypPolozky = TypPolozky
            End Sub

            Public ReadOnly Property TypPolozky() As Doklady.Enums.TypPolozky
                Get
                    Return iTypPolozky
                End Get
            End Property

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

            ''' <summary>
            ''' Passed in by the caller, not derived from CenaMJbezDPH times Mnozstvi, so rounding
            ''' can leave it different from that product.
            ''' </summary>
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



        ''' <summary>
        ''' Cash deposit or withdrawal document for the FT4000, with one amount per payment form.
        ''' All values are fixed at construction and have no setters.
        ''' </summary>
        Public Class ObsahPokladnaVkladVyber_FT4000

            ''' <summary>
            ''' These initial values never survive, because the only constructor overwrites every
            ''' field.
            ''' </summary>
            Private iCisloPokladnihoDokladu As String = ""
            Private iCastkaHotovost As Double = 0.0
            Private iCastkaPlatebniKarta As Double = 0.0
            Private iCastkaStravenky As Double = 0.0
            Private iCastkaSeky As Double = 0.0
            Private iCastkaPL6 As Double = 0.0
            Private iCastkaPL7 As Double = 0.0
            Private iCastkaPL8 As Double = 0.0
            Private iCastkaPL9 As Double = 0.0
            Private iCastkaPL10 As Double = 0.0
            Private iVystavil As String = ""
            Private iUcel As String = ""
            Private iIDDoklad As Integer = -1

            ''' <summary>
            ''' Every amount parameter is a Double in a fixed order, so swapping two of them still
            ''' compiles but files money under the wrong payment form. Match callers against this
            ''' order. No amount is checked for sign or summed into a total.
            ''' </summary>
            Public Sub New(ByVal IDDoklad As Integer, ByVal CisloDokladu As String _
                           , ByVal CastkaHotovost As Double, ByVal CastkaPlatebnikarta As Double _
                           , ByVal CastkaStravenky As Double, ByVal CastkaSeky As Double _
                           , ByVal CastkaPL6 As Double _
                           , ByVal CastkaPL7 As Double _
                           , ByVal CastkaPL8 As Double _
                           , ByVal CastkaPL9 As Double _
                           , ByVal CastkaPL10 As Double _
                           , ByVal Vystavil As String _
                           , ByVal Ucel As String)

                ' Stored before the other fields, though nothing depends on that order. All
                ' thirteen assignments together replace every declared initial value.
                iIDDoklad = IDDoklad

                iCisloPokladnihoDokladu = CisloDokladu
                iCastkaHotovost = CastkaHotovost
                iCastkaPlatebniKarta = CastkaPlatebnikarta
                iCastkaStravenky = CastkaStravenky
                iCastkaSeky = CastkaSeky
                iCastkaPL6 = CastkaPL6
                iCastkaPL7 = CastkaPL7
                iCastkaPL8 = CastkaPL8
                iCastkaPL9 = CastkaPL9
                iCastkaPL10 = CastkaPL10
                iVystavil = Vystavil
                iUcel = Ucel
            End Sub
            ''' <summary>
            ''' Only getters exist, so after construction the ID, number, amounts and texts of this
            ''' document cannot change.
            ''' </summary>
            Public ReadOnly Property IDDoklad() As Integer
                Get
                    Return iIDDoklad
                End Get
            End Property
            Public ReadOnly Property CisloPokladnihoDokladu() As String
                Get
                    Return iCisloPokladnihoDokladu
                End Get
            End Property

            Public ReadOnly Property CastkaHotovost() As Double
                Get
                    Return iCastkaHotovost
                End Get
            End Property
            Public ReadOnly Property CastkaPlatebniKarta() As Double
                Get
                    Return iCastkaPlatebniKarta
                End Get
            End Property
            Public ReadOnly Property CastkaStravenky() As Double
                Get
                    Return iCastkaStravenky
                End Get
            End Property
            Public ReadOnly Property CastkaSeky() As Double
                Get
                    Return iCastkaSeky
                End Get
            End Property
            Public ReadOnly Property CastkaPL6() As Double
                Get
                    Return iCastkaPL6
                End Get
            End Property
            Public ReadOnly Property CastkaPL7() As Double
                Get
                    Return iCastkaPL7
                End Get
            End Property
            Public ReadOnly Property CastkaPL8() As Double
                Get
                    Return iCastkaPL8
                End Get
            End Property
            Public ReadOnly Property CastkaPL9() As Double
                Get
                    Return iCastkaPL9
                End Get
            End Property
            Public ReadOnly Property CastkaPL10() As Double
                Get
                    Return iCastkaPL10
                End Get
            End Property

            Public ReadOnly Property Vystavil() As String
                Get
                    Return iVystavil
                End Get
            End Property
            Public ReadOnly Property Ucel() As String
                Get
                    Return iUcel
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Payment document for the FT4000; all of its data sits in one _UhradaInfo value.
        ''' </summary>
        Public Class ObsahPokladnaUhrada_FT4000

            ''' <summary>
            ''' A separate type from the other nested _Adresa structures of the same name.
            ''' </summary>
            Public Structure _Adresa
                ''' <summary>
                ''' Fields default to Nothing, the same as the receipt's address structure, but a
                ''' value of one cannot be assigned to the other without copying field by field.
                ''' </summary>
                Dim Nazev As String
                Dim Ulice As String
                Dim Mesto As String
                Dim PSC As String
            End Structure

            ''' <summary>
            ''' Two document numbers are kept: the internal one and the supplier's.
            ''' </summary>
            Public Structure _UhradaInfo
                Dim UhradaID As Integer
                Dim InterniCisloDokladu As String
                Dim CisloDokladuDodavatele As String
                Dim UcelUhrady As String
                Dim MenaDokladu As String
                ''' <summary>
                ''' The single amount of the payment. There is no per-form breakdown or VAT split,
                ''' unlike the deposit or withdrawal and receipt documents.
                ''' </summary>
                Dim Castka As Double
                Dim Vystavil As String
                ''' <summary>
                ''' Nested value type, so it is copied along with every _UhradaInfo copy.
                ''' </summary>
                Dim Odberatel As _Adresa
            End Structure

            ''' <summary>
            ''' A full copy of the passed structure, held until UhradaInfo is set again. Changing
            ''' the caller's variable afterwards does not affect it.
            ''' </summary>
            Private iUhradaInfo As _UhradaInfo

            ''' <summary>
            ''' Stores the given value as is. With no other constructor, every instance starts from
            ''' a caller-built _UhradaInfo, which may be a default one with zero ID and Nothing
            ''' strings.
            ''' </summary>
            Public Sub New(ByVal UhradaInfo As _UhradaInfo)
                iUhradaInfo = UhradaInfo
            End Sub

            ''' <summary>
            ''' Structure property: change fields on a copy and assign the copy back, as with
            ''' ParagonInfo above.
            ''' </summary>
            Public Property UhradaInfo() As _UhradaInfo
                Get
                    Return iUhradaInfo
                End Get
                Set(ByVal value As _UhradaInfo)
                    iUhradaInfo = value
                End Set
            End Property
        End Class


    End Class
End Namespace
