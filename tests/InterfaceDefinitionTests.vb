Imports System.IO
Imports InterfaceDefinition
Imports Xunit

''' <summary>
''' Round-trip tests of the encrypted settings file, the typed lists and the delivery-note XML.
''' </summary>
Public Class InterfaceDefinitionTests
    ''' <summary>
    ''' The IV and key are fixed hex strings (32 and 64 hex digits) so that every run encrypts the
    ''' same way.
    ''' </summary>
    Private Const FixedIV As String = "000102030405060708090A0B0C0D0E0F"
    Private Const FixedKey As String = "000102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F"

    <Fact>
    Public Sub EncryptedSettingDecryptsBackToTheXml()
        ' GetTempFileName creates an empty file, which the encryption then writes over.
        Dim file = Path.GetTempFileName()
        CryptoGraphy.EncryptXMLSetting("<Ixleza7><LoginScript ScriptName=""Test"" Data_Server=""127.0.0.1"" /></Ixleza7>", file, FixedKey, FixedIV)
        ' Reading the raw bytes as UTF-8 must not reveal the element name, so the file is not
        ' stored as plain XML.
        Assert.DoesNotContain("LoginScript", System.Text.Encoding.UTF8.GetString(System.IO.File.ReadAllBytes(file)))
        Dim doc As New Xml.XmlDocument()
        ' Decryption is given only the path, never the key; with FixedKey and FixedIV it returns
        ' the original XML text.
        doc.LoadXml(CryptoGraphy.DecryptXMLSetting(file))
        Assert.Equal("127.0.0.1", doc.SelectSingleNode("/Ixleza7/LoginScript").Attributes("Data_Server").Value)
    End Sub

    <Fact>
    Public Sub FileWrittenWithAnotherKeyDoesNotDecrypt()
        Dim file = Path.GetTempFileName()
        CryptoGraphy.EncryptXMLSetting("<a b=""1"" />", file, "FFEEDDCCBBAA99887766554433221100FFEEDDCCBBAA99887766554433221100", FixedIV)
        ' A file written with a different key decrypts to an empty string rather than throwing.
        Assert.Equal("", CryptoGraphy.DecryptXMLSetting(file))
    End Sub

    <Fact>
    Public Sub AManualListWalkedByItsOwnCursorGivesEveryGroupInOrder()
        Dim l As New RALMETEC.AIS_TechnicalManual_List
        l.Add(New RALMETEC.AIS_TechnicalManuals_ManualGroups(5, "Motor"))
        l.Add(New RALMETEC.AIS_TechnicalManuals_ManualGroups(9, "Brzdy"))
        Dim Names As New List(Of String)
        ' The list is its own enumerator; Reset puts the cursor before the first element, and
        ' Current is returned as Object, hence the cast.
        l.Reset()
        While l.MoveNext()
            Names.Add(CType(l.Current, RALMETEC.AIS_TechnicalManuals_ManualGroups).ManualGroupName)
        End While
        Assert.Equal("Motor,Brzdy", String.Join(",", Names))
    End Sub

    <Fact>
    Public Sub SortimentGroupsAreTheFirstWordsOfTheNames()
        Dim l As New RALMETEC.SortimentGroupSelectorList
        ' The groups come from the first word of each name: "Brake Discs" and "Brake Pads" share
        ' "Brake", and the single-word "Filters" forms a group of its own.
        l.Add(1, "Brake Discs", "", "", 0, 0)
        l.Add(2, "Brake Pads", "", "", 0, 0)
        l.Add(3, "Filters", "", "", 0, 0)
        Dim Groups As New List(Of String)
        ' Group, GroupName and the items within a group are indexed from 1 up to the count, not
        ' from 0.
        For i As Integer = 1 To l.GroupCount
            Dim g = l.Group(i)
            Dim Names As New List(Of String)
            For j As Integer = 1 To g.Count
                Names.Add(g(j).SortimentGroupName)
            Next
            Groups.Add(l.GroupName(i) & ":" & String.Join("+", Names))
        Next
        Assert.Equal("Brake:Brake Discs+Brake Pads|Filters:Filters", String.Join("|", Groups))
    End Sub

    <Fact>
    Public Sub EachItemOfADeliveryNoteKeepsItsOwnIDInTheXml()
        Dim d As New RALMETECInformation.DeliveryAdvice(7001, 1, "DL-7001", New Date(2026, 3, 2), "DL", "Osobně", "ACME", 100, 121, 0, 121, False, "CZK", "CZK", "Hotově")
        ' Items is keyed by "A" and "B"; each item keeps its own ID in the XML.
        d.Items.Add("A", New RALMETECInformation.DeliveryAdviceItem With {.ID = 11, .KodProduktu = "P1"})
        d.Items.Add("B", New RALMETECInformation.DeliveryAdviceItem With {.ID = 12, .KodProduktu = "P2"})
        Dim Ids As New List(Of String)
        For Each n As Xml.XmlNode In d.SaveToXML().SelectNodes("//DeliveryAdvice/InvoiceItems/Item")
            Ids.Add(n.Attributes("ID").Value)
        Next
        ' The IDs are sorted because the test does not rely on the order in which Items are
        ' written to the XML.
        Ids.Sort()
        Assert.Equal("11,12", String.Join(",", Ids))
    End Sub

    <Fact>
    Public Sub Web2ConfigurationSaveThenLoadKeepsValues()
        Dim file = Path.GetTempFileName()
        Dim cfg = WEB2Configuration.GetDefaultConfiguration
        cfg.ConnectionString = "Data Source=127.0.0.1;Initial Catalog=WEB"
        cfg.TecDocLang = "cz"
        cfg.TecDocCountryPL = True
        cfg.DistributedPartnerID = 42
        Web2ConfigurationLoader.Save(cfg, file, FixedKey, FixedIV)
        ' Load is given only the path; the values written with FixedKey and FixedIV come back
        ' unchanged, the Boolean and the integer included.
        Dim back = Web2ConfigurationLoader.Load(file)
        Assert.Equal("Data Source=127.0.0.1;Initial Catalog=WEB", back.ConnectionString)
        Assert.Equal("cz", back.TecDocLang)
        Assert.True(back.TecDocCountryPL)
        Assert.Equal(42, back.DistributedPartnerID)
    End Sub
End Class
