' Reads and writes product data through ADO recordsets on CurrentConnection.mdCurrent.ADO. It
' looks up the latest purchase price for a product and supplier, finds or creates top-level
' product rows by code, stores and loads product images as binary blobs, recomputes stock card
' receipt and issue totals, and creates transfer receipt headers. A price lookup by sub-product
' resolves the group and supplier, then goes through the two-argument overload into GetCenaNakup,
' which maps to a stock card and reads the newest matching document item. The image methods share
' the class-level TheBytes buffer, and GetObrazek also sets strCurrentPicture.
Imports System.Text.RegularExpressions

Partial Public Class CoreOld

    ''' <summary>
    ''' Maps the product and supplier to a sub-product ID, then maps that sub-product to a stock
    ''' card using 1 as the second argument. It returns the newest matching document item's prices
    ''' in that document's currency. Cena stays 0 when no card or item is found, which is the signal
    ''' the public overload checks.
    ''' </summary>
    Private Function GetCenaNakup(ByVal IDProdukt As Integer, ByVal IDDodavatel As Integer) As NakupniCena_Kratka
        Dim Radek As NakupniCena_Kratka
        Try

            Dim r As New ADODB.Recordset

            Dim IDPodprodukt = NETCore.Produkty.Produkt.GetID(IDProdukt, IDDodavatel, False)
            Dim IDSkladovaKartaProduktu As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(IDPodprodukt, 1, False)


            ' Either lookup returning -1 ends the method early. Only Cena is set explicitly, so
            ' the other fields keep their default values.
            If IDSkladovaKartaProduktu = -1 Or IDPodprodukt = -1 Then
                Radek.Cena = 0
                Return Radek
            End If

            ' Takes a single row, the item with the highest ID, filtered to ID_DruhPohybu=1, this
            ' stock card and IDs above the fixed threshold. The left joins still return an item
            ' whose document or code-list row is missing; in that case ID_Mena and Val_2 come back
            ' NULL.
            r.Open("SELECT     TOP 1   dbo.DOKLADY_Polozky.ID_SkladKarta, " & _
                             "                    dbo.DOKLADY_Polozky.Cena_MJ_Cizi, " & _
                             "                    dbo.DOKLADY_Polozky.Cena_MJ, " & _
                             "                    dbo.DOKLADY_Polozky.Cena_MJ_PoSleve, " & _
                             "                    dbo.DOKLADY_Polozky.Cena_MJ_PoSleve_Cizi, " & _
                             "                    dbo.DOKLADY_Polozky.Sleva_Procenta, " & _
                             "                    dbo.DOKLADY.ID_Mena, " & _
                             "                    dbo.a_Ciselnik.Val_2 " & _
                             "FROM               dbo.DOKLADY_Polozky " & _
                             "                    LEFT OUTER JOIN dbo.DOKLADY " & _
                             "                    ON dbo.DOKLADY_Polozky.ID_Doklad=dbo.DOKLADY.ID " & _
                             "                   LEFT OUTER JOIN dbo.a_Ciselnik " & _
                             "                    ON dbo.DOKLADY.ID_Mena=dbo.a_Ciselnik.ID " & _
                             "WHERE              (dbo.DOKLADY_Polozky.ID_DruhPohybu=1) AND " & _
                             "                    (dbo.DOKLADY_Polozky.ID_SkladKarta=" & IDSkladovaKartaProduktu & ")  AND " & _
                             "                   (dbo.DOKLADY_Polozky.ID>652980 )  ORDER BY           dbo.DOKLADY_Polozky.ID DESC", CurrentConnection.mdCurrent.ADO)
            If r.EOF = False Then
                ' The prices come from the foreign-currency columns (_Cizi), not Cena_MJ, so they
                ' match the currency read below. Appending "" turns a DBNull into an empty string
                ' before conversion.
                Radek.Cena = NETCore.Database.cSysnum(r("Cena_MJ_Cizi").Value & "")
                Radek.CenaPoSleve = NETCore.Database.cSysnum(r("Cena_MJ_PoSleve_Cizi").Value & "")
                Radek.SlevaProcenta = NETCore.Database.cSysnum(r("Sleva_Procenta").Value & "")
                ' A NULL ID_Mena becomes "" and Val gives 0. A NULL Val_2 gives an empty
                ' abbreviation.
                Radek.mena.ID = Val(r("ID_Mena").Value & "")
                Radek.mena.Zkratka = Trim(r("Val_2").Value & "")
            Else
                ' When there is no item, mena is left untouched and keeps its default.
                Radek.Cena = 0
                Radek.CenaPoSleve = 0
                Radek.SlevaProcenta = 0

            End If

            r.Close()
            r = Nothing


        Catch
            ' After the error is reported, execution continues to the final Return, so the caller
            ' gets whatever fields were filled before the failure.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try
        Return Radek
    End Function


    ''' <summary>
    ''' Result of the public purchase price lookup. TypCeny tells the caller whether a price was
    ''' found: it stays Neni when nothing was found and becomes zFaktury when the price came from a
    ''' document item.
    ''' </summary>
    Public Structure NakupniCena
        Dim Cena As Double
        Dim CenaPoSleve As Double
        Dim SlevaProcenta As Double
        Dim IDDodavatel As Integer
        Dim TypCeny As Enums.TypNakupniCeny
        Dim Mena As Core.NETCore.WorldRegions.Currency.CurrencyInfo
    End Structure
    ''' <summary>
    ''' Starts from an all-zero result with TypCeny Neni and Mena Nothing. IDProdukt is replaced by
    ''' its group via IDSkupina before the lookup. The found values are copied only when Cena &gt;
    ''' 0, so an item priced 0 is reported the same way as no item, with TypCeny still Neni.
    ''' IDDodavatel is echoed back unchanged in either case.
    ''' </summary>
    Public Function PRODUKTY_GetCenaNakupni(ByVal IDProdukt As Integer, ByVal IDDodavatel As Integer) As NakupniCena

        Dim vys As NakupniCena
        vys.Cena = 0
        vys.CenaPoSleve = 0
        vys.SlevaProcenta = 0
        vys.TypCeny = Enums.TypNakupniCeny.Neni
        vys.Mena = Nothing
        vys.IDDodavatel = IDDodavatel

        'KONTROLA NA LEVEL muze byt Level 1 a pak jdeme na tohoto rodice
        'muze byt level 2 pak tez rodic....
        ' netreba

        'Pokud je na 1 urovni bere se i zde pocita se
        IDProdukt = NETCore.Produkty.Produkt.IDSkupina(IDProdukt)

        ' The decision rests on Cena alone. A row with Cena 0 but a non-zero CenaPoSleve is still
        ' treated as not found.
        Dim CenaKompeltni As NakupniCena_Kratka = GetCenaNakup(IDProdukt, IDDodavatel)
        If CenaKompeltni.Cena > 0 Then
            vys.Cena = CenaKompeltni.Cena
            vys.CenaPoSleve = CenaKompeltni.CenaPoSleve
            vys.SlevaProcenta = CenaKompeltni.SlevaProcenta
            vys.TypCeny = Enums.TypNakupniCeny.zFaktury
            vys.Mena = CenaKompeltni.mena
        End If


        Return vys
    End Function

    Public Function PRODUKTY_GetCenaNakupni(ByVal IDPodProdukt As Integer) As NakupniCena
        ' Resolves the group and supplier from the sub-product. The other overload then maps
        ' the group ID through IDSkupina again.
        Dim IDProdukt As Integer = NETCore.Produkty.Produkt.IDSkupina(IDPodProdukt)
        ' The supplier is read from the sub-product itself, so the price returned is always for
        ' that sub-product's own supplier.
        Dim IDDodavatel As Integer = NETCore.Produkty.Produkt.IDDodavatel(IDPodProdukt)
        Return PRODUKTY_GetCenaNakupni(IDProdukt, IDDodavatel)
    End Function

    ''' <summary>
    ''' A blank or whitespace-only Cislo returns -1 without touching the database. Otherwise the
    ''' method returns the ID of the existing or newly created row.
    ''' </summary>
    Public Function PRODUKTY_AddProdukt(ByVal Cislo As String, ByVal Nazev As String) As Integer
        If Trim(Cislo) = "" Then Return -1
        Dim rs As New ADODB.Recordset
        ' The code is compared exactly, so any % or _ inside Cislo matches only itself.
        ' An existing card is returned instead of creating a duplicate.
        rs.Open("SELECT * from SKLAD_Produkty where Kod_Zbozi = '" & Replace(Cislo, "'", "''") & "'", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            Dim IDExist As Integer = Val(rs("ID").Value)
            rs.Close()
            Return IDExist
        Else
            rs.Close()
            ' Opens the row for the ID that NewID returns and fills it in place. The VAT rate and
            ' all three unit fields take their defaults from Setting.SettingForSkladProdukty.
            rs.Open("SELECT * from SKLAD_Produkty where ID=" & NETCore.Database.NewID("SKLAD_Produkty"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs("Kod_Zbozi").Value = Trim(Cislo)
            rs("ID_Nazev").Value = Nazev
            rs("ID_SazbaDPH").Value = Setting.SettingForSkladProdukty.KartaProduktuDPHSazba
            rs("ID_MJ_Zakladni").Value = Setting.SettingForSkladProdukty.KartaProduktuMerneJednotky
            rs("ID_MJ_Nakupni").Value = Setting.SettingForSkladProdukty.KartaProduktuMerneJednotky
            rs("ID_MJ_Prodejni").Value = Setting.SettingForSkladProdukty.KartaProduktuMerneJednotky
            ' Level 1 with parent -1 makes the row top-level, which is what PRODUKTY_Find filters
            ' on with isnull(ID_Level,1)=1.
            rs("ID_Level").Value = 1
            rs("ID_Parent").Value = -1
            rs("Nazev_2").Value = ""
            rs("Have_Image").Value = 0
            rs("ID_Import").Value = -1
            rs.Update()
            Dim IDNovy As Integer = Val(rs("ID").Value)
            rs.Close()
            Return IDNovy
        End If


    End Function

    ''' <summary>
    ''' Returns the ID of a top-level product whose Kod_Zbozi matches a LIKE pattern built from
    ''' Cislo, or -1 when nothing matches. When Archiv is False, archived rows are excluded, and a
    ''' NULL Archivace counts as not archived.
    ''' </summary>
    Public Function PRODUKTY_Find(ByVal Cislo As String, ByVal Metoda As Enums.MetodaHledani, ByVal Archiv As Boolean) As Integer
        Dim rs As New ADODB.Recordset
        Dim vys As Integer

        Dim Hledan As String = ""

        ' ZacatekPole puts % in front, so with Cislo "12" the pattern "%12" matches "A12" but not
        ' "12A". KonecPole does the reverse. PresnaHodnota still goes through LIKE, so any % or _
        ' in Cislo acts as a wildcard. A Metoda value not listed here leaves the pattern "" and
        ' matches only empty codes.
        Select Case Metoda
            Case Enums.MetodaHledani.ZacatekPole
                Hledan = "%" & Cislo
            Case Enums.MetodaHledani.KonecPole
                Hledan = Cislo & "%"
            Case Enums.MetodaHledani.Kdekoli
                Hledan = "%" & Cislo & "%"
            Case Enums.MetodaHledani.PresnaHodnota
                Hledan = Cislo
        End Select
        If Archiv = False Then
            rs.Open("SELECT ID FROM SKLAD_Produkty WHERE isnull(ID_Level,1)=1 AND Kod_Zbozi Like'" & Replace(Hledan, "'", "''") & "' AND isnull(Archivace,0)=0 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            rs.Open("SELECT ID FROM SKLAD_Produkty WHERE isnull(ID_Level,1)=1 AND Kod_Zbozi Like'" & Replace(Hledan, "'", "''") & "' ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        ' The query has no ORDER BY, so when several rows match, which ID comes first is not
        ' fixed.
        If rs.EOF = False Then
            vys = Val(rs("ID").Value & "")
        Else
            vys = -1
        End If
        rs.Close()
        rs = Nothing
        Return vys
    End Function

    Public Function PRODUKTY_AddNazev(ByVal Nazev As String, Optional ByVal VytvoritPokudNeni As Boolean = True) As Integer

    End Function
    'doporucovaci systemy
    Public Enum enums_TypObjednavky
        prodeJ = 1
        koupeno = 2
    End Enum

    Public Function PRODUKTY_GetMnozstviObjednane(ByVal typ As enums_TypObjednavky, Optional ByVal ID_Kontakt As Integer = -1) As Double

    End Function


    ''' <summary>
    ''' ID is the image row's own ID, not a product ID. The blob is written to a file in the startup
    ''' folder, loaded, copied into a Bitmap, and the file is deleted. If there is no row, or any
    ''' step throws, the empty Catch leaves the result as Nothing.
    ''' </summary>
    Public Function PRODUKTY_GetObrazek(ByVal ID As Integer) As System.Drawing.Image
        Dim img As System.Drawing.Image = Nothing
        Try
            Dim r As New ADODB.Recordset
            r.Open("Select * from SKLAD_Produkty_Obrazky where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If r.EOF = False Then

                ' CLng(Rnd()) rounds a value in [0,1) to 0 or 1, so the suffix is a single digit.
                ' The hh format is the 12-hour hour, so 02 and 14 produce the same digits. The
                ' extension comes from Obrazek_Pripona as saved by PRODUKTY_SaveObrazek.
                strCurrentPicture = Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyhhmmss") & (CLng(Rnd()) \ 1) & "." & Trim(r("Obrazek_Pripona").Value & "")

                TheBytes = New Byte(r("Obrazek").ActualSize - 1) {}
                ' GetChunk with ActualSize reads the whole blob in one call, and the result
                ' replaces the freshly allocated array.
                TheBytes = CType(r("Obrazek").GetChunk(r("Obrazek").ActualSize), Byte())

                'ulozeni do app path pod vrem img
                Dim PATH As String = Windows.Forms.Application.StartupPath & "\" & strCurrentPicture


                ' File number 2 is fixed here, while PRODUKTY_SaveObrazek uses number 1.
                FileSystem.FileOpen(2, PATH, OpenMode.Binary, OpenAccess.Write)

                FileSystem.FilePut(2, TheBytes)

                FileSystem.FileClose(2)

                ' The image is copied into memory and the file is released before the
                ' Delete below.
                Using tmp As System.Drawing.Image = System.Drawing.Image.FromFile(PATH)
                    img = New System.Drawing.Bitmap(tmp)
                End Using

                System.IO.File.Delete(PATH)
            End If
            r.Close()
            r = Nothing

        Catch

        End Try
        Return img

    End Function

    ''' <summary>
    ''' Saves in two steps. First it inserts the metadata row for the ID that NewID returns, then it
    ''' reopens that row and appends the file's bytes to Obrazek. Returns True only when the blob
    ''' step finishes; on an error it returns False.
    ''' </summary>
    Public Function PRODUKTY_SaveObrazek(ByVal Soubor As String, ByVal IDProdukt As Integer, ByVal Nazev As String, ByVal Popis As String) As Boolean
        Dim rs As New ADODB.Recordset
        Dim ID As Integer
        rs.Open("SELECT * from SKLAD_Produkty_Obrazky where ID=" & NETCore.Database.NewID("SKLAD_Produkty_Obrazky"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs("ID_Produkt").Value = IDProdukt
        rs("Obrazek_Nazev").Value = Nazev
        rs("Obrazek_Popis").Value = Popis
        rs("Obrazek_Soubor").Value = Trim(Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyhhmmss" & (CLng(Rnd()) \ 1)))
        ' The extension is the last three characters of the path, for example "a.png" gives "png".
        ' PRODUKTY_GetObrazek appends this after a dot.
        rs("Obrazek_Pripona").Value = Right(Soubor, 3)
        rs.Update()
        ID = rs("ID").Value
        rs.Close()

        ' Only the file read and the blob write are inside the Try. If they fail, the metadata row
        ' inserted above remains without image data.
        Try
            Dim cil As String
            cil = Soubor
            FileSystem.FileOpen(1, cil, OpenMode.Binary, OpenAccess.Read)

            ' The buffer is sized to the file length, so FileGet fills it exactly. An empty file
            ' gives New Byte(-1), a zero-length array.
            TheBytes = New Byte(FileSystem.FileLen(cil) - 1) {}

            FileSystem.FileGet(1, TheBytes)

            FileSystem.FileClose(1)

            rs.Open("Select * from SKLAD_Produkty_Obrazky where ID=" & ID & "", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                rs("Obrazek").AppendChunk(TheBytes)
                rs.Update()
            End If
            rs.Close()
            rs = Nothing
            cil = ""
            PRODUKTY_SaveObrazek = True
        Catch
            ' Closes file number 1 in case the error happened while it was still open.
            FileSystem.FileClose(1)
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try


    End Function

    ''' <summary>
    ''' The blob is read before the EOF check. A missing row or a NULL blob makes this line throw,
    ''' and the Catch then returns False. A present but zero-length blob also gives False.
    ''' </summary>
    Public Function PRODUKTY_ObrazekExist(ByVal ID As Integer) As Boolean
        Try
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from SKLAD_Produkty_Obrazky where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim img() As Byte = rs("Obrazek").Value
            If rs.EOF = False Then
                If img.Length = 0 Then
                    PRODUKTY_ObrazekExist = False
                Else
                    PRODUKTY_ObrazekExist = True
                End If
            Else
                PRODUKTY_ObrazekExist = False
            End If
            rs.Close()
            rs = Nothing
        Catch
            PRODUKTY_ObrazekExist = False
        End Try
    End Function

    ''' <summary>
    ''' Runs the DELETE through Recordset.Open and ignores any error. ID is the image row ID.
    ''' </summary>
    Public Sub PRODUKTY_DeleteObrazek(ByVal ID As Integer)
        Try
            Dim rs As New ADODB.Recordset
            rs.Open("DELETE SKLAD_Produkty_Obrazky where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs = Nothing
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Show opens the editor non-modally, so this returns immediately.
    ''' </summary>
    Public Sub PRODUKTY_Nazvy_Editor()
        Dim EditorNovy As New Editor_Nazvoslovi
        EditorNovy.Show()
    End Sub

    ''' <summary>
    ''' Sums Mnozstvi_Prijem and Mnozstvi_Vydej for the card's items whose receipt document is not
    ''' cancelled (a NULL Je_Storno counts as 0), then overwrites the card's totals. With no such
    ''' items, both totals become 0. The progress calls run only when HideProgress is False.
    ''' </summary>
    Public Sub ForDelete_SKLAD_PrepocetKarty(ByVal ID As Integer, Optional ByVal HideProgress As Boolean = False)
        Dim rs As New ADODB.Recordset
        If HideProgress = False Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(2, 1, Translator.Translate("<T>Přepočet skladové karty..."))
        ' Je_Storno is in the GROUP BY so that HAVING can filter on it. The inner join drops items
        ' that have no receipt document.
        rs.Open("SELECT     dbo.DOKLADY_Polozky.ID_SkladKarta, " & _
                "           SUM(dbo.DOKLADY_Polozky.Mnozstvi_Prijem) AS Prijem, " & _
                "           SUM(dbo.DOKLADY_Polozky.Mnozstvi_Vydej) AS Vydej " & _
                "FROM       dbo.DOKLADY_Polozky INNER JOIN " & _
                "           dbo.DOKLADY_Prijemky ON dbo.DOKLADY_Polozky.ID_Prijemka = " & _
                "           dbo.DOKLADY_Prijemky.ID " & _
                " GROUP BY   dbo.DOKLADY_Polozky.ID_SkladKarta, " & _
                "            ISNULL(dbo.DOKLADY_Prijemky.Je_Storno, 0) " & _
                " HAVING     (dbo.DOKLADY_Polozky.ID_SkladKarta = " & ID & ") AND " & _
                "            (ISNULL(dbo.DOKLADY_Prijemky.Je_Storno, 0) = 0)", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            ForDelete_internal_SetStav(ID, NETCore.Database.cSysnum(rs("Prijem").Value & ""), NETCore.Database.cSysnum(rs("Vydej").Value & ""))
        Else
            ForDelete_internal_SetStav(ID, 0, 0)
        End If
        rs.Close()
        rs = Nothing
        If HideProgress = False Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
    End Sub

    ''' <summary>
    ''' Overwrites MJ_Prijem and MJ_Vydej rather than adding to them. InvariantCulture keeps the
    ''' decimal point as ".", so 12.5 is written as 12.5 even under a locale that would produce
    ''' 12,5.
    ''' </summary>
    Public Sub ForDelete_internal_SetStav(ByVal ID As Integer, ByVal MJ_Prijem As Double, ByVal MJ_Vydej As Double)
        Dim rs As New ADODB.Recordset
        rs.Open("UPDATE SKLAD_Karty SET " & _
                "   MJ_Prijem=" & MJ_Prijem.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                "       MJ_Vydej=" & MJ_Vydej.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & _
                "WHERE " & _
                " ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs = Nothing
    End Sub

#Region "Prevody"
    ''' <summary>
    ''' Returns -1 when the card does not exist. A NULL ID_Produkt becomes "" and Val gives 0, not
    ''' -1.
    ''' </summary>
    Public Function internal_SkladGetIDProduktu(ByVal IDSkladovaKarta As Integer) As Integer
        Dim vys As Integer = -1
        Dim ADO As New ADODB.Recordset
        ADO.Open("SELECT ID_Produkt from SKLAD_Karty WHERE " & _
                 "     ID=" & IDSkladovaKarta, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If ADO.EOF = False Then
            vys = Val(ADO("ID_Produkt").Value & "")
        Else
            vys = -1
        End If
        ADO.Close()
        ADO = Nothing
        Return vys
    End Function

    ''' <summary>
    ''' Same pattern as internal_SkladGetIDProduktu, reading ID_Sklad: -1 for a missing card, 0 for
    ''' a NULL value.
    ''' </summary>
    Public Function internal_SkladGetIDSkladu(ByVal IDSkladovaKarta As Integer) As Integer
        Dim vys As Integer = -1
        Dim ADO As New ADODB.Recordset
        ADO.Open("SELECT ID_Sklad from SKLAD_Karty WHERE " & _
                 "     ID=" & IDSkladovaKarta, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If ADO.EOF = False Then
            vys = Val(ADO("ID_Sklad").Value & "")
        Else
            vys = -1
        End If
        ADO.Close()
        ADO = Nothing
        Return vys
    End Function

    ''' <summary>
    ''' Creates a receipt header typed as a transfer into IDSklad, with the source warehouse's name
    ''' as the supplier text and a placeholder in Cislo. It is stamped with the server time, the
    ''' current user and the current centre. Returns the new ID, or -1 after a message or reported
    ''' error.
    ''' </summary>
    Public Function internal_AddPrevodPrijemka(ByVal IDSklad As Integer, ByVal ID_SkladZdrojovy As Integer, Optional ByVal Poznamka As String = "") As Integer
        Try
            Dim ADO As New ADODB.Recordset
            ADO.Open("SELECT * from DOKLADY_Prijemky where ID=" & NETCore.Database.NewID("DOKLADY_Prijemky"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The fields are filled only when the row for the NewID value is found. Otherwise the
            ' user is shown a message and -1 is returned.
            If ADO.EOF = False Then
                ADO.Fields("ID_Typ").Value = 3  'prevodka
                ADO.Fields("ID_Sklad").Value = IDSklad
                ADO.Fields("ID_Stredisko").Value = CurrentConnection.mdCurrent.IDStredisko
                ADO.Fields("ID_DruhVydeje").Value = 9999    'pevodka
                ADO.Fields("Dodavatel_Text").Value = Sklad.UI.NazevSkladu(ID_SkladZdrojovy, True)
                ADO.Fields("ID_Dodavatel").Value = -1
                ADO.Fields("ID_Objednatel").Value = -1
                ADO.Fields("ID_Prijemce").Value = -1
                ADO.Fields("Cislo").Value = "<---<není>--->"
                ADO.Fields("Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                ADO.Fields("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                ADO.Fields("ID_Doprava").Value = -1
                ADO.Fields("Poznamka").Value = Poznamka
                ADO.Fields("ID_FormaUhrady").Value = -1
                ADO.Fields("ID_Zasilka").Value = -1
                ADO.Update()
                internal_AddPrevodPrijemka = ADO("ID").Value
            Else
                MsgBox(Translator.Translate("<T>Nelze přidat převodku..."), MsgBoxStyle.Exclamation)
                internal_AddPrevodPrijemka = -1
                Exit Function
            End If
            ADO.Close()
        Catch
            NETCore.UserInterface.UI.RaiseErr(Translator.Translate("<T>Nelze přidat převodku...") & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
            internal_AddPrevodPrijemka = -1
        End Try
    End Function

#End Region

End Class
