' Keeps a licence record and moves it to and from row ID=1 of Global_SidloFirmy, where it is
' stored as an encrypted XML blob in the LicenceData column. LoadLicence reads the blob and
' decrypts it through LicenceCrypthing with a key string. It then parses the Ixleza7/Licence tree
' and copies each attribute into a new Licence and its UserLimitation, ServerSide and ClientSide
' parts. SaveLicence walks the same parts, builds the same tree, encrypts it with OwnerICO and
' updates the row. Flags travel as 1 or 0 text and counts as plain numbers, so both methods must
' keep their element and attribute names in step.
Imports System.IO
Imports System.Xml
Namespace NETCore.Licencing
Public Class Licence


    ''' <summary>
    ''' False until LoadLicence has parsed every value. A Licence built with New, or one returned
    ''' after any failure inside LoadLicence, keeps False, so callers check this before trusting the
    ''' other members.
    ''' </summary>
    Private iLicenceLoaded As Boolean = False
    ''' <summary>
    ''' Filled from the OwnerICO attribute on load. SaveLicence also passes it as the encryption
    ''' key, so this value decides which key the stored blob is written with.
    ''' </summary>
    Private iOwnerICO As String = ""

    ''' <summary>
    ''' Created up front so that LoadLicence can assign into the UserLimitation, ServerSide and
    ''' ClientSide members without building them. A licence that failed to load still exposes these
    ''' objects with their default values.
    ''' </summary>
    Private iUserLimitation As New LicenceDefinition.UserLimitation
    Private iServerSide As New LicenceDefinition.ServerSide
    Private iClientSide As New LicenceDefinition.ClientSide

    Public Property OwnerICO() As String
        Get
            Return iOwnerICO
        End Get
        Set(ByVal value As String)
            iOwnerICO = value
        End Set
    End Property
    Public Property LicenceLoaded() As Boolean
        Get
            Return iLicenceLoaded
        End Get
        Set(ByVal value As Boolean)
            iLicenceLoaded = value
        End Set
    End Property
    Public Property UserLimitation() As LicenceDefinition.UserLimitation
        Get
            Return iUserLimitation
        End Get
        Set(ByVal value As LicenceDefinition.UserLimitation)
            iUserLimitation = value
        End Set
    End Property
    Public Property ServerSide() As LicenceDefinition.ServerSide
        Get
            Return iServerSide
        End Get
        Set(ByVal value As LicenceDefinition.ServerSide)
            iServerSide = value
        End Set
    End Property
    Public Property ClientSide() As LicenceDefinition.ClientSide
        Get
            Return iClientSide
        End Get
        Set(ByVal value As LicenceDefinition.ClientSide)
            iClientSide = value
        End Set
    End Property
    ''' <summary>
    ''' Finds the decryption key itself, as the trimmed ICO column of row ID=1, and then hands over
    ''' to the overload below. Both queries and SaveLicence address only row ID=1.
    ''' </summary>
    Public Shared Function LoadLicence() As Licence
        Dim DecKey As String = ""

        Dim sqlcomm As New SqlClient.SqlCommand("Select ICO from Global_SidloFirmy where ID=1", Core.NETCore.Database.Connection)
        ' Appending "" turns a Nothing result into text, so Trim and the key always get a String.
        DecKey = Trim(sqlcomm.ExecuteScalar & "")
        Database.Close(sqlcomm)


        Return LoadLicence(DecKey)
    End Function
    ''' <summary>
    ''' Every step, from the query through decryption and parsing, runs inside one Try, so any
    ''' exception ends in the Catch and never reaches the caller. The method always returns a
    ''' Licence and reports success only through LicenceLoaded.
    ''' </summary>
    Public Shared Function LoadLicence(ByVal DecryptKey As String) As Licence
        Dim Lic As New Licence
        Try
            Dim SelLic As New SqlClient.SqlCommand("Select LicenceData from  Global_SidloFirmy WHERE ID=1 ", Core.NETCore.Database.Connection)
            ' ExecuteScalar returns Object, which is converted implicitly. A NULL LicenceData
            ' cannot become a Byte array, so the conversion throws and ends in the Catch.
            Dim LicBin As Byte() = SelLic.ExecuteScalar
            ' The decrypted bytes are wrapped in a MemoryStream positioned at 0, which is where
            ' XmlDocument.Load starts reading.
            Dim MemStream As New MemoryStream(LicenceCrypthing.Decrypt(LicBin, DecryptKey))
            Core.NETCore.Database.Close(SelLic)
            'nacteni XML informace
            Dim XmlDoc As New XmlDocument
            ' With no resolver, the parser does not fetch external DTDs or entities named inside
            ' the decrypted XML.
            XmlDoc.XmlResolver = Nothing
            XmlDoc.Load(MemStream)
            ' Every element and attribute in the Ixleza7/Licence tree must be present. A missing
            ' one gives Nothing, the next member access throws, and the licence counts as not
            ' loaded.
            Lic.OwnerICO = Trim("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").Attributes("OwnerICO").Value)

            ' Val reads the leading number and ignores the rest, so "25" gives 25, "12abc" gives
            ' 12 and an empty attribute gives 0.
            Lic.UserLimitation.UniqueUserCount = Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("UserLimitation").Attributes("UniqueUserCount").Value)
            Lic.UserLimitation.TotalUserCount = Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("UserLimitation").Attributes("TotalUserCount").Value)
            ' Only a value that Val reads as exactly 1 counts as True: "1" is True, while "0", "2"
            ' or "" are False. SaveLicence writes these flags as 1 or 0 to match.
            Lic.UserLimitation.UseUserCountRestriction = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("UserLimitation").Attributes("UseUserCountRestriction").Value) = 1, True, False)

            ' Each server and client module carries the same pair, UserCountDependence and
            ' Allowed, and both are decoded with the equals-1 rule above. SelectSingleNode looks
            ' them up by name, so the order of elements in the stored XML does not matter.
            Lic.ServerSide.PrintServer.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ServerSide").SelectSingleNode("PrintServer").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ServerSide.PrintServer.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ServerSide").SelectSingleNode("PrintServer").Attributes("Allowed").Value) = 1, True, False)

            Lic.ServerSide.PhoneServer.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ServerSide").SelectSingleNode("PhoneServer").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ServerSide.PhoneServer.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ServerSide").SelectSingleNode("PhoneServer").Attributes("Allowed").Value) = 1, True, False)

            Lic.ServerSide.CallRecordServer.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ServerSide").SelectSingleNode("CallRecordServer").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ServerSide.CallRecordServer.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ServerSide").SelectSingleNode("CallRecordServer").Attributes("Allowed").Value) = 1, True, False)

            ' Client modules sit under ClientSide. Adding a module needs a matching block here and
            ' in SaveLicence with identical element names, or loading throws on the missing node
            ' and the licence stays not loaded.
            Lic.ClientSide.Cross.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Cross").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.Cross.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Cross").Attributes("Allowed").Value) = 1, True, False)

            Lic.ClientSide.Ucetnictvi_Majetek.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Ucetnictvi_Majetek").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.Ucetnictvi_Majetek.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Ucetnictvi_Majetek").Attributes("Allowed").Value) = 1, True, False)

            Lic.ClientSide.Dochazka.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Dochazka").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.Dochazka.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Dochazka").Attributes("Allowed").Value) = 1, True, False)

            Lic.ClientSide.Personalistika.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Personalistika").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.Personalistika.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("Personalistika").Attributes("Allowed").Value) = 1, True, False)

            Lic.ClientSide.SpravceSkladu.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("SpravceSkladu").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.SpravceSkladu.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("SpravceSkladu").Attributes("Allowed").Value) = 1, True, False)

            Lic.ClientSide.AdvancedComparator.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("AdvancedComparator").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.AdvancedComparator.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("AdvancedComparator").Attributes("Allowed").Value) = 1, True, False)

            Lic.ClientSide.AdvancedReporting.UserCountDependence = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("AdvancedReporting").Attributes("UserCountDependence").Value) = 1, True, False)
            Lic.ClientSide.AdvancedReporting.Allowed = IIf(Val("" & XmlDoc.SelectSingleNode("Ixleza7").SelectSingleNode("Licence").SelectSingleNode("ClientSide").SelectSingleNode("AdvancedReporting").Attributes("Allowed").Value) = 1, True, False)

            ' Reached only after every value above was read, so True means the whole tree was
            ' present and parsed.
            Lic.LicenceLoaded = True
            Return Lic
        Catch
            ' Values assigned before the failing step stay on Lic. For example, if the Dochazka
            ' element is missing, OwnerICO, the user limits and the earlier module flags are
            ' filled, while Dochazka and the later modules keep their defaults.
            Lic.LicenceLoaded = False
            Return Lic
        End Try
    End Function

    ''' <summary>
    ''' Builds the XML tree that LoadLicence expects, element for element, then encrypts it and
    ''' overwrites LicenceData of row ID=1. Nothing here catches exceptions, so database or
    ''' encryption errors reach the caller. If no row has ID=1, the UPDATE touches no rows and
    ''' nothing is stored.
    ''' </summary>
    Public Shared Sub SaveLicence(ByVal Licence As Licence)


        Dim XmlDoc As XmlDocument = New XmlDocument()
        Dim XmlDeclartion As XmlDeclaration = XmlDoc.CreateXmlDeclaration("1.0", Nothing, Nothing)

        XmlDoc.AppendChild(XmlDeclartion)
        'Vytvor root element
        Dim Root As XmlElement = XmlDoc.CreateElement("Ixleza7")
        ' The root must be named Ixleza7 with Licence directly under it, because LoadLicence finds
        ' both with SelectSingleNode on these exact names.
        XmlDoc.AppendChild(Root)

        'Definice Elementu Licence
        Dim ElementLicence As XmlNode = XmlDoc.CreateElement("Licence")
        ' OwnerICO is written as an attribute of Licence, which is where LoadLicence reads it.
        Dim Attr As XmlAttribute = XmlDoc.CreateAttribute("OwnerICO")
        Attr.Value = Licence.OwnerICO
        ElementLicence.Attributes.Append(Attr)
        'Doplnim pod element Licence 
        Root.AppendChild(ElementLicence)

        'Definuju informace o limitu uzivatelu
        Dim EUserLimitation As XmlNode = XmlDoc.CreateElement("UserLimitation")
        'ted budu definovat atributy
        Attr = XmlDoc.CreateAttribute("UniqueUserCount")
        ' The count becomes text by implicit conversion and LoadLicence reads it back with Val, so
        ' a count of 25 is written as "25" and read back as 25.
        Attr.Value = Licence.UserLimitation.UniqueUserCount
        EUserLimitation.Attributes.Append(Attr)
        'TotalUserCount
        Attr = XmlDoc.CreateAttribute("TotalUserCount")
        Attr.Value = Licence.UserLimitation.TotalUserCount
        EUserLimitation.Attributes.Append(Attr)
        'UseUserCountRestriction
        Attr = XmlDoc.CreateAttribute("UseUserCountRestriction")
        ' IIf returns the Object 1 or 0, which is stored as "1" or "0". LoadLicence treats only 1
        ' as True, so these two values cover both states.
        Attr.Value = IIf(Licence.UserLimitation.UseUserCountRestriction, 1, 0)
        EUserLimitation.Attributes.Append(Attr)


        'doplnim jej pod element licence
        ElementLicence.AppendChild(EUserLimitation)

        '-----------------------------------------------------------
        'ServerSide
        Dim EServerSide As XmlNode = XmlDoc.CreateElement("ServerSide")
        'Nadefinuju jeho jednotlive elmenty
        '"PrintServer"
        Dim EPrintServer As XmlNode = XmlDoc.CreateElement("PrintServer")
        ' Each module element gets both attributes. LoadLicence requires both, so dropping either
        ' one makes the next load fail.
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ServerSide.PrintServer.UserCountDependence, 1, 0)
        EPrintServer.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ServerSide.PrintServer.Allowed, 1, 0)
        EPrintServer.Attributes.Append(Attr)
        'vloz
        EServerSide.AppendChild(EPrintServer)

        '"PhoneServer"
        Dim EPhoneServer As XmlNode = XmlDoc.CreateElement("PhoneServer")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ServerSide.PhoneServer.UserCountDependence, 1, 0)
        EPhoneServer.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ServerSide.PhoneServer.Allowed, 1, 0)
        EPhoneServer.Attributes.Append(Attr)
        'vloz
        EServerSide.AppendChild(EPhoneServer)

        '"CallRecordServer")
        Dim ECallRecordServer As XmlNode = XmlDoc.CreateElement("CallRecordServer")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ServerSide.CallRecordServer.UserCountDependence, 1, 0)
        ECallRecordServer.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ServerSide.CallRecordServer.Allowed, 1, 0)
        ECallRecordServer.Attributes.Append(Attr)
        'vloz
        EServerSide.AppendChild(ECallRecordServer)


        'POD ELEMENT LICENCE
        ElementLicence.AppendChild(EServerSide)

        'ClientSide
        Dim EClientSide As XmlNode = XmlDoc.CreateElement("ClientSide")

        '"Cross")
        Dim ECross As XmlNode = XmlDoc.CreateElement("Cross")
        ' Client modules are written in the same order they are read, though LoadLicence finds
        ' each one by name.
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.Cross.UserCountDependence, 1, 0)
        ECross.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.Cross.Allowed, 1, 0)
        ECross.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(ECross)

        '"Ucetnictvi_Majetek"
        Dim EUcetnictvi_Majetek As XmlNode = XmlDoc.CreateElement("Ucetnictvi_Majetek")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.Ucetnictvi_Majetek.UserCountDependence, 1, 0)
        EUcetnictvi_Majetek.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.Ucetnictvi_Majetek.Allowed, 1, 0)
        EUcetnictvi_Majetek.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(EUcetnictvi_Majetek)

        '"Dochazka")
        Dim EDochazka As XmlNode = XmlDoc.CreateElement("Dochazka")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.Dochazka.UserCountDependence, 1, 0)
        EDochazka.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.Dochazka.Allowed, 1, 0)
        EDochazka.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(EDochazka)

        '"Personalistika")
        Dim EPersonalistika As XmlNode = XmlDoc.CreateElement("Personalistika")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.Personalistika.UserCountDependence, 1, 0)
        EPersonalistika.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.Personalistika.Allowed, 1, 0)
        EPersonalistika.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(EPersonalistika)

        '"SpravceSkladu")
        Dim ESpravceSkladu As XmlNode = XmlDoc.CreateElement("SpravceSkladu")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.SpravceSkladu.UserCountDependence, 1, 0)
        ESpravceSkladu.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.SpravceSkladu.Allowed, 1, 0)
        ESpravceSkladu.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(ESpravceSkladu)

        '"AdvancedComparator")
        Dim EAdvancedComparator As XmlNode = XmlDoc.CreateElement("AdvancedComparator")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.AdvancedComparator.UserCountDependence, 1, 0)
        EAdvancedComparator.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.AdvancedComparator.Allowed, 1, 0)
        EAdvancedComparator.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(EAdvancedComparator)

        ' The last client module; its block matches the AdvancedReporting lines at the end of
        ' LoadLicence.
        Dim EAdvancedReporting As XmlNode = XmlDoc.CreateElement("AdvancedReporting")
        Attr = XmlDoc.CreateAttribute("UserCountDependence")
        Attr.Value = IIf(Licence.ClientSide.AdvancedReporting.UserCountDependence, 1, 0)
        EAdvancedReporting.Attributes.Append(Attr)
        '"Allowed")
        Attr = XmlDoc.CreateAttribute("Allowed")
        Attr.Value = IIf(Licence.ClientSide.AdvancedReporting.Allowed, 1, 0)
        EAdvancedReporting.Attributes.Append(Attr)
        'vloz
        EClientSide.AppendChild(EAdvancedReporting)

        'POD ELEMENT LICENCE
        ElementLicence.AppendChild(EClientSide)


        Dim Stream As New MemoryStream
        ' Save writes the whole document into the stream, and ToArray below copies all of its
        ' bytes whatever the current position.
        XmlDoc.Save(Stream)
        'Ulozim do db  
        Dim sqlcomm As New SqlClient.SqlCommand("UPDATE Global_SidloFirmy SET LicenceData=@data WHERE ID=1 ", Core.NETCore.Database.Connection)
        ' The blob is encrypted with OwnerICO as given, while the parameterless LoadLicence
        ' decrypts with the trimmed ICO column of the same row. A later load uses the same key
        ' only when those two strings agree: OwnerICO "X" and a column value "X " match after
        ' Trim, but OwnerICO " X" does not.
        sqlcomm.Parameters.AddWithValue("@data", Core.NETCore.Licencing.LicenceCrypthing.Encrypt(Stream.ToArray, Licence.OwnerICO))
        sqlcomm.ExecuteNonQuery()
        Core.NETCore.Database.Close(sqlcomm)

        Stream = Nothing
        XmlDoc = Nothing
    End Sub
End Class
End Namespace
