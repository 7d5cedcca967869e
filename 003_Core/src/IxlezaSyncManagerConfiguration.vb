''' <summary>
''' Loads, holds and saves one synchronization configuration, kept as a row of
''' GLOBAL_CentralSyncConfiguration whose XMLConfig column stores every setting as an attribute of
''' one Configuration element, with brand and supplier lists as child elements. The constructor
''' records the ID and loads that row at once, so a new instance already holds stored values, or the
''' defaults with Valid False when no row matches. ConfigurationSave writes the current property
''' values back by ID, creating the row when missing. ConfigurationSaveAs first takes a new ID from
''' NETCore.Database.NewID and then adopts it, so later saves go to the new row. Load and save both
''' use NETCore.Database.Connection and report failures only as an event or a message box. The
''' nested ConnectionConfiguration holds a target server login and opens connections to it with
''' retries.
''' </summary>
Public Class IxlezaSyncManagerConfiguration
    Public Sub New(IDConfiguration As Integer)
        ' ID is set before the load, so even when no row exists the instance keeps the requested
        ' ID, and a later ConfigurationSave inserts a row with exactly that ID.
        ID = IDConfiguration
        ConfigurationLoad(IDConfiguration)
    End Sub
    Public Property ID As Integer = -1
    Public Property Name As String = ""
    Public Property Description As String = ""
    ''' <summary>
    ''' Set to True only when a row was read and every required attribute converted, and set to
    ''' False when no row matches. If the load throws, it keeps whatever value it had before, which
    ''' is False on a new instance.
    ''' </summary>
    Public Property Valid As Boolean = False

    ''' <summary>
    ''' The local ID shadows the property, so the row is written under the new ID before Me.ID, Name
    ''' and Description switch to it. From then on, ConfigurationSave targets the new row, not the
    ''' one the instance was loaded from.
    ''' </summary>
    Public Function ConfigurationSaveAs(Name As String, Desc As String) As Integer
        Dim ID As Integer = NETCore.Database.NewID("GLOBAL_CentralSyncConfiguration")

        ConfigurationSave(ID, Name, Desc)
        Me.ID = ID
        Me.Name = Name
        Me.Description = Desc
        Return Me.ID
    End Function

    ''' <summary>
    ''' Writes the instance's own ID, Name and Description together with all current settings.
    ''' </summary>
    Public Sub ConfigurationSave()
        ConfigurationSave(ID, Name, Description)
    End Sub

    ''' <summary>
    ''' The parameters shadow the properties of the same names, so the row key, name and description
    ''' come from the arguments while every setting comes from the properties.
    ''' </summary>
    Private Sub ConfigurationSave(ID As Integer, Name As String, Desc As String)
        Dim Cmd As New SqlClient.SqlCommand
        Try
            Dim Document As New Xml.XmlDocument
            Dim nodeAttribute As Xml.XmlAttribute
            Dim Item As String = ""

            'Deklarace
            Dim xDec As Xml.XmlDeclaration = Document.CreateXmlDeclaration("1.0", "WINDOWS-1250", Nothing)
            ' Document.InnerXml, the text that is stored, includes this declaration, so the stored
            ' text begins with it.
            Document.AppendChild(xDec)

            '-Preference
            Dim ItemX As Xml.XmlElement = Document.CreateElement("Configuration")
            ' Each attribute name here is the key that ConfigurationLoad looks up, so renaming one
            ' means renaming it there too. Booleans and Integers are assigned to the String Value
            ' through implicit conversion, giving text such as "True" or "50".
            Item = "chkSynchronizovatSkupiny"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSynchronizovatSkupiny
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_Vytvorit"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_Vytvorit
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_Aktualizovat"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_Aktualizovat
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_MOC"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_MOC
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_PrepocetPC"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_PrepocetPC
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_PrepsatZamcene"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_PrepsatZamcene
            ItemX.Attributes.Append(nodeAttribute)

            Item = "SyncRefferencePrice"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = SyncRefferencePrice
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_Identifikatory"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_Identifikatory
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_IdentifikatorySloucit"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_IdentifikatorySloucit
            ItemX.Attributes.Append(nodeAttribute)

            Item = "nmSkupiny_IdentifikatorySloucitCislo"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = nmSkupiny_IdentifikatorySloucitCislo
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkOmezitZnacky"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkOmezitZnacky
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_UniDily"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_UniDily
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_UniDily_Doplnit"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_UniDily_Doplnit
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkSkupiny_UniDily_Nahradit"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSkupiny_UniDily_Nahradit
            ItemX.Attributes.Append(nodeAttribute)

            ' The root is attached here, but ItemX stays referenced, so the attributes and child
            ' elements added below still end up in the same root element.
            Document.AppendChild(ItemX)

            '-Omezit značky
            Dim ElementBrands As Xml.XmlElement = Document.CreateElement("ConfigurationBrands")
            ' ConfigurationBrands is written even when Brands is empty, which keeps a later load
            ' from failing on a missing element.
            ItemX.AppendChild(ElementBrands)
            ' One Brand element per list entry, in list order; duplicates are written as they are.
            For Each C As String In Brands
                Dim BrandNode As Xml.XmlElement = Document.CreateElement("Brand")
                ElementBrands.AppendChild(BrandNode)

                Item = "BrandName"
                nodeAttribute = Document.CreateAttribute(Item)
                nodeAttribute.Value = C
                BrandNode.Attributes.Append(nodeAttribute)
            Next

            Item = "chkSynchronizovatDodavatele"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkSynchronizovatDodavatele
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkDodavatele_Prevodnik"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkDodavatele_Prevodnik
            ItemX.Attributes.Append(nodeAttribute)


            Item = "chkDodavatele_Cenik"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkDodavatele_Cenik
            ItemX.Attributes.Append(nodeAttribute)

            Item = "SupplierPriceListDelete"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = SupplierPriceListDelete
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkDodavatele_Dostupnost"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkDodavatele_Dostupnost
            ItemX.Attributes.Append(nodeAttribute)

            Dim ElementIgnoredSuppliers As Xml.XmlElement = Document.CreateElement("ConfigurationSuppliers")
            ItemX.AppendChild(ElementIgnoredSuppliers)
            ' One Supplier element per entry. The Integer IDs and the Boolean become attribute
            ' text, e.g. IDOnCentral 12 becomes "12".
            For Each C As SupplierConfig In Suppliers
                Dim SupplierNode As Xml.XmlElement = Document.CreateElement("Supplier")
                ElementIgnoredSuppliers.AppendChild(SupplierNode)

                Item = "SupplierIDOnCentralServer"
                nodeAttribute = Document.CreateAttribute(Item)
                nodeAttribute.Value = C.IDOnCentral
                SupplierNode.Attributes.Append(nodeAttribute)

                Item = "SupplierIDLocal"
                nodeAttribute = Document.CreateAttribute(Item)
                nodeAttribute.Value = C.IDOnLocal
                SupplierNode.Attributes.Append(nodeAttribute)

                Item = "SupplierChecked"
                nodeAttribute = Document.CreateAttribute(Item)
                nodeAttribute.Value = C.Selected
                SupplierNode.Attributes.Append(nodeAttribute)

            Next

            Item = "chkTabLock"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkTabLock
            ItemX.Attributes.Append(nodeAttribute)

            Item = "chkReindex"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = chkReindex
            ItemX.Attributes.Append(nodeAttribute)

            Item = "nmBatchSize"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = nmBatchSize
            ItemX.Attributes.Append(nodeAttribute)

            '-ConnectionSetting
            Item = "ConnectionSetting_Database"
            nodeAttribute = Document.CreateAttribute(Item)
            ' The connection details are stored as plain attributes in the same XML text as the
            ' other settings.
            nodeAttribute.Value = ConnectionSetting.Database
            ItemX.Attributes.Append(nodeAttribute)

            Item = "ConnectionSetting_Server"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = ConnectionSetting.Server
            ItemX.Attributes.Append(nodeAttribute)

            Item = "ConnectionSetting_User"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = ConnectionSetting.User
            ItemX.Attributes.Append(nodeAttribute)

            Item = "ConnectionSetting_Pwd"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = ConnectionSetting.Pwd
            ItemX.Attributes.Append(nodeAttribute)

            Item = "ConnectionSetting_SyncServerLogin"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = ConnectionSetting.SyncServerLogin
            ItemX.Attributes.Append(nodeAttribute)

            Item = "ConnectionSetting_SyncServerPwd"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = ConnectionSetting.SyncServerPwd
            ItemX.Attributes.Append(nodeAttribute)

            Item = "PrimarySupplierID"
            nodeAttribute = Document.CreateAttribute(Item)
            ' An Integer written as text; the default -1 is written as "-1".
            nodeAttribute.Value = PrimarySupplierID
            ItemX.Attributes.Append(nodeAttribute)

            Item = "PrimarySupplierSync"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = PrimarySupplierSync
            ItemX.Attributes.Append(nodeAttribute)

            ' The Double converts to text using the current culture. With a comma-decimal culture,
            ' 2.5 becomes "2,5"; loading tries the invariant culture first, then the current one.
            Item = "PrimarySupplierPercentAdd"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = PrimarySupplierPercentAdd
            ItemX.Attributes.Append(nodeAttribute)

            Item = "SyncReplacing"
            nodeAttribute = Document.CreateAttribute(Item)
            nodeAttribute.Value = SyncReplacing
            ItemX.Attributes.Append(nodeAttribute)

            ' Both statements run as one command: the first inserts a row holding only the ID when
            ' none exists, and the UPDATE then fills Name, Description and XMLConfig. The same
            ' call therefore both creates and overwrites. ID is an Integer, so it enters the text
            ' as digits, e.g. WHERE ID=7.
            Cmd.CommandText = " IF NOT EXISTS (SELECT * FROM GLOBAL_CentralSyncConfiguration WHERE ID=" & ID & ") BEGIN INSERT INTO GLOBAL_CentralSyncConfiguration (ID) SELECT " & ID & " END " & _
                              "UPDATE		GLOBAL_CentralSyncConfiguration SET				Name=@Name , 					Description=@Description , 					XMLConfig =@XMLConfig WHERE		ID=" & ID
            ' Appending "" turns Nothing into an empty string, so each parameter always gets a
            ' string value.
            Cmd.Parameters.Add("@Name", SqlDbType.VarChar).Value = Name & ""
            Cmd.Parameters.Add("@Description", SqlDbType.VarChar).Value = Desc & ""
            Cmd.Parameters.Add("@XMLConfig", SqlDbType.VarChar).Value = Document.InnerXml & ""
            ' Runs on the shared connection; the Finally block hands the command to
            ' NETCore.Database.Close whether or not execution succeeded.
            Cmd.Connection = NETCore.Database.Connection
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only shown, either as an event under the Events interface or as a message
            ' box. Callers cannot tell whether the save succeeded.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The message joins a fixed prefix, the current method's signature from reflection
                ' and the full exception text.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            NETCore.Database.Close(Cmd)
        End Try


    End Sub
    ''' <summary>
    ''' Public so an instance can be reloaded. The parameter shadows the ID property, so loading
    ''' another ID fills the settings but leaves Me.ID unchanged. For example, ConfigurationLoad(5)
    ''' on an instance with ID 3 means a later ConfigurationSave writes row 5's settings into row 3.
    ''' </summary>
    Public Sub ConfigurationLoad(ID As Integer)
        Dim Cmd As New SqlClient.SqlCommand
        Dim Dat As SqlClient.SqlDataReader = Nothing
        Try
            Dim Document As New Xml.XmlDocument
            ' With no resolver, external resources referenced by the stored XML are not fetched
            ' while it is parsed.
            Document.XmlResolver = Nothing

            Cmd.CommandText = "SELECT * FROM GLOBAL_CentralSyncConfiguration WHERE ID=" & ID
            Cmd.Connection = NETCore.Database.Connection
            Dat = Cmd.ExecuteReader
            ' Only the first matching row is read; any further rows with the same ID are ignored.
            If Dat.Read Then
                Name = Trim(Dat("Name") & "")
                Description = Trim(Dat("Description") & "")

                ' Parsing replaces the whole document. Malformed stored text throws here and jumps
                ' to the outer Catch before any setting is changed.
                Document.InnerXml = Dat("XMLConfig") & ""

                ' An attribute read inside its own Try is optional. When it is missing, Attributes
                ' returns Nothing, .Value throws, the exception is swallowed and the property
                ' keeps its current value, which is the default on a new instance.
                Try
                    ConnectionSetting.Database = Document.SelectSingleNode("Configuration").Attributes("ConnectionSetting_Database").Value
                Catch ex As Exception

                End Try

                Try
                    ConnectionSetting.Server = Document.SelectSingleNode("Configuration").Attributes("ConnectionSetting_Server").Value
                Catch ex As Exception

                End Try

                Try
                    ConnectionSetting.User = Document.SelectSingleNode("Configuration").Attributes("ConnectionSetting_User").Value
                Catch ex As Exception

                End Try

                Try
                    ConnectionSetting.Pwd = Document.SelectSingleNode("Configuration").Attributes("ConnectionSetting_Pwd").Value
                Catch ex As Exception

                End Try

                Try
                    ConnectionSetting.SyncServerLogin = Document.SelectSingleNode("Configuration").Attributes("ConnectionSetting_SyncServerLogin").Value
                Catch ex As Exception

                End Try

                Try
                    ConnectionSetting.SyncServerPwd = Document.SelectSingleNode("Configuration").Attributes("ConnectionSetting_SyncServerPwd").Value
                Catch ex As Exception

                End Try

                ' Attributes read without their own Try are required. A missing attribute or text
                ' that does not convert to Boolean throws to the outer Catch and stops the load
                ' partway, with the properties set so far already overwritten.
                chkSynchronizovatSkupiny = Document.SelectSingleNode("Configuration").Attributes("chkSynchronizovatSkupiny").Value
                chkSkupiny_Vytvorit = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_Vytvorit").Value
                chkSkupiny_Aktualizovat = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_Aktualizovat").Value
                chkSkupiny_MOC = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_MOC").Value
                chkSkupiny_PrepocetPC = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_PrepocetPC").Value
                chkSkupiny_PrepsatZamcene = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_PrepsatZamcene").Value

                Try
                    SyncRefferencePrice = Document.SelectSingleNode("Configuration").Attributes("SyncRefferencePrice").Value
                Catch ex As Exception

                End Try

                chkSkupiny_Identifikatory = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_Identifikatory").Value
                chkSkupiny_IdentifikatorySloucit = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_IdentifikatorySloucit").Value
                ' Text is converted implicitly to Integer, e.g. "1" gives 1; non-numeric text
                ' aborts the load.
                nmSkupiny_IdentifikatorySloucitCislo = Document.SelectSingleNode("Configuration").Attributes("nmSkupiny_IdentifikatorySloucitCislo").Value
                chkOmezitZnacky = Document.SelectSingleNode("Configuration").Attributes("chkOmezitZnacky").Value

                Try
                    chkSkupiny_UniDily = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_UniDily").Value
                Catch ex As Exception

                End Try
                Try
                    chkSkupiny_UniDily_Doplnit = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_UniDily_Doplnit").Value
                Catch ex As Exception

                End Try
                Try
                    chkSkupiny_UniDily_Nahradit = Document.SelectSingleNode("Configuration").Attributes("chkSkupiny_UniDily_Nahradit").Value
                Catch ex As Exception

                End Try

                ' Brands is cleared before it is filled, so loading again replaces the entries.
                ' A missing ConfigurationBrands element aborts the load.
                Brands.Clear()
                ' Each child of ConfigurationBrands must carry a BrandName attribute; a child
                ' without one throws and aborts the load with Brands only partly refilled.
                For Each B As Xml.XmlNode In Document.SelectSingleNode("Configuration").SelectSingleNode("ConfigurationBrands").ChildNodes
                    Brands.Add(B.Attributes("BrandName").Value)
                Next

                chkSynchronizovatDodavatele = Document.SelectSingleNode("Configuration").Attributes("chkSynchronizovatDodavatele").Value
                chkDodavatele_Prevodnik = Document.SelectSingleNode("Configuration").Attributes("chkDodavatele_Prevodnik").Value
                chkDodavatele_Cenik = Document.SelectSingleNode("Configuration").Attributes("chkDodavatele_Cenik").Value
                Try
                    SupplierPriceListDelete = Document.SelectSingleNode("Configuration").Attributes("SupplierPriceListDelete").Value
                Catch ex As Exception

                End Try

                chkDodavatele_Dostupnost = Document.SelectSingleNode("Configuration").Attributes("chkDodavatele_Dostupnost").Value

                ' Suppliers is cleared the same way. Each Supplier needs all three attributes,
                ' and its IDs must convert to Integer, or the load aborts.
                Suppliers.Clear()
                For Each S As Xml.XmlNode In Document.SelectSingleNode("Configuration").SelectSingleNode("ConfigurationSuppliers").ChildNodes
                    Dim SupplierIDOnCentral As String = S.Attributes("SupplierIDOnCentralServer").Value
                    Dim SupplierIDLocal As String = S.Attributes("SupplierIDLocal").Value
                    Dim SupplierChecked As Boolean = S.Attributes("SupplierChecked").Value

                    ' Each new SupplierConfig gets its values from implicit conversion, e.g. "12"
                    ' gives 12 and "False" gives False, and entries keep their XML order.
                    Dim C As New SupplierConfig
                    C.IDOnCentral = S.Attributes("SupplierIDOnCentralServer").Value
                    C.IDOnLocal = S.Attributes("SupplierIDLocal").Value
                    C.Selected = S.Attributes("SupplierChecked").Value
                    Suppliers.Add(C)
                Next

                Try
                    chkTabLock = Document.SelectSingleNode("Configuration").Attributes("chkTabLock").Value
                Catch ex As Exception

                End Try
                Try
                    chkReindex = Document.SelectSingleNode("Configuration").Attributes("chkReindex").Value
                Catch ex As Exception

                End Try

                Try
                    ' Optional. On a new instance a missing value leaves the default of 50.
                    nmBatchSize = Document.SelectSingleNode("Configuration").Attributes("nmBatchSize").Value

                Catch ex As Exception

                End Try
                Try
                    PrimarySupplierID = Document.SelectSingleNode("Configuration").Attributes("PrimarySupplierID").Value
                Catch
                End Try
                Try
                    PrimarySupplierSync = Document.SelectSingleNode("Configuration").Attributes("PrimarySupplierSync").Value
                Catch
                End Try
                Try
                    ' Read with the invariant culture first. Text that does not fit it, such as
                    ' older values written with a comma, is converted using the current culture.
                    Dim PercentText As String = Document.SelectSingleNode("Configuration").Attributes("PrimarySupplierPercentAdd").Value
                    Dim Percent As Double
                    ' For example, "2.5" parses under the invariant culture to 2.5. "2,5" fails
                    ' there, because Float style allows no grouping comma, and goes on to the
                    ' conversion below.
                    If Double.TryParse(PercentText, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Percent) Then
                        PrimarySupplierPercentAdd = Percent
                    Else
                        ' Implicit String to Double conversion uses the current culture, so "2,5"
                        ' gives 2.5 under a comma-decimal culture. If that conversion also fails,
                        ' the Catch swallows it and the previous value stays.
                        PrimarySupplierPercentAdd = PercentText
                    End If
                Catch
                End Try
                Try
                    SyncReplacing = Document.SelectSingleNode("Configuration").Attributes("SyncReplacing").Value
                Catch
                End Try

                ' Reached only after every required read and both list loops have succeeded.
                Valid = True
            Else
                ' With no row, Name, Description and all settings keep their prior values; only
                ' Valid changes.
                Valid = False

            End If


        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            ' The reader and the command are handed to NETCore.Database.Close on every path,
            ' including after an error.
            NETCore.Database.Close(Dat, Cmd)
        End Try


    End Sub


    #Region "Nastavení"
    ''' <summary>
    ''' Created once per instance. Loading assigns the fields of this same object rather than
    ''' replacing it, so any reference to it held elsewhere sees the loaded values.
    ''' </summary>
    Public Property ConnectionSetting As New ConnectionConfiguration
    Public Property chkSynchronizovatSkupiny As Boolean = True
    Public Property chkSkupiny_Vytvorit As Boolean = True
    Public Property chkSkupiny_Aktualizovat As Boolean = False
    Public Property chkSkupiny_MOC As Boolean = True
    Public Property chkSkupiny_PrepocetPC As Boolean = True
    ''' <summary>
    ''' Property defaults act as the values for optional attributes that are missing from a stored
    ''' row.
    ''' </summary>
    Public Property SyncRefferencePrice As Boolean = False
    Public Property chkSkupiny_PrepsatZamcene As Boolean = False
    Public Property chkSkupiny_Identifikatory As Boolean = False
    Public Property chkSkupiny_IdentifikatorySloucit As Boolean = False
    Public Property nmSkupiny_IdentifikatorySloucitCislo As Integer = 1
    Public Property chkOmezitZnacky As Boolean = False
    Public Property chkSkupiny_UniDily As Boolean = False
    Public Property chkSkupiny_UniDily_Doplnit As Boolean = False
    Public Property chkSkupiny_UniDily_Nahradit As Boolean = False
    ''' <summary>
    ''' A list is created per instance; ConfigurationLoad clears and refills this same list object.
    ''' </summary>
    Public Property Brands As New List(Of String)
    Public Property chkSynchronizovatDodavatele As Boolean = True
    Public Property chkDodavatele_Prevodnik As Boolean = True
    Public Property chkDodavatele_Cenik As Boolean = True
    Public Property SupplierPriceListDelete As Boolean = False
    Public Property chkDodavatele_Dostupnost As Boolean = False
    ''' <summary>
    ''' Refilled in place on load, the same way as Brands.
    ''' </summary>
    Public Property Suppliers As New List(Of SupplierConfig)
    Public Property chkTabLock As Boolean = True
    Public Property chkReindex As Boolean = False
    Public Property nmBatchSize As Integer = 50

    Public Property PrimarySupplierSync As Boolean = False
    ''' <summary>
    ''' Written and read as text, so the -1 default round-trips as "-1".
    ''' </summary>
    Public Property PrimarySupplierID As Integer = -1
    Public Property PrimarySupplierPercentAdd As Double = 0

    Public Property SyncReplacing As Boolean = False

    ''' <summary>
    ''' Pairs a supplier's ID on the central server with its local ID, plus a selection flag; both
    ''' IDs default to -1 until loaded or set.
    ''' </summary>
    Public Class SupplierConfig
        Public Property IDOnCentral As Integer = -1
        Public Property IDOnLocal As Integer = -1
        Public Property Selected As Boolean = False

    End Class


    ''' <summary>
    ''' Holds the credentials and database name for a target SQL Server and builds connections from
    ''' them on demand.
    ''' </summary>
    Public Class ConnectionConfiguration
        Public Property Server As String = ""
        Public Property User As String = ""
        Public Property Pwd As String = ""
        Public Property Database As String = ""
        Public Property SyncServerLogin As String = ""
        Public Property SyncServerPwd As String = ""
        ''' <summary>
        ''' The argument order (server, user, password, database, sync login, sync password) differs
        ''' from the order in which the properties are declared.
        ''' </summary>
        Public Sub New(iServer As String, iUser As String, iPwd As String, IDatabase As String, SyncLogin As String, SyncPwd As String)
            Server = iServer
            Me.Database = IDatabase
            Pwd = iPwd
            User = iUser
            SyncServerLogin = SyncLogin
            SyncServerPwd = SyncPwd
        End Sub
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Starts the retry count at 0, so each read may try to open the connection up to four
        ''' times.
        ''' </summary>
        Public ReadOnly Property Connection As SqlClient.SqlConnection
            Get
                Return Connection(0)
            End Get
        End Property
        ''' <summary>
        ''' Each Get builds a new connection string and opens a new SqlConnection. The open
        ''' connection that is returned belongs to the caller; this property does not keep it.
        ''' </summary>
        Public ReadOnly Property Connection(Attempt As Integer) As SqlClient.SqlConnection
            Get
                ' Built by concatenation, e.g. Server "srv1" and Database "db" give
                ' "server=srv1;Database=db;User ID=…;password=…".
                Dim Tmp As String = "server=" & Server & ";Database=" & Database & ";User ID=" & User & ";password=" & Pwd
                Dim Conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(Tmp)
                Try
                    Conn.Open()

                    ' After Open, this query with a one-second timeout checks that the server
                    ' actually answers; only its success matters.
                    Dim Cmd As New SqlClient.SqlCommand("SELECT GetDate() ", Conn)
                    Cmd.CommandTimeout = 1
                    Dim DTM As Date = Cmd.ExecuteScalar

                    Return Conn
                Catch ex As Exception
                    ' On any failure the connection is closed and the getter calls itself with
                    ' Attempt + 1, with no pause. Starting from 0, attempts 0, 1, 2 and 3 run, so
                    ' there are four tries, and the fourth failure's exception is rethrown.
                    Conn.Close()
                    If Attempt < 3 Then
                        Return Connection(Attempt + 1)
                    Else
                        Throw ex
                    End If

                End Try

            End Get
        End Property

    End Class

    #End Region
End Class
