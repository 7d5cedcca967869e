' Reads and writes per-supplier settings, each exposed as a shared property indexed by the
' partner's ID. Some values live in SYSTEM_Kontakty, keyed by ID. Others live in
' SYSTEM_Kontakty_Settings, keyed by IDPartner. Every accessor builds a SqlCommand on the shared
' Connection, runs it, converts the raw value (usually via `& ""` and Val), and then passes the
' command (and reader) to Close. Setters on SYSTEM_Kontakty are plain UPDATEs, so they change
' nothing when no row has that ID. Setters on SYSTEM_Kontakty_Settings run an IF EXISTS upsert
' that can create the row. EDIGetLoginData combines EDIUseStrediskoLogin,
' EDIGetWebServiceURLAdress and the current stredisko to decide which credentials to return.
Namespace NETCore.Partneri.Dodavatel
Public Class Dodavatel


    ' ** ------------------------------------------------------------
    ' **         MINIMÁLNÍ MARŽE PRO DODAVATELE (PARTNERY)
    ' ** ------------------------------------------------------------
    Structure NastaveniMinimalniMarze
        ''' <summary>
        ''' True only when the stored Dodavatel_MinMarze flag parses to a number above zero; any
        ''' positive value counts, not just 1.
        ''' </summary>
        Dim Nastaveno As Boolean
        ''' <summary>
        ''' Margin value; the getter forces it to 0.0 whenever Nastaveno is False, so a stored value
        ''' is hidden while the flag is off.
        ''' </summary>
        Dim Hodnota As Double
    End Structure
    ''' <summary>
    ''' Minimální marže nastavená u partnera (dodavatele)
    ''' </summary>
    Shared Property MinimalniMarze(ByVal IDPartner As Integer) As NastaveniMinimalniMarze
        Get
            ' Both a missing partner row and an unset flag produce Nastaveno False with Hodnota
            ' 0.0, so callers cannot tell "no such partner" from "no minimum margin".
            Dim cmd As New SqlClient.SqlCommand("SELECT " & _
                                                "    Dodavatel_MinMarze, Dodavatel_MinMarze_Hodnota " & _
                                                " FROM " & _
                                                "      SYSTEM_Kontakty with (nolock)" & _
                                                " WHERE " & _
                                                "     ID=" & IDPartner & "  ", _
                                                Connection)
            Dim tR As NastaveniMinimalniMarze
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' Appending "" turns DBNull into an empty string, which Val reads as 0. For
                ' example, NULL gives 0, so the margin is not set; 1 gives Nastaveno True; 2 also
                ' gives True.
                If Val(dr("Dodavatel_MinMarze") & "") > 0 Then
                    tR.Nastaveno = True
                    tR.Hodnota = cSysnum(dr("Dodavatel_MinMarze_Hodnota") & "")
                Else
                    tR.Nastaveno = False
                    tR.Hodnota = 0.0
                End If
            Else
                tR.Nastaveno = False
                tR.Hodnota = 0.0
            End If
            ' Both reader and command go to Close before the struct is returned, on every path
            ' through the getter.
            Close(dr, cmd)
            Return tR
        End Get
        Set(ByVal value As NastaveniMinimalniMarze)
            ' Writes flag and value in one UPDATE: Nastaveno becomes 1 or 0 and Hodnota is
            ' formatted by cSQLnum. Hodnota is written even when Nastaveno is False, so writing
            ' back a struct read while unset stores 0.
            Dim cmd As New SqlClient.SqlCommand("UPDATE " & _
                                                "        SYSTEM_Kontakty " & _
                                                "SET " & _
                                                "           Dodavatel_MinMarze=" & IIf(value.Nastaveno = True, 1, 0) & ", " & _
                                                "               Dodavatel_MinMarze_Hodnota=" & cSQLnum(value.Hodnota) & " " & _
                                                "WHERE " & _
                                                "         ID=" & IDPartner, Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property

    ' ** ------------------------------------------------------------
    ' **         VII. BONUSOVE APLIKACE
    ' ** ------------------------------------------------------------
    ''' <summary>
    ''' Zjištuje zda se má na partnera použít systém bodového hodnocení nakupovaných produktů. Pokud je partner hodnocen individuálně, vrací TRUE.
    ''' </summary>
    Shared Property BonusovySystem_IndividualniHodnota(ByVal IDPartner As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT BonusSystem_Individual FROM SYSTEM_Kontakty WHERE ID=" & IDPartner, Connection)
            ' Only a value of exactly 1 counts as individual rating. NULL, a missing row
            ' (ExecuteScalar returns Nothing, `& ""` gives "" and Val gives 0) or any other number
            ' gives False. This is stricter than the "> 0" test used for the minimum margin.
            BonusovySystem_IndividualniHodnota = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET BonusSystem_Individual=" & IIf(value, 1, 0) & " WHERE ID=" & IDPartner, Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Zjišťuje hodnotu bodové hodnocení - položkové - v případě že je partner hodnocen individuálně.
    ''' </summary>
    Shared Property BonusovySystem_BodovaHodnotaFaktura(ByVal IDPartner As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT BonusSystem_HodnotaFaktura FROM SYSTEM_Kontakty WHERE ID=" & IDPartner, Connection)
            ' Val returns a Double that is converted to the Integer result. NULL or a missing row
            ' yields 0, indistinguishable from a stored zero.
            BonusovySystem_BodovaHodnotaFaktura = Val(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get
        Set(ByVal value As Integer)
            ' The Integer value is concatenated straight into the UPDATE, so negative numbers are
            ' written as given.
            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET BonusSystem_HodnotaFaktura= " & value & " WHERE ID=" & IDPartner, Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Zjišťuje hodnotu bodového hodnocení obrácené - poukaz pro údržbářské služby, ucelené bonusové produkty.
    ''' </summary>
    Shared Property BonusovySystem_BodovaHodnotaDobropis(ByVal IDPartner As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT BonusSystem_HodnotaDobropis FROM SYSTEM_Kontakty WHERE ID=" & IDPartner, Connection)
            ' Same read pattern as the invoice value, but from the credit-note column
            ' BonusSystem_HodnotaDobropis; a missing row gives 0.
            BonusovySystem_BodovaHodnotaDobropis = Val(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get
        Set(ByVal value As Integer)
            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET BonusSystem_HodnotaDobropis= " & value & " WHERE ID=" & IDPartner, Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property

    ' ** ------------------------------------------------------------
    ' **         VI. IMPORTY DAT OD DODAVATELU
    ' ** ------------------------------------------------------------
    ''' <summary>
    ''' Zjišťuje sadu fieldů, která se má importovat!
    ''' </summary>
    Shared Property ImportFields(ByVal IDPartner As Integer) As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Dodavatel_ImportFields FROM SYSTEM_Kontakty WHERE ID=" & IDPartner, Connection)
            ' Surrounding spaces are trimmed. NULL or no row returns an empty string, never
            ' Nothing.
            ImportFields = Trim(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get
        Set(ByVal value As String)
            ' The only SYSTEM_Kontakty setter here that passes its value as a parameter. Nothing
            ' is stored as an empty string through If(value, "").
            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Dodavatel_ImportFields=@ImportFields WHERE ID=" & IDPartner, Connection)
            cmd.Parameters.AddWithValue("@ImportFields", If(value, ""))
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Zjišťuje ID odpovídající centrální databázi, viz. systém dvou databází
    ''' </summary>
    Shared Property IDCentralInSystem(ByVal IDPartner As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SyncIDCentralSystem FROM SYSTEM_Kontakty WHERE ID=" & IDPartner, Connection)
            ' Returns 0 when SyncIDCentralSystem is NULL or the row is missing, so 0 has to be
            ' read as "no central counterpart".
            IDCentralInSystem = Val(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get
        Set(ByVal value As Integer)
            Dim cmd As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET SyncIDCentralSystem=" & value & " WHERE ID=" & IDPartner, Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Zjišťuje zda se má použít rozlišovač při párování dodávaných podle výrobců
    ''' </summary>
    Shared ReadOnly Property UseBrandResolution(ByVal IDPartner As Integer) As Boolean
        Get
            ' The command is created before the Try so that Finally can always release it,
            ' including after a failed query.
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Connection
            Try
                cmd.CommandText = "SELECT Dodavatel_PouzivatVyrobce FROM SYSTEM_Kontakty WHERE ID=" & IDPartner
                ' Only the stored value 1 enables brand resolution. If the query throws, the
                ' message box is shown and the property falls back to its default of False.
                UseBrandResolution = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Finally
                Close(cmd)
            End Try
        End Get
    End Property ' UseBrandResolution
    ''' <summary>
    ''' Procenta definovaná v šabloně dodavatele a vztahující se k procesu navýšení nákupních cen dle definice. Bere se z tabulky dodavatelů
    ''' </summary>
    Shared ReadOnly Property NavyseniNakupniCenyProcenta(ByVal IDPartner As Integer) As Double
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Dodavatel_Procenta FROM SYSTEM_Kontakty WHERE ID=" & IDPartner, Connection)
            ' Read-only; the raw scalar goes through `& ""` into cSysnum, so NULL and a missing
            ' row both reach cSysnum as an empty string.
            NavyseniNakupniCenyProcenta = cSysnum(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get
    End Property
    ''' <summary>
    ''' zjišťuje zda partner WEB2 může mít přístup k EDI objednávkám ve stylu "main - branch"
    ''' </summary>
    Shared Property EDIAvailability(ByVal IDPartner As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT UseWEB2_EDI FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & IDPartner, Connection)
            Dim tR As Boolean
            ' A DataReader is used instead of ExecuteScalar. When no row is found, tR keeps its
            ' default False.
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                tR = dr("UseWEB2_EDI")
            End If
            Close(dr, cmd)
            Return tR
        End Get
        Set(ByVal value As Boolean)
            ' Stores 1 for True and 0 for False, matching the numeric flag style of the other
            ' setters.
            Dim cmd As New SqlClient.SqlCommand(" UPDATE SYSTEM_Kontakty SET UseWEB2_EDI=" & IIf(value, 1, 0) & " WHERE ID=" & IDPartner & " ", Connection)

            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property

    Shared ReadOnly Property EDIGetLoginData(ByVal IDPartner As Integer) As EDILoginData
        Get
            Dim cmd As New SqlClient.SqlCommand
            Dim dr As SqlClient.SqlDataReader = Nothing
            Dim tR As New EDILoginData
            Try
                ' Chooses partner-wide credentials from SYSTEM_Kontakty or per-stredisko
                ' credentials. The flag is queried again in the ElseIf, so each call may run two
                ' lookups before the credential query.
                If EDIUseStrediskoLogin(IDPartner) = False Then
                    cmd.CommandText = "SELECT  " & _
                                      " WEB2_URL,WEB2_Login,WEB2_Pass " & _
                                      "FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner
                    cmd.Connection = Connection
                    dr = cmd.ExecuteReader
                    If dr.Read Then
                        ' Each field is trimmed, with `& ""` turning NULL columns into empty
                        ' strings. Loaded is set True once the row exists, even if the fields are
                        ' blank.
                        tR.URL = Trim(dr("WEB2_URL") & "")
                        tR.Login = Trim(dr("WEB2_Login") & "")
                        tR.Pass = Trim(dr("WEB2_Pass") & "")
                        tR.Loaded = True
                    Else
                        tR.URL = ""
                        tR.Login = ""
                        tR.Pass = ""
                        tR.Loaded = ""
                    End If
                ElseIf EDIUseStrediskoLogin(IDPartner) = True Then
                    ' In per-stredisko mode the URL still comes from SYSTEM_Kontakty.WEB2_URL
                    ' through a separate command, which runs before this command's own query. Only
                    ' Login and Pass come from SYSTEM_Kontakty_EDISettings.
                    tR.URL = EDIGetWebServiceURLAdress(IDPartner)
                    cmd.CommandText = "SELECT  " & _
                                      "Login,Pass " & _
                                      "FROM SYSTEM_Kontakty_EDISettings with (nolock) WHERE IDPartner=" & IDPartner & " AND IDStredisko=" & CurrentConnection.mdCurrent.IDStredisko
                    cmd.Connection = Connection
                    dr = cmd.ExecuteReader
                    If dr.Read Then
                        tR.Login = Trim(dr("Login") & "")
                        tR.Pass = Trim(dr("Pass") & "")
                        ' Loaded True means a settings row existed for this partner and stredisko.
                        ' Login and Pass may still be empty strings.
                        tR.Loaded = True
                    Else
                        tR.Login = ""
                        tR.Pass = ""
                        tR.Loaded = False
                    End If
                End If
                Return tR
            Catch ex As Exception
                ' Any exception returns the struct with Loaded False. Fields assigned before the
                ' failure keep their values, and unassigned ones stay Nothing.
                tR.Loaded = False
                Return tR
            Finally
                ' Finally runs even after the Return statements above. It closes the reader only
                ' if one was opened, then releases the command.
                If dr IsNot Nothing Then dr.Close()
                Close(cmd)
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Carrier for EDI credentials. Callers should check Loaded before using URL, Login or Pass,
    ''' because on failure paths the string fields may be Nothing or empty.
    ''' </summary>
    Structure EDILoginData
        Dim URL As String
        Dim Login As String
        Dim Pass As String
        Dim Loaded As Boolean
    End Structure
    Shared ReadOnly Property EDIGetWebServiceURLAdress(ByVal IDPartner As Integer) As String
        Get
            Dim cmd As New SqlClient.SqlCommand
            Try
                cmd.CommandText = "SELECT   WEB2_URL FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner
                cmd.Connection = Connection
                ' Trimmed WEB2_URL for the partner. Query errors are swallowed and reported as an
                ' empty string, the same result as a NULL or missing value.
                Return Trim(cmd.ExecuteScalar & "")
            Catch ex As Exception
                Return ""
            Finally
                Close(cmd)
            End Try
        End Get
    End Property
    ''' <summary>
    ''' zjišťuje zda se byl nastaven požadavek a nepouživání mini cross tabulek
    ''' </summary>
    Shared Property EDIDontUseMinicross(ByVal IDPartner As Integer) As Boolean
        Get
            ' Reads from SYSTEM_Kontakty_Settings, where a partner may have no row at all. In that
            ' case ExecuteScalar gives Nothing, which turns into 0, so the result is False.
            Dim cmd As New SqlClient.SqlCommand("SELECT EDIDontUseMinicross FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner, Connection)
            If Val(cmd.ExecuteScalar & "") = 1 Then
                EDIDontUseMinicross = True
            Else
                EDIDontUseMinicross = False
            End If
            Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            ' Upsert: it updates the existing settings row, or inserts a new row holding only this
            ' flag and IDPartner, leaving every other settings column at its table default.
            Dim cmd As New SqlClient.SqlCommand("IF EXISTS (SELECT * FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner & ") " & _
                                                "BEGIN UPDATE SYSTEM_Kontakty_Settings SET EDIDontUseMinicross=" & IIf(value = True, 1, 0) & " WHERE IDPartner=" & IDPartner & " END " & _
                                                "ELSE       " & _
                                                "BEGIN INSERT INTO SYSTEM_Kontakty_Settings (EDIDontUseMinicross,IDPartner) " & _
                                                "SELECT " & IIf(value = True, 1, 0) & ", " & IDPartner & " END " & _
                                                "   ", Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' zjišťuje zda jaký importní typ se bude pro partnera na EDI použí jako defaultní. Pokud vraci hodnotu true tak se z defaul použije
    ''' import novy nasazeny v knihovnaedi.dll new_tv. Zjišťuje se chování pro případy kdy uživatel zapomene nastavit profil importu a pokud
    ''' je tato hodnota nastavena na partnerovi tak bude použit jako defaultní. Data se berou z SYSTEM_Kontakty_Settings.EDIDefaultImportType
    ''' </summary>
    Shared Property EDIDefaultImportType(ByVal IDPartner As Integer) As ImportType
        Get
            ' isnull turns a stored NULL into -1, which is NotSelected. With no settings row,
            ' ExecuteScalar returns Nothing and CInt gives 0, which the next line also maps to
            ' NotSelected.
            Dim cmd As New SqlClient.SqlCommand("SELECT isnull(EDIDefaultImportType,-1) FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner, Connection)
            Dim tR As ImportType = CInt(cmd.ExecuteScalar)
            ' 0 is not an ImportType member, so it is folded into NotSelected. Other unlisted
            ' stored numbers, such as 3, pass through as raw enum values.
            If tR = 0 Then tR = ImportType.NotSelected
            Close(cmd)
            Return tR
        End Get
        Set(ByVal value As ImportType)
            ' Stores the enum's integer value, so writing NotSelected saves -1 rather than NULL.
            ' The same upsert pattern creates the settings row if it is missing.
            Dim cmd As New SqlClient.SqlCommand("IF EXISTS (SELECT * FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner & ") " & _
                                                "BEGIN UPDATE SYSTEM_Kontakty_Settings SET EDIDefaultImportType=" & CInt(value) & " WHERE IDPartner=" & IDPartner & " END " & _
                                                "ELSE       " & _
                                                "BEGIN INSERT INTO SYSTEM_Kontakty_Settings (EDIDefaultImportType,IDPartner) " & _
                                                "SELECT " & CInt(value) & ", " & IDPartner & " END " & _
                                                "   ", Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Enum values are the numbers stored in EDIDefaultImportType; 0 and 3 are unused, and -1 marks
    ''' "not chosen".
    ''' </summary>
    Enum ImportType
        NotSelected = (-1)
        BoschXML = (1)
        BoschTecLocalXML = (2)
        AutoPartner = (4)
    End Enum
    ''' <summary>
    ''' zjišťuje zda se pro přihlášení k EDI použijí přihlašovací údaje nastavené podle střediska
    ''' </summary>
    Shared Property EDIUseStrediskoLogin(ByVal IDPartner As Integer) As Boolean
        Get
            ' Same pattern as EDIDontUseMinicross: only a stored 1 enables per-stredisko login,
            ' and a missing settings row means False. EDIGetLoginData depends on this value.
            Dim cmd As New SqlClient.SqlCommand("SELECT EDIUseStrediskoLogin FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner, Connection)
            If Val(cmd.ExecuteScalar & "") = 1 Then
                EDIUseStrediskoLogin = True
            Else
                EDIUseStrediskoLogin = False
            End If
            Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            ' Upsert into SYSTEM_Kontakty_Settings, storing 1 or 0, and inserting a row with just
            ' this column and IDPartner when none exists.
            Dim cmd As New SqlClient.SqlCommand("IF EXISTS (SELECT * FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner & ") " & _
                                                "BEGIN UPDATE SYSTEM_Kontakty_Settings SET EDIUseStrediskoLogin=" & IIf(value = True, 1, 0) & " WHERE IDPartner=" & IDPartner & " END " & _
                                                "ELSE       " & _
                                                "BEGIN INSERT INTO SYSTEM_Kontakty_Settings (EDIUseStrediskoLogin,IDPartner) " & _
                                                "SELECT " & IIf(value = True, 1, 0) & ", " & IDPartner & " END " & _
                                                "   ", Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property

    ' ** ------------------------------------------------------------
    ' ** DOBY DODANI - REKLAMACE ATD.
    ' ** ------------------------------------------------------------
    ''' <summary>
    ''' Doba dodání - národní určení (% v IS pro dodání příjemci). Zde se definují dny
    ''' </summary>
    Shared Property DeliveryTermDays(ByVal ID As Integer) As Integer
        Get
            ' The parameter is the SYSTEM_Kontakty ID. Days and hours are kept in separate
            ' columns, and each reads as 0 when NULL or missing.
            Dim cmd As New SqlClient.SqlCommand("SELECT Dodavatel_DobaDodaniDny FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & ID, Connection)
            DeliveryTermDays = Val(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get
        Set(ByVal value As Integer)
            Dim cmd As New SqlClient.SqlCommand(" UPDATE SYSTEM_Kontakty SET Dodavatel_DobaDodaniDny=" & value & " WHERE ID=" & ID & " ", Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Doba dodání - národní určení (% v IS pro dodání příjemci). Zde se definují hodiny
    ''' </summary>
    Shared Property DeliveryTermHours(ByVal ID As Integer) As Integer
        Get
            ' The hours part of the delivery term, read independently of the days value.
            Dim cmd As New SqlClient.SqlCommand("SELECT Dodavatel_DobaDodaniHodiny FROM SYSTEM_Kontakty with (nolock) WHERE ID=" & ID, Connection)
            DeliveryTermHours = Val(cmd.ExecuteScalar & "")
            Close(cmd)
        End Get

        Set(ByVal value As Integer)
            ' Only the hours column is updated; the days column is left untouched.
            Dim cmd As New SqlClient.SqlCommand(" UPDATE SYSTEM_Kontakty SET Dodavatel_DobaDodaniHodiny=" & value & " WHERE ID=" & ID & " ", Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Zjišťuje, Searhovat v interím sloupci SelerInternalNumber
    ''' </summary>
    Shared Property EDIUseSupplierInternalCode(ByVal IDPartner As Integer) As Boolean
        Get
            ' Only a stored 1 turns the supplier-internal-code search on. NULL, another number or
            ' a missing settings row gives False.
            Dim cmd As New SqlClient.SqlCommand("SELECT EDIUseSupplierInternalCode FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner, Connection)
            If Val(cmd.ExecuteScalar & "") = 1 Then
                EDIUseSupplierInternalCode = True
            Else
                EDIUseSupplierInternalCode = False
            End If
            Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            ' Upsert into SYSTEM_Kontakty_Settings, storing 1 or 0 for EDIUseSupplierInternalCode
            ' and creating the partner's settings row when it does not exist yet.
            Dim cmd As New SqlClient.SqlCommand("IF EXISTS (SELECT * FROM SYSTEM_Kontakty_Settings WHERE IDPartner=" & IDPartner & ") " & _
                                                "BEGIN UPDATE SYSTEM_Kontakty_Settings SET EDIUseSupplierInternalCode=" & IIf(value = True, 1, 0) & " WHERE IDPartner=" & IDPartner & " END " & _
                                                "ELSE       " & _
                                                "BEGIN INSERT INTO SYSTEM_Kontakty_Settings (EDIUseSupplierInternalCode,IDPartner) " & _
                                                "SELECT " & IIf(value = True, 1, 0) & ", " & IDPartner & " END " & _
                                                "   ", Connection)
            cmd.ExecuteNonQuery()
            Close(cmd)
        End Set
    End Property

End Class
End Namespace
