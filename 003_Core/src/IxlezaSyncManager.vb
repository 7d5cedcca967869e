' Pulls catalogue groups, supplier price lists, stock levels, replacements and a five-level e-shop
' folder tree through the connection held in the configuration, and applies them to local data
' through the Import, Partneri and Produkty modules. RunSyncManager runs the enabled sections in a
' fixed order. Each section streams rows from one reader into shared insert batches tagged with
' the import session ID, flushes them every nmBatchSize rows, and then calls the
' differential-database steps that create or update the target records. Progress, protocol lines
' and cancellation all travel through events. The OnProtocolAdd handler copies every protocol line
' into ResultText, which is stored with the session when the run ends. VerifyUser maps the
' configured login to a partner ID, and the primary-supplier section reuses it.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports System.Web
Imports System.Runtime.InteropServices
Imports System.Reflection.Assembly
Imports System.Activator
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.UI.UIPrivate
Imports Core.NETCore.EventsPrivate.Enums

Public Class IxlezaSyncManager


#Region "Events"

    ''' <summary>
    ''' TotalSteps is always passed as 10 and TotalStepsIndex names the current stage (1 to 10).
    ''' StepMax and StepValue describe progress inside that stage, either as a sub-step count or as
    ''' a row count against a row total.
    ''' </summary>
    Public Event OnProgress(ByVal TotalSteps As Integer, ByVal TotalStepsIndex As Integer, ByVal TotalStepsText As String, ByVal StepMax As Integer, ByVal StepValue As Integer, ByVal StepText As String)
    ''' <summary>
    ''' Each protocol line is raised with its own trailing line break. The handler at the end of the
    ''' class accumulates these lines into ResultText and forwards them to AddEvent.
    ''' </summary>
    Public Event OnProtocolAdd(ByVal Text As String)
    Public Event OnStepFinished(ByVal e As Import.ImportResult)
    ''' <summary>
    ''' Raised after every row read and between stages. A handler sets Cancel to True to stop the
    ''' run. The flag is held in a local that is never reset, so one True ends the run at the next
    ''' check.
    ''' </summary>
    Public Event OnCheckCancel(ByRef Cancel As Boolean)
    Public Event OnStart()
    Public Event OnFinish()

#End Region

    'Konfigurace aktulaizace
    Private _Configuration As IxlezaSyncManagerConfiguration
    ''' <summary>
    ''' Holds the concatenation of every protocol line raised on this instance. RunSyncManager never
    ''' clears it, so a second run on the same object appends to the first run's text.
    ''' </summary>
    Private _ResultText As String = ""


    '******************************************************************************************************************
    ' PROPERTIES
    '******************************************************************************************************************
    Public Property Configuration As IxlezaSyncManagerConfiguration
        Get
            Return _Configuration
        End Get
        Set(ByVal value As IxlezaSyncManagerConfiguration)
            _Configuration = value
        End Set
    End Property
    Public Property ResultText As String
        Get
            Return _ResultText
        End Get
        Set(ByVal value As String)
            _ResultText = value
        End Set
    End Property


    ''' <summary>
    ''' The configuration supplies every flag, list and connection the run reads, so it must be
    ''' complete before RunSyncManager or VerifyUser is called.
    ''' </summary>
    Public Sub New(ByVal c As IxlezaSyncManagerConfiguration)
        Configuration = c
    End Sub

    ''' <summary>
    ''' Returns a status code or a partner ID. The codes are -3 for an empty login, -4 for an empty
    ''' password, -1 when no settings row matches, and -2 when the matching row has central sync
    ''' disabled. Otherwise it returns the row's IDPartner. Database errors are rethrown after the
    ''' command is closed.
    ''' </summary>
    Public Function VerifyUser() As Integer
        'Ověření uživatele
        If Configuration.ConnectionSetting.SyncServerLogin.Length = 0 Then
            Return -3
        End If
        ' The login is tested before the password, so a configuration with both empty returns -3,
        ' not -4.
        If Configuration.ConnectionSetting.SyncServerPwd.Length = 0 Then
            Return -4
        End If
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader
        Try
            ' Login and password are bound as parameters and compared for exact equality. Only the
            ' first matching row is read, so duplicate logins resolve to whichever row the server
            ' returns first.
            cmd.CommandText = "SELECT IDPartner ,CentralSyncEnabled FROM SYSTEM_Kontakty_Settings WHERE CentralSyncLogin=@Login AND CentralSyncPwd=@Pwd "
            cmd.Parameters.AddWithValue("@Login", Configuration.ConnectionSetting.SyncServerLogin)
            cmd.Parameters.AddWithValue("@Pwd", Configuration.ConnectionSetting.SyncServerPwd)
            cmd.Connection = Configuration.ConnectionSetting.Connection
            rd = cmd.ExecuteReader()
            If rd.Read Then
                ' A NULL CentralSyncEnabled becomes an empty string, and Val of that is 0, so a
                ' missing flag counts as disabled and returns -2.
                If Val(rd("CentralSyncEnabled") & "") = 0 Then
                    Return -2
                Else
                    ' A NULL IDPartner would likewise yield 0 here, which callers cannot tell
                    ' apart from a real ID of 0.
                    Return Val(rd("IDPartner") & "")
                End If
            Else
                Return -1
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally closes the command on every path, including the early Returns inside the
            ' Try.
            Database.Close(cmd)
        End Try
    End Function

    'Provedení synchronizace
    Public Sub RunSyncManager()
        ' OnStart and CreateSession both run before the Try. If CreateSession throws, the Finally
        ' below never runs and OnFinish is not raised.
        RaiseEvent OnStart()
        Dim isBreak As Boolean = False
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader = Nothing
        Dim res As Import.ImportResult
        ' These locals are reused across all sections. Each row overwrites them, so no value
        ' carries meaning from one section into the next.
        Dim sKod_Zbozi, sTecDoc_Kod, sTecDoc_BrandName, sNazev, sNazev_2, sCarovyKod, sVyrobce As String
        Dim dbNCBezDPH, dbProdejniCenaBezDPH As Double
        Dim dbStavSkladu As Double
        Dim Total As Integer
        Dim Pocet As Integer
        Dim I1, I2, I3, Popis, Sortiment, ProduktSkupina, ProduktPodskupina As String
        Dim Cena As Double
        Dim sKod1, sVyrobce1, sKod2, sVyrobce2 As String
        Dim ID_Tecdoc As Integer
        Dim Pobocka As String

        'Vznik nového importu
        Dim IDImport As Integer = Import.ImportSessions.CreateSession("Centrální aktualizace systému.", "Centrální aktualizace systému ze serveru: " & Configuration.ConnectionSetting.Server, "on-line aktualizace")
        ' Two batches are shared by all sections: Batch for group, price and replacement rows, and
        ' BatchStockState for stock rows. Sections clear them before use so leftovers from a
        ' previous section are dropped.
        Dim Batch As New Import.DifferencialDatabase.InsertBatch
        Dim BatchStockState As New Import.DifferencialDatabase.InsertBatchStockState
        Dim sSQL As String = ""

        ' Exceptions inside this block are only written to the protocol, never rethrown. Every
        ' Exit Sub on cancellation still passes through the Finally, so the reader is closed,
        ' temporary data cleared, the session ended and OnFinish raised in all cases.
        Try

            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & vbNewLine & "Zahájení importu číslo: " & IDImport & vbNewLine)
            RaiseEvent OnProtocolAdd("Typ: Centrální synchronizace" & vbNewLine)
            RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
            RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
            RaiseEvent OnProgress(10, 1, "Spojování k centrální databázi", 0, 0, "Příprava importu")

            cmd.Connection = Configuration.ConnectionSetting.Connection
            ' CommandTimeout is in seconds, so 600000 is roughly a week. This effectively lets the
            ' long reads and count queries run without timing out.
            cmd.CommandTimeout = 600000

            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvořeno spojení k centrální databázi." & vbNewLine)

            ' Group section: imports catalogue group cards and their prices into the differential
            ' database, then builds the sortiment structure, creates and updates cards,
            ' identifiers, reference prices and retail prices, depending on the flags.
            If Configuration.chkSynchronizovatSkupiny Then

                RaiseEvent OnProgress(10, 1, "Import dat z centrální databáze", 0, 0, "Příprava importu")
                ' The query assembled next selects level-1 records of type 1, with their name,
                ' sortiment, group and subgroup names, unit and VAT rate joined in. RC is the
                ' purchase price defaulting to 0. MOC is the counter price from the price row with
                ' level 0 and no area, also defaulting to 0.
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen import dat z centrální databáze." & vbNewLine)

                'Import record
                sSQL = "SELECT " & _
                        "     SKLAD_Produkty.ID," & _
                        "     SKLAD_Produkty.ID_Typ," & _
                        "     isnull(SKLAD_Produkty.Archivace,0) as Archivace ," & _
                        "     SKLAD_Produkty.Kod_Zbozi," & _
                        "     SKLAD_Produkty.TecDoc_Kod ," & _
                        "     SKLAD_Produkty.TecDoc_BrandName ," & _
                        "     SKLAD_Produkty.TecDoc_BrandID ," & _
                        "     SKLAD_Produkty.Kod_OE ," & _
                        "     SKLAD_CIS_Nazvy.Nazev  AS Nazev, " & _
                        "     SKLAD_Produkty.Nazev_2  as Nazev_2 ," & _
                        "     SKLAD_Produkty.Cena_Nakupni as NCGlobal," & _
                        "     SKLAD_CIS_Sortimenty.Nazev AS Sortiment, " & _
                        "     ProduktPodskupiny.Nazev AS ProduktPodskupina , " & _
                        "     ProduktSkupiny.Nazev AS ProduktSkupina," & _
                        "     MJ.Val_1 as MJednotka," & _
                        "     GLOBAL_DPH_Sazby.Nazev as DPHSazba ," & _
                        "     SKLAD_Produkty.CarovyKod ," & _
                        "     SKLAD_Produkty.Popis ," & _
                        "     SKLAD_Produkty.Datum_Vytvoreni," & _
                        "     SKLAD_Produkty.Datum_Aktualizace," & _
                        "     SKLAD_Produkty.IdentifA as I1," & _
                        "     SKLAD_Produkty.IdentifB as I2 ," & _
                        "     SKLAD_Produkty.IdentifC as I3," & _
                        "     isnull(SKLAD_Produkty.Cena_Nakupni,0.00) as RC," & _
                        "     isnull(PultCenik.Cena_Prodejni,0.00) as MOC" & _
                        " FROM  SKLAD_Produkty with (nolock) " & _
                        "     LEFT JOIN " & _
                        "     (SELECT ID,Nazev,ID_Sortiment FROM  SKLAD_CIS_Nazvy with (nolock)) SKLAD_CIS_Nazvy ON SKLAD_Produkty.ID_Nazev=SKLAD_CIS_Nazvy.ID " & _
                        "     LEFT JOIN " & _
                        "     (SELECT ID,Nazev, ID_Skupina FROM SKLAD_CIS_Sortimenty with (nolock)) SKLAD_CIS_Sortimenty ON SKLAD_Produkty.ID_Sortiment = SKLAD_CIS_Sortimenty.ID " & _
                        "     LEFT JOIN " & _
                        "     (SELECT ID,Nazev, ID_Parent  FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID_Level=2) ProduktPodskupiny ON SKLAD_Produkty.ID_Podskupina = ProduktPodskupiny.ID " & _
                        "     LEFT JOIN " & _
                        "     (SELECT ID,Nazev, ID_Parent FROM SKLAD_CIS_Produktoveskupiny with (nolock) WHERE ID_Level=1) ProduktSkupiny ON SKLAD_Produkty.ID_Skupina = ProduktSkupiny.ID " & _
                        "     LEFT JOIN " & _
                        "     a_Ciselnik MJ with (nolock) ON SKLAD_Produkty.ID_MJ_Zakladni = MJ.ID " & _
                        "     LEFT JOIN " & _
                        "     GLOBAL_DPH_Sazby with (nolock) ON SKLAD_Produkty.ID_SazbaDPH = GLOBAL_DPH_Sazby.ID " & _
                        "      LEFT JOIN " & _
                        "      (SELECT Cena_Prodejni, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=0 AND isnull(ID_Area,-1)=-1 ) PultCenik " & _
                        "      ON SKLAD_Produkty.ID=PultCenik.ID_Produkt" & _
                        " WHERE  SKLAD_Produkty.ID_Level=1 AND ID_Typ=" & 1


                ' When brand limiting is on, the base query is wrapped and filtered by OR-ed brand
                ' parameters. For Brands {"A","B"} the filter is " TecDoc_BrandName=@Brand0  OR
                ' TecDoc_BrandName=@Brand1 ". The parameters stay attached to cmd for all later
                ' queries in the run.
                If Configuration.chkOmezitZnacky Then
                    Dim SqlExtract As String = ""
                    Dim CountBrand As Integer = 0
                    For Each Item As String In Configuration.Brands
                        If CountBrand = 0 Then
                            SqlExtract &= " TecDoc_BrandName=@Brand" & CountBrand & " "
                        Else
                            SqlExtract &= " OR TecDoc_BrandName=@Brand" & CountBrand & " "
                        End If
                        cmd.Parameters.AddWithValue("@Brand" & CountBrand, Item)
                        CountBrand += 1
                    Next
                    ' An empty brand list does not lift the filter. The query instead matches only
                    ' rows whose brand is literally 'NOT SELECTED', which normally leaves the
                    ' group import empty.
                    If SqlExtract.Length > 0 Then
                        sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE " & SqlExtract
                    Else
                        sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE TecDoc_BrandName = 'NOT SELECTED' "
                    End If
                End If

                ' Total comes from a count over the same query text, so the progress ratio
                ' Pocet/Total matches the rows the reader returns. A NULL or empty scalar becomes
                ' 0 through Val.
                cmd.CommandText = "SELECT Count(ID) FROM ( " & sSQL & ") DTBL "
                Total = Val(cmd.ExecuteScalar() & "")
                Pocet = 0

                cmd.CommandText = sSQL
                rd = cmd.ExecuteReader()
                While rd.Read
                    ' Every text column below is converted with & "" so NULL becomes an empty
                    ' string. It is then trimmed and stripped of apostrophes before it reaches the
                    ' batch.
                    Pocet += 1

                    'Klíče
                    sKod_Zbozi = Replace(Trim(rd("Kod_Zbozi") & ""), "'", "")
                    sTecDoc_Kod = Replace(Trim(rd("TecDoc_Kod") & ""), "'", "")
                    ID_Tecdoc = Val(rd("TecDoc_BrandID") & "")
                    sTecDoc_BrandName = Replace(Trim(rd("TecDoc_BrandName") & ""), "'", "")
                    'Ostatny
                    sNazev = Replace(Trim(rd("Nazev") & ""), "'", "")
                    sNazev_2 = Replace(Trim(rd("Nazev_2") & ""), "'", "")
                    Sortiment = Replace(Trim(rd("Sortiment") & ""), "'", "")
                    ProduktPodskupina = Replace(Trim(rd("ProduktPodskupina") & ""), "'", "")
                    ProduktSkupina = Replace(Trim(rd("ProduktSkupina") & ""), "'", "")
                    Popis = Replace(Trim(rd("Popis") & ""), "'", "")
                    I1 = Replace(Trim(rd("I1") & ""), "'", "")
                    I2 = Replace(Trim(rd("I2") & ""), "'", "")
                    I3 = Replace(Trim(rd("I3") & ""), "'", "")
                    'ceny
                    dbNCBezDPH = CDbl(rd("RC"))

                    'Slučování identifikátorů
                    If Configuration.chkSkupiny_IdentifikatorySloucit Then
                        ' Merging concatenates all three identifiers into the chosen slot and
                        ' empties the other two. For I1="A", I2="B", I3="C" and number 2, the
                        ' result is I1="", I2="ABC", I3="". Any number other than 1, 2 or 3 leaves
                        ' the identifiers unchanged.
                        Select Case Configuration.nmSkupiny_IdentifikatorySloucitCislo
                            Case 1
                                I1 &= I2 & I3
                                I2 = ""
                                I3 = ""
                            Case 2
                                I2 = I1 & I2 & I3
                                I1 = ""
                                I3 = ""
                            Case 3
                                I3 = I1 & I2 & I3
                                I1 = ""
                                I2 = ""
                        End Select
                    End If

                    ' MOC and RC are read with CDbl directly. The query's isnull guarantees a
                    ' number, so a NULL price arrives as 0.
                    dbProdejniCenaBezDPH = CDbl(rd("MOC"))

                    'Ukládání do diferenční databáze
                    Batch.AddRow_ImportGroups(Configuration.chkTabLock, IDImport, sKod_Zbozi, sTecDoc_Kod, sTecDoc_BrandName, sNazev, Sortiment, ProduktPodskupina, ProduktSkupina, sNazev_2, Popis, ID_Tecdoc, dbProdejniCenaBezDPH, "", False, "", "", "", 0, I1, I2, I3, dbNCBezDPH)

                    ' The batch is written every nmBatchSize rows, and progress is reported only
                    ' at these flushes. With nmBatchSize 500 and 1200 rows, saves happen at 500
                    ' and 1000, and the last 200 rows are saved after the loop.
                    If Batch.BatchSize >= Configuration.nmBatchSize Then
                        Batch.SaveBatch(True)
                        RaiseEvent OnProgress(10, 1, "Import dat z centrální databáze", Total, Pocet, "Import diferenční databáze...(hotovo: " & Pocet & " z: " & Total & ")")
                    End If

                    ' On cancellation, cmd.Cancel is issued while the reader is still open. The
                    ' Finally then closes the reader without having to read the remaining rows
                    ' first.
                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        'Ošetření ukončení procesu čtecího enginu
                        cmd.Cancel()
                        Exit Sub
                    End If
                End While
                ' The reader must be closed before cmd runs another ExecuteScalar or
                ' ExecuteReader, because SqlClient refuses a new execution while a reader on the
                ' command is still open.
                rd.Close()

                ' Flushes the partial batch left over from the last incomplete group of
                ' nmBatchSize rows.
                If Batch.BatchSize > 0 Then Batch.SaveBatch(True)

                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Dokončen import dat z centrální databáze." & vbNewLine)

                ' From here until the next reader is opened, there is no active reader. The later
                ' stage checks therefore just exit without calling cmd.Cancel.
                RaiseEvent OnCheckCancel(isBreak)
                If isBreak Then
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                    RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                    'Ošetření ukončení procesu čtecího enginu
                    cmd.Cancel()
                    Exit Sub
                End If

                RaiseEvent OnProgress(10, 2, "Vytváření diferenční databáze", 2, 1, "Vytváření diferenční databáze")
                ' Builds the differential data for this session from the rows just saved. All the
                ' group steps that follow read from it by IDImport.
                Import.DifferencialDatabase.CreateDifferentialDatabase(IDImport)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Diferenční databáze vytvořena." & vbNewLine)
                RaiseEvent OnProgress(10, 2, "Vytváření diferenční databáze", 2, 2, "Vytváření diferenční databáze")

                RaiseEvent OnCheckCancel(isBreak)
                If isBreak Then
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                    RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                    Exit Sub
                End If

                RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 1, "Vytváření Struktury sortimentů (pro všechny karty).")
                ' When updating is enabled, the structure is built for all imported cards (second
                ' argument False). Otherwise it is built only for new cards (True), as the
                ' protocol line states.
                If Configuration.chkSkupiny_Aktualizovat Then

                    RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 2, "Vytváření Struktury sortimentů (pro všechny karty)")
                    res = Import.Struktura.CreateStructureByImportDifferentialDatabase(IDImport, False)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvoření struktury skladu (všechny importované karty): " & IIf(res.OK, "...OK ", "Chyba: " & res.ErrText) & vbNewLine)

                Else

                    RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 2, "Vytváření Struktury sortimentů (pro nové karty)")
                    res = Import.Struktura.CreateStructureByImportDifferentialDatabase(IDImport, True)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvoření struktury skladu (jen nové karty): " & IIf(res.OK, "...OK ", "Chyba: " & res.ErrText) & vbNewLine)

                End If

                RaiseEvent OnCheckCancel(isBreak)
                If isBreak Then
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                    RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                    Exit Sub
                End If

                ' Card creation runs before the update so that newly created cards are also
                ' covered by the update step and by the differential rebuild below.
                If Configuration.chkSkupiny_Vytvorit Then

                    RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 3, "Vytváření nových karet skupin")
                    res = Import.Skupiny.CreateByImportDifferentialDatabase(IDImport, True)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvoření karet skupin : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)
                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If

                End If

                RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 4, "Aktualizace karet skupin")

                If Configuration.chkSkupiny_Aktualizovat Then

                    res = Import.Skupiny.UpdateByImportDifferentialDatabase(IDImport, True, True, True, True)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace karet skupin : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)
                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If

                End If

                ' After cards were created or updated, the differential database is rebuilt so
                ' that the identifier, price and placement steps see the resulting state.
                If Configuration.chkSkupiny_Aktualizovat Or Configuration.chkSkupiny_Vytvorit Then

                    RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 5, "Aktualizace diferenční databáze")
                    Import.DifferencialDatabase.CreateDifferentialDatabase(IDImport)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Diferenční databáze aktualizována." & vbNewLine)

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If

                End If

                RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 6, "Aktualizace zařazení karet skupin ve struktuře")

                ' Reassigns name placement of group cards in the structure. It only runs when
                ' cards may have changed, and its outcome is logged as OK without a result check.
                If Configuration.chkSkupiny_Vytvorit Or Configuration.chkSkupiny_Aktualizovat Then
                    Produkty.Skupina.AktulizovatPrirazeniNazvu()
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace zařazení karet skupin ve struktuře : ...OK " & vbNewLine)

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If
                End If

                RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 7, "Aktualizace identifikátorů")

                If Configuration.chkSkupiny_Identifikatory Then

                    'Aktualizace Identifikátorů
                    res = Import.Skupiny.UpdateIndetifikatorByImportDifferentialDatabase(IDImport, IIf(Configuration.chkSkupiny_IdentifikatorySloucit = False, -1, Configuration.nmSkupiny_IdentifikatorySloucitCislo))
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace identifikátorů : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If

                End If

                ' This progress call reuses sub-step 7 of 7, so the bar shows complete for both
                ' the identifier and reference-price steps.
                RaiseEvent OnProgress(10, 3, "Import karet skupin (katalogové karty)", 7, 7, "Aktualizace referenčních cen")

                If Configuration.SyncRefferencePrice Then
                    res = Import.Skupiny.UpdateReferencePriceByImportDifferentialDatabase(IDImport)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace referenčních cen : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If

                End If

                'Aktualizace ceny
                RaiseEvent OnProgress(10, 4, "Aktualizace maloobchodních cen (MOC)", 2, 1, "Aktualizace maloobchodních cen pomocí diferenční databáze")

                ' Retail prices are created from the differential data. The PrepsatZamcene flag is
                ' passed to both this call and the price recalculation below.
                If Configuration.chkSkupiny_MOC Then
                    res = Import.MOCSkupiny.CreateByImportDifferentialDatabase(IDImport, Configuration.chkSkupiny_PrepsatZamcene, -1)
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvoření MOC: " & IIf(res.OK, "...OK ", "Chyba: " & res.ErrText) & vbNewLine)

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        Exit Sub
                    End If

                    RaiseEvent OnProgress(10, 4, "Aktualizace maloobchodních cen (MOC) dokončena", 2, 2, "Aktualizace maloobchodních cen pomocí diferenční databáze")

                    ' The sale-price recalculation runs only when MOC update is on, because it is
                    ' nested inside that branch.
                    If Configuration.chkSkupiny_PrepocetPC Then
                        RaiseEvent OnProgress(10, 4, "Aktualizace maloobchodních cen (MOC)", 2, 2, "Přepočet prodejních cen")
                        NETCore.Ceny.Prodejni.Produktove.NavrhnoutProdejniCenikSkupin(-1, IDImport, Configuration.chkSkupiny_PrepsatZamcene)
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přepočet prodejních cen: " & IIf(res.OK, "...OK ", "Chyba: " & res.ErrText) & vbNewLine)
                    End If

                End If

                'smazání dočasných dat
                RaiseEvent OnProgress(10, 4, "Import karet skupin", 6, 6, "Odstranění dočasných dat z diferenční databáze")
                ' Temporary differential rows of the group section are removed here. The supplier
                ' sections reuse the same IDImport and fill it again.
                Import.DifferencialDatabase.ClearDifferentialDatabase(IDImport)
                RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)

            End If

            ' Supplier section: for each selected supplier in the configuration it imports the
            ' price list and/or cross reference, and then optionally the stock levels.
            If Configuration.chkSynchronizovatDodavatele Then
                Dim Nr As Integer = 0
                'Import ceníků a stavů skladů dodavatelů
                For Each S As IxlezaSyncManagerConfiguration.SupplierConfig In Configuration.Suppliers
                    ' Nr counts every supplier in the list, including unselected ones, so the
                    ' "Nr/Count" shown in progress is the position in the full list.
                    Nr += 1
                    If S.Selected Then

                        Dim SupplierTitle As String = Partneri.Partner.Nazev(S.IDOnLocal)
                        ' The purchase-price markup in percent is read once per supplier from its
                        ' local record and applied to every price row below.
                        Dim Discount As Double = Partneri.Dodavatel.Dodavatel.NavyseniNakupniCenyProcenta(S.IDOnLocal)

                        If Configuration.chkDodavatele_Cenik = True Or Configuration.chkDodavatele_Prevodnik = True Then

                            RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", Configuration.Suppliers.Count, Nr, "Import dat dodavatele")
                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen import dat pro dodavatele: " & SupplierTitle & vbNewLine)

                            ' The union of codes from the supplier's price list and cross table,
                            ' both filtered by its central ID, gives one row per code and brand. A
                            ' code that appears only in the cross table gets Cena 0 through
                            ' isnull. Skupina and Vyrobce come from the product linked through
                            ' cross rows with ID_Produkt above 0, and are empty when no link
                            ' exists.
                            sSQL = "SELECT " & _
                                   "     Vse.Cizi_Kod," & _
                                   "     Vse.Znacka," & _
                                   "     SYSTEM_Kontakty_Cross.BarCode ," & _
                                   "     SYSTEM_Kontakty_Cross.Cizi_Nazev," & _
                                   "     isnull(SYSTEM_Kontakty_Cenik.Cena,0.00) as Cena ," & _
                                   "     SKLAD_Produkty.Kod_Zbozi  as Skupina ," & _
                                   "     SKLAD_Produkty.TecDoc_BrandName as Vyrobce " & _
                                   " FROM " & _
                                   "         (SELECT Cizi_Kod, Znacka FROM SYSTEM_Kontakty_Cenik with (nolock) WHERE ID_Kontakt=" & S.IDOnCentral & _
                                   " UNION SELECT Cizi_Kod, Znacka FROM SYSTEM_Kontakty_Cross with (nolock) WHERE ID_Kontakt=" & S.IDOnCentral & ") Vse" & _
                                   "         LEFT JOIN" & _
                                   "         (SELECT * from SYSTEM_Kontakty_Cenik with (nolock) WHERE ID_Kontakt=" & S.IDOnCentral & ") SYSTEM_Kontakty_Cenik ON SYSTEM_Kontakty_Cenik.Cizi_Kod=Vse.Cizi_Kod AND SYSTEM_Kontakty_Cenik.Znacka=Vse.Znacka" & _
                                   "         LEFT JOIN" & _
                                   "         (SELECT * from SYSTEM_Kontakty_Cross with (nolock) WHERE ID_Kontakt=" & S.IDOnCentral & " AND ID_Produkt>0) SYSTEM_Kontakty_Cross  ON SYSTEM_Kontakty_Cross.Cizi_Kod=Vse.Cizi_Kod AND SYSTEM_Kontakty_Cross.Znacka=Vse.Znacka" & _
                                   "         LEFT JOIN" & _
                                   "         SKLAD_Produkty with (nolock) ON SKLAD_Produkty.ID = SYSTEM_Kontakty_Cross.ID_Produkt "

                            ' Cleared per supplier so rows of the previous supplier cannot be
                            ' saved again under this one.
                            Batch.ClearBatch()
                            cmd.CommandText = "SELECT Count(*) FROM ( " & sSQL & ") DTBL "
                            Total = Val(cmd.ExecuteScalar() & "")
                            Pocet = 0
                            cmd.CommandText = sSQL
                            rd = cmd.ExecuteReader()

                            While rd.Read

                                Pocet += 1
                                sTecDoc_Kod = Replace(Trim(rd("Skupina") & ""), "'", "")
                                sTecDoc_BrandName = Replace(Trim(rd("Vyrobce") & ""), "'", "")

                                sKod_Zbozi = Replace(Trim(rd("Cizi_Kod") & ""), "'", "")
                                sVyrobce = Replace(Trim(rd("Znacka") & ""), "'", "")
                                sNazev = Replace(Trim(rd("Cizi_Nazev") & ""), "'", "")
                                sCarovyKod = Replace(Trim(rd("BarCode") & ""), "'", "")

                                Cena = CDbl(rd("Cena"))
                                ' Markup example: Cena 100 with Discount 10 gives 100 × 1.10 =
                                ' 110. A negative Discount lowers the price.
                                Cena = Cena * (1 + Discount / 100)

                                ' Compared with the group import call, the linked group code and
                                ' brand fill the leading key slots, while the supplier's own code,
                                ' brand, name and barcode go in the later slots with the True
                                ' flag. ID_Tecdoc is passed as -1.
                                Batch.AddRow_ImportGroups(Configuration.chkTabLock, IDImport, sTecDoc_Kod, "", sTecDoc_BrandName, "", "", "", "", "", "", -1, Cena, sKod_Zbozi, True, sVyrobce, sNazev, sCarovyKod, 1, "", "", "", 0)


                                If Batch.BatchSize >= Configuration.nmBatchSize Then

                                    Batch.SaveBatch(True)
                                    RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", Total, Pocet, "Import dat dodavatele...(hotovo: " & Pocet & " z: " & Total & ")")

                                End If

                                RaiseEvent OnCheckCancel(isBreak)
                                If isBreak Then
                                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                                    RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                                    'Ošetření ukončení procesu čtecího enginu
                                    cmd.Cancel()
                                    Exit Sub
                                End If

                            End While

                            ' The reader is closed before the remaining rows are flushed and
                            ' before the differential steps run on the same data.
                            rd.Close()
                            If Batch.BatchSize > 0 Then Batch.SaveBatch(True)

                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Dokončen import dat pro dodavatele: " & SupplierTitle & vbNewLine)

                            'Převodník dodavatele
                            If Configuration.chkDodavatele_Prevodnik Then
                                ' The cross-reference path rebuilds the differential data for the
                                ' session, then creates and updates the supplier's mapping under
                                ' its local ID.
                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 1, "Vytváření diferenční databáze")
                                Import.DifferencialDatabase.CreateDifferentialDatabase(IDImport)
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Diferenční databáze vytvořena." & vbNewLine)

                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 2, "Vytváření převodníku dodavatele")
                                'rozdíl proti LocalSync zde bude doplňován převodník dostupné agendy, nikoliv společný sortiment a proto se doplňuje vždy ke statickému KeySupplier.
                                res = Import.Minicross.CreateByImportDifferentialDatabase(IDImport, S.IDOnLocal, True)
                                ' Creation precedes the update, so mappings added in this pass are
                                ' also updated in the same run.
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Doplnění převodníku dodavatele : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 3, "Aktualizace převodníku dodavatele")
                                res = Import.Minicross.UpdateByImportDifferentialDatabase(IDImport, S.IDOnLocal, True)
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace převodníku dodavatele : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                            End If


                            If Configuration.chkDodavatele_Cenik Then
                                'Smazání původního ceníku
                                If Configuration.SupplierPriceListDelete Then
                                    RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 4, "Odstranění původního ceníku dodavatele")
                                    ' Optional full removal of the supplier's local price list
                                    ' before it is rebuilt from the differential data.
                                    Partneri.Dodavatel.Cenik.Clear(S.IDOnLocal)
                                End If

                                'Vytvoření ceníku dodavatele
                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 4, "Vytváření ceníku dodavatele")
                                ' The differential data is rebuilt through the supplier's mapping
                                ' before the price list is created. This requires the
                                ' cross-reference steps above to have run in this or an earlier
                                ' sync.
                                Import.DifferencialDatabase.CreateDifferentialDatabaseByMinicross(IDImport, S.IDOnLocal)
                                res = Import.CenikDodavatele.CreateByImportDifferentialDatabase(IDImport, S.IDOnLocal)
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Doplnění ceníku dodavatele (minicross) : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 5, "Aktualizace ceníku dodavatele")

                                res = Import.CenikDodavatele.UpdateByImportDifferentialDatabase(IDImport, S.IDOnLocal)
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace ceníku dodavatele (minicross) : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 6, "Vytvoření chybějících karet produktů")
                                ' Creates local product cards missing for mapped items. Its result
                                ' is not captured, so the protocol always reports OK.
                                Import.Produkty.CreateByImportDifferentialDatabase(IDImport, S.IDOnLocal, False)
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvoření chybějících karet produktů : OK" & vbNewLine)

                                'přepočet nákupní ceny ceníku dodavatele dle kurzu[zahraniční ceník]
                                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", 8, 7, "Aktualizace pevných nákupních cen")
                                ' The mapping-based rebuild is repeated after product cards were
                                ' created, so the recalculation can reach the new products.
                                Import.DifferencialDatabase.CreateDifferentialDatabaseByMinicross(IDImport, S.IDOnLocal)
                                ' The exchange rate of the supplier's price-list currency is
                                ' looked up, and its KurzZaklad drives the recalculation of fixed
                                ' purchase prices.
                                Dim PricelistCurrency = WorldRegions.ExchangeRates.GetExchnageRate(Partneri.Partner.IDCurrencyPriceList(S.IDOnLocal))
                                Partneri.Dodavatel.Cenik.PrepocetProduktu(S.IDOnLocal, PricelistCurrency.KurzZaklad, True, False)
                                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace pevných nákupních cen (Kurz:" & PricelistCurrency.KurzZaklad & ") : OK " & vbNewLine)

                            End If

                            RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele", 8, 8, "Odstranění dočasných dat z diferenční databáze")
                            ' Runs whenever the price list or cross reference branch ran, so each
                            ' supplier starts with empty temporary data for the session.
                            Import.DifferencialDatabase.ClearDifferentialDatabase(IDImport)

                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Odstranění dočasných dat z diferenční databáze : " & IIf(res.OK, "...OK", "Chyba: " & res.ErrText) & vbNewLine)
                        End If

                        ' Stock import for the supplier. Existing stock rows are deleted first, so
                        ' after this step the supplier's stock matches only what the central query
                        ' returns.
                        If Configuration.chkDodavatele_Dostupnost Then

                            RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", Configuration.Suppliers.Count, Nr, "Import stavů skladů")
                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Odstranění původních stavů skladů zahájeno" & vbNewLine)
                            Partneri.Dodavatel.StavySkladu.ClearItems(S.IDOnLocal)
                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Odstranění původních stavů skladů dokončeno" & vbNewLine)
                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen import stavů skladů" & vbNewLine)


                            ' Only rows with a positive quantity are selected, so zero or negative
                            ' stock never reaches the local table.
                            sSQL = "SELECT " & _
                                       "     Kod_Zbozi as Cizi_Kod," & _
                                       "     Znacka," & _
                                       "     Pobocka," & _
                                       "     isnull(MJ_Skladem,0.00) as MJ_Skladem " & _
                                       "  FROM         SYSTEM_Kontakty_Dodavatele_StavSkladu with (nolock) " & _
                                       "   WHERE		ID_Partner=" & S.IDOnCentral & " AND MJ_Skladem>0 "

                            ' The stock batch is cleared per supplier, like the price batch above.
                            BatchStockState.ClearBatch()
                            cmd.CommandText = "SELECT Count(*) FROM ( " & sSQL & ") DTBL "
                            Total = Val(cmd.ExecuteScalar() & "")
                            Pocet = 0
                            cmd.CommandText = sSQL
                            rd = cmd.ExecuteReader()
                            While rd.Read

                                Pocet += 1

                                sTecDoc_Kod = Replace(Trim(rd("Cizi_Kod") & ""), "'", "")
                                sTecDoc_BrandName = Replace(Trim(rd("Znacka") & ""), "'", "")
                                Pobocka = Replace(Trim(rd("Pobocka") & ""), "'", "")
                                dbStavSkladu = CDbl(rd("MJ_Skladem"))

                                ' Stock rows are keyed by the supplier's local ID, code, brand and
                                ' branch, not by the session ID.
                                BatchStockState.AddRow(Configuration.chkTabLock, S.IDOnLocal, sTecDoc_Kod, sTecDoc_BrandName, Pobocka, dbStavSkladu)

                                If BatchStockState.BatchSize >= Configuration.nmBatchSize Then
                                    BatchStockState.SaveBatch(True)
                                    RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " (" & Nr & "/" & Configuration.Suppliers.Count & ")", Total, Pocet, "Import stavů skladů...(hotovo: " & Pocet & " z: " & Total & ")")
                                End If

                                RaiseEvent OnCheckCancel(isBreak)
                                If isBreak Then
                                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                                    RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                                    'Ošetření ukončení procesu čtecího enginu
                                    cmd.Cancel()
                                    Exit Sub
                                End If

                            End While

                            rd.Close()
                            If BatchStockState.BatchSize > 0 Then BatchStockState.SaveBatch(True)

                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Propojení stavů skladů pomocí převodníku" & vbNewLine)
                            ' After loading, the stock rows are linked to local product IDs
                            ' through the supplier's mapping. Rows without a mapping stay
                            ' unlinked.
                            Partneri.Dodavatel.StavySkladu.UpdateItems_ProduktIDs(S.IDOnLocal)
                            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Dokončen import stavů skladů: " & SupplierTitle & vbNewLine)
                        End If
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                    End If

                Next

            End If

            'PRIMÁRNÍ DODAVATEL
            If Configuration.PrimarySupplierSync Then
                ' Primary-supplier section: stock and purchase prices come from warehouses and
                ' suppliers that the customer found by VerifyUser is allowed to see, and they are
                ' loaded under the configured primary supplier ID.
                Dim SupplierTitle As String = Partneri.Partner.Nazev(Configuration.PrimarySupplierID)
                ' The result is embedded in the SQL unchecked. A negative status code from
                ' VerifyUser simply becomes the ID_Customer value in both subqueries.
                Dim IDContact As Integer = VerifyUser()

                RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen import dat primárního dodavatele: " & SupplierTitle & vbNewLine)

                RaiseEvent OnProgress(10, 6, "Aktualizace primárního dodavatele: " & SupplierTitle & "", 2, 1, "Import stavů skladů")
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Odstranění původních stavů skladů zahájeno" & vbNewLine)
                ' Previous stock rows of the primary supplier are cleared before reloading, as in
                ' the supplier section.
                Partneri.Dodavatel.StavySkladu.ClearItems(Configuration.PrimarySupplierID)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Odstranění původních stavů skladů dokončeno" & vbNewLine)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen import stavů skladů" & vbNewLine)

                ' The first part sums FIFO quantities of warehouses allowed with type 2, grouped
                ' per group code, brand, branch label ("Number-Name") and purchase price. The
                ' second part adds stock of suppliers allowed with type 1, with the branch
                ' prefixed by the supplier's abbreviation. UNION drops identical rows, and rows
                ' without a matching group are excluded in the second part.
                sSQL = "SELECT	Kod_Zbozi as Cislo ,Vyrobce ,sum(Skladem) as Skladem, Pobocka,Cena " & _
                    " FROM		( SELECT	Skupiny.Kod_Zbozi , " & _
                    "				Skupiny.TecDoc_BrandName as Vyrobce, " & _
                    "				isnull(SKLAD_Karty.MJ_FIFO,0.00) as Skladem , " & _
                    "				isnull(PROVOZOVNY_CIS_Sklady.Number,'') + '-' + isnull(PROVOZOVNY_CIS_Sklady.Name,'') as Pobocka, " & _
                    "				isnull(Skupiny.Cena_Nakupni, 0.00) as Cena" & _
                    "	FROM		(SELECT ID_Supplier FROM SYSTEM_Kontakty_AllowSupplier WHERE ID_Customer=" & IDContact & " AND isnull(ID_Typ,0)=2) pSklady " & _
                    "				Left Join " & _
                    "				SKLAD_Karty with (nolock) ON SKLAD_Karty.ID_Sklad=pSklady.ID_Supplier  " & _
                    "				Left Join " & _
                    "				SKLAD_Produkty Produkty with (nolock) ON Produkty.ID=SKLAD_Karty.ID_Produkt  " & _
                    "				Left Join " & _
                    "				SKLAD_Produkty Skupiny with (nolock) ON Skupiny.ID=Produkty.ID_Parent  " & _
                    "				LEFT JOIN " & _
                    "				PROVOZOVNY_CIS_Sklady ON PROVOZOVNY_CIS_Sklady.ID= SKLAD_Karty.ID_Sklad  " & _
                    "				) DTBL GROUP BY	Kod_Zbozi,Vyrobce ,Pobocka,Cena " & _
                    "				UNION SELECT	Skupiny.Kod_Zbozi as Cislo , " & _
                    "				Skupiny.TecDoc_BrandName as Vyrobce, " & _
                    "				isnull(Stavy.MJ_Skladem,0.00) as Skladem, " & _
                    "				isnull(Dodavatel.JeDodavatel_Zkratka,'') + isnull(Stavy.Pobocka,'') as  Pobocka, " & _
                    "				isnull(Skupiny.Cena_Nakupni, 0.00) as Cena" & _
                    "	FROM		(SELECT ID_Supplier FROM SYSTEM_Kontakty_AllowSupplier WHERE ID_Customer=" & IDContact & " AND isnull(ID_Typ,0)=1) pDodavatele " & _
                    "				Left Join " & _
                    "				SYSTEM_Kontakty_Dodavatele_StavSkladu Stavy with (nolock) ON Stavy.ID_Partner = pDodavatele.ID_Supplier  " & _
                    "				Left Join " & _
                    "				SYSTEM_Kontakty Dodavatel with (nolock) ON Dodavatel.ID=pDodavatele.ID_Supplier  " & _
                    "				Left Join " & _
                    "				SKLAD_Produkty Skupiny with (nolock) ON Skupiny.ID=Stavy.ID_Skupina  " & _
                    "	WHERE	Skupiny.ID is not null "

                ' Both batches are cleared because this section fills both at once.
                BatchStockState.ClearBatch()
                Batch.ClearBatch()

                cmd.CommandText = "SELECT Count(*) FROM ( " & sSQL & ") DTBL "
                Total = Val(cmd.ExecuteScalar() & "")
                Pocet = 0
                cmd.CommandText = sSQL
                rd = cmd.ExecuteReader()

                While rd.Read

                    Pocet += 1
                    sTecDoc_Kod = Replace(Trim(rd("Cislo") & ""), "'", "")
                    sTecDoc_BrandName = Replace(Trim(rd("Vyrobce") & ""), "'", "")
                    Pobocka = Replace(Trim(rd("Pobocka") & ""), "'", "")
                    dbStavSkladu = CDbl(rd("Skladem"))
                    ' Markup example: Cena 200 with PrimarySupplierPercentAdd 5 gives 200 × 1.05 =
                    ' 210.
                    Dim dbNakupni = CDbl(rd("Cena") * (1 + Configuration.PrimarySupplierPercentAdd / 100))

                    ' Only positive quantities become stock rows, but every row, including zero
                    ' stock, is added to the price batch below.
                    If dbStavSkladu > 0 Then
                        BatchStockState.AddRow(Configuration.chkTabLock, Configuration.PrimarySupplierID, sTecDoc_Kod, sTecDoc_BrandName, Pobocka, dbStavSkladu)
                    End If

                    ' The group code and brand fill both the key slots and the supplier code
                    ' slots, so the mapping created later links each code to itself.
                    Batch.AddRow_ImportGroups(Configuration.chkTabLock, IDImport, sTecDoc_Kod, "", sTecDoc_BrandName, "", "", "", "", "", "", -1, dbNakupni, sTecDoc_Kod, False, sTecDoc_BrandName, "", "", 1, "", "", "", 0)
                    ' Flushing is driven by Batch alone. BatchStockState never holds more rows
                    ' than Batch here, because each row adds to Batch and at most once to
                    ' BatchStockState.
                    If Batch.BatchSize >= Configuration.nmBatchSize Then
                        BatchStockState.SaveBatch(True)
                        Batch.SaveBatch(True)
                        RaiseEvent OnProgress(10, 6, "Aktualizace dat primárního dodavatele:" & SupplierTitle & "", Total, Pocet, "Import stavů skladů...(hotovo: " & Pocet & " z: " & Total & ")")
                    End If

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        'Ošetření ukončení procesu čtecího enginu
                        cmd.Cancel()
                        Exit Sub
                    End If
                End While
                rd.Close()

                ' The single-line If makes both saves conditional. Since every stock row is paired
                ' with a price row, an empty Batch also means an empty stock batch.
                If Batch.BatchSize > 0 Then BatchStockState.SaveBatch(True) : Batch.SaveBatch(True)

                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " ", 8, 1, "Vytváření diferenční databáze")
                ' This overload takes the primary supplier ID, unlike the group and supplier
                ' sections, which call it with the session alone.
                Import.DifferencialDatabase.CreateDifferentialDatabase(IDImport, Configuration.PrimarySupplierID)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Diferenční databáze vytvořena." & vbNewLine)

                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " ", 8, 2, "Vytváření převodníku primárního dodavatele")
                'rozdíl proti LocalSync zde bude doplňován převodník dostupné agendy, nikoliv společný sortiment a proto se doplňuje vždy ke statickému KeySupplier.
                res = Import.Minicross.CreateByImportDifferentialDatabase(IDImport, Configuration.PrimarySupplierID, True)
                ' The mapping is created and then updated before product cards are created, so the
                ' following steps can resolve codes through it.
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Doplnění převodníku dodavatele : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " ", 8, 3, "Aktualizace převodníku primárního dodavatele")
                res = Import.Minicross.UpdateByImportDifferentialDatabase(IDImport, Configuration.PrimarySupplierID, True)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace převodníku primárního dodavatele : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & "", 8, 6, "Vytvoření chybějících karet produktů")
                ' Missing product cards are created, then the differential data is rebuilt so the
                ' price-list steps see the new cards.
                Import.Produkty.CreateByImportDifferentialDatabase(IDImport, Configuration.PrimarySupplierID, False)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Vytvoření chybějících karet produktů : OK" & vbNewLine)

                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " ", 8, 7, "Aktualizace diferenční databáze")
                Import.DifferencialDatabase.CreateDifferentialDatabase(IDImport, Configuration.PrimarySupplierID)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace diferenční databáze" & vbNewLine)


                res = Import.CenikDodavatele.CreateByImportDifferentialDatabase(IDImport, Configuration.PrimarySupplierID)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Doplnění ceníku dodavatele (minicross) : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                RaiseEvent OnProgress(10, 5, "Aktualizace dat dodavatele:" & SupplierTitle & " ", 8, 8, "Aktualizace ceníku dodavatele")
                res = Import.CenikDodavatele.UpdateByImportDifferentialDatabase(IDImport, Configuration.PrimarySupplierID)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace ceníku dodavatele (minicross) : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)

                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Propojení stavů skladů pomocí převodníku (ID dodavatele:" & Configuration.PrimarySupplierID & ")" & vbNewLine)
                ' Stock rows loaded above are linked to local products only now, after the mapping
                ' and product cards exist.
                Partneri.Dodavatel.StavySkladu.UpdateItems_ProduktIDs(Configuration.PrimarySupplierID)

                Dim PricelistCurrency = WorldRegions.ExchangeRates.GetExchnageRate(Partneri.Partner.IDCurrencyPriceList(Configuration.PrimarySupplierID))
                ' Fixed purchase prices are recalculated by the price-list currency rate, as in
                ' the supplier section.
                Partneri.Dodavatel.Cenik.PrepocetProduktu(Configuration.PrimarySupplierID, PricelistCurrency.KurzZaklad, True, False)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktualizace pevných nákupních cen (Kurz:" & PricelistCurrency.KurzZaklad & ") : OK " & vbNewLine)


                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Dokončen import dat primárního dodavatele: " & SupplierTitle & vbNewLine)
                RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)

            End If

            'IMPORT NÁHRAD
            If Configuration.SyncReplacing Then

                RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                RaiseEvent OnProgress(10, 7, "Aktualizace náhrad (záměn)", 2, 1, "Import náhrad")

                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen import náhrad (záměn)" & vbNewLine)

                ' Reads every replacement pair with the code and brand of both products. Pairs
                ' whose product is missing produce empty strings after the & "" conversion below.
                sSQL = "SELECT " & _
                       " 	Skupiny1.Kod_Zbozi as Kod1," & _
                       "			Skupiny1.TecDoc_BrandName as Vyrobce1," & _
                       "			Skupiny2.Kod_Zbozi as Kod2," & _
                       "			Skupiny2.TecDoc_BrandName as Vyrobce2 " & _
                       " FROM		SKLAD_Produkty_Nahrady with (nolock) " & _
                       "			Left Join " & _
                       "			SKLAD_Produkty Skupiny1 with (nolock) ON Skupiny1.ID= SKLAD_Produkty_Nahrady.ID_Produkt " & _
                       "			Left Join " & _
                       "			SKLAD_Produkty Skupiny2 with (nolock) ON Skupiny2.ID= SKLAD_Produkty_Nahrady.ID_Nahrada  "

                ' The brand filter keeps a pair if either side's brand is in the list. With an
                ' empty list, SqlExtract stays empty and no filter is applied, unlike the group
                ' section.
                If Configuration.chkOmezitZnacky Then
                    Dim SqlExtract As String = ""
                    Dim CountBrand As Integer = 0
                    For Each Item As String In Configuration.Brands
                        If CountBrand = 0 Then
                            SqlExtract &= " Vyrobce1=@ReplaceBrand" & CountBrand & " OR Vyrobce2=@ReplaceBrand" & CountBrand & " "
                        Else
                            SqlExtract &= " OR Vyrobce1=@ReplaceBrand" & CountBrand & " OR Vyrobce2=@ReplaceBrand" & CountBrand & " "
                        End If
                        ' These parameter names differ from the @Brand ones added earlier to the
                        ' same cmd, so both sets can coexist on the command.
                        cmd.Parameters.AddWithValue("@ReplaceBrand" & CountBrand, Item)
                        CountBrand += 1
                    Next
                    If SqlExtract.Length > 0 Then sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE " & SqlExtract
                End If


                BatchStockState.ClearBatch()
                Batch.ClearBatch()
                cmd.CommandText = "SELECT Count(*) FROM ( " & sSQL & ") DTBL "
                Total = Val(cmd.ExecuteScalar() & "")
                Pocet = 0
                cmd.CommandText = sSQL
                rd = cmd.ExecuteReader()
                ' Each pair is saved through the replacement batch call, with the same flush size
                ' and cancel check as the other readers.
                While rd.Read

                    Pocet += 1
                    sKod1 = Replace(Trim(rd("Kod1") & ""), "'", "")
                    sVyrobce1 = Replace(Trim(rd("Vyrobce1") & ""), "'", "")
                    sKod2 = Replace(Trim(rd("Kod2") & ""), "'", "")
                    sVyrobce2 = Replace(Trim(rd("Vyrobce2") & ""), "'", "")

                    'Konverze jsou vždy k dispozici...zůstává neobsazená
                    Batch.AddRow_ImportReplacing(Configuration.chkTabLock, IDImport, sKod1, sKod2, sVyrobce1, sVyrobce2, "")

                    If Batch.BatchSize >= Configuration.nmBatchSize Then
                        Batch.SaveBatch(True)
                        RaiseEvent OnProgress(10, 7, "Aktualizace náhrad (záměn)", Total, Pocet, "Import záměn...(hotovo: " & Pocet & " z: " & Total & ")")
                    End If

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        'Ošetření ukončení procesu čtecího enginu
                        cmd.Cancel()
                        Exit Sub
                    End If
                End While
                rd.Close()

                If Batch.BatchSize > 0 Then Batch.SaveBatch(True)

                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Doplnění náhrad (záměn) zahájeno " & vbNewLine)
                ' Replacements are created from the differential data once all pairs are saved.
                ' The False flag is passed unchanged.
                res = Import.Zameny.CreateByImportDifferentialDatabase(IDImport, False)
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Doplnění náhrad (záměn) : " & IIf(res.OK, "...OK (" & res.RowsAffected & " záznamů)", "Chyba: " & res.ErrText) & vbNewLine)
                RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)

            End If

            'IMPORT UNIVERZÁLNÍCH DÍLŮ
            If Configuration.chkSkupiny_UniDily Then
                ' Universal-parts section: copies each level-1 group's e-shop description and up
                ' to five levels of e-shop folders, with their sort indexes and group links.
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájen Import univerzálních dílů" & vbNewLine)

                If Configuration.chkSkupiny_UniDily_Nahradit Then
                    ' Optional replacement: both the folder table and the link table are emptied
                    ' on Database.Connection before the rows are read and rebuilt.
                    ClearEshopStructure()
                    RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Aktuální struktura univerzálních dílů odstraněna" & vbNewLine)
                End If

                ' Each folder level is joined on its parent and on a link to the same product, so
                ' Skupina2 is filled only when a child of Skupina1 is also linked to this product.
                ' Rows need a linked root folder (ID_Parent -1) whose name is not '<není>'.
                sSQL = "SELECT	" &
                        "SKLAD_Produkty.Kod_Zbozi as CisloSkupiny , " &
                        "			SKLAD_Produkty.TecDoc_BrandName as Vyrobce," &
                        "			SKLAD_Produkty.Eshop_Popis as Popis," &
                        "			isnull(Slozky1.Nazev,'') as Skupina1, " &
                        "			isnull(Slozky2.Nazev,'') as Skupina2, " &
                        "			isnull(Slozky3.Nazev,'') as Skupina3 , " &
                        "			isnull(Slozky4.Nazev,'') as Skupina4 , " &
                        "			isnull(Slozky5.Nazev,'') as Skupina5, " &
                        "			isnull(Slozky1.SortIndex,0) as SortIndex1, " &
                        "			isnull(Slozky2.SortIndex,0) as SortIndex2, " &
                        "			isnull(Slozky3.SortIndex,0) as SortIndex3, " &
                        "			isnull(Slozky4.SortIndex,0) as SortIndex4, " &
                        "			isnull(Slozky5.SortIndex,0) as SortIndex5" &
                        " FROM		SKLAD_Produkty " &
                        "			Left Join " &
                        "			(SELECT SKLAD_Produkty_EshopStructure.Nazev ,SKLAD_Produkty_EshopStructure.ID, SKLAD_Produkty_EshopStructure.ID_Parent, SKLAD_Produkty_EshopStructure.SortIndex, SKLAD_Produkty_EshopStructure_Connection.ID_Skupina  FROM SKLAD_Produkty_EshopStructure JOIN SKLAD_Produkty_EshopStructure_Connection ON SKLAD_Produkty_EshopStructure_Connection.ID_Slozka = SKLAD_Produkty_EshopStructure.ID ) Slozky1 ON  Slozky1.ID_Parent =-1 " &
                        " AND Slozky1.ID_Skupina =SKLAD_Produkty.ID " &
                        "			Left Join " &
                        "			(SELECT SKLAD_Produkty_EshopStructure.Nazev ,SKLAD_Produkty_EshopStructure.ID, SKLAD_Produkty_EshopStructure.ID_Parent, SKLAD_Produkty_EshopStructure.SortIndex, SKLAD_Produkty_EshopStructure_Connection.ID_Skupina  FROM SKLAD_Produkty_EshopStructure JOIN SKLAD_Produkty_EshopStructure_Connection ON SKLAD_Produkty_EshopStructure_Connection.ID_Slozka = SKLAD_Produkty_EshopStructure.ID ) Slozky2 ON  Slozky2.ID_Parent = Slozky1.ID  " &
                        " AND Slozky2.ID_Skupina =SKLAD_Produkty.ID " &
                        "			Left Join " &
                        "			(SELECT SKLAD_Produkty_EshopStructure.Nazev ,SKLAD_Produkty_EshopStructure.ID, SKLAD_Produkty_EshopStructure.ID_Parent, SKLAD_Produkty_EshopStructure.SortIndex, SKLAD_Produkty_EshopStructure_Connection.ID_Skupina  FROM SKLAD_Produkty_EshopStructure JOIN SKLAD_Produkty_EshopStructure_Connection ON SKLAD_Produkty_EshopStructure_Connection.ID_Slozka = SKLAD_Produkty_EshopStructure.ID ) Slozky3 ON  Slozky3.ID_Parent = Slozky2.ID  " &
                        " AND Slozky3.ID_Skupina =SKLAD_Produkty.ID " &
                        "			Left Join " &
                        "			(SELECT SKLAD_Produkty_EshopStructure.Nazev ,SKLAD_Produkty_EshopStructure.ID, SKLAD_Produkty_EshopStructure.ID_Parent, SKLAD_Produkty_EshopStructure.SortIndex, SKLAD_Produkty_EshopStructure_Connection.ID_Skupina  FROM SKLAD_Produkty_EshopStructure JOIN SKLAD_Produkty_EshopStructure_Connection ON SKLAD_Produkty_EshopStructure_Connection.ID_Slozka = SKLAD_Produkty_EshopStructure.ID ) Slozky4 ON  Slozky4.ID_Parent = Slozky3.ID  " &
                        " AND Slozky4.ID_Skupina =SKLAD_Produkty.ID " &
                        "			Left Join " &
                        "			(SELECT SKLAD_Produkty_EshopStructure.Nazev ,SKLAD_Produkty_EshopStructure.ID, SKLAD_Produkty_EshopStructure.ID_Parent, SKLAD_Produkty_EshopStructure.SortIndex, SKLAD_Produkty_EshopStructure_Connection.ID_Skupina  FROM SKLAD_Produkty_EshopStructure JOIN SKLAD_Produkty_EshopStructure_Connection ON SKLAD_Produkty_EshopStructure_Connection.ID_Slozka = SKLAD_Produkty_EshopStructure.ID ) Slozky5 ON  Slozky5.ID_Parent = Slozky4.ID  " &
                        " AND Slozky5.ID_Skupina =SKLAD_Produkty.ID " &
                        " where		Slozky1.ID  is not null and Slozky1.Nazev != '<není>' AND SKLAD_Produkty.ID_Level = 1 "

                cmd.CommandText = "SELECT Count(*) FROM ( " & sSQL & ") DTBL "
                Total = Val(cmd.ExecuteScalar() & "")
                Pocet = 0
                cmd.CommandText = sSQL
                rd = cmd.ExecuteReader()
                ' Progress is raised for every row here, not per batch, because folders are
                ' written one command at a time.
                While rd.Read

                    Pocet += 1

                    Dim SkupinaKey As String = Trim(Replace(rd("CisloSkupiny") & "", "'", ""))
                    Dim SkupinaVyrobce As String = Trim(Replace(rd("Vyrobce") & "", "'", ""))
                    ' The description keeps its apostrophes, unlike the keys and folder names, and
                    ' is stored as it is through the EshopDescription property.
                    Dim EshopPopis As String = Trim(rd("Popis") & "")
                    Dim Struktura1 As String = Trim(Replace(rd("Skupina1") & "", "'", ""))
                    Dim Struktura2 As String = Trim(Replace(rd("Skupina2") & "", "'", ""))
                    Dim Struktura3 As String = Trim(Replace(rd("Skupina3") & "", "'", ""))
                    Dim Struktura4 As String = Trim(Replace(rd("Skupina4") & "", "'", ""))
                    Dim Struktura5 As String = Trim(Replace(rd("Skupina5") & "", "'", ""))

                    Dim ID1 As Integer = -1
                    Dim ID2 As Integer = -1
                    Dim ID3 As Integer = -1
                    Dim ID4 As Integer = -1
                    Dim ID5 As Integer = -1
                    ' The local group is resolved by code and brand. When none is found, folders
                    ' are still created but no description or link is saved.
                    Dim IDSkupiny As Integer = Produkty.Skupina.GetID(SkupinaKey, SkupinaVyrobce)
                    If IDSkupiny > 0 Then
                        Produkty.Skupina.EshopDescription(IDSkupiny) = EshopPopis
                    End If

                    ' Each level is handled only when the previous level's name is not empty. If a
                    ' lookup returned -1 or 0, that value is passed as the parent of the next
                    ' level. The next level is then matched by name under that parent (by name
                    ' alone for 0) and, if created, stored with that value as its parent.
                    If Struktura1.Length > 0 Then
                        ' Level 1 is looked up under parent -1, the root marker used in the
                        ' query's Slozky1 join.
                        ID1 = GetEshopStructure(Struktura1, -1)
                        ' SortIndex columns are isnull-defaulted in the query, so CInt always
                        ' receives a number.
                        If ID1 > 0 Then SaveEshopStructureSortIndex(ID1, CInt(rd("SortIndex1")))
                        ' Folder links are saved only when both IDs are positive, and the link
                        ' insert skips existing pairs, so repeated runs do not duplicate them.
                        If ID1 > 0 And IDSkupiny > 0 Then SaveEshopStructureConnection(IDSkupiny, ID1)
                    End If
                    If Struktura1.Length > 0 AndAlso Struktura2.Length > 0 Then
                        ID2 = GetEshopStructure(Struktura2, ID1)
                        If ID2 > 0 Then SaveEshopStructureSortIndex(ID2, CInt(rd("SortIndex2")))
                        If ID2 > 0 And IDSkupiny > 0 Then SaveEshopStructureConnection(IDSkupiny, ID2)
                    End If
                    If Struktura2.Length > 0 AndAlso Struktura3.Length > 0 Then
                        ID3 = GetEshopStructure(Struktura3, ID2)
                        If ID3 > 0 Then SaveEshopStructureSortIndex(ID3, CInt(rd("SortIndex3")))
                        If ID3 > 0 And IDSkupiny > 0 Then SaveEshopStructureConnection(IDSkupiny, ID3)
                    End If
                    If Struktura3.Length > 0 AndAlso Struktura4.Length > 0 Then
                        ID4 = GetEshopStructure(Struktura4, ID3)
                        If ID4 > 0 Then SaveEshopStructureSortIndex(ID4, CInt(rd("SortIndex4")))
                        If ID4 > 0 And IDSkupiny > 0 Then SaveEshopStructureConnection(IDSkupiny, ID4)
                    End If
                    If Struktura4.Length > 0 AndAlso Struktura5.Length > 0 Then
                        ID5 = GetEshopStructure(Struktura5, ID4)
                        If ID5 > 0 Then SaveEshopStructureSortIndex(ID5, CInt(rd("SortIndex5")))
                        If ID5 > 0 And IDSkupiny > 0 Then SaveEshopStructureConnection(IDSkupiny, ID5)
                    End If

                    RaiseEvent OnProgress(10, 8, "Import univerzálních dílů", Total, Pocet, "Import univerzálních dílů...(hotovo: " & Pocet & " z: " & Total & ")")

                    RaiseEvent OnCheckCancel(isBreak)
                    If isBreak Then
                        RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Přerušení synchronizace uživatelem." & vbNewLine)
                        RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
                        'Ošetření ukončení procesu čtecího enginu
                        cmd.Cancel()
                        Exit Sub
                    End If

                End While
                rd.Close()

                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Dokončen Import univerzálních dílů" & vbNewLine)
                RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)

            End If

            'REindexace
            If Configuration.chkReindex Then
                ' Reindexing runs last, after all data changes. Its own errors are logged inside
                ' Reindex and do not reach the Catch below.
                RaiseEvent OnProgress(10, 8, "Reindexace", 1, 1, "Probíhá reindexace...")
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Zahájení reindexace" & vbNewLine)
                Reindex()
                RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Reindexace dokončena" & vbNewLine)
            End If

        Catch ex As Exception
            ' Any exception from the sections above ends the run here. The full exception text is
            ' written between the error banners, and the Finally still executes.
            RaiseEvent OnProtocolAdd("************************ CHYBA **********************************" & vbNewLine)
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Při importu došlo k chybě: " & ex.ToString & vbNewLine)
            RaiseEvent OnProtocolAdd("************************ CHYBA **********************************" & vbNewLine)
        Finally

            'Uzavření procesu komunikace s serverem
            RaiseEvent OnProgress(10, 9, "Ukončení importu", 2, 1, "Uzavření projení s centrálním serverem")
            ' Closes the reader and command. The reader may already be closed, or still Nothing if
            ' no section opened one.
            Database.Close(rd, cmd)

            'Smazání dočasných dat
            RaiseEvent OnProgress(10, 9, "Ukončení importu", 2, 2, "Odstranění dočasných dat z diferenční databáze")
            ' Clears the session's temporary rows whether the run finished, was cancelled or
            ' failed.
            Import.DifferencialDatabase.ClearDifferentialDatabase(IDImport)

            ' After this progress event, EndSession stores ResultText with apostrophes removed.
            ' The two protocol lines raised afterwards are added to ResultText too late to be
            ' stored.
            RaiseEvent OnProgress(10, 10, "Synchronizace dokončena.", 1, 1, "Synchronizace dokončena.")

            'statistické uložení dat po importu
            Import.ImportSessions.EndSession(IDImport, Replace(ResultText, "'", ""))


            RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm:ss") & " : Import číslo " & IDImport & " je ukončen." & vbNewLine)

            ' OnFinish is the last event of every run that reached the Try, including cancelled
            ' and failed ones.
            RaiseEvent OnFinish()

        End Try
    End Sub


#Region "Postprocess"

    ''' <summary>
    ''' Rebuilds the indexes of the listed tables on Database.Connection, one DBCC command at a
    ''' time, logging after each. The first failure stops the rest and is only logged.
    ''' </summary>
    Private Sub Reindex()
        Dim cmd As New SqlCommand
        cmd.Connection = Database.Connection
        cmd.CommandTimeout = 600000

        'REINDEX TABULEK
        Try
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Zahájení reindexace." & vbNewLine)
            ' In DBCC DBREINDEX, the empty index name means all indexes of the table, and 70 is
            ' the fill factor, leaving pages 70% full to absorb later inserts.
            cmd.CommandText = "DBCC DBREINDEX (SKLAD_Produkty,'',70)"
            cmd.ExecuteNonQuery()
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Reindexace karet skupin/produktů." & vbNewLine)

            cmd.CommandText = "DBCC DBREINDEX (SKLAD_Produkty_Ceny,'',70)"
            cmd.ExecuteNonQuery()
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Reindexace cen." & vbNewLine)

            cmd.CommandText = "DBCC DBREINDEX (SYSTEM_Kontakty_Cenik,'',70)"
            cmd.ExecuteNonQuery()
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Reindexace ceníku dodavatele." & vbNewLine)

            cmd.CommandText = "DBCC DBREINDEX (SYSTEM_Kontakty_Cenik,'',70)"
            cmd.ExecuteNonQuery()
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Reindexace struktury sortimentů." & vbNewLine)

            cmd.CommandText = "DBCC DBREINDEX (SYSTEM_Kontakty_Cross,'',70)"
            cmd.ExecuteNonQuery()
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Reindexace převodníku dodavatele." & vbNewLine)

            RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)

        Catch ex As Exception
            RaiseEvent OnProtocolAdd(Format(Now, "dd.MM.yyyy HH:mm") & " : Chyba při reindexaci:" & ex.Message & vbNewLine)
            RaiseEvent OnProtocolAdd("---------------------------------------------------------------------" & vbNewLine)
        Finally
            Database.Close(cmd)
        End Try
    End Sub


    ''' <summary>
    ''' Deletes every folder row and every folder link in one batch on Database.Connection. Errors
    ''' are reported through AddEvent or a message box and not rethrown, so the import continues.
    ''' </summary>
    Private Function ClearEshopStructure()
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "DELETE SKLAD_Produkty_EshopStructure DELETE SKLAD_Produkty_EshopStructure_Connection "
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Sets the sort index of one folder. Both integers are concatenated into the statement, and
    ''' errors are reported, not rethrown.
    ''' </summary>
    Private Sub SaveEshopStructureSortIndex(ByVal IDStructure As Integer, ByVal SortIndex As Integer)
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "UPDATE SKLAD_Produkty_EshopStructure SET SortIndex=" & SortIndex & " WHERE ID=" & IDStructure
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ID of a folder with this name under IDParent, inserting it first when none
    ''' exists. It returns -1 when no ID comes back, and 0 when the command throws, since the
    ''' function value is then never set.
    ''' </summary>
    Private Function GetEshopStructure(ByVal Name As String, ByVal IDParent As Integer) As Integer
        Dim cmd As New SqlCommand
        Try

            ' With IDParent 0 the parent condition is omitted, so both the existence check and the
            ' final SELECT match the name under any parent. LIKE treats % and _ in the name as
            ' wildcards. A new row gets ID = current maximum + 1 (1 for an empty table), level 0
            ' and Expanded 1. For "Brzdy" under -1 with maximum ID 41, the insert creates ID 42.
            cmd.CommandText = "IF NOT EXISTS (SELECT ID FROM SKLAD_Produkty_EshopStructure WHERE Nazev Like @Name " & IIf(IDParent <> 0, " AND ID_Parent=" & IDParent, "") & ") " & _
                              "BEGIN   " & _
                              "INSERT INTO        SKLAD_Produkty_EshopStructure " & _
                              "                           (" & _
                              "                           ID, " & _
                              "                           ID_Level, " & _
                              "                           ID_Parent, " & _
                              "                           ID_Uzivatel, " & _
                              "                           Nazev, " & _
                              "                           Datum_Vytvoreno, " & _
                              "                           Popis, " & _
                              "                           Expanded, " & _
                              "                           Deleted " & _
                              "                           )   " & _
                              "SELECT             isnull((SELECT Max(ID) FROM SKLAD_Produkty_EshopStructure) ,0) +1 , " & _
                              "                          0 , " & _
                              "                          " & IDParent & ", " & _
                              "                          " & CurrentConnection.mdCurrent.User.ID & ", " & _
                              "                          '" & Database.CorrectSQLString(Name, 250) & "', " & _
                              "                          GetDate (),  " & _
                              "                          '' , " & _
                              "                          1, " & _
                              "                          0 " & _
                              "END " & _
                              "SELECT ID FROM SKLAD_Produkty_EshopStructure where Nazev Like @Name " & IIf(IDParent <> 0, " AND ID_Parent=" & IDParent, "") & " "
            ' The lookup uses the trimmed name as a parameter, while the inserted name goes
            ' through Database.CorrectSQLString with 250. The two should yield the same text for
            ' the final SELECT to find the new row.
            cmd.Parameters.AddWithValue("@Name", Trim(Name))
            cmd.Connection = Database.Connection
            ' ExecuteScalar returns the first ID when several folders match. A NULL result becomes
            ' 0 through Val.
            GetEshopStructure = Val(cmd.ExecuteScalar & "")
            If GetEshopStructure = 0 Then Return -1

        Catch ex As Exception
            ' Errors are reported according to the current user's interface type and swallowed,
            ' leaving the return value at 0.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Links a group to a folder only if that pair is not already present, so calling it repeatedly
    ''' with the same pair inserts one row.
    ''' </summary>
    Private Sub SaveEshopStructureConnection(ByVal IDSkupina As Integer, ByVal IDSlozka As Integer)
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "IF NOT EXISTS (SELECT ID FROM SKLAD_Produkty_EshopStructure_Connection WHERE ID_Skupina=" & IDSkupina & " AND ID_Slozka=" & IDSlozka & ") " & _
                              "BEGIN   " & _
                              "INSERT INTO        SKLAD_Produkty_EshopStructure_Connection " & _
                              "                           (" & _
                              "                           ID_Skupina, " & _
                              "                           ID_Slozka " & _
                              "                           )   " & _
                              "SELECT             " & IDSkupina & ", " & _
                              "                          " & IDSlozka & " " & _
                              "END " : cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Receives every protocol line raised by this instance, including those raised from Reindex.
    ''' Each line is appended to ResultText and also sent to AddEvent with line breaks removed.
    ''' </summary>
    Private Sub IxlezaSyncManager_OnProtocolAdd(Text As String) Handles Me.OnProtocolAdd
        ResultText &= Text
        AddEvent(PrivateEvent._textinfo, Replace(Text, vbNewLine, ""))
    End Sub
End Class
