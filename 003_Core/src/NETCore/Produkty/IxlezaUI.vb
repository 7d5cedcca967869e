' Provides product-card helpers over the SKLAD_Produkty and SYSTEM_Kontakty tables, plus a TecDoc
' brand lookup. Most members run one query on Database.Connection or on the ADO connection of
' CurrentConnection.mdCurrent, then release it, and turn a missing or failed result into -1, an
' unknown enum value or an empty string. The UI instance members only forward to the object held
' in iInterfaceClass_UI, so SetNew must be called before GetProdukt, VyberDodavatele or
' GetProductFullForm. Price control for a subproduct is resolved by chaining RizeniCeny,
' GetSupplierType, GetMasterSupplierID and Produkt lookups to reach the product whose prices it
' follows.
Option Explicit On
Imports Core.NETCore.Produkty.Enums
Imports Core.Enums
Imports System.Reflection
Namespace NETCore.Produkty
    Public Class TecDoc
        ''' <summary>
        ''' Vrací TecDoc_ID výrobce, nebo -1 
        ''' </summary>
        ''' <param name="Brand">Výrobce odpovídající dle SQLu 'Name Like' </param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetBrandID(ByVal Brand As String) As Integer
            Dim cmSQL As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Try
                ' LIKE lets the caller pass SQL wildcards such as % or _ inside Brand; when
                ' several brands match, ExecuteScalar returns TecDoc_ID of the first row only.
                cmSQL.CommandText = "SELECT TecDoc_ID FROM TECDOC_Brands WHERE Name Like @Brand "
                ' Nothing is replaced by an empty string, so the parameter always carries a string
                ' value instead of a null.
                cmSQL.Parameters.AddWithValue("@Brand", If(Brand, ""))
                cmSQL.Connection = Database.Connection
                ' ExecuteScalar gives Nothing when no row matches and DBNull for a null column;
                ' appending "" turns both into an empty string, Val turns that into 0, and the
                ' next line maps any value below 1 to -1.
                GetBrandID = Val(cmSQL.ExecuteScalar & "")
                If GetBrandID < 1 Then GetBrandID = -1
            Catch ex As Exception
                ' On a Server interface the error is written as a private text event instead of
                ' opening a modal message box; the function returns -1 in both cases.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Server Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                GetBrandID = -1
            Finally
                ' Runs on success and on error, so the command is always handed back to
                ' Database.Close.
                Database.Close(cmSQL)
            End Try
        End Function
    End Class
    Public Class Sluzba
        ''' <summary>
        ''' Finds a service card (ID_Typ 2) by its exact code, skipping the card whose ID equals
        ''' IgnoreID; it returns the found ID or -1.
        ''' </summary>
        Public Shared Function GetID(KodSluzby As String, IgnoreID As Integer) As Integer
            ' The code is escaped here because it is concatenated straight into the SQL text
            ' below.
            KodSluzby = Database.CorrectSQLString(KodSluzby)
            Dim cmSQL As New SqlClient.SqlCommand("SELECT isnull(ID,-1) as ID FROM SKLAD_Produkty with (nolock) WHERE Kod_Zbozi='" & KodSluzby & "' AND ID_Typ=" & 2 & " AND ID<>" & IgnoreID, Database.Connection)
            ' With no matching row ExecuteScalar returns Nothing, which converts to 0 and so falls
            ' through to -1. Example: a code that exists only on card 15 with IgnoreID 15 gives no
            ' row and returns -1.
            Dim iID As Integer = cmSQL.ExecuteScalar
            Database.Close(cmSQL)
            If iID > 0 Then
                Return iID
            End If
            Return -1
        End Function
        ''' <summary>
        ''' Fills the row reserved by Database.NewID as a service card: level 1, service flag set,
        ''' ID_Typ 2, all three units and the VAT rate taken from the service setup settings, and
        ''' TecDoc fields emptied except TecDoc_Kod, which repeats the service code. Returns the new
        ''' ID or -1.
        ''' </summary>
        Public Shared Function Create(KodSluzby As String, Nazev As String, Poznamka As String) As Integer
            Dim iID As Integer = Database.NewID("SKLAD_Produkty")
            ' CorrectSQLString cuts the code to 40 characters and both names to 50. The UPDATE
            ' changes nothing unless a row with iID already exists.
            Dim cmSQL As New SqlClient.SqlCommand(" UPDATE     SKLAD_Produkty SET        ID_Level=1 ,            ID_Nazev=-1 ,            Je_Sluzba=1 ,            ID_MJ_Zakladni=" & Core.Setting.SettingForSkladProdukty.KartaSluzbyMerneJednotky & ",            ID_MJ_Nakupni=" & Core.Setting.SettingForSkladProdukty.KartaSluzbyMerneJednotky & ",            ID_MJ_Prodejni=" & Core.Setting.SettingForSkladProdukty.KartaSluzbyMerneJednotky & ",            ID_SazbaDPH=" & Core.Setting.SettingForSkladProdukty.KartaSluzbyDPHSazba & ",            ID_Import=-1,            ID_Typ=" & 2 & ",            Kod_Zbozi='" & Database.CorrectSQLString(KodSluzby, 40) & "',            Nazev_2='" & Database.CorrectSQLString(Nazev, 50) & "',            Nazev_Tisk='" & Database.CorrectSQLString(Nazev, 50) & "',            CarovyKod='',            TecDoc_Kod='" & Database.CorrectSQLString(KodSluzby) & "',            TecDoc_Kod_Pair='',            TecDoc_BrandID=-1 ,            TecDoc_BrandName='',            Popis='" & Database.CorrectSQLString(Poznamka) & "' WHERE      ID=" & iID, Database.Connection)
            Try
                ' Zero affected rows, or a non-positive ID from NewID, both yield -1 instead of an
                ' ID.
                If cmSQL.ExecuteNonQuery > 0 Then
                    If iID > 0 Then
                        Create = iID
                    Else
                        Create = -1
                    End If
                Else
                    Create = -1
                End If
                Database.Close(cmSQL)
            Catch
                ' The command is closed before the message box, so it is released even while the
                ' dialog waits for the user.
                Database.Close(cmSQL)
                MsgBox(Translator.LocalizedStringByKey("<LS:2892#>") & Err.Description, MsgBoxStyle.Exclamation)
                Create = -1
            End Try
        End Function
        ''' <summary>
        ''' Vrací ID měrné jednotky podle polé ID_MJ_Zakladni nebo značení standartní měrné jednotky zadané na kartě SETUP-služby
        ''' </summary>
        ''' <param name="IDSluzba"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property MernaJednotka_Zakladni(ByVal IDSluzba As Integer) As Integer
            Get
                ' A missing row, a null unit or a unit below 1 all become 0 after Val. They then
                ' fall back to the service setup unit, so the property never returns a value below
                ' 1 unless that setting is below 1.
                Dim cmSQL As New SqlClient.SqlCommand("SELECT ID_MJ_Zakladni FROM SKLAD_Produkty where ID=" & IDSluzba, Database.Connection)
                Dim Unit As Integer = Val(cmSQL.ExecuteScalar & "")
                Database.Close(cmSQL)
                If Unit < 1 Then
                    Unit = Core.Setting.SettingForSkladProdukty.KartaSluzbyMerneJednotky
                End If
                Return Unit
            End Get
        End Property

    End Class
End Namespace
Namespace NETCore.Produkty
    Public Module IxlezaInterfaceClass_UI
        ''' <summary>
        ''' Declared as Object, so every call through it is late bound and resolved at run time.
        ''' Until SetNew assigns it, the field is Nothing and any forwarded call throws.
        ''' </summary>
        Friend iInterfaceClass_UI As Object = Nothing ' IxlezaInterface_UI
    End Module
    ''' <summary>
    ''' Instance members delegate to the registered implementation, while the shared members read
    ''' the database directly and need no instance.
    ''' </summary>
    Public Class UI
        Implements IxlezaInterface_UI
        ''' <summary>
        ''' Bez argumentů založí novou instanci objektu a vrací ji
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property GetNew() As UI
            Get
                Return New UI()
            End Get
        End Property
        Public Shared Sub SetNew(InterfaceClass As Object)
            ' The field is module level, so the object set here replaces the target for every UI
            ' instance, including instances created earlier.
            iInterfaceClass_UI = InterfaceClass
        End Sub
        ''' <summary>
        ''' 
        ''' </summary>
        ''' <param name="HledanyText">Inicializační hodnota hledaného textu</param>
        ''' <param name="TypKarty"></param>
        ''' <param name="HledatJak"></param>
        ''' <param name="ZobrazitArchivovane">Zobrazovat archivované položky?</param>
        ''' <param name="Nehledat">Pokud true forma se spustí ale nenalezne nic</param>
        ''' <param name="PanelHledani">Zobrazit panel hledání?</param>
        ''' <param name="OblastHledani"></param>
        ''' <returns></returns>
        ''' <remarks>Více parametrů v library</remarks>
        Public Overloads Function GetProdukt(ByVal HledanyText As String, ByVal TypKarty As Core.NETCore.Produkty.Enums.TypKarty, ByVal HledatJak As Core.Enums.MetodaHledani, ByVal ZobrazitArchivovane As Boolean, ByVal Nehledat As Boolean, ByVal PanelHledani As Boolean, OblastHledani As Core.NETCore.Produkty.Enums.FindOptions) As Integer Implements IxlezaInterface_UI.GetProdukt
            ' All arguments pass through unchanged, and the late-bound result is converted to
            ' Integer on return.
            Return iInterfaceClass_UI.GetProdukt(HledanyText, TypKarty, HledatJak, ZobrazitArchivovane, Nehledat, PanelHledani, OblastHledani)
        End Function
        Public Overloads Function VyberDodavatele(ByVal HledanyText As String) As Integer Implements IxlezaInterface_UI.VyberDodavatele
            Return iInterfaceClass_UI.VyberDodavatele(HledanyText)
        End Function
        ''' <summary>
        ''' Otevření karty produktu
        ''' </summary>
        Public Overloads Function GetProductFullForm() As Integer Implements IxlezaInterface_UI.GetProductFullForm
            Return iInterfaceClass_UI.GetProductFullForm
        End Function
        ''' <summary>
        ''' Vrací typ karty daného produktu.
        ''' </summary>
        ''' <param name="ID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property Typ(ByVal ID As Integer) As Core.NETCore.Produkty.Enums.TypKarty
            Get
                ' ID is concatenated into the SQL text, and the query reads without locks
                ' (nolock).
                Dim cmSQL As New SqlClient.SqlCommand("SELECT ID_Typ FROM SKLAD_Produkty with (nolock) WHERE ID=" & ID & "", Database.Connection)
                ' Val yields a Double that is converted implicitly to the enum, so the numeric
                ' ID_Typ must equal the enum value. A missing row or null gives 0, which the next
                ' line turns into _unknown.
                Dim iTyp As Core.NETCore.Produkty.Enums.TypKarty = Val(cmSQL.ExecuteScalar & "")
                Database.Close(cmSQL)
                If iTyp = 0 Then iTyp = Core.NETCore.Produkty.Enums.TypKarty._unknown
                Return iTyp
            End Get
        End Property
        Public Overloads Shared Function List_Produkty(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, ByVal Rezervace As Boolean, ByVal IgnoredProductID As Integer, ByVal IgnoredPartnerID As Integer) As Integer
            ' Same dialog without the in-stock-only filter (JenSkladem False).
            Return List_Produkty(IDSkupina, IDSklad, Rezervace, IgnoredProductID, IgnoredPartnerID, False)
        End Function
        Public Overloads Shared Function List_Produkty(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, ByVal Rezervace As Boolean, ByVal IgnoredProductID As Integer, ByVal IgnoredPartnerID As Integer, ByVal JenSkladem As Boolean) As Integer
            ' The form receives all filter values through its constructor, and the chosen product
            ' ID is read back from its Tag after it closes.
            Dim frmListProd As Core.NETCore.Produkty.ActiveXForms.Frm_Upresnit_Podprodukt = New Core.NETCore.Produkty.ActiveXForms.Frm_Upresnit_Podprodukt(IDSkupina, IDSklad, Rezervace, IgnoredProductID, IgnoredPartnerID, JenSkladem)
            Try
                If frmListProd.ShowDialog = DialogResult.OK Then
                    ' An empty or non-numeric Tag gives 0 here, not -1; only Cancel or another
                    ' non-OK result gives -1.
                    List_Produkty = Val(frmListProd.Tag & "")
                Else
                    List_Produkty = -1
                End If
            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Server Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                List_Produkty = -1
            Finally
                ' Dispose runs on OK, cancel and error alike, after Tag has already been read.
                frmListProd.Dispose()
            End Try
        End Function
        ''' <summary>
        ''' Vrací nastavení řízení produktu zadaného podproduktu. Vyvolání chyby pokud produkt neexistuje.
        ''' </summary>
        ''' <param name="IDPodprodukt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function RizeniCeny(ByVal IDPodprodukt As Integer) As Core.NETCore.Produkty.Enums.ZpusobRizeniCeny
            ' ExtraIndivCeny = 1 on the subproduct overrides the supplier setting and forces
            ' Vlastni. Otherwise the supplier type decides. Example: ExtraIndivCeny 0 with a
            ' supplier whose TvorbaCen_Podle is 2 gives Slave, so the result is
            ' PodleRidicihoDodavatele.
            Dim cmSQL As New SqlClient.SqlCommand("SELECT ExtraIndivCeny FROM SKLAD_Produkty with (nolock) WHERE ID=" & IDPodprodukt, Database.Connection)
            If Val(cmSQL.ExecuteScalar & "") = 1 Then
                RizeniCeny = Core.NETCore.Produkty.Enums.ZpusobRizeniCeny.Vlastni
            Else
                ' This lookup runs before cmSQL is closed, so the supplier queries are issued
                ' while this command is still open.
                Select Case GetSupplierType(Produkt.IDDodavatel(IDPodprodukt))
                    Case Core.NETCore.Produkty.Enums.SupplierType.Individual
                        RizeniCeny = Core.NETCore.Produkty.Enums.ZpusobRizeniCeny.Vlastni
                    Case Core.NETCore.Produkty.Enums.SupplierType.Slave
                        RizeniCeny = Core.NETCore.Produkty.Enums.ZpusobRizeniCeny.PodleRidicihoDodavatele
                    Case Core.NETCore.Produkty.Enums.SupplierType._unknown
                        RizeniCeny = Core.NETCore.Produkty.Enums.ZpusobRizeniCeny._unknown
                End Select
            End If
            Database.Close(cmSQL)
        End Function
        ''' <summary>
        ''' Vrací ID produktu ze kterého přebírá produkt vstupní informace. Vrací vstupní produkt pokud řízení podle něj skutečně neprobíhá.
        ''' </summary>
        ''' <param name="IDPodprodukt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetMasterProductID(ByVal IDPodprodukt As Integer) As Integer
            ' Only products priced by the controlling supplier are redirected. All other results,
            ' including _unknown, return the input ID.
            If RizeniCeny(IDPodprodukt) = Core.NETCore.Produkty.Enums.ZpusobRizeniCeny.PodleRidicihoDodavatele Then
                Dim iPr As Integer = Produkt.IDSkupina(IDPodprodukt)
                Dim iSl As Integer = Produkt.IDDodavatel(IDPodprodukt)
                ' GetMasterSupplierID returns -1 when no controlling supplier is stored, and the
                ' product lookup then runs with -1.
                Dim iSlM As Integer = GetMasterSupplierID(iSl)
                Dim iPrM As Integer = Produkt.GetID(iPr, iSlM, False)
                ' A found ID of 1 or less counts as not found, and the subproduct itself is
                ' returned.
                If iPrM > 1 Then
                    Return iPrM
                Else
                    Return IDPodprodukt
                End If
            Else
                Return IDPodprodukt
            End If
        End Function
        Public Shared Function IsSubProduct(ByVal ID As Integer) As Boolean
            Try
                Dim cmSQL As New SqlClient.SqlCommand("SELECT ID_Level from SKLAD_Produkty with (nolock) where ID=" & ID, Database.Connection)
                ' ID_Level 2 or higher marks a subproduct. A missing row or null level gives 0, so
                ' the result is False.
                If Val(cmSQL.ExecuteScalar & "") < 2 Then
                    IsSubProduct = False
                Else
                    IsSubProduct = True
                End If
                Database.Close(cmSQL)
            Catch
                ' Errors are reported through RaiseErr and the function answers False instead of
                ' throwing.
                Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, MethodBase.GetCurrentMethod, False)
                IsSubProduct = False
            End Try
        End Function
        ''' <summary>
        ''' Vrací ID dodavatele dle textu
        ''' </summary>
        ''' <param name="ZkratkaDodavatele">Zkratka (kod) subjektu (Kontaktu)</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetSupplierIDByText(ZkratkaDodavatele As String) As Integer
            ' Looks for an exact match on the trimmed code, with quotes doubled for SQL. If
            ' nothing is found, it retries with the code wrapped in parentheses. Example: "ABC"
            ' first tries 'ABC', then '(ABC)'. The first row wins, and -1 means neither form
            ' matched.
            Dim [oR] As New ADODB.Recordset
            [oR].Open("SELECT * FROM SYSTEM_Kontakty WHERE JeDodavatel_Zkratka='" & Replace(Trim(ZkratkaDodavatele), "'", "''") & "'", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If [oR].EOF = False Then
                GetSupplierIDByText = Val([oR].Fields("ID").Value & "")
            Else
                GetSupplierIDByText = -1
            End If
            [oR].Close()
            ' The retry runs only when the first query found no row. A found row whose ID is null
            ' yields 0, not -1, and is not retried.
            If GetSupplierIDByText = -1 Then
                [oR].Open("SELECT * FROM SYSTEM_Kontakty WHERE JeDodavatel_Zkratka='(" & Replace(Trim(ZkratkaDodavatele), "'", "''") & ")'", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If [oR].EOF = False Then
                    GetSupplierIDByText = Val([oR].Fields("ID").Value & "")
                Else
                    GetSupplierIDByText = -1
                End If
                [oR].Close()
            End If
            [oR] = Nothing
        End Function
        ''' <summary>
        ''' Vrací typ subjektu; 1= Samostatný dodavatel, 2= dodavatel podřízený, 0= chyba
        ''' </summary>
        ''' <param name="IDSupplier">ID dodavatele / klienta</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetSupplierType(IDSupplier As Integer) As Core.NETCore.Produkty.Enums.SupplierType
            ' TvorbaCen_Podle = 1 gives Individual. Any other value, including null or 0, gives
            ' Slave. Only a missing contact row gives _unknown.
            Dim cmSQL As New SqlClient.SqlCommand("SELECT ID,TvorbaCen_RidiciDodavatel,TvorbaCen_Podle  FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDSupplier, Database.Connection)
            Dim DRD As SqlClient.SqlDataReader = cmSQL.ExecuteReader
            If DRD.Read = True Then
                If Val(DRD.Item("TvorbaCen_Podle") & "") = 1 Then
                    GetSupplierType = Core.NETCore.Produkty.Enums.SupplierType.Individual
                Else
                    GetSupplierType = Core.NETCore.Produkty.Enums.SupplierType.Slave
                End If
            Else
                GetSupplierType = Core.NETCore.Produkty.Enums.SupplierType._unknown
            End If
            ' Reader and command are released together, after the value has been read.
            Database.Close(DRD, cmSQL)
        End Function
        ''' <summary>
        ''' Vrací ID řídícího dodavatele
        ''' </summary>
        ''' <param name="IDSupplier">ID zjišťovaného dodavatele</param>
        ''' <returns></returns>
        ''' <remarks>ID_RidiciDodavatel je vždy jeden hlavní dodavatel. Vrací "-1" při musí negenerovat novou cenovou hladinu ale použít tu čímž se řeší vazba na skupiny.</remarks>
        Public Shared Function GetMasterSupplierID(ByVal IDSupplier As Integer) As Integer
            Dim cmSQL As New SqlClient.SqlCommand("SELECT ID_RidiciDodavatel FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDSupplier, Database.Connection)
            ' A missing contact or a null or 0 ID_RidiciDodavatel all give 0 here, and the next
            ' line maps 0 to -1.
            GetMasterSupplierID = Val(cmSQL.ExecuteScalar & "")
            Database.Close(cmSQL)
            If GetMasterSupplierID = 0 Then GetMasterSupplierID = -1
        End Function
        ''' <summary>
        ''' Vrací kód nového produktu podle jeho ID
        ''' </summary>
        ''' <param name="ID">ID produktu</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetNewProductCode(ByVal ID As Integer) As String
            ' IDs of seven digits or more are used as they are. Smaller IDs go through the custom
            ' format "1000000", where the leading 1 is a literal and the six zeros pad to six
            ' digits. Example: 42 becomes "1000042" and 1234567 stays "1234567".
            If ID >= 1000000 Then
                GetNewProductCode = ID
            Else
                GetNewProductCode = Format(ID, "1000000")
            End If
        End Function
        Public Shared ReadOnly Property KatalogNazev(ByVal IDPodprodukt As Integer) As String
            Get
                'SQL - ve skaldu produktů nejsou duplicity
                Dim RST As New ADODB.Recordset
                ' IDPodprodukt is concatenated into the SQL text, and only the first row is read.
                ' A missing row and a null column both give an empty string, and the value is
                ' trimmed.
                RST.Open("SELECT Katalog_Nazev from SKLAD_Produkty where ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If RST.EOF = False Then
                    KatalogNazev = Trim(RST.Fields("Katalog_Nazev").Value & "")
                Else
                    KatalogNazev = ""
                End If
                RST.Close()
                RST = Nothing
            End Get
        End Property
        ''' <summary>
        ''' Označení katalogové strany v prodejním katalogu
        ''' </summary>
        ''' <param name="IDPodprodukt">ID podproduktu</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property KatalogStrana(ByVal IDPodprodukt As Integer) As String
            Get
                'SQL - ve skaldu produktů nejsou duplicity
                Dim RST As New ADODB.Recordset
                ' Same pattern as KatalogNazev: first row only, null or missing gives an empty
                ' string, and the value is trimmed.
                RST.Open("SELECT Katalog_Strana from SKLAD_Produkty where ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If RST.EOF = False Then
                    KatalogStrana = Trim(RST.Fields("Katalog_Strana").Value & "")
                Else
                    KatalogStrana = ""
                End If
                RST.Close()
                RST = Nothing
            End Get
        End Property

    End Class
End Namespace
