' Exports the visible rows of an Infragistics UltraGrid of shipments to a carrier-specific file.
' The constructor does the whole job by dispatching on the Dopravci value to one private export
' method. The PPL and DPD version 1 exports read grid cells directly. The DPD version 2, TNT and
' Czech Post exports use each row's ID to fetch the record from DOPRAVA_NakladoveListy. The
' formats are tab-separated text, XML, fixed-width text, semicolon lists, hash-separated lines and
' a zipped fixed-width batch. Header values come from global settings read through the ADO
' connection held by the instance.
Imports ADODB

Imports System.Text

Namespace Doprava
Public Class Exporter
    ''' <summary>
    ''' Connection used by the four setting properties and by the Recordset queries in the DPD
    ''' version 2 and TNT exports; it must be assigned before any export runs.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing
    ''' <summary>
    ''' Copies of the constructor arguments; the export methods receive the file path and grid as
    ''' parameters instead of reading these fields.
    ''' </summary>
    Private iDopravce As Dopravci
    Private iSoubor As String
    Private iGrd As Infragistics.Win.UltraWinGrid.UltraGrid

    ''' <summary>
    ''' Selects which of the two fixed collection-account blocks Export_DPD_F2 writes for
    ''' cash-on-delivery lines.
    ''' </summary>
    Enum DPD_Typ
        CeskaRepublika = 1
        Slovensko = 2
    End Enum

#Region "Settings"

    ''' <summary>
    ''' Returns the trimmed SET_VALUE of the Z_SYSTEM_GLOBAL_SETTING row with SET_ID 19900122, or an
    ''' empty string when no such row exists; Export_TNT_InNightCR appends it to its INFO header
    ''' line.
    ''' </summary>
    ReadOnly Property GetDefaultNameForExportTNT_CR() As String
        Get
            Dim RS As New Recordset, Nazev As String

            ' Cursor type 2 and lock type 1 are ADO's dynamic cursor and read-only lock; appending
            ' an empty string turns a Null SET_VALUE into an empty string before Trim.
            RS.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID=19900122", ADO, 2, 1)
            If RS.EOF = False Then
                Nazev = Trim(RS.Fields("SET_VALUE").Value & "")
            Else
                Nazev = ""
            End If
            RS.Close()
            RS = Nothing
            GetDefaultNameForExportTNT_CR = Nazev
        End Get
    End Property

    ''' <summary>
    ''' Same lookup for SET_ID 19900123; it ends the INFO header of Export_TNT_InNightSK.
    ''' </summary>
    ReadOnly Property GetDefaultNameForExportTNT_SK() As String
        Get
            Dim RS As New Recordset, Nazev As String

            RS.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID=19900123", ADO, 2, 1)
            If RS.EOF = False Then
                Nazev = Trim(RS.Fields("SET_VALUE").Value & "")
            Else
                Nazev = ""
            End If
            RS.Close()
            RS = Nothing
            GetDefaultNameForExportTNT_SK = Nazev
        End Get
    End Property

    ''' <summary>
    ''' Same lookup for SET_ID 19900125; it becomes the text of the code element in the head of the
    ''' PPL XML file, which is written empty when the row is missing.
    ''' </summary>
    ReadOnly Property GetCustomerCodeForExportPPL_XML() As String
        Get
            Dim RS As New Recordset, Nazev As String

            RS.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID=19900125", ADO, 2, 1)
            If RS.EOF = False Then
                Nazev = Trim(RS.Fields("SET_VALUE").Value & "")
            Else
                Nazev = ""
            End If
            RS.Close()
            RS = Nothing
            GetCustomerCodeForExportPPL_XML = Nazev
        End Get
    End Property

    ''' <summary>
    ''' Same lookup for SET_ID 19900126; it becomes the text of the dep_id element in the head of
    ''' the PPL XML file.
    ''' </summary>
    ReadOnly Property GetDepoCodeForExportPPL_XML() As String
        Get
            Dim RS As New Recordset, Nazev As String

            RS.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID=19900126", ADO, 2, 1)
            If RS.EOF = False Then
                Nazev = Trim(RS.Fields("SET_VALUE").Value & "")
            Else
                Nazev = ""
            End If
            RS.Close()
            RS = Nothing
            GetDepoCodeForExportPPL_XML = Nazev
        End Get
    End Property

#End Region

#Region "Construct"

    ''' <summary>
    ''' Creating an instance performs the whole export: the file is written and, for most carriers,
    ''' a message box is shown before the constructor returns. This overload takes its connection
    ''' from CurrentConnection.mdCurrent.ADO, and a Dopravci value not handled by the Select writes
    ''' nothing.
    ''' </summary>
    Public Sub New(ByVal Dopravce As Dopravci, ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid)
        ' ADO is set before the Select because the exports and the setting properties they call
        ' query through it during construction.
        ADO = CurrentConnection.mdCurrent.ADO

        iDopravce = Dopravce
        iSoubor = Soubor
        iGrd = Grd

        Select Case Dopravce
            Case Dopravci.PPL
                Call Export_PPL(Soubor, Grd)
            Case Dopravci.PPL_XML
                Call Export_PPL_XML(Soubor, Grd)
            Case Dopravci.DPD_Ver1
                Call Export_DPD_F1(Soubor, Grd)
            Case Dopravci.DPD_Ver2_CR
                Call Export_DPD_F2(Soubor, Grd, DPD_Typ.CeskaRepublika)
            Case Dopravci.DPD_Ver2_SK
                Call Export_DPD_F2(Soubor, Grd, DPD_Typ.Slovensko)
            Case Dopravci.TNT_InNight_CR
                Call Export_TNT_InNightCR(Soubor, Grd)
            Case Dopravci.TNT_InNight_SK
                Call Export_TNT_InNightSK(Soubor, Grd)
            Case Dopravci.CzechPost_ObchodniBalik
                Call Export_CP_ObchodniBalik(Soubor, Grd)
        End Select
    End Sub

    ''' <summary>
    ''' Same dispatch as the other constructor, mapping the same eight carrier values to the same
    ''' export methods, but on a connection supplied by the caller.
    ''' </summary>
    Public Sub New(ByVal AdoCn As ADODB.Connection, ByVal Dopravce As Dopravci, ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid)
        ADO = AdoCn

        iDopravce = Dopravce
        iSoubor = Soubor
        iGrd = Grd

        Select Case Dopravce
            Case Dopravci.PPL
                Call Export_PPL(Soubor, Grd)
            Case Dopravci.DPD_Ver1
                Call Export_DPD_F1(Soubor, Grd)
            Case Dopravci.DPD_Ver2_CR
                Call Export_DPD_F2(Soubor, Grd, DPD_Typ.CeskaRepublika)
            Case Dopravci.DPD_Ver2_SK
                Call Export_DPD_F2(Soubor, Grd, DPD_Typ.Slovensko)
            Case Dopravci.TNT_InNight_CR
                Call Export_TNT_InNightCR(Soubor, Grd)
            Case Dopravci.TNT_InNight_SK
                Call Export_TNT_InNightSK(Soubor, Grd)
            Case Dopravci.PPL_XML
                Call Export_PPL_XML(Soubor, Grd)
            Case Dopravci.CzechPost_ObchodniBalik
                Call Export_CP_ObchodniBalik(Soubor, Grd)
        End Select
    End Sub

#End Region

#Region "Export"

    ''' <summary>
    ''' Builds one tab-separated line per visible grid row straight from the grid cells, with no
    ''' database lookup, and writes them in one go to Soubor. Filtered-out rows are skipped, so the
    ''' file matches what the user sees. The return value stays at -1.
    ''' </summary>
    Private Function Export_PPL(ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid) As Integer
        Dim Ret As Integer = -1, i As Integer
        Dim FS As System.IO.StreamWriter
        Dim Data As String = ""
        Dim EAN As String, Def_Cena As String, Cislo As String, Ulice As String, Mesto As String
        Dim Adresa2 As String, OP As String, Adresa_Tel As String, Adresa_VS As String, Adresa_ZemeKod As String

        For i = 0 To Grd.Rows.Count - 1
            If Not Grd.Rows(i).IsFilteredOut Then
                EAN = Grd.Rows(i).Cells("EAN_Dynamic").Value & ""
                ' Example: a price of 1234.5 formats to 1234,50 under a comma-decimal culture and
                ' the Replace turns it into 1234.50; under a dot-decimal culture the Replace
                ' changes nothing.
                Def_Cena = Format(Core.NETCore.Database.cSysnum(Grd.Rows(i).Cells("Cena_Zasilky").Value & ""), "#0.00")
                Def_Cena = Replace(Def_Cena, ",", ".")
                ' Spaces are removed from the postal code here, and the result is passed through
                ' STRING_ExtractNumbers again when it is written.
                Cislo = Replace(Grd.Rows(i).Cells("PSC").Value, " ", "")
                ' Commas are stripped from each address part because the four parts are later
                ' joined with commas into one field, where a comma inside a part would shift the
                ' following parts.
                Adresa2 = Replace(Grd.Rows(i).Cells("Prijemce").Value, ",", "")
                Ulice = Replace(Grd.Rows(i).Cells("Ulice").Value, ",", "")
                Mesto = MdCore.df.STRING_ExtractNumbers(Grd.Rows(i).Cells("Ulice").Value & "", False)
                OP = Replace(Grd.Rows(i).Cells("Mesto").Value, ",", "")
                Adresa_Tel = Grd.Rows(i).Cells("Telefon").Value & ""
                Adresa_VS = Grd.Rows(i).Cells("Slozenka_Variabil").Value
                Adresa_ZemeKod = "CR"

                ' PadLeft pads with zeros but never truncates: 12345 becomes 00000012345, while a
                ' code longer than 11 characters is written whole.
                Data = Data & EAN.PadLeft(11, "0") & vbTab
                Data = Data & Def_Cena & vbTab
                Data = Data & MdCore.df.STRING_ExtractNumbers(Cislo, False) & vbTab

                ' The address field is four comma-separated parts: recipient, street, the
                ' STRING_ExtractNumbers result from the street cell, and the city cell.
                Data = Data & Adresa2 & ","
                Data = Data & Ulice & ","
                Data = Data & Mesto & ","
                Data = Data & OP & vbTab
                Data = Data & Adresa_Tel & vbTab
                Data = Data & Adresa_VS & vbTab
                ' Every field, including the closing country code, is followed by a tab, so each
                ' line ends with a tab just before the CRLF.
                Data = Data & Adresa_ZemeKod & vbTab

                Data = Data & vbCrLf
            End If
        Next

        ' CreateText overwrites an existing file and writes UTF-8; because the whole text is built
        ' in memory first, an exception in a row leaves the file untouched.
        FS = System.IO.File.CreateText(Soubor)
        FS.Write(Data)
        FS.Close()

        ' Completion message built from two localized strings, with the file path appended.
        MsgBox(Translator.LocalizedStringByKey("<LS:950#>") & vbCrLf & Translator.LocalizedStringByKey("<LS:951#>") & Soubor, MsgBoxStyle.Information)

        Export_PPL = Ret
    End Function

    ''' <summary>
    ''' Builds a PPL XML document with a packages root. The root holds a head with the customer and
    ''' depot codes from the settings and an items list with one item element per visible grid row,
    ''' whose data is carried in attributes. No message is shown and Ret is never assigned, so the
    ''' function returns its default of 0.
    ''' </summary>
    Private Function Export_PPL_XML(ByVal soubor As String, ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid) As Integer
        Dim Ret As Integer, i As Integer
        Dim ItemsNode As System.Xml.XmlNode
        'Pro PPL XML
        Dim xmlDoc As System.Xml.XmlDocument
        ' The declaration names ISO-8859-2, and XmlDocument.Save to a path writes the file in the
        ' encoding given by the declaration.
        Dim XmlDec As System.Xml.XmlDeclaration
        Dim xmlRoot As System.Xml.XmlElement
        Dim HeadNode As System.Xml.XmlNode
        Dim codeNode As System.Xml.XmlNode
        Dim dep_idNode As System.Xml.XmlNode
        Dim Node As System.Xml.XmlNode
        Dim bVK As Boolean = False

        ' stvori sa  xml dokument
        xmlDoc = New System.Xml.XmlDocument
        ' vytvori sa deklaracia, ktora ma mat dokument
        XmlDec = xmlDoc.CreateXmlDeclaration("1.0", "ISO-8859-2", Nothing)

        ' prida sa do dokumentu
        xmlDoc.AppendChild(XmlDec)
        ' vytvori sa korenovy element
        xmlRoot = xmlDoc.CreateElement("packages")
        ' The declaration is appended before the root because it must be the first node of the
        ' document; appending it later would fail.
        xmlDoc.AppendChild(xmlRoot)

        'vytvori sa hlavicka
        HeadNode = xmlDoc.CreateElement("head")
        xmlRoot.AppendChild(HeadNode)

        'pridaju sa jej prvky
        'kod
        codeNode = xmlDoc.CreateElement("code")
        codeNode.InnerText = GetCustomerCodeForExportPPL_XML
        HeadNode.AppendChild(codeNode)
        'dep id
        dep_idNode = xmlDoc.CreateElement("dep_id")
        dep_idNode.InnerText = GetDepoCodeForExportPPL_XML
        HeadNode.AppendChild(dep_idNode)

        'vytvori sa ruzboriek itemov
        ItemsNode = xmlDoc.CreateElement("items")
        xmlRoot.AppendChild(ItemsNode)

        For i = 0 To grd.Rows.Count - 1
            If Not grd.Rows(i).IsFilteredOut Then
                ' The payment type of the linked document decides cash on delivery; bVK is set
                ' afresh for every row, so only rows paid Dobirkou get a price and a variable
                ' symbol.
                If Core.NETCore.Doklady.Prijate.Doklad.IDPaymentType(Val(grd.Rows(i).Cells("ID_Doklad").Value & "")) = Core.Doklady.Enums.ZpusobPlatby.Dobirkou Then
                    bVK = True
                Else
                    bVK = False
                End If

                Node = xmlDoc.CreateElement("item")

                Dim AttributeX As System.Xml.XmlAttribute

                'package_id
                AttributeX = xmlDoc.CreateAttribute("package_id")
                ' Attributes are appended in a fixed order: package_id, zip_id, cod_price,
                ' cod_var_code, phone, con_name, con_street, con_city.
                AttributeX.Value = Trim(grd.Rows(i).Cells("EAN_Dynamic").Value & "")
                Node.Attributes.Append(AttributeX)

                'zip_id
                AttributeX = xmlDoc.CreateAttribute("zip_id")
                ' Like cod_var_code and phone, the value passes through CorrectSQLString with a
                ' numeric second argument: 10 here, 15 for the variable symbol and 20 for the
                ' phone.
                AttributeX.Value = Core.NETCore.Database.CorrectSQLString(Replace(grd.Rows(i).Cells("PSC").Value, " ", ""), 10)
                Node.Attributes.Append(AttributeX)

                'cod_price
                AttributeX = xmlDoc.CreateAttribute("cod_price")
                If bVK = True Then
                    ' Example: 250 becomes 250.00, and a comma decimal separator from the current
                    ' culture is turned into a dot; rows without cash on delivery get 0.00.
                    AttributeX.Value = Replace(Format(Core.NETCore.Database.cSysnum(grd.Rows(i).Cells("Cena_Zasilky").Value & ""), "#0.00"), ",", ".")
                Else
                    AttributeX.Value = "0.00"
                End If
                Node.Attributes.Append(AttributeX)

                'cod_var_code
                AttributeX = xmlDoc.CreateAttribute("cod_var_code")
                If bVK = True Then
                    AttributeX.Value = Core.NETCore.Database.CorrectSQLString(Trim(grd.Rows(i).Cells("Slozenka_Variabil").Value & ""), 15)
                Else
                    ' Rows without cash on delivery keep the attribute, but its value is empty.
                    AttributeX.Value = ""
                End If
                Node.Attributes.Append(AttributeX)

                'phone
                AttributeX = xmlDoc.CreateAttribute("phone")
                AttributeX.Value = Core.NETCore.Database.CorrectSQLString(Replace(Trim(grd.Rows(i).Cells("Telefon").Value & ""), " ", ""), 20)
                Node.Attributes.Append(AttributeX)

                'con_name
                AttributeX = xmlDoc.CreateAttribute("con_name")
                ' Left cuts the name to 15 characters, and the street and city below to 30;
                ' shorter values are written as they are, without padding.
                AttributeX.Value = Left(Replace(grd.Rows(i).Cells("Prijemce").Value, ",", ""), 15)
                Node.Attributes.Append(AttributeX)

                'con_street
                AttributeX = xmlDoc.CreateAttribute("con_street")
                AttributeX.Value = Left(Replace(grd.Rows(i).Cells("Ulice").Value, ",", ""), 30)
                Node.Attributes.Append(AttributeX)

                'con_city
                AttributeX = xmlDoc.CreateAttribute("con_city")
                AttributeX.Value = Left(Replace(grd.Rows(i).Cells("Mesto").Value, ",", ""), 30)
                Node.Attributes.Append(AttributeX)

                'vlozi sa do zoznamu
                ItemsNode.AppendChild(Node)

            End If
        Next
        'ulozi sa xml
        xmlDoc.Save(soubor)
        'musi sa uvolnit
        xmlDoc = Nothing

        Export_PPL_XML = Ret
    End Function

    ''' <summary>
    ''' Writes DPD version 1 as fixed-width lines with no separators, one per visible grid row,
    ''' taken from grid cells. The collection account fields come once from the bank account set for
    ''' the main trading currency and are repeated on every line.
    ''' </summary>
    Private Function Export_DPD_F1(ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid) As Integer
        Dim Ret As Integer = -1, i As Integer
        Dim FS As System.IO.StreamWriter
        Dim Data As String = ""
        Dim EAN As String, Def_Cena As Double, Cislo As String, Datum As Date
        Dim VS As String, SS As String, PSC As String, ICO As String

        'DPD POST verze 1

        'Konto Dobirky
        'Kod banky
        Dim BankovniUcet As Core.Setting.Structures.NastaveniBankovnihoUctu
        Dim Ucet_predcisli As String, Ucet_Cislo As String, Ucet_KodBanky As String

        ' The account is looked up once before the loop, so every line carries the same prefix,
        ' number and bank code.
        BankovniUcet = Core.Setting.SettingForBankaPokladnaUhrady.BankovniUcet(Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
        Ucet_predcisli = BankovniUcet.Ucet_Predcisli
        Ucet_Cislo = MdCore.df.STRING_ExtractNumbers(BankovniUcet.Ucet_Cislo, False)
        Ucet_KodBanky = MdCore.df.STRING_ExtractNumbers(BankovniUcet.KodBanky, False)

        For i = 0 To Grd.Rows.Count - 1
            If Not Grd.Rows(i).IsFilteredOut Then

                ICO = Grd.Rows(i).Cells("ICO").Value & ""
                EAN = Grd.Rows(i).Cells("EAN_Dynamic").Value & ""
                VS = Grd.Rows(i).Cells("Slozenka_Variabil").Value & ""
                SS = Grd.Rows(i).Cells("Slozenka_Specificky").Value & ""
                Def_Cena = Core.NETCore.Database.cSysnum(Grd.Rows(i).Cells("Cena_Zasilky").Value & "")
                Datum = DateTime.mdDateTime.DateTimeFromString(Grd.Rows(i).Cells("Datum").Value & "")
                PSC = Grd.Rows(i).Cells("PSC").Value & ""

                '10; č. balíku; 6; Konto DD; 10 kód banky; 10 VS; 10 SS; Dobírka; datum; PSC

                Data = Data & Left(ICO, 10).PadLeft(10, "0")
                ' Each field is first cut with Left and then zero-padded with PadLeft, so it
                ' always has exactly its width: an EAN of 12345 becomes 00000012345, and a
                ' 13-digit one keeps only its first 11 digits.
                Data = Data & Left(EAN, 11).PadLeft(11, "0")
                Data = Data & Left(Ucet_predcisli, 6).PadLeft(6, "0")
                Data = Data & Left(Ucet_Cislo, 10).PadLeft(10, "0")
                Data = Data & Left(Ucet_KodBanky, 4).PadLeft(4, "0")
                Data = Data & Left(VS, 10).PadLeft(10, "0")
                Data = Data & Left(SS, 10).PadLeft(10, "0")
                ' The price is right-aligned with spaces rather than zeros: 1234.5 formats to
                ' 1234,50 or 1234.50 depending on culture, is padded to 15 characters, and any
                ' comma becomes a dot, giving eight spaces followed by 1234.50.
                Data = Data & Replace(Left(Format(Def_Cena, "#0.00"), 15).PadLeft(15), ",", ".")
                ' yyMMdd gives six digits for the date read from the Datum cell.
                Data = Data & Left(Format(Datum, "yyMMdd"), 6).PadLeft(6, "0")
                Data = Data & Left(MdCore.df.STRING_ExtractNumbers(PSC, False), 5).PadLeft(5, "0")

                ' Since every field is cut and padded to its width, each line is
                ' 10+11+6+10+4+10+10+15+6+5 = 87 characters before the CRLF.
                Data = Data & vbCrLf
            End If
        Next

        FS = System.IO.File.CreateText(Soubor)
        FS.Write(Data)
        FS.Close()

        MsgBox(Translator.LocalizedStringByKey("<LS:950#>") & vbCrLf & Translator.LocalizedStringByKey("<LS:951#>") & Soubor, MsgBoxStyle.Information)

        Export_DPD_F1 = Ret
    End Function

    ''' <summary>
    ''' Writes DPD version 2 as a semicolon-separated file. It has #FILE, #VERSION and #DEF header
    ''' lines, one data line per visible grid row whose DOPRAVA_NakladoveListy record exists, and an
    ''' #END trailer, followed by a .sem file beside it. Typ only decides which collection account
    ''' is written on cash-on-delivery lines.
    ''' </summary>
    Private Function Export_DPD_F2(ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal Typ As DPD_Typ) As Integer
        Dim Ret As Integer = -1, i As Integer
        Dim FS As System.IO.StreamWriter, FSSEM As System.IO.StreamWriter
        Dim Data As String = ""
        Dim EAN As String, Cislo As String, Datum As Date
        Dim VS As String, SS As String
        Dim RS As Recordset, TMP_ID As String = "", PocetDokladu As Integer = 1
        Dim iEAN_Dynamic As String
        Dim iPrijemce_NazevFirmy As String, iPrijemce_Druha_Cast_Zazvy As String, iPrijemce_Treti_Cast_Nazvy As String
        Dim iPrijemce_Ulice As String, iRT_Kod_Zeme_Cil As Integer
        Dim iPrijemce_PSC As String, iPrijemce_Mesto As String
        Dim iPrijemce_Obec As String, iPrijemce_Okres As String
        Dim iPrijemce_Telefon As String, iPrijemce_Telefon_Predvolba As String
        Dim iPrijemce_Fax As String, iPrijemce_Fax_Predvolba As String
        Dim iDobirka_Castka As String, iDobirka_Castka_Mena As String
        Dim iDobirka_Castka_Pred_Desetinou As Integer
        Dim iVariabilniSymbol As String
        Dim iCislo_Konta As String, iNazev_Peniz_Ust As String, iKod_Banky As String
        Dim iNazev_Uctu As String

        'DPD POST verze 2
        Data = ""
        ' One Recordset is reused for all rows; it has to be closed before the next Open, which
        ' the Finally below guarantees even when a row throws.
        RS = New Recordset
        TMP_ID = ""
        PocetDokladu = 1

        For i = 0 To Grd.Rows.Count - 1
            If Not Grd.Rows(i).IsFilteredOut Then

                ' The grid ID goes through Val and CLng, so the SQL always holds a whole number; a
                ' blank ID becomes 0 and simply finds no record.
                RS.Open("SELECT * FROM DOPRAVA_NakladoveListy where ID=" & CLng(Val(Grd.Rows(i).Cells("ID").Value & "")), ADO, 2, 3)
                Try
                If RS.EOF = False Then
                    ' PocetDokladu starts at 1 and grows for every visible row, so the header is
                    ' written only when the first visible row has a matching record.
                    If PocetDokladu = 1 Then
                        ' The first record's ID, zero-padded to nine digits (4711 becomes
                        ' 000004711), identifies the batch in both #FILE and #END.
                        TMP_ID = Format(Val(RS.Fields("ID").Value & ""), "#000000000")

                        ' The #FILE line holds the customer id for DPD_Ver2_CR for both Typ
                        ' values, the pickup depot of the first record, and the current date and
                        ' time as yyyyMMdd and HHmmss.
                        Data = Data & "#FILE;" & Info.CustomInstance(ADO).CustID(Dopravci.DPD_Ver2_CR) & ";" & Trim(RS.Fields("RT_Depo_Svoz").Value & "") & ";" & Format(Now, "yyyyMMdd") & ";" & Format(Now, "HHmmss") & ";" & TMP_ID & ";" & vbCrLf
                        Data = Data & "#VERSION;0;" & vbCrLf
                        Data = Data & "#DEF;CODCUSDATA;PKNR;RNAME1;RNAME2;RNAME3;RSTREET;RCOUNTRY;RPOSTAL;RCITY;RPHONEAREA;RPHONENUMB;RFAXAREA;RFAXNUMB;NAMOUNT;NCURR;NINKASSO;NPURPOSE;SBKCODE;SBKNAME;SACCOUNT;SACCNAME;;" & vbCrLf
                    End If

                    iEAN_Dynamic = Trim(RS.Fields("EAN_Dynamic").Value & "")

                    ' Name, street and city pass through STRING_UnicodeFormat and are upper-cased;
                    ' the second and third name parts and the phone and fax prefixes are always
                    ' written empty.
                    iPrijemce_NazevFirmy = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_NazevFirmy").Value & ""), True))
                    iPrijemce_Druha_Cast_Zazvy = ""
                    iPrijemce_Treti_Cast_Nazvy = ""
                    iPrijemce_Ulice = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_Ulice").Value & ""), True))
                    iRT_Kod_Zeme_Cil = Val(RS.Fields("RT_Kod_Zeme_Cil").Value & "")

                    iPrijemce_PSC = Trim(RS.Fields("Prijemce_PSC").Value & "")
                    iPrijemce_Mesto = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_Mesto").Value & ""), True))

                    iPrijemce_Telefon = Trim(RS.Fields("Prijemce_Telefon").Value & "")
                    iPrijemce_Telefon_Predvolba = ""

                    iPrijemce_Fax = Trim(RS.Fields("Prijemce_Fax").Value & "")
                    iPrijemce_Fax_Predvolba = ""

                    ' The COD amount is written in hundredths without a separator: 123.4 formats
                    ' to 123.40 or 123,40, both separators are removed, and 12340 remains.
                    iDobirka_Castka = Replace(Replace(Format(Core.NETCore.Database.cSysnum(RS.Fields("Slozenka_Castka").Value), "#0.00"), ".", ""), ",", "")
                    iDobirka_Castka_Mena = Trim(RS.Fields("Dobirka_Castka_Mena").Value & "")
                    iDobirka_Castka_Pred_Desetinou = 0
                    iVariabilniSymbol = Trim(RS.Fields("Slozenka_Variabil").Value & "")

                    iCislo_Konta = ""
                    iNazev_Peniz_Ust = ""
                    iKod_Banky = ""
                    iNazev_Uctu = ""

                    ' Only a positive amount fills the account fields: 0 formats to 0.00, becomes
                    ' 000, Val gives 0, and the four fields stay empty.
                    If Val(iDobirka_Castka & "") > 0 Then
                        ' Typ picks one of the two fixed account blocks; any other value leaves
                        ' the fields empty.
                        Select Case Typ
                            Case DPD_Typ.CeskaRepublika
                                iCislo_Konta = "2700"
                                iNazev_Peniz_Ust = "UNICREDIT BANK"
                                iKod_Banky = "000000-1234567890"
                                iNazev_Uctu = "EXAMPLE COMPANY"
                            Case DPD_Typ.Slovensko
                                iCislo_Konta = "8130"
                                iNazev_Peniz_Ust = "CITIBANK SLOVAKIA."
                                iKod_Banky = "000000-9876543210"
                                iNazev_Uctu = "EXAMPLE COMPANY"
                        End Select
                    End If

                    ' Fields follow the order of the variables, each followed by a semicolon, so
                    ' every data line ends with a semicolon before the CRLF.
                    Data = Data & iEAN_Dynamic & ";"
                    Data = Data & iPrijemce_NazevFirmy & ";"
                    Data = Data & iPrijemce_Druha_Cast_Zazvy & ";"
                    Data = Data & iPrijemce_Treti_Cast_Nazvy & ";"
                    Data = Data & iPrijemce_Ulice & ";"
                    Data = Data & iRT_Kod_Zeme_Cil & ";"
                    Data = Data & iPrijemce_PSC & ";"
                    Data = Data & iPrijemce_Mesto & ";"
                    Data = Data & iPrijemce_Telefon & ";"
                    Data = Data & iPrijemce_Telefon_Predvolba & ";"
                    Data = Data & iPrijemce_Fax & ";"
                    Data = Data & iPrijemce_Fax_Predvolba & ";"
                    Data = Data & iDobirka_Castka & ";"
                    Data = Data & iDobirka_Castka_Mena & ";"
                    Data = Data & iDobirka_Castka_Pred_Desetinou & ";"
                    Data = Data & iVariabilniSymbol & ";"
                    Data = Data & iCislo_Konta & ";"
                    Data = Data & iNazev_Peniz_Ust & ";"
                    Data = Data & iKod_Banky & ";"
                    Data = Data & iNazev_Uctu & ";"
                    Data = Data & vbCrLf
                End If
                Finally
                RS.Close()
                End Try
                ' Counted even when no record is found, which keeps the header check tied to the
                ' first visible row.
                PocetDokladu = PocetDokladu + 1
            End If
        Next

        ' With no visible rows TMP_ID stays empty, and the whole file is just #END;;.
        Data = Data & "#END;" & TMP_ID & ";"

        FS = System.IO.File.CreateText(Soubor)
        FS.Write(Data)
        FS.Close()

        ' The .sem file is created only after the data file has been closed, so its presence marks
        ' a complete data file; its name is the full path with .sem appended.
        FSSEM = System.IO.File.CreateText(Soubor & ".sem")
        FSSEM.Write("This is the semaphore file!")
        FSSEM.Close()

        MsgBox(Translator.LocalizedStringByKey("<LS:950#>") & vbCrLf & Translator.LocalizedStringByKey("<LS:951#>") & Soubor, MsgBoxStyle.Information)

        Export_DPD_F2 = Ret
    End Function

    ''' <summary>
    ''' Writes TNT InNight as hash-separated text. It starts with an INFO header holding today's
    ''' date and the CR setting name. Then each visible row with a record gets a ZASILKA line and a
    ''' DETAIL line.
    ''' </summary>
    Private Function Export_TNT_InNightCR(ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid) As Integer
        Dim Ret As Integer = -1, i As Integer
        Dim FS As System.IO.StreamWriter
        Dim RS As Recordset, TMP_ID As String = "", Data As String = ""
        Dim iEAN_Dynamic As String
        Dim iPocetKusu As Integer, iPoradi As Integer
        Dim iPrijemceID As Integer, iPrijemce_NazevFirmy As String
        Dim iPrijemce_Ulice As String, iPrijemce_PSC As String
        Dim iPrijemce_Mesto As String, iPrijemce_ID_Sidla As Integer
        Dim iHmotnost As String, iCisloRady As String

        Dim BankovniUcet As Core.Setting.Structures.NastaveniBankovnihoUctu
        Dim Ucet_predcisli As String, Ucet_Cislo As String, Ucet_KodBanky As String

        'TNT INNIGHT

        RS = New Recordset
        TMP_ID = ""

        BankovniUcet = Core.Setting.SettingForBankaPokladnaUhrady.BankovniUcet(Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
        Ucet_predcisli = BankovniUcet.Ucet_Predcisli
        Ucet_Cislo = MdCore.df.STRING_ExtractNumbers(BankovniUcet.Ucet_Cislo, False)
        Ucet_KodBanky = MdCore.df.STRING_ExtractNumbers(BankovniUcet.KodBanky, False)

        ' iPoradi numbers the shipments from 1 and advances for every visible row, found or not,
        ' so a missing record leaves a gap in the numbering.
        iPoradi = 1
        For i = 0 To Grd.Rows.Count - 1
            If Not Grd.Rows(i).IsFilteredOut Then
                ' Same lookup as in Export_DPD_F2, with the grid ID forced to a whole number by
                ' Val and CLng.
                RS.Open("SELECT * FROM DOPRAVA_NakladoveListy where ID=" & CLng(Val(Grd.Rows(i).Cells("ID").Value & "")), ADO, 2, 3)
                If RS.EOF = False Then
                    ' Written only when the first visible row has a record; the fixed 2 between
                    ' the date and the name is part of the header as written.
                    If iPoradi = 1 Then
                        Data = Data & "INFO:#" & Format(Now, "dd.MM.yyyy") & "#2#" & GetDefaultNameForExportTNT_CR & vbCrLf
                    End If

                    iPoradi = iPoradi

                    iEAN_Dynamic = Trim(RS.Fields("EAN_Dynamic").Value & "")
                    ' The recipient ID is stored as an Integer, and its seat partner from IDSidla
                    ' supplies the DIC that is written after the postal code.
                    iPrijemceID = Trim(RS.Fields("ID_Prijemce").Value & "")
                    iPrijemce_NazevFirmy = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_NazevFirmy").Value & ""), True))
                    iPrijemce_Ulice = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_Ulice").Value & ""), True))
                    iPrijemce_PSC = Trim(RS.Fields("Prijemce_PSC").Value & "")
                    iPrijemce_Mesto = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_Mesto").Value & ""), True))
                    iPrijemce_ID_Sidla = Core.NETCore.Partneri.Partner.IDSidla(iPrijemceID)
                    iHmotnost = Trim(RS.Fields("Hmotnost_Zasilky").Value & "")
                    iCisloRady = Trim(RS.Fields("Ciselna_Rada").Value & "")

                    ' Example of one shipment: ZASILKA:1#recipient id#NAME#STREET#CITY#postal
                    ' code#DIC#0#1#series#0#weight, then DETAIL:1#Karton#0#0# followed by the EAN.
                    Data = Data & "ZASILKA:" & iPoradi & "#"
                    Data = Data & iPrijemceID & "#"
                    Data = Data & iPrijemce_NazevFirmy & "#"
                    Data = Data & iPrijemce_Ulice & "#"
                    Data = Data & iPrijemce_Mesto & "#"
                    Data = Data & iPrijemce_PSC & "#"
                    Data = Data & Core.NETCore.Partneri.Partner.PartnerInfo(iPrijemce_ID_Sidla, Core.Setting.SettingForMenaKurz.HlavniObchodniMena).nums_DIC & "#0#"
                    Data = Data & "1#"
                    Data = Data & iCisloRady & "#0#"
                    Data = Data & iHmotnost & vbCrLf
                    Data = Data & "DETAIL:1#Karton#0#0#" & iEAN_Dynamic & vbCrLf
                End If
                ' Closed after every visible row so that the next Open on the same Recordset
                ' succeeds.
                RS.Close()
                iPoradi = iPoradi + 1
            End If
        Next


        FS = System.IO.File.CreateText(Soubor)
        FS.Write(Data)
        FS.Close()

        MsgBox(Translator.LocalizedStringByKey("<LS:950#>") & vbCrLf & Translator.LocalizedStringByKey("<LS:951#>") & Soubor, MsgBoxStyle.Information)

        Export_TNT_InNightCR = Ret
    End Function

    ''' <summary>
    ''' Produces the same lines as Export_TNT_InNightCR; only the INFO header takes its name from
    ''' the SK setting.
    ''' </summary>
    Private Function Export_TNT_InNightSK(ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid) As Integer
        Dim Ret As Integer = -1, i As Integer
        Dim FS As System.IO.StreamWriter
        Dim RS As Recordset, TMP_ID As String = "", Data As String = ""
        Dim iEAN_Dynamic As String
        Dim iPocetKusu As Integer, iPoradi As Integer
        Dim iPrijemceID As Integer, iPrijemce_NazevFirmy As String
        Dim iPrijemce_Ulice As String, iPrijemce_PSC As String
        Dim iPrijemce_Mesto As String, iPrijemce_ID_Sidla As Integer
        Dim iHmotnost As String, iCisloRady As String

        Dim BankovniUcet As Core.Setting.Structures.NastaveniBankovnihoUctu
        Dim Ucet_predcisli As String, Ucet_Cislo As String, Ucet_KodBanky As String

        'TNT INNIGHT

        RS = New Recordset
        TMP_ID = ""

        BankovniUcet = Core.Setting.SettingForBankaPokladnaUhrady.BankovniUcet(Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
        Ucet_predcisli = BankovniUcet.Ucet_Predcisli
        Ucet_Cislo = MdCore.df.STRING_ExtractNumbers(BankovniUcet.Ucet_Cislo, False)
        Ucet_KodBanky = MdCore.df.STRING_ExtractNumbers(BankovniUcet.KodBanky, False)

        iPoradi = 1
        For i = 0 To Grd.Rows.Count - 1
            If Not Grd.Rows(i).IsFilteredOut Then
                RS.Open("SELECT * FROM DOPRAVA_NakladoveListy where ID=" & CLng(Val(Grd.Rows(i).Cells("ID").Value & "")), ADO, 2, 3)
                If RS.EOF = False Then
                    If iPoradi = 1 Then
                        Data = Data & "INFO:#" & Format(Now, "dd.MM.yyyy") & "#2#" & GetDefaultNameForExportTNT_SK & vbCrLf
                    End If

                    iPoradi = iPoradi

                    iEAN_Dynamic = Trim(RS.Fields("EAN_Dynamic").Value & "")
                    iPrijemceID = Trim(RS.Fields("ID_Prijemce").Value & "")
                    iPrijemce_NazevFirmy = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_NazevFirmy").Value & ""), True))
                    iPrijemce_Ulice = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_Ulice").Value & ""), True))
                    iPrijemce_PSC = Trim(RS.Fields("Prijemce_PSC").Value & "")
                    iPrijemce_Mesto = UCase(MdCore.df.STRING_UnicodeFormat(Trim(RS.Fields("Prijemce_Mesto").Value & ""), True))
                    iPrijemce_ID_Sidla = Core.NETCore.Partneri.Partner.IDSidla(iPrijemceID)
                    iHmotnost = Trim(RS.Fields("Hmotnost_Zasilky").Value & "")
                    iCisloRady = Trim(RS.Fields("Ciselna_Rada").Value & "")

                    Data = Data & "ZASILKA:" & iPoradi & "#"
                    Data = Data & iPrijemceID & "#"
                    Data = Data & iPrijemce_NazevFirmy & "#"
                    Data = Data & iPrijemce_Ulice & "#"
                    Data = Data & iPrijemce_Mesto & "#"
                    Data = Data & iPrijemce_PSC & "#"
                    Data = Data & Core.NETCore.Partneri.Partner.PartnerInfo(iPrijemce_ID_Sidla, Core.Setting.SettingForMenaKurz.HlavniObchodniMena).nums_DIC & "#0#"
                    Data = Data & "1#"
                    Data = Data & iCisloRady & "#0#"
                    Data = Data & iHmotnost & vbCrLf
                    Data = Data & "DETAIL:1#Karton#0#0#" & iEAN_Dynamic & vbCrLf
                End If
                RS.Close()
                iPoradi = iPoradi + 1
            End If
        Next


        FS = System.IO.File.CreateText(Soubor)
        FS.Write(Data)
        FS.Close()

        MsgBox(Translator.LocalizedStringByKey("<LS:950#>") & vbCrLf & Translator.LocalizedStringByKey("<LS:951#>") & Soubor, MsgBoxStyle.Information)

        Export_TNT_InNightSK = Ret
    End Function

    ''' <summary>
    ''' Builds a Czech Post fixed-width batch in code page 852 and zips it under a name whose
    ''' extension ends with the collection post number and 1. It then writes a companion file ending
    ''' in 0 that holds the zip's name, advances the export number and deletes the unzipped file.
    ''' Records are read through SqlClient on Core.NETCore.Database.Connection rather than the ADO
    ''' field. Any exception shows its description in a message box, and the return value is -1 in
    ''' every case.
    ''' </summary>
    Private Function Export_CP_ObchodniBalik(ByVal Soubor As String, ByVal Grd As Infragistics.Win.UltraWinGrid.UltraGrid) As Integer

        Try
            'https://www.ceskaposta.cz/documents/10180/3833444/Specifikace.pdf

            Export_CP_ObchodniBalik = -1

            Dim RS As SqlClient.SqlCommand
            Dim RSData As SqlClient.SqlDataReader
            Dim oWriter As System.IO.StreamWriter
            Dim writer As System.IO.StreamWriter
            Dim soubor_zip As Chilkat.Zip
            Dim AktualniCena As Decimal

            Dim soubor_cp As String = ""
            Dim strID As String = ""
            Dim strJmenoPrijemce As String = ""
            Dim strPSC_Prijemce As String = ""
            Dim strMesto_Prijemce As String = ""
            Dim strUlice_Prijemce As String = ""
            Dim strTelefon_Prijemce As String = ""
            Dim strVyplatni_PoplatekZaSluzby As String = ""
            Dim strHmotnost As String = ""
            Dim strVyplatni_Castka As String = ""
            Dim strVyplatni_KodSluzby As String = ""
            Dim strVazbaNaVyplatniDavku As String = ""
            Dim strCisloVS As String = ""
            Dim strVytvoreniDavky_Datum As String
            Dim strVytvoreniDavky_Cas As String
            Dim strUdanaCena As String
            Dim strVolne_1 As String, strVolne_2 As String, strVolne_3 As String, strVolne_4 As String
            Dim strVolne_5 As String, strVolne_6 As String, strVolne_7 As String, strVolne_8 As String
            Dim strVolne_9 As String, strVolne_10 As String, strVolne_11 As String

            ' Date and time are taken once, so every line of the batch carries the same creation
            ' stamp.
            strVytvoreniDavky_Datum = Format(Now, "yyyyMMdd")
            strVytvoreniDavky_Cas = Format(Now, "HH:mm:ss")

            ' The declared value is read once and shared by all lines; every CzechPost call in
            ' this method passes 10001.
            AktualniCena = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostUdanaCena(10001)
            strUdanaCena = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostNumberFormatedToString(AktualniCena.ToString, "#0.00", 12)

            ' Blank filler fields of fixed widths, placed between the data fields of each line.
            strVolne_1 = "".PadRight(2, " "c)
            strVolne_2 = "".PadRight(40, " "c)
            strVolne_3 = "".PadRight(6, " "c)
            strVolne_4 = "".PadRight(6, " "c)
            strVolne_5 = "".PadRight(50, " "c)
            strVolne_6 = "".PadRight(2, " "c)
            strVolne_7 = "".PadRight(10, " "c)
            strVolne_8 = "".PadRight(13, " "c)
            strVolne_9 = "".PadRight(2, " "c)
            strVolne_10 = "".PadRight(2, " "c)
            strVolne_11 = "".PadRight(10, " "c)

            For i As Integer = 0 To Grd.Rows.Count - 1

                If Not Grd.Rows(i).IsFilteredOut Then

                    ' A new parameterised command is built for each visible row, with the grid ID
                    ' passed as a parameter rather than joined into the SQL.
                    RS = New SqlClient.SqlCommand("SELECT * FROM DOPRAVA_NakladoveListy WHERE ID=@ID", Core.NETCore.Database.Connection)
                    RS.Parameters.AddWithValue("@ID", Grd.Rows(i).Cells("ID").Value)
                    RSData = RS.ExecuteReader

                    ' When no record is found for a grid row, no line is appended for it.
                    Dim bNalezeno As Boolean = RSData.Read
                    If bNalezeno Then
                        ' Text fields go through GetCzechPostStringFormated with a width and a
                        ' padding side; the variable symbol is padded on the left with zeros to
                        ' 10.
                        strID = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("EAN_Dynamic") & ""), 13, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        strJmenoPrijemce = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("Prijemce_NazevFirmy") & ""), 30, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        strPSC_Prijemce = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("Prijemce_PSC") & ""), 5, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        strMesto_Prijemce = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("Prijemce_Mesto") & ""), 40, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        strUlice_Prijemce = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("Prijemce_Ulice") & ""), 40, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        strTelefon_Prijemce = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("Prijemce_Mobil") & ""), 20, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        strCisloVS = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Trim(RSData("Slozenka_Variabil") & ""), 10, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Left, "0"c)
                        ' Weight is formatted with three decimals in a 6-wide field, and the money
                        ' fields with two decimals in 12.
                        strHmotnost = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostNumberFormatedToString(Trim(RSData("Hmotnost_Zasilky") & ""), "#0.000", 6)

                        ' The payment type of the linked document chooses between the
                        ' cash-on-delivery and transfer variants of fee, amount, service code and
                        ' link field.
                        Dim iTenDoklad As Core.Doklady.Enums.ZpusobPlatby = Core.NETCore.Doklady.Prijate.Doklad.IDPaymentType(Val(RSData("ID_Doklad") & ""))

                        If iTenDoklad = Core.Doklady.Enums.ZpusobPlatby.Dobirkou Then
                            'Dobirka
                            AktualniCena = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostVyplatneDobirka(10001)
                            strVyplatni_PoplatekZaSluzby = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostNumberFormatedToString(AktualniCena.ToString, "#0.00", 12)
                            strVyplatni_Castka = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostNumberFormatedToString(Trim(RSData("Dobirka_Castka") & ""), "#0.00", 12)
                            ' The service code is the COD code, plus the avizo code when the
                            ' trimmed phone is not empty, formatted to 30 characters; a phone of
                            ' only spaces counts as empty.
                            strVyplatni_KodSluzby = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostKodSluzebDobirka(10001) & IIf(Trim(strTelefon_Prijemce).Length > 0, Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechKodSluzbyAvizo(10001), ""), 30, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                            ' The link to the payout batch repeats the already formatted variable
                            ' symbol, again as 10 characters with leading zeros.
                            strVazbaNaVyplatniDavku = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(strCisloVS, 10, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Left, "0"c)
                        Else
                            'Prevodem
                            AktualniCena = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostVyplatnePrevodem(10001)
                            strVyplatni_PoplatekZaSluzby = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostNumberFormatedToString(AktualniCena.ToString, "#0.00", 12)
                            ' Without cash on delivery, the amount and the link are blank fields
                            ' of 12 and 10 characters, so the line keeps the same layout.
                            strVyplatni_Castka = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated("", 12, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                            strVyplatni_KodSluzby = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated(Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostKodSluzebPrevodem(10001) & IIf(Trim(strTelefon_Prijemce).Length > 0, Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechKodSluzbyAvizo(10001), ""), 30, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                            strVazbaNaVyplatniDavku = Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostStringFormated("", 10, Core.NETCore.Dopravy.Doprava.CzechPost.PaddingString.Right)
                        End If
                    End If
                    ' The reader is closed before the next row opens a new one on the same
                    ' connection; SqlClient allows only one open reader per connection unless MARS
                    ' is enabled.
                    RSData.Close()

                    If bNalezeno Then
                    ' Fields are joined in a fixed order with no separators, so each field's width
                    ' sets the position of every field after it; the line ends with the variable
                    ' symbol and a CRLF.
                    soubor_cp = soubor_cp _
                    & strID _
                    & strVytvoreniDavky_Datum _
                    & strVytvoreniDavky_Cas _
                    & strJmenoPrijemce _
                    & strPSC_Prijemce _
                    & strVolne_1 _
                    & strMesto_Prijemce _
                    & strVolne_2 _
                    & strUlice_Prijemce _
                    & strVolne_3 _
                    & strVolne_4 _
                    & strTelefon_Prijemce _
                    & strVolne_5 _
                    & strVyplatni_PoplatekZaSluzby _
                    & strHmotnost _
                    & strVyplatni_Castka _
                    & strUdanaCena _
                    & strVyplatni_KodSluzby _
                    & strVolne_6 _
                    & strVolne_7 _
                    & strVazbaNaVyplatniDavku _
                    & strVolne_8 _
                    & strVolne_9 _
                    & strVolne_10 _
                    & strVolne_11 _
                    & strCisloVS _
                    & vbCrLf
                    End If
                End If
            Next

            ' Code page 852 is passed explicitly, and False makes the writer overwrite an existing
            ' file.
            oWriter = New System.IO.StreamWriter(Soubor, False, System.Text.Encoding.GetEncoding(852))
            oWriter.Write(soubor_cp)
            oWriter.Close()

            soubor_zip = New Chilkat.Zip
            ' UnlockComponent is called before any other zip operation.
            soubor_zip.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
            ' The zip takes the data file's base name, with an extension made of the collection
            ' post number followed by 1; the data file is then added and the zip written and
            ' closed.
            soubor_zip.NewZip(New System.IO.FileInfo(Soubor).DirectoryName & "\" & System.IO.Path.GetFileNameWithoutExtension(Soubor) & "." & Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostCisloSbernePosty(10001) & "1")
            soubor_zip.AppendOneFileOrDir(Soubor)
            soubor_zip.WriteZipAndClose()
            ' The companion file uses the same base name with the collection post number followed
            ' by 0, and contains only the zip's file name without its directory.
            writer = System.IO.File.CreateText(New System.IO.FileInfo(Soubor).DirectoryName & "\" & System.IO.Path.GetFileNameWithoutExtension(Soubor) & "." & Core.NETCore.Dopravy.Doprava.CzechPost.GetCzechPostCisloSbernePosty(10001) & "0")
            writer.Write(New System.IO.FileInfo(soubor_zip.FileName.ToString).Name)
            writer.Close()

            oWriter.Dispose()
            soubor_zip.Dispose()
            writer.Dispose()

            ' The export number is advanced only after both files are written, so an exception
            ' before this point leaves it unchanged.
            Core.NETCore.Dopravy.Doprava.CzechPost.UpdateExportNumber(10001)

            ' Only the zip and its companion remain; the uncompressed data file is removed.
            System.IO.File.Delete(Soubor)

            MsgBox(Translator.LocalizedStringByKey("<LS:950#>") & vbCrLf & Translator.LocalizedStringByKey("<LS:951#>") & Soubor, MsgBoxStyle.Information)
        Catch
            ' Errors from any step, database or file, end up here; files written before the error
            ' are not removed.
            MsgBox("Chyba při exportu dat: " & Err.Description)
        End Try

    End Function

#End Region

End Class
End Namespace
