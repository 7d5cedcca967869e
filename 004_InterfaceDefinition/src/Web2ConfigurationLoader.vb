' Reads and writes the shop configuration as attributes of one XML element, with the whole
' document decrypted on Load and encrypted on Save through CryptoGraphy. Load parses the decrypted
' text and first copies six required attributes, any of which, if missing, makes the whole load
' return Nothing. It then fills the remaining settings in small Try groups, each with its own
' defaults, so a file lacking optional attributes still loads. Save builds the same root and
' element from scratch, writes every property as an attribute, and hands the serialized text with
' a key and IV to CryptoGraphy. The two methods share no state and stay compatible only through
' matching attribute names and the encoding each setting uses: numeric text, 1/0, True/False or an
' enum member name.
Imports System.Xml
Imports InterfaceDefinition.Enums

''' <summary>
''' Converts the shop settings between a WEB2Configuration object and one encrypted XML file.
''' The file's root "Ixleza.Web2" holds a single "Configuration" element, and every setting is
''' an attribute of that element.
''' </summary>
Public Class Web2ConfigurationLoader
    ''' <summary>
    ''' Returns Nothing instead of throwing for any failure that no inner group catches: text that
    ''' CryptoGraphy cannot decrypt, text that is not well-formed XML, a missing root or
    ''' Configuration element, or any of the six required attributes being absent. Callers must
    ''' therefore check the result for Nothing before using it.
    ''' </summary>
    Public Shared Function Load(ByVal file As String) As WEB2Configuration
        Try
            Dim xml As New XmlDocument
            ' LoadXml parses the decrypted string in memory; the path itself is only handed to
            ' CryptoGraphy.DecryptXMLSetting.
            xml.LoadXml(CryptoGraphy.DecryptXMLSetting(file))

            Dim webconfig = New WEB2Configuration
            ' The reads up to DistributionLevel sit in no inner Try. For a missing attribute,
            ' Attributes(...) returns Nothing, so .Value throws and the outer Catch returns
            ' Nothing for the whole load.
            webconfig.ConnectorType = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ConnectorType").Value
            webconfig.ConnectionString = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ConnectionString").Value
            webconfig.ConnectionStringDistributed = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ConnectionStringDistributed").Value
            ' Only a value whose leading number is exactly 1 gives True. Save writes 1 or 0, and
            ' Val("0"), Val("") and Val("2") all fail the test, giving False. Val reads only the
            ' leading numeric part, so "1abc" would still count as 1.
            webconfig.UseDistribution = IIf(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("UseDistribution").Value & "") = 1, True, False)
            ' A missing attribute throws at .Value before the concatenation runs; the appended
            ' empty string only makes sure Val gets text, and empty text yields 0.
            webconfig.DistributedPartnerID = Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DistributedPartnerID").Value & "")
            webconfig.DistributionLevel = Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DistributionLevel").Value & "")
            ' From here each Try treats its attributes as one group. If any attribute in it is
            ' missing or fails to convert, the Catch overwrites every member of the group with
            ' defaults, including values already read successfully. For example, a file with
            ' TecDocProvider=5 but no TecDocCountryGroup loads TecDocProvider as -1.
            Try
                webconfig.TecDocProvider = Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocProvider").Value & "")
                webconfig.TecDocLang = Trim(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocLang").Value & "")
                webconfig.TecDocCountry = Trim(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountry").Value & "")
                webconfig.TecDocCountryGroup = Trim(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountryGroup").Value & "")
            Catch
                ' -1 is the default here, distinct from the 0 that Val gives for an empty value;
                ' Save writes it back as "-1".
                webconfig.TecDocProvider = -1
                webconfig.TecDocLang = ""
                webconfig.TecDocCountry = ""
                webconfig.TecDocCountryGroup = ""
            End Try
            Try
                ' Save writes these flags as "1" or "0", matching this Val(...) = 1 test.
                webconfig.TecDocCountryCZ = IIf(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountryCZ").Value & "") = 1, True, False)
                webconfig.TecDocCountryPL = IIf(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountryPL").Value & "") = 1, True, False)
                webconfig.TecDocCountryGB = IIf(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountryGB").Value & "") = 1, True, False)
                webconfig.TecDocCountryFR = IIf(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountryFR").Value & "") = 1, True, False)
                webconfig.TecDocCountryDE = IIf(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TecDocCountryDE").Value & "") = 1, True, False)
            Catch
                webconfig.TecDocCountryCZ = False
                webconfig.TecDocCountryPL = False
                webconfig.TecDocCountryGB = False
                webconfig.TecDocCountryFR = False
                webconfig.TecDocCountryDE = False
            End Try
            Try
                webconfig.CustomTecDocURL = Trim(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("CustomTecDocURL").Value & "")
                ' The default port of 80 applies only when an attribute in this pair is missing; a
                ' present but empty port reads as 0 through Val.
                webconfig.CustomTecDcoHTTPPort = Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("CustomTecDcoHTTPPort").Value & "")
            Catch
                webconfig.CustomTecDocURL = ""
                webconfig.CustomTecDcoHTTPPort = 80
            End Try
            Try
                ' Built in two passes. This pass needs only DefaultLang and sets every flag False,
                ' so if the full read below fails, the default language still survives with all
                ' switches off.
                webconfig.LanguageSetting = New GlobalSettingClass.LanguagesSetting(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DefaultLang").Value & ""), False, False, False, False, False, False)
                Try
                    ' The six flag attributes are passed as their raw strings. The argument order
                    ' here (UserCanChange, CZ, PL, UK, DE, SK) differs from the attribute order in
                    ' Save, which has no effect because each attribute is looked up by name.
                    webconfig.LanguageSetting = New GlobalSettingClass.LanguagesSetting(Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DefaultLang").Value & ""), xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("UserCanChange").Value, xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("CZ").Value, xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("PL").Value, xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("UK").Value, xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DE").Value, xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("SK").Value)
                Catch
                End Try
            Catch
                ' Reached only when DefaultLang itself is missing; the inner Catch above absorbs
                ' failures of the other six attributes.
                webconfig.LanguageSetting = New GlobalSettingClass.LanguagesSetting(Languages.CZ, False, False, False, False, False, False)
            End Try
            Try
                ' Save writes EshopType as a number through Val, so it is read back with Val; a
                ' missing attribute selects PartsWithTecDoc.
                webconfig.EshopType = Val(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("EshopType").Value & "")
            Catch
                webconfig.EshopType = WEB2Configuration.EshopTypes.PartsWithTecDoc
            End Try
            Try
                ' These Booleans are stored as "True"/"False" and converted back implicitly.
                ' SMSUserID shares this group, so a file lacking only SMSUserID also resets the
                ' two catalogue switches to True and False.
                webconfig.AllowCatalogMechanic = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("AllowCatalogMechanic").Value
                webconfig.AllowCatalogElectro = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("AllowCatalogElectro").Value
                webconfig.SMSUserID = Trim(xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("SMSUserID").Value & "")
            Catch
                webconfig.AllowCatalogMechanic = True
                webconfig.AllowCatalogElectro = False
                webconfig.SMSUserID = ""
            End Try
            ' Preset to Nobody before the Try; the Catch sets the same value, so both paths agree.
            webconfig.DorvoniaCatalogueAvailability = ModuleAvailability.Nobody
            Try
                ' Save writes this enum as a number through Val, while Polcar and SolsaRel
                ' below are written and compared by member name. Keep each read and its
                ' matching write in the same form.
                webconfig.DorvoniaCatalogueAvailability = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DorvoniaCatalogueAvailability").Value
                webconfig.DorvoniaWebServiceLogin = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DorvoniaWebServiceLogin").Value
                webconfig.DorvoniaWebServicePassword = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DorvoniaWebServicePassword").Value
                Try
                    ' DorvoniaID alone is optional. If it is missing, the catalogue stays
                    ' enabled and DorvoniaID keeps whatever value the new object already had.
                    webconfig.DorvoniaID = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DorvoniaID").Value
                Catch ex As Exception
                End Try
                ' The availability read above is kept only when both login and password are
                ' non-empty. Otherwise the catalogue is switched off while the credentials and ID
                ' stay as loaded. For example, availability 1 with an empty password loads as
                ' Nobody but keeps the login.
                If String.IsNullOrEmpty(webconfig.DorvoniaWebServiceLogin) Or String.IsNullOrEmpty(webconfig.DorvoniaWebServicePassword) Then webconfig.DorvoniaCatalogueAvailability = ModuleAvailability.Nobody
            Catch
                webconfig.DorvoniaCatalogueAvailability = ModuleAvailability.Nobody
                webconfig.DorvoniaWebServiceLogin = ""
                webconfig.DorvoniaWebServicePassword = ""
                ' Reached when any Dorvonia attribute other than DorvoniaID is missing or cannot
                ' be converted, so the ID is dropped along with the credentials.
                webconfig.DorvoniaID = -1
            End Try
            ' Preset to the same value as the Catch default, so ACI stays off unless both reads
            ' and the credential check pass.
            webconfig.AllowCatalogACI = False
            Try
                webconfig.AllowCatalogACI = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("AllowCatalogACI").Value
                webconfig.ACIWebServiceLogin = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ACIWebServiceLogin").Value
                webconfig.ACIWebServicePassword = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ACIWebServicePassword").Value
                ' Same rule as Dorvonia: ACI is turned off unless both credentials are present.
                If String.IsNullOrEmpty(webconfig.ACIWebServiceLogin) Or String.IsNullOrEmpty(webconfig.ACIWebServicePassword) Then webconfig.AllowCatalogACI = False
            Catch
                webconfig.AllowCatalogACI = False
                webconfig.ACIWebServiceLogin = ""
                webconfig.ACIWebServicePassword = ""
            End Try
            webconfig.ACIProducts = False
            Try
                ' Kept in its own Try, so a missing ACIProducts leaves the ACI catalogue and
                ' credentials untouched.
                webconfig.ACIProducts = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ACIProducts").Value
            Catch
                webconfig.ACIProducts = False
            End Try
            webconfig.AllowTrostStock = False
            webconfig.TrostID = -1
            Try
                webconfig.AllowTrostStock = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("AllowTrostStock").Value
                ' TrostID is assigned from the attribute string by implicit conversion, so a
                ' non-numeric value throws here and resets both Trost settings.
                webconfig.TrostID = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("TrostID").Value
            Catch
                webconfig.AllowTrostStock = False
                webconfig.TrostID = -1
            End Try
            webconfig.AllowHartStock = False
            webconfig.HartID = -1
            webconfig.HartWebServiceLogin = ""
            webconfig.HartWebServicePassword = ""
            webconfig.HartStockTitle = "HART"
            ' All four Hart values succeed or fail together; a missing login, for example, also
            ' turns AllowHartStock off and sets HartID to -1.
            Try
                webconfig.AllowHartStock = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("AllowHartStock").Value
                webconfig.HartID = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("HartID").Value
                webconfig.HartWebServiceLogin = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("HartWebServiceLogin").Value
                webconfig.HartWebServicePassword = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("HartWebServicePassword").Value
            Catch
                webconfig.AllowHartStock = False
                webconfig.HartID = -1
                webconfig.HartWebServiceLogin = ""
                webconfig.HartWebServicePassword = ""
            End Try
            ' Read separately from the credentials, so a custom title survives even when the Hart
            ' group above fell back to its defaults.
            Try
                webconfig.HartStockTitle = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("HartStockTitle").Value
            Catch
                webconfig.HartStockTitle = "HART"
            End Try
            webconfig.DistributionStocksTitle = "DS"
            ' A missing attribute keeps the "DS" default. An empty attribute value is kept as an
            ' empty title, since no trimming or emptiness check is applied.
            Try
                webconfig.DistributionStocksTitle = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("DistributionStocksTitle").Value
            Catch
                webconfig.DistributionStocksTitle = "DS"
            End Try
            webconfig.AllowToolsCatalogue = False
            Try
                webconfig.AllowToolsCatalogue = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("AllowToolsCatalogue").Value
            Catch
                webconfig.AllowToolsCatalogue = False
            End Try
            Try
                ' All four display switches return to True together if any one is missing or
                ' cannot be converted to Boolean.
                webconfig.WebDisplayIxlezaLogo = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("WebDisplayIxlezaLogo").Value
                webconfig.WebDisplayTecDocLogo = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("WebDisplayTecDocLogo").Value
                webconfig.WebDisplayCopyright = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("WebDisplayCopyright").Value
                webconfig.WebDisplayCompanyInfo = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("WebDisplayCompanyInfo").Value
            Catch
                webconfig.WebDisplayIxlezaLogo = True
                webconfig.WebDisplayTecDocLogo = True
                webconfig.WebDisplayCopyright = True
                webconfig.WebDisplayCompanyInfo = True
            End Try
            Try
                ' Separate from the four display switches and given the opposite default, False.
                webconfig.WebDisplayRegistrationICDPH = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("WebDisplayRegistrationICDPH").Value
            Catch
                webconfig.WebDisplayRegistrationICDPH = False
            End Try
            webconfig.GoogleAnalyticsID = ""
            webconfig.GoogleAnalyticsDomain = ""
            Try
                ' ID and domain load as a pair; if either is missing, both are cleared to empty
                ' strings.
                webconfig.GoogleAnalyticsID = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("GoogleAnalyticsID").Value
                webconfig.GoogleAnalyticsDomain = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("GoogleAnalyticsDomain").Value
            Catch
                webconfig.GoogleAnalyticsID = ""
                webconfig.GoogleAnalyticsDomain = ""
            End Try
            Try
                ' With an empty Catch, a missing ImagesPathAbs leaves whatever value the new
                ' WEB2Configuration object already holds.
                webconfig.ImagesPathAbs = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("ImagesPathAbs").Value
            Catch
            End Try
            Try
                webconfig.PolcarCatalogAvailability = ModuleAvailability.Nobody
                ' Unlike Dorvonia, Polcar is stored by enum member name and compared with each
                ' name from ToString. Any text matching none of Everybody, NotRegisteredOnly or
                ' RegisteredOnly, including a numeric value such as "1", falls to Nobody rather
                ' than failing.
                Dim polcarValue As String = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("PolcarCatalogAvailability").Value
                If polcarValue = ModuleAvailability.Everybody.ToString Then
                    webconfig.PolcarCatalogAvailability = ModuleAvailability.Everybody
                ElseIf polcarValue = ModuleAvailability.NotRegisteredOnly.ToString Then
                    webconfig.PolcarCatalogAvailability = ModuleAvailability.NotRegisteredOnly
                ElseIf polcarValue = ModuleAvailability.RegisteredOnly.ToString Then
                    webconfig.PolcarCatalogAvailability = ModuleAvailability.RegisteredOnly
                Else
                    webconfig.PolcarCatalogAvailability = ModuleAvailability.Nobody
                End If
            Catch
                webconfig.PolcarCatalogAvailability = ModuleAvailability.Nobody
            End Try

            Try
                webconfig.SolsaRelCatalogAvailability = ModuleAvailability.Nobody
                ' Uses the same name-based mapping as Polcar. Nobody is set first and again in
                ' both fallback branches, so an unmatched or missing value always ends as Nobody.
                Dim solsaRelValue As String = xml.SelectSingleNode("Ixleza.Web2").SelectSingleNode("Configuration").Attributes("SolsaRelCatalogAvailability").Value
                If solsaRelValue = ModuleAvailability.Everybody.ToString Then
                    webconfig.SolsaRelCatalogAvailability = ModuleAvailability.Everybody
                ElseIf solsaRelValue = ModuleAvailability.NotRegisteredOnly.ToString Then
                    webconfig.SolsaRelCatalogAvailability = ModuleAvailability.NotRegisteredOnly
                ElseIf solsaRelValue = ModuleAvailability.RegisteredOnly.ToString Then
                    webconfig.SolsaRelCatalogAvailability = ModuleAvailability.RegisteredOnly
                Else
                    webconfig.SolsaRelCatalogAvailability = ModuleAvailability.Nobody
                End If
            Catch
                webconfig.SolsaRelCatalogAvailability = ModuleAvailability.Nobody
            End Try

            ' Drops the document reference; the returned webconfig holds no link to it.
            xml = Nothing
            Return webconfig
        Catch ex As Exception
            ' The exception is discarded, so the caller cannot tell which step failed.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Serializes every WEB2Configuration property into a new document and encrypts it to File with
    ''' the given Key and IV. There is no Try here, so any exception raised in this method or by the
    ''' encryption call propagates to the caller, for example when data is Nothing.
    ''' </summary>
    Public Shared Sub Save(ByVal data As WEB2Configuration, ByVal File As String, ByVal Key As String, ByVal IV As String)
        Dim xml As New XmlDocument
        ' Passing Nothing for encoding and standalone emits a bare version="1.0" declaration.
        Dim Declaration As XmlDeclaration = xml.CreateXmlDeclaration("1.0", Nothing, Nothing)
        xml.AppendChild(Declaration)
        Dim Application As XmlElement = xml.CreateElement("Ixleza.Web2")
        ' The root is appended after the declaration. An XmlDocument accepts only one element
        ' child, so all settings go under this single root.
        xml.AppendChild(Application)

        Dim Element As XmlNode
        Element = xml.CreateElement("Configuration")
        ' Configuration is the only child of the root, matching the SelectSingleNode path that
        ' Load follows.
        Application.AppendChild(Element)
        ' One variable is reused for every attribute. Each CreateAttribute returns a fresh node,
        ' so attributes already appended are not overwritten.
        Dim attr As XmlAttribute
        attr = xml.CreateAttribute("ConnectorType")
        attr.Value = data.ConnectorType
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("ConnectionString")
        attr.Value = data.ConnectionString
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("ConnectionStringDistributed")
        attr.Value = data.ConnectionStringDistributed
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("UseDistribution")
        ' IIf returns 1 or 0, which becomes the text "1" or "0" that Load compares with Val(...) =
        ' 1.
        attr.Value = IIf(data.UseDistribution = True, 1, 0)
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DistributedPartnerID")
        attr.Value = data.DistributedPartnerID
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DistributionLevel")
        attr.Value = data.DistributionLevel
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocProvider")
        ' Written as numeric text, so a loaded default of -1 is saved back as "-1".
        attr.Value = data.TecDocProvider
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocLang")
        attr.Value = data.TecDocLang
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountry")
        attr.Value = data.TecDocCountry
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountryCZ")
        ' Explicit "1"/"0" strings are used rather than Boolean text because Load tests these
        ' flags with Val(...) = 1, and Val("True") is 0.
        attr.Value = IIf(data.TecDocCountryCZ = True, "1", "0")
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountryPL")
        attr.Value = IIf(data.TecDocCountryPL = True, "1", "0")
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountryGB")
        attr.Value = IIf(data.TecDocCountryGB = True, "1", "0")
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountryFR")
        attr.Value = IIf(data.TecDocCountryFR = True, "1", "0")
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountryDE")
        attr.Value = IIf(data.TecDocCountryDE = True, "1", "0")
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TecDocCountryGroup")
        attr.Value = data.TecDocCountryGroup
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("CustomTecDocURL")
        attr.Value = data.CustomTecDocURL
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("CustomTecDcoHTTPPort")
        ' Load reads this with Val and uses 80 only when the attribute is absent, so a saved 0
        ' stays 0.
        attr.Value = data.CustomTecDcoHTTPPort
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DefaultLang")
        ' Load parses DefaultLang with Val, so the text written here must start with a number;
        ' text without a leading number would load as 0.
        attr.Value = data.LanguageSetting.DefaultLanguage
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("UserCanChange")
        ' These language values are written as whatever text their conversion gives, and Load
        ' passes those strings unchanged to the LanguagesSetting constructor.
        attr.Value = data.LanguageSetting.UserCanChange
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("CZ")
        attr.Value = data.LanguageSetting.CZ
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DE")
        attr.Value = data.LanguageSetting.DE
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("PL")
        attr.Value = data.LanguageSetting.PL
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("SK")
        attr.Value = data.LanguageSetting.SK
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("UK")
        attr.Value = data.LanguageSetting.UK
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("EshopType")
        ' Val turns the enum into its number, the form Load reads back with Val.
        attr.Value = Val(data.EshopType)
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("AllowCatalogMechanic")
        ' Booleans written this way become "True"/"False", which Load converts back implicitly
        ' without Val. Moving them to the 1/0 form would require changing Load to match.
        attr.Value = data.AllowCatalogMechanic
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("AllowCatalogElectro")
        attr.Value = data.AllowCatalogElectro
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DorvoniaCatalogueAvailability")
        ' Numeric form. Polcar and SolsaRel below are stored by name instead, so each must stay
        ' paired with its own reading code.
        attr.Value = Val(data.DorvoniaCatalogueAvailability)
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DorvoniaWebServiceLogin")
        attr.Value = data.DorvoniaWebServiceLogin
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DorvoniaWebServicePassword")
        attr.Value = data.DorvoniaWebServicePassword
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DorvoniaID")
        ' Written even when Load set it to -1 after a failed Dorvonia group, so the -1 is saved to
        ' the file.
        attr.Value = data.DorvoniaID
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("AllowCatalogACI")
        attr.Value = data.AllowCatalogACI
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("ACIWebServiceLogin")
        attr.Value = data.ACIWebServiceLogin
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("ACIWebServicePassword")
        attr.Value = data.ACIWebServicePassword
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("ACIProducts")
        attr.Value = data.ACIProducts
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("AllowTrostStock")
        attr.Value = data.AllowTrostStock
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("TrostID")
        ' TrostID and HartID are written with ToString, giving plain digits that Load converts
        ' back implicitly.
        attr.Value = data.TrostID.ToString
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("AllowHartStock")
        attr.Value = data.AllowHartStock
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("HartID")
        attr.Value = data.HartID.ToString
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("HartWebServiceLogin")
        attr.Value = data.HartWebServiceLogin.ToString
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("HartWebServicePassword")
        attr.Value = data.HartWebServicePassword.ToString
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("HartStockTitle")
        ' Titles are written as they are, so an empty title saved here loads back as empty, not as
        ' the HART or DS default.
        attr.Value = data.HartStockTitle
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("DistributionStocksTitle")
        attr.Value = data.DistributionStocksTitle
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("AllowToolsCatalogue")
        attr.Value = data.AllowToolsCatalogue
        Element.Attributes.Append(attr)
        ' SMSUserID is written away from its neighbours here, but Load reads it together with the
        ' catalogue switches; attribute position has no effect on reading.
        attr = xml.CreateAttribute("SMSUserID")
        attr.Value = data.SMSUserID
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("WebDisplayIxlezaLogo")
        attr.Value = data.WebDisplayIxlezaLogo
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("WebDisplayTecDocLogo")
        attr.Value = data.WebDisplayTecDocLogo
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("WebDisplayCopyright")
        attr.Value = data.WebDisplayCopyright
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("WebDisplayCompanyInfo")
        attr.Value = data.WebDisplayCompanyInfo
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("WebDisplayRegistrationICDPH")
        attr.Value = data.WebDisplayRegistrationICDPH
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("GoogleAnalyticsID")
        attr.Value = data.GoogleAnalyticsID
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("GoogleAnalyticsDomain")
        attr.Value = data.GoogleAnalyticsDomain
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("ImagesPathAbs")
        attr.Value = data.ImagesPathAbs
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("PolcarCatalogAvailability")
        ' ToString gives the member name, such as "RegisteredOnly", which is the form Load's name
        ' comparisons expect.
        attr.Value = data.PolcarCatalogAvailability.ToString
        Element.Attributes.Append(attr)
        attr = xml.CreateAttribute("SolsaRelCatalogAvailability")
        attr.Value = data.SolsaRelCatalogAvailability.ToString
        Element.Attributes.Append(attr)

        ' InnerXml includes the declaration and the whole tree. The document exists only in memory
        ' until this call, which receives the text together with the destination File, Key and IV.
        CryptoGraphy.EncryptXMLSetting(xml.InnerXml, File, Key, IV)
    End Sub
End Class
