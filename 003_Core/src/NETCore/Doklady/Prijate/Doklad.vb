' Manages received documents and their items directly in the DOKLADY and DOKLADY_Polozky tables
' through the shared Database.Connection. Instance Add and Open check a permission and forward to
' the object stored with SetNew, so SetNew has to run before them; every other member is Shared
' and works by document ID. Create reserves a header ID and fills it, CreateItem and CopyItem do
' the same for item rows, PrepocetCastek totals the items into the header, and NaskladnitDoklad
' moves pending goods items onto a new receipt. Delete removes a document with its dependent rows
' after permission, approval-level and locked-period checks.
Imports Core.NETCore.Doklady.Prijate.Enums

Namespace NETCore.Doklady.Prijate
Public Class Doklad
    Implements IxlezaInterface_Doklady


    ''' <summary>
    ''' Each read builds a new Doklad; Add and Open on that instance still go through the one object
    ''' set by SetNew, not through anything held by the instance.
    ''' </summary>
    Public Shared ReadOnly Property GetNew() As Doklad
        Get
            Return New Doklad
        End Get
    End Property

    ''' <summary>
    ''' Stores the object that instance Add and Open forward to. It is assigned from a Shared
    ''' method, so it is shared by all instances and the last call wins for every caller.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        iInterfaceClass = InterfaceClass
    End Sub

    ''' <summary>
    ''' Returns -1 without calling the stored object when permission 86 isn't granted; otherwise
    ''' returns whatever the stored object's Add returns.
    ''' </summary>
    Public Function Add() As Integer Implements IxlezaInterface_Doklady.Add
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(86) Then Return -1
        Return iInterfaceClass.Add()

    End Function

    ''' <summary>
    ''' Same permission 86 gate as the parameterless Add; the type value is passed through
    ''' unchanged.
    ''' </summary>
    Public Function Add(ByVal Typ As Core.Doklady.Enums.TypyPrijatychFaktur) As Integer Implements IxlezaInterface_Doklady.Add
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(86) Then Return -1
        Return iInterfaceClass.Add(Typ)

    End Function


    ''' <summary>
    ''' Deletes without the confirmation prompt; all other checks of the two-argument overload still
    ''' apply.
    ''' </summary>
    Public Shared Function Delete(ByVal ID As Integer) As Boolean
        Return Doklad.Delete(ID, False)
    End Function

    ''' <summary>
    ''' Checks run in this order and each failure returns False with no database change: permission
    ''' 88, then the document's stored approval level against the current user's (a document at
    ''' level 3 can't be deleted by a user at level 2), then the accounting-period lock through
    ''' IsDeletable, then the optional Yes/No prompt.
    ''' </summary>
    Public Shared Function Delete(ByVal ID As Integer, ByVal ShowQuestion As Boolean) As Boolean
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(88) Then Return False
        If Doklad.IDApproving(ID) > CurrentConnection.mdCurrent.User.IDApproving Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2458#>"), MsgBoxStyle.Information)
            Return False
        End If
        If Not IsDeletable(ID) Then Return False
        If ShowQuestion Then
            If MsgBox(Translator.LocalizedStringByKey("<LS:2459#>"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        End If

        Dim cmd As SqlClient.SqlCommand
        ' The commit only follows a successful ExecuteNonQuery; any exception rolls back, shows a
        ' message with the exception text and returns False.
        Dim tranDeleteDoklad As SqlClient.SqlTransaction = Database.Connection.BeginTransaction
        Try
            ' One batch run in order: items not linked to a delivery list or advance (NULL IDs
            ' count as 0) are deleted, and the items that remain are detached with ID_Doklad=-1
            ' instead of being removed. Serial numbers, payments and unposted items follow;
            ' barcode details are deleted through a join on DOKLADY_Prejimka before those rows go,
            ' since the join needs them. VAT rows, advance and delivery-list links and the header
            ' come next, and CRM sessions are detached last rather than deleted.
            cmd = New SqlClient.SqlCommand(" DELETE     DOKLADY_Polozky Where ID_Doklad=" & ID & " AND isnull(ID_DodaciList,0)<1 AND isnull(ID_Zaloha,0)<1  UPDATE     DOKLADY_Polozky SET ID_Doklad=-1 Where ID_Doklad=" & ID & " DELETE     DOKLADY_Polozky_SerNum Where ID_Doklad_In=" & ID & "  DELETE     DOKLADY_Uhrady Where ID_Doklad=" & ID & " DELETE     DOKLADY_Polozky_Nezauctovane Where ID_Doklad=" & ID & " DELETE     DOKLADY_Prejimka_BarCodeDetails FROM DOKLADY_Prejimka_BarCodeDetails JOIN DOKLADY_Prejimka ON DOKLADY_Prejimka_BarCodeDetails.ID_Polozka=DOKLADY_Prejimka.ID Where DOKLADY_Prejimka.ID_Doklad=" & ID & "            DELETE     DOKLADY_Prejimka Where ID_Doklad=" & ID & " DELETE     DOKLADY_DPH Where ID_Doklad=" & ID & " DELETE     DOKLADY_VAZBY_Zalohy Where ID_Doklad=" & ID & " DELETE     DOKLADY_VAZBY_DodaciListy Where ID_Doklad=" & ID & " DELETE     DOKLADY WHERE ID=" & ID & " UPDATE     System_Kontakty_CRM_Session SET ID_Doklad=-1 WHERE ID_Doklad=" & ID & " ", Database.Connection)
            cmd.ExecuteNonQuery()
            tranDeleteDoklad.Commit()
            Return True
        Catch ex As Exception
            tranDeleteDoklad.Rollback()
            MsgBox(Translator.LocalizedStringByKey("<LS:2460#>") & vbNewLine & vbNewLine & Translator.LocalizedStringByKey("<LS:2461#>") & ex.Message, MsgBoxStyle.Exclamation)
            Return False
        Finally
            Database.Close(cmd)

        End Try

    End Function

    ''' <summary>
    ''' Only the locked-period rule decides here; a document in a locked month shows a message and
    ''' returns False.
    ''' </summary>
    Private Shared Function IsDeletable(ByVal ID As Integer) As Boolean
        If Doklad.IsInLockedPeriod(ID) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2462#>"), MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Does nothing when permission 87 is missing; the caller gets no value telling it the open was
    ''' refused.
    ''' </summary>
    Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Doklady.Open
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(87) Then Exit Sub
        iInterfaceClass.Open(ID)
    End Sub

    ''' <summary>
    ''' Same permission 87 gate as Open(ID); OpenType is forwarded unchanged.
    ''' </summary>
    Public Sub Open(ByVal ID As Integer, ByVal OpenType As OpenType) Implements IxlezaInterface_Doklady.Open
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(87) Then Exit Sub
        iInterfaceClass.Open(ID, OpenType)
    End Sub

    ''' <summary>
    ''' Reads and writes DOKLADY.ID_Provereni. The getter turns a missing row or NULL into 0,
    ''' because ExecuteScalar's Nothing or DBNull becomes an empty string and Val of that is 0.
    ''' Delete compares this number with the user's level, and Create fills it from the contact's
    ''' approval setting.
    ''' </summary>
    Public Shared Property IDApproving(ByVal ID As Integer) As Integer
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim Value As Integer
            cmd = New SqlClient.SqlCommand("SELECT ID_Provereni FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Value = CInt(Val(cmd.ExecuteScalar() & ""))
            Database.Close(cmd)
            Return Value
        End Get
        Set(ByVal value As Integer)
            ' The setter runs the UPDATE without checking that the row exists; an unknown ID
            ' simply updates no row.
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("UPDATE DOKLADY SET ID_Provereni=" & value & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property


    ''' <summary>
    ''' Returns the trimmed internal number, or an empty string when the row or value is missing.
    ''' Create writes this column from the numbering series.
    ''' </summary>
    Public Shared ReadOnly Property CisloInterni(ByVal ID As Integer) As String
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim Value As String
            cmd = New SqlClient.SqlCommand("SELECT Cislo_Interni FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Value = Trim(cmd.ExecuteScalar() & "")
            Database.Close(cmd)
            Return Value
        End Get
    End Property


    ''' <summary>
    ''' Returns the trimmed Cislo_Dokladu, the column Create fills from its string argument and
    ''' Exist matches against; empty when the row is missing.
    ''' </summary>
    Public Shared ReadOnly Property CisloDokladu(ByVal ID As Integer) As String
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim Value As String
            cmd = New SqlClient.SqlCommand("SELECT Cislo_Dokladu FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Value = Trim(cmd.ExecuteScalar() & "")
            Database.Close(cmd)
            Return Value
        End Get
    End Property


    ''' <summary>
    ''' Converts Datum with CDate directly, without the empty-string step the other getters use, so
    ''' a missing row or NULL is left to CDate's own handling.
    ''' </summary>
    Public Shared ReadOnly Property DatumVystaveni(ByVal ID As Integer) As Date
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim Value As Date
            cmd = New SqlClient.SqlCommand("SELECT Datum FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Value = CDate(cmd.ExecuteScalar())
            Database.Close(cmd)
            Return Value
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes id_formauhrady with the same 0-for-missing rule as IDApproving.
    ''' </summary>
    Public Shared Property IDPaymentType(ByVal ID As Integer) As Integer
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim Value As Integer
            cmd = New SqlClient.SqlCommand("SELECT id_formauhrady FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Value = CInt(Val(cmd.ExecuteScalar() & ""))
            Database.Close(cmd)
            Return Value
        End Get
        Set(ByVal value As Integer)
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("UPDATE DOKLADY SET id_formauhrady=" & value & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Reads ID_Kontakt, the contact Create stores; CreateItem and NaskladnitDoklad use it to
    ''' resolve the contact's product and stock records.
    ''' </summary>
    Public Shared ReadOnly Property IDDodavatel(ByVal ID As Integer) As Integer
        Get
            Dim cmd As SqlClient.SqlCommand
            Dim Value As Integer
            cmd = New SqlClient.SqlCommand("SELECT ID_Kontakt FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Value = CInt(Val(cmd.ExecuteScalar() & ""))
            Database.Close(cmd)
            Return Value
        End Get
    End Property

    ''' <summary>
    ''' True only when the row exists and Core.Periody.Overovani.Uzamceno reports its year and month
    ''' as locked; a missing row gives False. A NULL year or month reaches Uzamceno as 0 through
    ''' Val.
    ''' </summary>
    Public Shared ReadOnly Property IsInLockedPeriod(ByVal ID As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT UCT_Mesic,UCT_Rok FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim Value As Boolean
            Dim r As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If r.Read Then
                If Core.Periody.Overovani.Uzamceno(CInt(Val(r("UCT_Rok") & "")), CInt(Val(r("UCT_Mesic") & ""))) Then
                    Value = True
                Else
                    Value = False
                End If
            Else
                Value = False
            End If
            Database.Close(r, cmd)
            Return Value
        End Get
    End Property

    ''' <summary>
    ''' Returns the new header ID, or -1. The header ID is reserved by Database.NewID and then
    ''' filled with an UPDATE, and the Catch deletes that ID, so the row is expected to exist once
    ''' NewID returns. Only Faktura, Paragon, Dobropis, Faktura_Zalohova and DodaciList produce SQL;
    ''' any other kind leaves the statement empty and returns -1.
    ''' </summary>
    Public Overloads Shared Function Create(ByVal _DruhDokladu As Core.Doklady.Enums.Druhy, ByVal _IDKontakt As Integer, ByVal _IDStredisko As Integer, ByVal _CisloDokladu As String, ByVal _Datum As Date, ByVal _Datum_Splatnost As Date, ByVal _Datum_ZdanPlneni As Date, ByVal _Datum_Prijeti As Date, ByVal _JeZahranicni As Boolean, ByVal _JeBezDPH As Boolean, ByVal _JeZavazekMimoIS As Boolean, ByVal _UCTRok As Integer, ByVal _UCTMesic As Integer, ByVal _IDMenaCizi As Integer, ByVal _Kurz As Double, ByVal _KurzDPH As Double) As Integer
        Dim NewID As Integer = -1
        Try
            ' Reserved before any SQL is built so that the Catch can delete the ID if anything
            ' below throws.
            NewID = Database.NewID("DOKLADY")
            Dim cmd As SqlClient.SqlCommand
            Dim _Datum_Vratka As Date = _Datum
            Dim _Datum_Splat As Date = _Datum_Splatnost
            Dim _Datum_zďpln As Date = _Datum_ZdanPlneni
            Dim _Datum_Prij As Date = _Datum_Prijeti
            ' The document number goes through CorrectSQLString with width 20 before it is placed
            ' between quotes in the statement.
            Dim _Cislo_Dokladu As String = Database.CorrectSQLString(_CisloDokladu, 20)
            Dim CisloRada As String = ""
            Dim _Druh_Dokladu As Core.Doklady.Enums.Druhy = _DruhDokladu
            Dim _KodDodavatele As Integer = _IDKontakt
            Dim _MenaCizi As Integer = _IDMenaCizi
            Dim _Kurz_Dokladu As Double = _Kurz
            Dim _KurzDPH_Dokladu As Double = _KurzDPH
            Dim _Zahr As Boolean = _JeZahranicni
            Dim _BezDPH_Zahr As Boolean = _JeBezDPH
            Dim _Zavazek_Dodatecny As Boolean = _JeZavazekMimoIS
            Dim _UCT_Rok As Integer = _UCTRok
            Dim _UCT_Mesic As Integer = _UCTMesic
            Dim _Stredisko As Integer = _IDStredisko
            Dim _SQLADDDoklad As String = ""
            ' The first three kinds share one template and differ only in the numbering series;
            ' the advance invoice and delivery list templates below leave out some of its columns.
            Select Case _Druh_Dokladu
                Case Core.Doklady.Enums.Druhy.Faktura, Core.Doklady.Enums.Druhy.Paragon, Core.Doklady.Enums.Druhy.Dobropis
                    ' Domestic contacts get the plain series for each kind, contacts of every
                    ' other region the foreign one. CislenaRada_Konecna is called before the
                    ' UPDATE runs.
                    If Partneri.Partner.Region(_KodDodavatele).IDRegion = Core.NETCore.WorldRegions.Region.Regions.Tuzemsko Then
                        Select Case _Druh_Dokladu
                            Case Core.Doklady.Enums.Druhy.Faktura
                                CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_Faktura)
                            Case Core.Doklady.Enums.Druhy.Dobropis
                                CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_Dobropis)
                            Case Core.Doklady.Enums.Druhy.Paragon
                                CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_Paragon)
                        End Select
                    Else

                        Select Case _Druh_Dokladu
                            Case Core.Doklady.Enums.Druhy.Faktura
                                CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_Faktura_Zahranicni)
                            Case Core.Doklady.Enums.Druhy.Dobropis
                                CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_Dobropis_Zahranicni)
                            Case Core.Doklady.Enums.Druhy.Paragon
                                CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_Paragon_Zahranicni)
                        End Select
                    End If
                    ' ID_TypDanovy is written as 1 here, 2 for advance invoices and 3 for delivery
                    ' lists. ID_Zarazeni is 5 when _JeZavazekMimoIS is set, else -1. ID_Provereni
                    ' comes from the contact's approval setting, which Delete later compares with
                    ' the user's level. ID_Mena is the main currency setting and ID_Mena_Cizi the
                    ' argument; ID_Sklad and ID_Uzivatel come from the current connection.
                    _SQLADDDoklad = "UPDATE  DOKLADY " _
                    & "SET Datum=" & Database.cSQLDat(_Datum_Vratka) & ", " _
                    & "Datum_Splatnost=" & Database.cSQLDat(_Datum_Splat) & ", " _
                    & "Datum_ZdanPlneni=" & Database.cSQLDat(_Datum_zďpln) & ", " _
                    & "Datum_Prijeti=" & Database.cSQLDat(_Datum_Prij) & ", " _
                    & "Cislo_Interni='" & CisloRada & "' , " _
                    & "ID_DruhDokladu=" & _Druh_Dokladu & ", " _
                    & "ID_TypDanovy=" & 1 & ", " _
                    & "ID_TypDokladu=" & Core.Doklady.Enums.Typy.Prijaty & ", " _
                    & "ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " _
                    & "ID_Kontakt=" & _KodDodavatele & ", " _
                    & "Datum_Vytvoreni=getdate(), " _
                    & "Je_Uhrazeno=0, " _
                    & "ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & ", " _
                    & "ID_Mena_Cizi=" & _MenaCizi & ", " _
                    & "Kurz=" & Database.cSQLnum(_Kurz_Dokladu) & ", " _
                    & "Kurz_DPH=" & Database.cSQLnum(_KurzDPH_Dokladu) & ", " _
                    & "Je_Zahranicni=" & IIf(_Zahr, 1, 0) & ", " _
                    & "Je_Zahranicni_BezDPH=" & IIf(_BezDPH_Zahr, 1, 0) & ", " _
                    & "ID_Zarazeni=" & IIf(_Zavazek_Dodatecny, 5, -1) & ", " _
                    & "UCT_Rok=" & _UCT_Rok & ", " _
                    & "UCT_Mesic=" & _UCT_Mesic & ", " _
                    & "Cislo_Dokladu='" & _Cislo_Dokladu & "', " _
                    & "ID_Provereni=" & Partneri.Partner.Approving(_KodDodavatele) & ", " _
                    & "ID_Stredisko=" & _Stredisko & ", " _
                    & "ID_Sklad=" & CurrentConnection.mdCurrent.IDSklad _
                    & " WHERE ID=" & NewID & ""
                ' Unlike the first template this one writes no Datum_Prijeti and no ID_Zarazeni,
                ' so those columns keep whatever the reserved row holds.
                Case Core.Doklady.Enums.Druhy.Faktura_Zalohova
                    CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Prijata_ZalohovaFaktura)
                    _SQLADDDoklad = "UPDATE  DOKLADY " _
                    & "SET Datum=" & Database.cSQLDat(_Datum_Vratka) & ", " _
                    & "Datum_Splatnost=" & Database.cSQLDat(_Datum_Splat) & ", " _
                    & "Datum_ZdanPlneni=" & Database.cSQLDat(_Datum_zďpln) & ", " _
                    & "Cislo_Interni='" & CisloRada & "' , " _
                    & "ID_DruhDokladu=" & _Druh_Dokladu & ", " _
                    & "ID_TypDanovy=" & 2 & ", " _
                    & "ID_TypDokladu=" & Core.Doklady.Enums.Typy.Prijaty & ", " _
                    & "ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " _
                    & "ID_Kontakt=" & _KodDodavatele & ", " _
                    & "Datum_Vytvoreni=getdate(), " _
                    & "Je_Uhrazeno=0, " _
                    & "ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & ", " _
                    & "ID_Mena_Cizi=" & _MenaCizi & ", " _
                    & "Kurz=" & Database.cSQLnum(_Kurz_Dokladu) & ", " _
                    & "Kurz_DPH=" & Database.cSQLnum(_KurzDPH_Dokladu) & ", " _
                    & "Je_Zahranicni=" & IIf(_Zahr, 1, 0) & ", " _
                    & "Je_Zahranicni_BezDPH=" & IIf(_BezDPH_Zahr, 1, 0) & ", " _
                    & "UCT_Rok=" & _UCT_Rok & ", " _
                    & "UCT_Mesic=" & _UCT_Mesic & ", " _
                    & "Cislo_Dokladu='" & _Cislo_Dokladu & "', " _
                    & "ID_Provereni=" & Partneri.Partner.Approving(_KodDodavatele) & ", " _
                    & "ID_Stredisko=" & _Stredisko & ", " _
                    & "ID_Sklad=" & CurrentConnection.mdCurrent.IDSklad _
                    & " WHERE ID=" & NewID & ""
                ' The delivery list template also leaves out UCT_Rok and UCT_Mesic, so _UCTRok and
                ' _UCTMesic have no effect for this kind.
                Case Core.Doklady.Enums.Druhy.DodaciList
                    CisloRada = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_DodaciList_Prijaty)
                    _SQLADDDoklad = "UPDATE  DOKLADY " _
                   & "SET Datum=" & Database.cSQLDat(_Datum_Vratka) & ", " _
                   & "Datum_Splatnost=" & Database.cSQLDat(_Datum_Splat) & ", " _
                   & "Datum_ZdanPlneni=" & Database.cSQLDat(_Datum_zďpln) & ", " _
                   & "Cislo_Interni='" & CisloRada & "' , " _
                   & "ID_DruhDokladu=" & _Druh_Dokladu & ", " _
                   & "ID_TypDanovy=" & 3 & ", " _
                   & "ID_TypDokladu=" & Core.Doklady.Enums.Typy.Prijaty & ", " _
                   & "ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " _
                   & "ID_Kontakt=" & _KodDodavatele & ", " _
                   & "Datum_Vytvoreni=getdate(), " _
                   & "Je_Uhrazeno=0, " _
                   & "ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & ", " _
                   & "ID_Mena_Cizi=" & _MenaCizi & ", " _
                   & "Kurz=" & Database.cSQLnum(_Kurz_Dokladu) & ", " _
                   & "Kurz_DPH=" & Database.cSQLnum(_KurzDPH_Dokladu) & ", " _
                   & "Je_Zahranicni=" & IIf(_Zahr, 1, 0) & ", " _
                   & "Je_Zahranicni_BezDPH=" & IIf(_BezDPH_Zahr, 1, 0) & ", " _
                   & "Cislo_Dokladu='" & _Cislo_Dokladu & "', " _
                   & "ID_Provereni=" & Partneri.Partner.Approving(_KodDodavatele) & ", " _
                   & "ID_Stredisko=" & _Stredisko & ", " _
                   & "ID_Sklad=" & CurrentConnection.mdCurrent.IDSklad _
                   & " WHERE ID=" & NewID & ""
            End Select

            ' An empty statement means the kind had no template; -1 is returned without running
            ' anything.
            If Trim(_SQLADDDoklad).Length > 0 Then
                cmd = New SqlClient.SqlCommand(_SQLADDDoklad, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return NewID
            End If
            Return -1
        Catch
            ' Removes the reserved header after a failure; NewID is still -1 when Database.NewID
            ' itself threw, and then nothing is deleted.
            If NewID > -1 Then
                Dim cmdDEL As New SqlClient.SqlCommand("DELETE FROM DOKLADY WHERE ID=" & NewID, Database.Connection)
                cmdDEL.ExecuteNonQuery()
                Database.Close(cmdDEL)
            End If
            MsgBox("Chyba při vytváření nového dokladu!")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' True when a document of the given kind, with ID_TypDokladu 1, the given contact and the same
    ''' number exists. Both sides are trimmed, so ' 123 ' matches '123'. The number goes in as a
    ''' parameter while kind and contact are concatenated. Any error returns False, the same as not
    ''' found.
    ''' </summary>
    Public Shared Function Exist(ByVal _DruhDokladu As Core.Doklady.Enums.Druhy, ByVal _IDKontakt As Integer, ByVal _CisloDokladu As String) As Boolean
        Try
            Dim cmd As SqlClient.SqlCommand
            Dim r As SqlClient.SqlDataReader
            Dim Value As Boolean
            cmd = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY WHERE ID_TypDokladu=" & 1 & " AND ID_DruhDokladu=" & _DruhDokladu & " AND LTRIM(RTRIM(Cislo_Dokladu))=@CisloDokladu AND ID_Kontakt=" & _IDKontakt & " ", Database.Connection)
            cmd.Parameters.AddWithValue("@CisloDokladu", Trim(_CisloDokladu))
            r = cmd.ExecuteReader()
            If r.Read Then
                Value = True
            Else
                Value = False
            End If
            Database.Close(r, cmd)
            Return Value
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates one goods item on a document or delivery list and returns its ID, or -1 after a
    ''' message. Incoming CenaCelkemCizi, SlevaCastkaMJCizi and SlevaCastkaCelkemCizi are
    ''' recomputed, so only CenaMJCizi, Mnozstvi, SlevaProcenta and Kurz drive the amounts.
    ''' IDSkupina is a string converted with CDbl and CInt; a non-numeric value throws into the
    ''' Catch.
    ''' </summary>
    Public Overloads Shared Function CreateItem(ByVal IDDoklad As Integer, ByVal IDTypZobrazeni As Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek, ByVal BezDPH As Boolean, ByVal Kurz As Double, ByVal Mnozstvi As Double, ByVal IDSkupina As String, ByVal CisloDodavatele As String, ByVal NazevPolozkyDodavatele As String, ByVal ZnackaDodavatele As String, ByVal CenaMJCizi As Double, ByVal CenaCelkemCizi As Double, ByVal SlevaProcenta As Double, ByVal SlevaCastkaMJCizi As Double, ByVal SlevaCastkaCelkemCizi As Double) As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim DPHID As Integer = -1
        Dim DPHVal As Double = 0
        Try
            ' VAT rate: the zero-rate ID when BezDPH, the group's rate when the group ID is above
            ' 1, else the product-card default from settings. DPHVal is then looked up from the
            ' chosen ID.
            If BezDPH Then
                DPHID = Core.Ucto.DPH.UI.GetDPHIDByValue(0)
                DPHVal = 0
            Else
                If CDbl(IDSkupina) > 1 Then
                    DPHID = Produkty.Skupina.DPHSazba(CInt(IDSkupina)).IDSazba
                Else
                    DPHID = Setting.SettingForSkladProdukty.KartaProduktuDPHSazba
                End If
                DPHVal = Core.Ucto.DPH.UI.GetDPHValue(DPHID)
            End If

            ' Every step rounds to UI.RoundDigits, so totals come from rounded unit prices. Worked
            ' with 2 digits: unit 10, quantity 3, discount 10 %, rate 25 gives foreign total 30,
            ' discounted unit 9, discounted total 27, unit discount 1, total discount 3; domestic
            ' unit 250, total 750, unit discount 25, total discount 75.
            CenaMJCizi = Math.Round(CenaMJCizi, UI.RoundDigits)
            CenaCelkemCizi = Math.Round(CenaMJCizi * Mnozstvi, UI.RoundDigits)
            Dim CenaMJ_Tuzemska As Double
            Dim CenaCelkem As Double
            Dim CenaCelkem_PoSleve As Double
            Dim CenaMJ_PoSleve As Double
            Dim CenaMJ_NakupniCena As Double
            Dim CenaCelkem_PoSleve_Cizi As Double
            Dim CenaCelkem_DPH As Double

            CenaMJ_PoSleve = Math.Round(CenaMJCizi - (CenaMJCizi / 100) * SlevaProcenta, UI.RoundDigits)
            CenaCelkem_PoSleve_Cizi = Math.Round(CenaCelkemCizi - (CenaCelkemCizi / 100) * SlevaProcenta, UI.RoundDigits)
            SlevaCastkaMJCizi = Math.Round(CenaMJCizi - CenaMJ_PoSleve, UI.RoundDigits)
            SlevaCastkaCelkemCizi = CenaCelkemCizi - CenaCelkem_PoSleve_Cizi
            CenaMJ_Tuzemska = Math.Round(CenaMJCizi * Kurz, UI.RoundDigits)
            CenaCelkem = Math.Round(CenaMJ_Tuzemska * Mnozstvi, UI.RoundDigits)
            Dim SlevaCastkaMJTuzemska As Double
            Dim SlevaCastkaCelkemTuzemsko As Double
            SlevaCastkaMJTuzemska = Math.Round(SlevaCastkaMJCizi * Kurz, UI.RoundDigits)
            SlevaCastkaCelkemTuzemsko = Math.Round(SlevaCastkaCelkemCizi * Kurz, UI.RoundDigits)


            ' Domestic net figures come from the domestic unit price less the converted unit
            ' discount, not from converting the foreign net: in the example 250 - 25 = 225 per
            ' unit and 225 × 3 = 675 in total.
            CenaMJ_NakupniCena = Math.Round(CenaMJ_Tuzemska - SlevaCastkaMJTuzemska, UI.RoundDigits)
            CenaCelkem_PoSleve = Math.Round(CenaMJ_NakupniCena * Mnozstvi, UI.RoundDigits)

            ' VAT is computed on the domestic net total with the standard method; CInt turns the
            ' rate into a whole number before the call, so a fractional rate is rounded first.
            CenaCelkem_DPH = Math.Round(CoreOld.NUMERIC_DPH_Vypocet(CenaCelkem_PoSleve, CInt(DPHVal), CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, UI.RoundDigits)

            ' For a negative quantity every domestic and derived figure is forced negative, unit
            ' prices included, while CenaMJCizi keeps its sign; quantity -3 in the example stores
            ' Cena_MJ -250 but Cena_MJ_Cizi 10.
            If Mnozstvi < 0 Then
                CenaMJ_PoSleve = Math.Abs(CenaMJ_PoSleve) * -1
                CenaCelkem_PoSleve_Cizi = Math.Abs(CenaCelkem_PoSleve_Cizi) * -1
                CenaMJ_Tuzemska = Math.Abs(CenaMJ_Tuzemska) * -1
                CenaCelkem = Math.Abs(CenaCelkem) * -1
                SlevaCastkaMJTuzemska = Math.Abs(SlevaCastkaMJTuzemska) * -1
                SlevaCastkaCelkemTuzemsko = Math.Abs(SlevaCastkaCelkemTuzemsko) * -1
                CenaMJ_NakupniCena = Math.Abs(CenaMJ_NakupniCena) * -1
                CenaCelkem_PoSleve = Math.Abs(CenaCelkem_PoSleve) * -1
                CenaCelkem_DPH = Math.Abs(CenaCelkem_DPH) * -1
            End If

            ' The new item ID is reserved first and filled by the UPDATE. The display type picks
            ' the link column: ID_Doklad for document items, ID_DodaciList otherwise. The product
            ' is resolved for the item's group and the document's contact through IDDodavatel, and
            ' the unit is the group's base unit.
            Dim ItemID As Integer = Database.NewID("DOKLADY_Polozky")
            ' Foreign VAT is calculated inline from the foreign total less the foreign discount,
            ' 30 - 3 = 27 in the example, without the rounding and sign forcing applied to the
            ' domestic VAT.
            cmd = New SqlClient.SqlCommand(" UPDATE     DOKLADY_Polozky SET        " & IIf(IDTypZobrazeni = Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu, ("ID_Doklad=" & IDDoklad), "ID_DodaciList=" & IDDoklad) & ", " & "           ID_Produkt=" & Produkty.Produkt.GetID(CInt(IDSkupina), IDDodavatel(IDDoklad), True) & ", " & "           ID_Skupina=" & IDSkupina & ", " & "           ID_DruhPohybu=" & Core.Sklad.Enums.DruhPohybu.Prijem & ", " & "           ID_Typ=" & Core.Doklady.Enums.TypPolozky.Zbozi & ", " & "           PrijmoutNaSklad=" & 1 & ", " & "           ID_MJednotka=" & MdCore.df.PRODUKTY_GetIDMernaJednotka_Zakladni(CInt(IDSkupina)) & ", " & "           Cizi_Nazev=@CiziNazev, " & "           Cizi_Kod=@CiziKod, " & "           Cizi_Znacka=@CiziZnacka, " & "           Kurz=" & Database.cSQLnum(Kurz) & ", " & "           ID_DPH=" & DPHID & ", " & "           DPHSazba=" & Database.cSQLnum(DPHVal) & ", " & "           " & "           Mnozstvi_Prijem=" & Database.cSQLnum(Mnozstvi) & ", " & "           " & "           Cena_MJ_Pult=" & Database.cSQLnum(CenaMJ_Tuzemska) & " , " & "           Cena_MJ=" & Database.cSQLnum(CenaMJ_Tuzemska) & " , " & "           Cena_MJ_Cizi=" & Database.cSQLnum(CenaMJCizi) & " , " & "           Cena_Celkem=" & Database.cSQLnum(CenaCelkem) & " , " & "           Cena_Celkem_Cizi=" & Database.cSQLnum(CenaCelkemCizi) & " , " & "           Sleva_Procenta=" & Database.cSQLnum(SlevaProcenta) & " , " & "           Sleva_Castka=" & Database.cSQLnum(SlevaCastkaCelkemTuzemsko) & " , " & "           Sleva_Castka_Cizi=" & Database.cSQLnum(SlevaCastkaCelkemCizi) & " , " & "           Cena_MJ_PoSleve=" & Database.cSQLnum(CenaMJ_NakupniCena) & " , " & "           Cena_MJ_PoSleve_Cizi=" & Database.cSQLnum(CenaMJ_PoSleve) & " , " & "           Cena_Celkem_PoSleve=" & Database.cSQLnum(CenaCelkem_PoSleve) & " , " & "           Cena_Celkem_PoSleve_Cizi=" & Database.cSQLnum(CenaCelkem_PoSleve_Cizi) & " , " & "           Cena_MJ_Nakupni=" & Database.cSQLnum(CenaMJ_NakupniCena) & " , " & "           Cena_Celkem_DPH=" & Database.cSQLnum(CenaCelkem_DPH) & " , " & "           Cena_Celkem_DPH_Cizi=" & Database.cSQLnum(CoreOld.NUMERIC_DPH_Vypocet((CenaCelkemCizi - SlevaCastkaCelkemCizi), CInt(DPHVal), CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka) & " , " & "           " & "           Poznamka='', " & "           AST_Zaloha_Dodano=0, " & "           " & "           Zaruka_Dny=0, " & "           Zaruka_Mesice=0, " & "           Zaruka_Roky=0 " & "           " & "WHERE      ID=" & ItemID, Database.Connection)
            ' Supplier texts go in as parameters, cut by Left to 79, 49 and 50 characters.
            cmd.Parameters.AddWithValue("@CiziNazev", Left(NazevPolozkyDodavatele, 79))
            cmd.Parameters.AddWithValue("@CiziKod", Left(CisloDodavatele, 49))
            cmd.Parameters.AddWithValue("@CiziZnacka", Left(ZnackaDodavatele, 50))

            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            ' Also registers the item for receiving with the foreign net unit price, 10 - 1 = 9 in
            ' the example. It runs after the item row is written, so an exception here is caught
            ' below and returns -1 with the row already in place.
            Prejimka.CreateItem(IDDoklad, ItemID, CInt(IDSkupina), Mnozstvi, (CenaMJCizi - SlevaCastkaMJCizi))

            Return ItemID
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2463#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1

        End Try
    End Function

    ''' <summary>
    ''' Creates an item with no product, group, unit or discount: ID_Produkt and ID_MJednotka are
    ''' -1, ID_DruhPohybu 1, ID_Typ 2 and PrijmoutNaSklad 0. PrijmoutNaSklad 0 keeps it out of every
    ''' pending-stock query below, and NaskladnitPolozku only reads ID_Typ 1. It always links
    ''' through ID_Doklad and makes no receipt entry.
    ''' </summary>
    Public Overloads Shared Function CreateItem(ByVal IDDoklad As Integer, ByVal BezDPH As Boolean, ByVal Kurz As Double, ByVal Mnozstvi As Double, ByVal CisloDodavatele As String, ByVal NazevPolozkyDodavatele As String, ByVal ZnackaDodavatele As String, ByVal CenaMJCizi As Double, ByVal CenaCelkemCizi As Double) As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim DPHID As Integer = -1
        Dim DPHVal As Double = 0
        Try

            If BezDPH Then
                DPHID = Core.Ucto.DPH.UI.GetDPHIDByValue(0)
                DPHVal = 0
            Else
                ' The rate comes from the service-card setting instead of a product group.
                DPHID = Setting.SettingForSkladProdukty.KartaSluzbyDPHSazba
                DPHVal = Core.Ucto.DPH.UI.GetDPHValue(DPHID)
            End If

            CenaMJCizi = Math.Round(CenaMJCizi, UI.RoundDigits)
            CenaCelkemCizi = Math.Round(CenaMJCizi * Mnozstvi, UI.RoundDigits)
            Dim CenaMJ_Tuzemska As Double
            Dim CenaCelkem As Double
            Dim CenaCelkem_PoSleve As Double
            Dim CenaMJ_PoSleve As Double
            Dim CenaMJ_NakupniCena As Double
            Dim CenaCelkem_PoSleve_Cizi As Double
            Dim CenaCelkem_DPH As Double

            ' With no discount the net figures equal the gross ones: unit 10, quantity 3, rate 25
            ' gives 250, 750 and a domestic net total of 750. No sign forcing happens here; a
            ' negative quantity makes totals negative while unit prices keep their sign, and
            ' Cena_MJ_Nakupni is stored as an absolute value.
            CenaMJ_PoSleve = Math.Round(CenaMJCizi, UI.RoundDigits)
            CenaCelkem_PoSleve_Cizi = Math.Round(CenaCelkemCizi, UI.RoundDigits)
            Dim SlevaCastkaMJTuzemska As Double = 0
            CenaMJ_Tuzemska = Math.Round(CenaMJCizi * Kurz, UI.RoundDigits)
            CenaCelkem = Math.Round(CenaMJ_Tuzemska * Mnozstvi, UI.RoundDigits)
            CenaMJ_NakupniCena = Math.Round(CenaMJ_Tuzemska - SlevaCastkaMJTuzemska, UI.RoundDigits)
            CenaCelkem_PoSleve = Math.Round(CenaMJ_NakupniCena * Mnozstvi, UI.RoundDigits)
            ' VAT again uses the rate through CInt and the standard method.
            Dim DPHStrc As CoreOld.structure_DPH = CoreOld.NUMERIC_DPH_Vypocet(CenaCelkem_PoSleve, CInt(DPHVal), CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
            CenaCelkem_DPH = Math.Round(DPHStrc.DPHCastka, UI.RoundDigits)

            Dim ItemID As Integer = Database.NewID("DOKLADY_Polozky")
            cmd = New SqlClient.SqlCommand(" UPDATE     DOKLADY_Polozky SET        ID_Doklad=" & IDDoklad & ",      " & "      ID_Produkt=-1 ,  " & "          ID_DruhPohybu=" & 1 & ",  " & "          ID_Typ=" & 2 & ",  " & "          PrijmoutNaSklad=" & 0 & ",  " & "          ID_MJednotka=-1 ,  " & "          Cizi_Nazev=@CiziNazev,  " & "          Cizi_Kod=@CiziKod,  " & "          Cizi_Znacka=@CiziZnacka,  " & "          Kurz=" & Database.cSQLnum(Kurz) & ",  " & "          ID_DPH=" & DPHID & ",  " & "          DPHSazba=" & Database.cSQLnum(DPHVal) & ",  " & "                     Mnozstvi_Prijem=" & Database.cSQLnum(Mnozstvi) & ",  " & "                     Cena_MJ_Pult=" & Database.cSQLnum(CenaMJ_Tuzemska) & " ,  " & "          Cena_MJ=" & Database.cSQLnum(CenaMJ_Tuzemska) & " ,  " & "          Cena_MJ_Cizi=" & Database.cSQLnum(CenaMJCizi) & " ,  " & "          Cena_Celkem=" & Database.cSQLnum(CenaCelkem) & " ,  " & "          Cena_Celkem_Cizi=" & Database.cSQLnum(CenaCelkemCizi) & " ,  " & "          Sleva_Procenta=" & Database.cSQLnum(0) & " ,  " & "          Sleva_Castka=" & Database.cSQLnum(0 * Kurz) & " ,  " & "          Sleva_Castka_Cizi=" & Database.cSQLnum(0) & " ,  " & "          Cena_MJ_PoSleve=" & Database.cSQLnum(CenaMJ_NakupniCena) & " ,  " & "          Cena_MJ_PoSleve_Cizi=" & Database.cSQLnum((CenaMJCizi - 0)) & " ,  " & "          Cena_Celkem_PoSleve=" & Database.cSQLnum(CenaCelkem_PoSleve) & " ,  " & "          Cena_Celkem_PoSleve_Cizi=" & Database.cSQLnum((CenaCelkemCizi - 0)) & " ,  " & "          Cena_MJ_Nakupni=" & Database.cSQLnum(Math.Abs(CenaMJ_NakupniCena)) & " ,  " & "          Cena_Celkem_DPH=" & Database.cSQLnum(CenaCelkem_DPH) & " ,  " & "          Cena_Celkem_DPH_Cizi=" & Database.cSQLnum((CoreOld.NUMERIC_DPH_Vypocet((CenaCelkemCizi - 0), CInt(DPHVal), CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka)) & " ,  " & "                     Poznamka='',  " & "          AST_Zaloha_Dodano=0,  " & "                     Zaruka_Dny=0,  " & "          Zaruka_Mesice=0,  " & "          Zaruka_Roky=0  " & "          WHERE      ID=" & ItemID, Database.Connection)
            cmd.Parameters.AddWithValue("@CiziNazev", Left(NazevPolozkyDodavatele, 79))
            cmd.Parameters.AddWithValue("@CiziKod", Left(CisloDodavatele, 49))
            cmd.Parameters.AddWithValue("@CiziZnacka", Left(ZnackaDodavatele, 50))

            cmd.ExecuteNonQuery()
            Database.Close(cmd)
            Return ItemID

        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2463#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1

        End Try
    End Function

    ''' <summary>
    ''' Copies the supplier's current name, address, registration numbers, contacts and bank account
    ''' onto the document header, each cut to its column width. With the Events interface, errors go to
    ''' the private event log instead of a message box, as in the other handlers here.
    ''' </summary>
    Public Shared Sub ImportInfoDodavatel(ByVal ID As Integer, ByVal IDDodavatel As Integer, ByVal IDMena As Integer)
        Try
            Dim cmd As SqlClient.SqlCommand
            ' Partner data is fetched with the currency ID passed in, and the UPDATE's WHERE
            ' limits the change to the header row with ID.
            Dim Dod As Core.NETCore.Partneri.Partner.PartnerData = Partneri.Partner.PartnerInfo(IDDodavatel, IDMena)
            cmd = New SqlClient.SqlCommand("UPDATE     DOKLADY " & "SET        Adresa_DOD_Nazev='" & Database.CorrectSQLString(Dod.NazevFirmy, 120) & "', " & "Adresa_DOD_Ulice='" & Database.CorrectSQLString(Dod.Adresa_Ulice, 100) & "', " & "Adresa_DOD_Mesto='" & Database.CorrectSQLString(Dod.Adresa_Mesto, 140) & "', " & "Adresa_DOD_PSC='" & Database.CorrectSQLString(Dod.Adesa_PSC, 10) & "', " & "Adresa_DOD_Okres='" & Database.CorrectSQLString(Dod.Adresa_Okres, 50) & "', " & "Adresa_DOD_Kraj='" & Database.CorrectSQLString(Dod.Adresa_Kraj, 30) & "', " & "Adresa_DOD_Stat='" & Database.CorrectSQLString(Dod.Adresa_Stat, 50) & "', " & "Adresa_DOD_ICO='" & Database.CorrectSQLString(Dod.nums_ICO, 20) & "', " & "Adresa_DOD_DIC='" & Database.CorrectSQLString(Dod.nums_DIC, 20) & "', " & "Adresa_DOD_ICDPH='" & Database.CorrectSQLString(Dod.nums_DIC2, 20) & "', " & "DOD_Telefon='" & Database.CorrectSQLString(Dod.kontakt_Telefon, 30) & "', " & "DOD_Fax='" & Database.CorrectSQLString(Dod.kontakt_Fax, 30) & "', " & "DOD_Mobil='" & Database.CorrectSQLString(Dod.kontakt_Mobil, 30) & "', " & "DOD_Email='" & Database.CorrectSQLString(Dod.kontakt_Email, 60) & "', " & "DOD_Www='" & Database.CorrectSQLString(Dod.kontakt_Www, 50) & "', " & "DOD_Banka_Nazev='" & Database.CorrectSQLString(Dod.BankovniUcet.NazevBanky, 120) & "', " & "DOD_Banka_Ucet='" & Database.CorrectSQLString(Dod.BankovniUcet.Ucet_Kompletni, 50) & "' " & "FROM       DOKLADY WHERE      ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Copies checked items of a locked document onto a new Vydejka and, when a document kind is
    ''' chosen in the dialog, onto a new Vydane.Doklad linked to it. Returns the Vydejka ID, not the
    ''' document ID, or -1 when a check fails or the dialog is cancelled; a caught error ends
    ''' without a Return and yields 0. DruhDokladu is only used in the Dobropis checks; Faktura,
    ''' PrijmoutNaSklad and Zobrazeni only configure the dialog.
    ''' </summary>
    Public Shared Function Copy(ByVal SourceIDDoklad As Integer, ByVal Faktura As Boolean, ByVal DruhDokladu As Core.Doklady.Enums.Druhy, ByVal OpenAfterCreate As Boolean, ByVal PrijmoutNaSklad As Boolean, ByVal Zobrazeni As Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek) As Integer
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(346) Then Return -1

        ' The source must be locked at LEVEL5 before copying; otherwise a message is shown and -1
        ' returned.
        If LevelLock.LockState(SourceIDDoklad, LevelLock.LevelLockLevels.LEVEL5) = False Then
            MsgBox("Pokud není doklad není naskladněn nelze provést kopírování.", MsgBoxStyle.Information)
            Return -1
        End If
        ' Together these two checks reject any source of kind Dobropis, with a different message
        ' depending on whether the target kind is also Dobropis.
        If UniversalController.Druh(SourceIDDoklad) = Core.Doklady.Enums.Druhy.Dobropis And DruhDokladu = Core.Doklady.Enums.Druhy.Dobropis Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2476#>"), MsgBoxStyle.Information)
            Return -1
        End If
        If UniversalController.Druh(SourceIDDoklad) = Core.Doklady.Enums.Druhy.Dobropis And DruhDokladu <> Core.Doklady.Enums.Druhy.Dobropis Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2477#>"), MsgBoxStyle.Information)
            Return -1
        End If

        ' A source reported by StornoDocumentSimple is refused as well.
        If Vydane.Doklad.StornoDocumentSimple(SourceIDDoklad) Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2478#>"), MsgBoxStyle.Information)
            Return -1
        End If
        Try
            ' Nothing is created unless the dialog returns OK. DoEvents around the cursor change
            ' lets the wait cursor appear before the work starts.
            Dim dlg As New frmCopyDokladOptions2(SourceIDDoklad, PrijmoutNaSklad, Faktura, Zobrazeni)
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                System.Windows.Forms.Application.DoEvents()
                UserInterface.MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.WaitCursor)
                System.Windows.Forms.Application.DoEvents()
                'Kopie Polozku
                Dim InfoPOhybu As String = ""
                ' The contact chosen in the dialog is passed twice, with the ordinary issue type
                ' and the current warehouse. If the Vydejka isn't created (ID 0 or less) the item
                ' loop is skipped, but the document step below still runs.
                Dim NewIDPrijemka As Integer = Sklad.Vydejka.Create(dlg.IDOdberatel, dlg.IDOdberatel, Core.Sklad.Enums.DruhVydeje.BeznyVydej, CurrentConnection.mdCurrent.IDSklad, False, -1)
                If NewIDPrijemka > 0 Then
                    ' Each checked row is remapped: its product's group, then the product for that
                    ' group and dlg.IDDodavatel, the stock card in the current warehouse and the
                    ' group's base unit, with GetID called with True each time.
                    For i As Integer = 0 To CInt(dlg.lstItems.CheckedItems.Count - 1)
                        With dlg.lstItems.CheckedItems(i)
                            Dim ID_Skupina As Integer = Produkty.Produkt.IDSkupina(CInt(Val(.SubItems("ID_Produkt").Value & "")))
                            Dim ID_Produkt As Integer = Produkty.Produkt.GetID(ID_Skupina, dlg.IDDodavatel, True)
                            Dim ID_SkladKarta As Integer = Sklad.SkladoveKarty.Karta.GetID(ID_Produkt, CurrentConnection.mdCurrent.IDSklad, True)
                            Dim ID_MJ As Integer = Produkty.Skupina.MernaJednotka_Zakladni(ID_Skupina)
                            Dim Mnozstvi As Double = Database.cSysnum(.SubItems("Mnozstvi").Value & "")
                            Dim Cena As InterfaceDefinition.RALMETEC.CatalogItemPrice
                            ' Standard pricing takes the customer's price for the product;
                            ' otherwise the row's unit price is raised by the dialog percentage,
                            ' so 100 at 15 % gives 115, used as both selling and counter price
                            ' with no rebate.
                            If dlg.optCenaStandart.Checked Then
                                Cena = Ceny.Prodejni.Zakaznika.Cena(dlg.IDOdberatel, ID_Produkt)
                            Else
                                Cena = New InterfaceDefinition.RALMETEC.CatalogItemPrice(ID_Produkt)
                                Cena.CenaProdejni = Database.cSysnum(.SubItems("CenaMJ").Value & "") * (1 + dlg.nmProcenta.Value / 100)
                                Cena.CenaPultova = Cena.CenaProdejni
                                Cena.RabatCelkem = 0
                            End If

                            Sklad.Vydejka.CreateItem(NewIDPrijemka, ID_Produkt, ID_SkladKarta, ID_MJ, Mnozstvi, "", 0, Cena.CenaProdejni, Cena.CenaPultova, Cena.RabatCelkem, False, -1, True, -1, -1, -1, -1, -1, False, -1, -1, -1)
                        End With
                    Next i

                End If

                ' A DataValue above 0 means a document kind was chosen: the document is created
                ' for the same contact, the Vydejka is attached with VydejkaDoDokladu, and the
                ' document is recalculated before it is opened. Otherwise only the Vydejka can be
                ' opened.
                If dlg.cboDruhDokladu.SelectedItem.DataValue > 0 Then
                    Dim NewID As Integer

                    NewID = Vydane.Doklad.Create(CType(dlg.cboDruhDokladu.SelectedItem.DataValue, Core.Doklady.Enums.Druhy), dlg.IDOdberatel, dlg.IDOdberatel, False, InfoPOhybu)
                    If NewID > 0 Then
                        Sklad.Vydejka.VydejkaDoDokladu(NewID, NewIDPrijemka)
                        Core.Doklady.Doklad.PrepocetDokladu(NewID)
                        If OpenAfterCreate Then UniversalController.Open(NewID)
                    End If
                Else
                    If OpenAfterCreate Then Sklad.Vydejka.GetNew.Open(NewIDPrijemka)
                End If


                Return NewIDPrijemka

            Else
                Return -1
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs on every path once past the checks, cancel and errors included, so the cursor
            ' goes back to default.
            System.Windows.Forms.Application.DoEvents()
            UserInterface.MainForm.GetNew.SetCursor(System.Windows.Forms.Cursors.Default)
            System.Windows.Forms.Application.DoEvents()
        End Try
    End Function

    ''' <summary>
    ''' Duplicates one item row into a new reserved ID under DestinationIDDoklad and returns the new
    ''' ID, or -1 after a message. The source row is joined in as SourceItem through a derived table
    ''' filtered only in the ON clause, and the WHERE limits the update to the new row.
    ''' </summary>
    Public Shared Function CopyItem(ByVal SourceIDPolozka As Integer, ByVal DestinationIDDoklad As Integer, ByVal Negate As Boolean) As Integer
        Try
            Dim cmd As SqlClient.SqlCommand
            Dim NewID As Integer = Database.NewID("DOKLADY_Polozky")
            ' Most columns are copied as they are, but the copy starts unstocked (ID_Prijemka -1,
            ' PrijmutoNaSklad 0) with an empty GUID, and records its origin in ID_PolozkaZdroj,
            ' ID_Doklad_2 and GUIDSource. Because PrijmoutNaSklad is copied, a goods item becomes
            ' pending again for NaskladnitDoklad on the new document.
            cmd = New SqlClient.SqlCommand(" UPDATE     DOKLADY_Polozky SET        ID_Prijemka=-1	,            ID_Doklad=" & DestinationIDDoklad & "	,            ID_Doklad_2 = SourceItem.ID_Doklad,            ID_Skupina=SourceItem.ID_Skupina	,            ID_Produkt=SourceItem.ID_Produkt	,            ID_Vyrobek=SourceItem.ID_Vyrobek	,            ID_SkladKarta=SourceItem.ID_SkladKarta	,            ID_ASTKarta=SourceItem.ID_ASTKarta	,            ID_DruhPohybu=SourceItem.ID_DruhPohybu	,            ID_MJednotka=SourceItem.ID_MJednotka	,            ID_DPH=SourceItem.ID_DPH	,            ID_Typ=SourceItem.ID_Typ	,            ID_Pripad=SourceItem.ID_Pripad	,            ID_PolozkaZdroj=" & SourceIDPolozka & "	,            ID_Prodejce=SourceItem.ID_Prodejce	,            ID_Objednavka=SourceItem.ID_Objednavka	,            ID_TypKorekce=SourceItem.ID_TypKorekce	,            PrijmoutNaSklad=SourceItem.PrijmoutNaSklad	,            PrijmutoNaSklad=0	,            Je_Zaokrouhleni=SourceItem.Je_Zaokrouhleni	,            Mnozstvi_Prijem=SourceItem.Mnozstvi_Prijem	,            Mnozstvi_Vydej=SourceItem.Mnozstvi_Vydej	,            Mnozstvi_Dodane=SourceItem.Mnozstvi_Dodane	,            Mnozstvi_Vydane=SourceItem.Mnozstvi_Vydane	,            Cizi_Nazev=SourceItem.Cizi_Nazev	,            Cizi_Kod=SourceItem.Cizi_Kod	,            Cizi_Znacka=SourceItem.Cizi_Znacka	,            Nazev_2=SourceItem.Nazev_2	,            Cena_MJ_Pult=SourceItem.Cena_MJ_Pult	,            Cena_MJ=SourceItem.Cena_MJ	,            Cena_MJ_Cizi=SourceItem.Cena_MJ_Cizi	,            Cena_Celkem=SourceItem.Cena_Celkem	,            Cena_Celkem_Cizi=SourceItem.Cena_Celkem_Cizi	,            Sleva_Procenta=SourceItem.Sleva_Procenta	,            Sleva_Castka=SourceItem.Sleva_Castka	,            Sleva_Castka_Cizi=SourceItem.Sleva_Castka_Cizi	,            Cena_MJ_PoSleve=SourceItem.Cena_MJ_PoSleve	,            Cena_MJ_PoSleve_Cizi=SourceItem.Cena_MJ_PoSleve_Cizi	,            Cena_Celkem_PoSleve=SourceItem.Cena_Celkem_PoSleve	,            Cena_Celkem_PoSleve_Cizi=SourceItem.Cena_Celkem_PoSleve_Cizi	,            Cena_MJ_Nakupni=SourceItem.Cena_MJ_Nakupni	,            Cena_MJ_Skladova=SourceItem.Cena_MJ_Skladova	,            Cena_MJ_DPH=SourceItem.Cena_MJ_DPH	,            Cena_Celkem_DPH=SourceItem.Cena_Celkem_DPH	,            Cena_Celkem_Cenik=SourceItem.Cena_Celkem_Cenik	,            Cena_Celkem_DPH_Cizi=SourceItem.Cena_Celkem_DPH_Cizi	,            DPHSazba=SourceItem.DPHSazba	,            Kurz=SourceItem.Kurz	,            Zaruka_Dny=SourceItem.Zaruka_Dny	,            Zaruka_Mesice=SourceItem.Zaruka_Mesice	,            Zaruka_Roky=SourceItem.Zaruka_Roky	,            GUID=''	,            GUIDSource = SourceItem.GUID	,            Poznamka=SourceItem.Poznamka	,            ID_Mena=SourceItem.ID_Mena	            FROM       DOKLADY_Polozky            JOIN            (SELECT * FROM DOKLADY_Polozky with (nolock)) SourceItem            ON SourceItem.ID=" & SourceIDPolozka & " WHERE      DOKLADY_Polozky.ID=" & NewID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
            Return NewID
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2463#>") & Err.Description, MsgBoxStyle.Exclamation)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the header totals from the items and subtracts paid advances. Delivery lists sum
    ''' the items linked by ID_DodaciList, every other kind those linked by ID_Doklad. Errors are
    ''' logged or shown; an error before the UPDATE leaves the header unchanged.
    ''' </summary>
    Public Shared Sub PrepocetCastek(ByVal ID As Integer)
        Try
            Dim CastkaZaklad As Double = 0
            Dim CastkaDPH As Double = 0
            Dim CastkaCelkem As Double = 0
            Dim CastkaZakladCizi As Double = 0
            Dim CastkaDPHCizi As Double = 0
            Dim CastkaCelkemCizi As Double = 0
            ' Advances are read first; on error ZaplaceneZalohy yields zeros, so the item totals
            ' are still written.
            Dim Zalohy As Doklad.Zaloha = Doklad.ZaplaceneZalohy(ID)


            Dim Zobrazeni As Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek = Enums.TypZobrazeniPolozek.PolozkyDokladu
            If UniversalController.Druh(ID) = Core.Doklady.Enums.Druhy.DodaciList Then Zobrazeni = Enums.TypZobrazeniPolozek.PolozkyDodacihoListu
            ' Totals are the base (sum of Cena_Celkem_PoSleve), VAT (sum of Cena_Celkem_DPH) and
            ' their sum, in domestic and foreign currency, with NULL item values counted as 0.
            Dim cmd As New SqlClient.SqlCommand("           SELECT            Sum(isnull(Cena_Celkem_PoSleve,0)) as Zaklad ,            Sum(isnull(Cena_Celkem_DPH,0)) as Dan,            (Sum(isnull(Cena_Celkem_PoSleve,0)) + Sum(isnull(Cena_Celkem_DPH,0))) as Celkem,            Sum(isnull(Cena_Celkem_PoSleve_Cizi,0)) as ZakladCizi ,            Sum(isnull(Cena_Celkem_DPH_Cizi,0)) as DanCizi,            (Sum(isnull(Cena_Celkem_PoSleve_Cizi,0)) + Sum(isnull(Cena_Celkem_DPH_Cizi,0))) as CelkemCizi FROM       (SELECT * FROM DOKLADY_Polozky with (nolock) WHERE " & IIf(Zobrazeni = Enums.TypZobrazeniPolozek.PolozkyDokladu, "ID_Doklad=", "ID_DodaciList=") & ID & ") DOKLADY_Polozky " & " ", Database.Connection)

            Dim r As SqlClient.SqlDataReader = cmd.ExecuteReader()

            If r.Read = True Then
                CastkaZaklad = Database.cSysnum(r("Zaklad") & "")
                CastkaDPH = Database.cSysnum(r("Dan") & "")
                CastkaCelkem = Database.cSysnum(r("Celkem") & "")
                CastkaZakladCizi = Database.cSysnum(r("ZakladCizi") & "")
                CastkaDPHCizi = Database.cSysnum(r("DanCizi") & "")
                CastkaCelkemCizi = Database.cSysnum(r("CelkemCizi") & "")

            End If

            Database.Close(r, cmd)

            ' Rounding is written as 0, and the payable amount is total minus advances: base 675
            ' and VAT 141.75 give 816.75, and with 200 in advances Castka becomes 616.75. The
            ' foreign amounts follow the same formula.
            cmd = New SqlClient.SqlCommand("UPDATE DOKLADY SET Castka_Zaklad=" & Database.cSQLnum(CastkaZaklad) & " , Castka_DPH=" & Database.cSQLnum(CastkaDPH) & " , Castka_Celkem=" & Database.cSQLnum(CastkaCelkem) & " , Castka_Zaokrouhleni=" & 0 & " , Castka_Zaloha=" & Database.cSQLnum(Zalohy.Castka) & " , Castka=" & Database.cSQLnum((CastkaCelkem - Zalohy.Castka)) & " , Castka_Zaklad_Cizi=" & Database.cSQLnum(CastkaZakladCizi) & " , Castka_DPH_Cizi=" & Database.cSQLnum(CastkaDPHCizi) & " , Castka_Celkem_Cizi=" & Database.cSQLnum(CastkaCelkemCizi) & " , Castka_Zaokrouhleni_Cizi=" & 0 & " , Castka_Zaloha_Cizi=" & Database.cSQLnum(Zalohy.CastkaCizi) & " , Castka_Cizi=" & Database.cSQLnum((CastkaCelkemCizi - Zalohy.CastkaCizi)) & "  WHERE  ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sums Castka and Castka_Cizi of the advance links for the document, using the property name
    ''' as the result variable. Both fields fall back to 0 on error, after the error is logged or
    ''' shown.
    ''' </summary>
    Public Shared ReadOnly Property ZaplaceneZalohy(ByVal IDDoklad As Integer) As Zaloha

        Get
            Dim r1 As SqlClient.SqlDataReader
            Dim cmd1 As New SqlClient.SqlCommand
            Try
                cmd1.CommandText = "SELECT Sum(Castka) as Castka, Sum(Castka_Cizi) as CastkaCizi from DOKLADY_VAZBY_Zalohy with (nolock) where ID_Doklad=" & IDDoklad
                cmd1.Connection = Database.Connection
                r1 = cmd1.ExecuteReader
                If r1.Read = True Then
                    ZaplaceneZalohy.Castka = Database.cSysnum(r1("Castka") & "")
                    ZaplaceneZalohy.CastkaCizi = Database.cSysnum(r1("CastkaCizi") & "")
                Else
                    ZaplaceneZalohy.Castka = 0
                    ZaplaceneZalohy.CastkaCizi = 0

                End If
            Catch ex As Exception
                ZaplaceneZalohy.Castka = 0
                ZaplaceneZalohy.CastkaCizi = 0

                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(cmd1)
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Result of ZaplaceneZalohy: the advance total in domestic currency and in the foreign
    ''' currency.
    ''' </summary>
    Public Structure Zaloha
        Dim Castka As Double
        Dim CastkaCizi As Double
    End Structure

    ''' <summary>
    ''' Returns each distinct ID_Prijemka on the document's items, skipping -1, the value CopyItem
    ''' writes for an unstocked item. Items are matched by ID_Doklad only, so items linked through
    ''' ID_DodaciList are not included. Values are added as read, without conversion.
    ''' </summary>
    Public Shared Function GetListPrijemky(ByVal IDDoklad As Integer) As Microsoft.VisualBasic.Collection

        Dim Col As New Microsoft.VisualBasic.Collection
        Dim cmd As New SqlClient.SqlCommand("SELECT ID_Prijemka FROM DOKLADY_Polozky WHERE ID_Doklad=" & IDDoklad & " AND ID_Prijemka<>-1 GROUP BY ID_Prijemka ", Database.Connection)
        Dim r As SqlClient.SqlDataReader = cmd.ExecuteReader
        While r.Read
            Col.Add(r("ID_Prijemka"))
        End While
        Database.Close(r, cmd)

        Return Col
    End Function

    ''' <summary>
    ''' Stocks the pending goods items (PrijmoutNaSklad 1, PrijmutoNaSklad 0) of a document or
    ''' delivery list. Returns True when nothing is pending or the user picks No in the validation
    ''' dialog, False on Cancel, on a failed receipt or on error. Otherwise it optionally updates
    ''' purchase prices, creates one receipt for the document's contact and stocks each pending item
    ''' into it.
    ''' </summary>
    Public Shared Function NaskladnitDoklad(ByVal IDDoklad As Integer, ByVal TypZobrazeni As Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek) As Boolean
        Dim r As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand

        Try
            Dim IDDodavatel As Integer = Doklad.IDDodavatel(IDDoklad)
            '1.Kontrola
            If Not MaPolozkykNaskladneni(IDDoklad, TypZobrazeni) Then Return True

            '2.Validace
            Dim dlg As New ValidacePrijmu(IDDoklad, TypZobrazeni)
            ' DialogResult.No skips stocking but still counts as success; any result other than
            ' Cancel and No proceeds.
            Select Case dlg.ShowDialog
                Case DialogResult.Cancel
                    Return False
                Case DialogResult.No
                    Return True
                Case Else
                    ' Aktualizace ceny z nakupu
                    If dlg.chkUpdateNC.Checked Then
                        ' Purchase prices are updated before the receipt exists, using the
                        ' condition chosen in the dialog.
                        Ceny.Nakupni.Produktove.AktualizovatNC(IDDoklad, TypZobrazeni, CType(dlg.cboUdatePrice.SelectedItem.DataValue, Ceny.Nakupni.Enums.UpdatePriceCondition))

                    End If

                    ' A receipt ID of 0 or less ends with False and no item is touched.
                    Dim IDSklad As Integer = Sklad.Prijemka.Create(IDDodavatel, IDDoklad)

                    '4.skladnit polozky
                    If IDSklad > 0 Then

                        cmd.Connection = Database.Connection
                        Select Case TypZobrazeni
                            Case Enums.TypZobrazeniPolozek.PolozkyDokladu
                                ' The count only sizes the progress bar; the loop below reads the
                                ' same filter again and processes whatever rows it returns.
                                cmd.CommandText = "SELECT COUNT (ID) FROM (SELECT ID FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND        isnull(PrijmutoNaSklad,0)=0 AND ID_Doklad=" & IDDoklad & ") DTBL "
                            Case Enums.TypZobrazeniPolozek.PolozkyDodacihoListu
                                cmd.CommandText = "SELECT COUNT (ID) FROM (SELECT ID FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND        isnull(PrijmutoNaSklad,0)=0 AND ID_DodaciList=" & IDDoklad & ") DTBL "
                        End Select
                        Dim MaxRounds As Integer = 0
                        Dim ID As Integer = 0
                        MaxRounds = CInt(Val(cmd.ExecuteScalar() & ""))
                        Select Case TypZobrazeni
                            Case Enums.TypZobrazeniPolozek.PolozkyDokladu
                                cmd.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND        isnull(PrijmutoNaSklad,0)=0 AND ID_Doklad=" & IDDoklad
                            Case Enums.TypZobrazeniPolozek.PolozkyDodacihoListu
                                cmd.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND        isnull(PrijmutoNaSklad,0)=0 AND ID_DodaciList=" & IDDoklad
                        End Select

                        r = cmd.ExecuteReader

                        While r.Read
                            ' NaskladnitPolozku marks each item as stocked, so a later run of this
                            ' method finds fewer pending items. The progress counter starts at 0
                            ' and rises after each item.
                            NaskladnitPolozku(CInt(r("ID")), IDSklad, IDDodavatel)
                            UserInterface.MainForm.GetNew.RaiseProgress(MaxRounds, ID, Translator.LocalizedString(1221))
                            ID += 1
                        End While

                        Return True
                    Else
                        Return False
                    End If

            End Select
        Catch
            MsgBox(Translator.LocalizedString(1222) & " " & Err.Description, MsgBoxStyle.Exclamation)
            Return False
        Finally
            ' Closes the reader and command and resets the progress bar on every exit, including
            ' the early returns inside the Try.
            Database.Close(r, cmd)
            UserInterface.MainForm.GetNew.RaiseProgress()

        End Try
    End Function

    ''' <summary>
    ''' Moves one goods item onto the receipt. It stops with a message when the connection has no
    ''' warehouse set. The item is read only if ID_Typ is 1, and an item that is found but no longer
    ''' pending jumps to lebl1 without changes.
    ''' </summary>
    Private Shared Function NaskladnitPolozku(ByVal IDPolozka As Integer, ByVal IDPijemka As Integer, ByVal IDDodavatel As Integer) As Boolean
        Dim r As SqlClient.SqlDataReader
        If CurrentConnection.mdCurrent.IDSklad = -1 Then
            MsgBox("Není nastaven sklad pro příjem zboží. Položku nelze zapsat na sklad.", MsgBoxStyle.Exclamation)
            Exit Function
        End If
        Dim cmd As New SqlClient.SqlCommand
        Try
            Dim ID_Skupina As Integer = -1
            Dim ID_Produkt As Integer = -1
            Dim ID_SkladKarta As Integer = -1


            cmd.CommandText = "SELECT * from DOKLADY_Polozky where ID=" & IDPolozka & " AND ID_Typ=" & 1
            cmd.Connection = Database.Connection
            r = cmd.ExecuteReader
            If r.Read Then
                If Val(r("PrijmoutNaSklad") & "") = 1 And Val(r("PrijmutoNaSklad") & "") = 0 Then
                    ' The item's product is remapped through its group to the product for the
                    ' document's contact, and the stock card in the current warehouse is requested
                    ' with GetID and True.
                    ID_Skupina = Produkty.Produkt.IDSkupina(CInt(r("ID_Produkt") & ""))
                    ID_Produkt = Produkty.Produkt.GetID(ID_Skupina, IDDodavatel, True)
                    ID_SkladKarta = Sklad.SkladoveKarty.Karta.GetID(ID_Produkt, CurrentConnection.mdCurrent.IDSklad, True)
                    If Val(r("Mnozstvi_Prijem") & "") < 0 Then


                    End If
                Else
                    GoTo lebl1
                End If
            End If
            r.Close()

            ' Links the item to the receipt, stores the remapped IDs, sets PrijmutoNaSklad to 1 so
            ' it drops out of every pending query, and writes the group's MJRezervace value into
            ' Mnozstvi_Zakaznici.
            cmd.CommandText = "UPDATE     DOKLADY_Polozky SET            ID_Prijemka=" & IDPijemka & ",                    ID_SkladKarta=" & ID_SkladKarta & ",                    ID_Skupina=" & ID_Skupina & " ,                    ID_Produkt=" & ID_Produkt & " ,                    PrijmutoNaSklad=" & 1 & ",                    Mnozstvi_Zakaznici=" & Database.cSQLnum(Sklad.SkladoveKarty.Skupina.MJRezervace(ID_Skupina)) & " WHERE      ID=" & IDPolozka
            cmd.ExecuteNonQuery()

lebl1:


        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Counts items still waiting to be stocked for the document or delivery list; True when at
    ''' least one exists. Errors are logged or shown and give False, which NaskladnitDoklad treats
    ''' as nothing to do and answers with True.
    ''' </summary>
    Public Shared Function MaPolozkykNaskladneni(ByVal IDDoklad As Integer, ByVal TypZobrazeni As Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Try
            If TypZobrazeni = Enums.TypZobrazeniPolozek.PolozkyDokladu Then
                cmd.CommandText = "SELECT count(ID) as cid from DOKLADY_Polozky WHERE  ID_Doklad=" & IDDoklad & " AND        isnull(PrijmoutNaSklad,0)=1 AND        isnull(PrijmutoNaSklad,0)=0"
            ElseIf TypZobrazeni = Enums.TypZobrazeniPolozek.PolozkyDodacihoListu Then
                cmd.CommandText = "SELECT count(ID) as cid from DOKLADY_Polozky WHERE  ID_DodaciList=" & IDDoklad & " AND        isnull(PrijmoutNaSklad,0)=1 AND        isnull(PrijmutoNaSklad,0)=0"
            End If
            cmd.Connection = Database.Connection
            Return IIf(Val(cmd.ExecuteScalar & "") > 0, True, False)

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        Finally
            Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' True when the document or delivery list has any item at all, stocked or not; errors show the
    ''' exception text and return False.
    ''' </summary>
    Public Shared Function MaPolozky(ByVal IDDoklad As Integer, ByVal TypZobrazeni As Core.NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Try
            If TypZobrazeni = Enums.TypZobrazeniPolozek.PolozkyDokladu Then
                cmd.CommandText = "SELECT count(ID) as cid from DOKLADY_Polozky WHERE ID_Doklad= " & IDDoklad
            ElseIf TypZobrazeni = Enums.TypZobrazeniPolozek.PolozkyDodacihoListu Then
                cmd.CommandText = "SELECT count(ID) as cid from DOKLADY_Polozky WHERE  ID_DodaciList=" & IDDoklad
            End If
            cmd.Connection = Database.Connection
            Return IIf(Val(cmd.ExecuteScalar & "") > 0, True, False)

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Return False
        Finally
            Database.Close(cmd)
        End Try
    End Function

End Class
End Namespace
