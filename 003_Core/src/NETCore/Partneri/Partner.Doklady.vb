' Used by its callers (NETCore/Doklady/Vydane/Doklad.vb, Doklady/Prijate/Doklad.vb,
' Objednavky/*/Objednavka.vb, Nabidky/Odberatele/Nabidka.vb, Sklad/Vydejka.vb, Doprava/Exporter.vb):
' what a document takes over from its partner in SYSTEM_Kontakty - currency, approval level,
' region, VAT payer flag, default payment form, and the address block copied onto the document.
' Contact rows come from SYSTEM_Kontakty_SeznamKontaktu (TypKontaktuID 421 phone, 424 e-mail, as
' NETCore/Partneri/Import.vb writes them); the bank account from v_KONTAKTY_Hlavnibankucet.
Imports System.Data.SqlClient

Namespace NETCore.Partneri
    Partial Public Class Partner

        Public Structure BankovniUcetPartnera
            Dim Ucet_Kompletni As String
            Dim Ucet_Predcisli As String
            Dim Ucet_Cislo As String
            Dim KodBanky As String
            Dim NazevBanky As String
        End Structure

        Public Structure PartnerData
            Dim NazevFirmy As String
            Dim Adresa_Ulice As String
            Dim Adesa_PSC As String
            Dim Adresa_Mesto As String
            Dim Adresa_Okres As String
            Dim Adresa_Kraj As String
            Dim Adresa_Stat As String
            Dim nums_ICO As String
            Dim nums_DIC As String
            Dim nums_DIC2 As String
            Dim kontakt_Telefon As String
            Dim kontakt_Mobil As String
            Dim kontakt_Fax As String
            Dim kontakt_Email As String
            Dim kontakt_Www As String
            Dim BankovniUcet As BankovniUcetPartnera
        End Structure

        Private Shared Function Hodnota(ByVal SQL As String, ByVal IDKontakt As Integer) As Object
            Dim cmd As New SqlCommand(SQL, Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Return cmd.ExecuteScalar
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' The partner's country (SYSTEM_Kontakty.Stat); a partner without one is in the company's country.
        ''' </summary>
        Public Shared Function IDStat(ByVal IDKontakt As Integer) As Integer
            Dim nStat As Integer = CInt(Val(Hodnota("SELECT isnull(Stat,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", IDKontakt) & ""))
            If nStat < 1 Then nStat = Global.Core.NETCore.WorldRegions.Country.UcetniJednotkaCzID
            Return nStat
        End Function

        ''' <summary>
        ''' The partner's country, the same as IDStat.
        ''' </summary>
        Public Shared Function IDCountry(ByVal IDKontakt As Integer) As Integer
            Return IDStat(IDKontakt)
        End Function

        ''' <summary>
        ''' The currency the partner trades in: the default currency of the partner's country.
        ''' </summary>
        Public Shared Function IDCurrency(ByVal IDKontakt As Integer) As Integer
            Return Global.Core.NETCore.WorldRegions.Country.DefaultCurrency(IDStat(IDKontakt))
        End Function

        ''' <summary>
        ''' The currency of the supplier's price list (SYSTEM_Kontakty_Cenik.ID_Mena); without a list, the partner's currency.
        ''' </summary>
        Public Shared Function IDCurrencyPriceList(ByVal IDKontakt As Integer) As Integer
            Dim nMena As Integer = CInt(Val(Hodnota("SELECT TOP 1 ID_Mena FROM SYSTEM_Kontakty_Cenik with (nolock) WHERE ID_Kontakt=@ID AND isnull(ID_Mena,0)>0", IDKontakt) & ""))
            If nMena < 1 Then nMena = IDCurrency(IDKontakt)
            Return nMena
        End Function

        ''' <summary>
        ''' The approval (prověření) level of the partner, -1 when none is set.
        ''' </summary>
        Public Shared Function Approving(ByVal IDKontakt As Integer) As Integer
            Dim o As Object = Hodnota("SELECT isnull(ID_Provereni,-1) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", IDKontakt)
            If o Is Nothing OrElse IsDBNull(o) Then Return -1
            Return CInt(Val(o & ""))
        End Function

        Public Shared Function Region(ByVal IDKontakt As Integer) As Global.Core.NETCore.WorldRegions.Region.RegionInfo
            Return Global.Core.NETCore.WorldRegions.Region.Region(IDStat(IDKontakt))
        End Function

        Public Shared Function PlatceDPH(ByVal IDKontakt As Integer) As Boolean
            Return Val(Hodnota("SELECT isnull(PlatceDPH,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", IDKontakt) & "") <> 0
        End Function

        ''' <summary>
        ''' The partner's default payment form (VychoziFormaUhrady); without one, a bank transfer.
        ''' </summary>
        Public Shared Function FormaUhrady(ByVal IDKontakt As Integer) As Integer
            Dim nForma As Integer = CInt(Val(Hodnota("SELECT isnull(VychoziFormaUhrady,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", IDKontakt) & ""))
            If nForma < 1 Then nForma = Global.Core.Doklady.Enums.FormaUhrady.Prevodem
            Return nForma
        End Function

        ''' <summary>
        ''' The address, numbers, contacts and bank account of the partner for a document in currency IDMena.
        ''' </summary>
        Public Shared Function PartnerInfo(ByVal IDKontakt As Integer, ByVal IDMena As Integer) As PartnerData
            Dim info As New PartnerData
            With info
                .NazevFirmy = "" : .Adresa_Ulice = "" : .Adesa_PSC = "" : .Adresa_Mesto = "" : .Adresa_Okres = ""
                .Adresa_Kraj = "" : .Adresa_Stat = "" : .nums_ICO = "" : .nums_DIC = "" : .nums_DIC2 = "" : .kontakt_Telefon = ""
                .kontakt_Mobil = "" : .kontakt_Fax = "" : .kontakt_Email = "" : .kontakt_Www = ""
                .BankovniUcet.Ucet_Kompletni = "" : .BankovniUcet.Ucet_Predcisli = "" : .BankovniUcet.Ucet_Cislo = ""
                .BankovniUcet.KodBanky = "" : .BankovniUcet.NazevBanky = ""
            End With
            Dim cmd As New SqlCommand("SELECT isnull(NazevFirmy,''), isnull(Ulice,''), isnull(PSC,''), isnull(Mesto,''), isnull(Okres,''), isnull(Kraj,''), isnull(Stat,0), isnull(ICO,''), isnull(DIC,''), isnull(DIC_2,'') FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Dim rd As SqlDataReader = Nothing
            Dim nStat As Integer = 0
            Try
                rd = cmd.ExecuteReader
                If rd.Read Then
                    info.NazevFirmy = Trim(rd(0) & "")
                    info.Adresa_Ulice = Trim(rd(1) & "")
                    info.Adesa_PSC = Trim(rd(2) & "")
                    info.Adresa_Mesto = Trim(rd(3) & "")
                    info.Adresa_Okres = Trim(rd(4) & "")
                    info.Adresa_Kraj = Trim(rd(5) & "")
                    nStat = CInt(Val(rd(6) & ""))
                    info.nums_ICO = Trim(rd(7) & "")
                    info.nums_DIC = Trim(rd(8) & "")
                    info.nums_DIC2 = Trim(rd(9) & "")
                End If
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            If nStat > 0 Then info.Adresa_Stat = Global.Core.NETCore.WorldRegions.Country.Country(nStat).CountryName

            ' Phones (421) and e-mails (424) in their order of entry: the first phone is the phone,
            ' the second the mobile.
            cmd = New SqlCommand("SELECT TypKontaktuID, isnull(ObsahKontaktu,'') FROM SYSTEM_Kontakty_SeznamKontaktu with (nolock) WHERE KontaktID=@ID AND TypKontaktuID IN (421,424) ORDER BY ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                rd = cmd.ExecuteReader
                While rd.Read
                    Dim sObsah As String = Trim(rd(1) & "")
                    Select Case CInt(Val(rd(0) & ""))
                        Case 421
                            If info.kontakt_Telefon.Length = 0 Then
                                info.kontakt_Telefon = sObsah
                            ElseIf info.kontakt_Mobil.Length = 0 Then
                                info.kontakt_Mobil = sObsah
                            End If
                        Case 424
                            If info.kontakt_Email.Length = 0 Then info.kontakt_Email = sObsah
                    End Select
                End While
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try

            ' The main bank account, "předčíslí-číslo/kód banky"; an account in the document's currency wins.
            cmd = New SqlCommand("SELECT isnull(Ucet,''), isnull(Mena,'') FROM v_KONTAKTY_Hlavnibankucet with (nolock) WHERE ID_Kontakt=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Dim sZkratka As String = ""
            If IDMena > 0 Then sZkratka = Global.Core.NETCore.WorldRegions.Currency.Currency(IDMena).Zkratka & ""
            Try
                rd = cmd.ExecuteReader
                While rd.Read
                    Dim sUcet As String = Trim(rd(0) & "")
                    If info.BankovniUcet.Ucet_Kompletni.Length = 0 OrElse (sZkratka.Length > 0 AndAlso String.Equals(Trim(rd(1) & ""), sZkratka, StringComparison.OrdinalIgnoreCase)) Then
                        info.BankovniUcet.Ucet_Kompletni = sUcet
                    End If
                End While
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            With info.BankovniUcet
                Dim sCislo As String = .Ucet_Kompletni
                Dim nLomitko As Integer = sCislo.LastIndexOf("/"c)
                If nLomitko >= 0 Then
                    .KodBanky = sCislo.Substring(nLomitko + 1).Trim
                    sCislo = sCislo.Substring(0, nLomitko)
                End If
                Dim nPomlcka As Integer = sCislo.IndexOf("-"c)
                If nPomlcka >= 0 Then
                    .Ucet_Predcisli = sCislo.Substring(0, nPomlcka).Trim
                    sCislo = sCislo.Substring(nPomlcka + 1)
                End If
                .Ucet_Cislo = sCislo.Trim
            End With
            Return info
        End Function

        Public Structure RefakturaceNastaveni
            Dim Aktivni As Boolean
            Dim Procenta As Double
        End Structure

        ''' <summary>
        ''' Re-invoicing of a received document (from supplier IDDodavatel) to the customer IDKontakt
        ''' (frmCopyDokladOptions2): active when the customer has re-invoicing on
        ''' (SYSTEM_Kontakty.Refakturace) and the document has a supplier other than the customer;
        ''' the surcharge is the customer's Refakturace_Procenta.
        ''' </summary>
        Public Shared ReadOnly Property Refakturace(ByVal IDKontakt As Integer, ByVal IDDodavatel As Integer) As RefakturaceNastaveni
            Get
                Dim r As New RefakturaceNastaveni
                r.Aktivni = IDDodavatel > 0 AndAlso IDDodavatel <> IDKontakt AndAlso Refakturace(IDKontakt)
                If r.Aktivni Then r.Procenta = RefakturaceProcenta(IDKontakt)
                Return r
            End Get
        End Property

    End Class
End Namespace
