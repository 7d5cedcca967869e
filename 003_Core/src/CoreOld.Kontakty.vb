' Contact helpers for the partial CoreOld class, reading and writing SYSTEM_Kontakty and the
' tables that point at a contact. Lookups go either through ADODB recordsets on
' CurrentConnection.mdCurrent.ADO or through SqlCommand on Database.Connection, and each helper
' builds its own recordset or command, so no state is kept between calls. The indexed properties
' map a getter onto a SELECT and a setter onto a one-column UPDATE for the contact ID passed in. A
' character-count e-mail check and a merge routine that moves references from a duplicate contact
' to the one that stays complete the set.
Option Explicit On

Imports ADODB
Imports System.Data.SqlClient
Imports CDBNETCL
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms

Imports Core.NETCore
Imports Microsoft.VisualBasic.FileSystem
Partial Public Class CoreOld
#Region "KONTAKTY"

    ''' <summary>
    ''' vrati cenu aktualniho ceniku pro kod ciziho zakazníka
    ''' </summary>
    Function KONTAKTY_GetCenazCenikuZaMJ(ByVal ID_Kontakt As Integer, ByVal CiziKod As String) As Double
        ' Takes the unit price from the contact's current price list (Je_Aktualni=1) whose item
        ' has the given foreign code. CiziKod is trimmed and its quotes doubled to fit the SQL
        ' literal. Because the match uses LIKE, a % or _ in the code acts as a wildcard. With no
        ' ORDER BY, the server's first matching row decides when several match.
        Dim rsC As New ADODB.Recordset
        rsC.Open("SELECT " & _
                 "    dbo.SYSTEM_Kontakty_Ceniky.ID, dbo.SYSTEM_Kontakty_Ceniky.ID_Kontakt, dbo.SYSTEM_Kontakty_Ceniky.Je_Aktualni, " & _
                 "           dbo.SYSTEM_Kontakty_Ceniky_Polozky.Cizi_Kod , dbo.SYSTEM_Kontakty_Ceniky_Polozky.Cena_MJ  " & _
                 "FROM       dbo.SYSTEM_Kontakty_Ceniky INNER JOIN " & _
                 "           dbo.SYSTEM_Kontakty_Ceniky_Polozky ON dbo.SYSTEM_Kontakty_Ceniky.ID = dbo.SYSTEM_Kontakty_Ceniky_Polozky.ID_Cenik " & _
                 "WHERE      ID_Kontakt=" & ID_Kontakt & " AND Cizi_Kod like '" & Replace(Trim(CiziKod), "'", "''") & "' AND   Je_Aktualni=1", CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
        If rsC.EOF = False Then
            ' Appending "" turns a DBNull Cena_MJ into an empty string before Trim, and
            ' Database.cSysnum converts the text to the returned number.
            KONTAKTY_GetCenazCenikuZaMJ = Database.cSysnum(Trim(rsC.Fields("Cena_MJ").Value & ""))
        Else
            ' A missing price returns 0, the same as a stored zero price.
            KONTAKTY_GetCenazCenikuZaMJ = 0
        End If
        rsC.Close()
        rsC = Nothing
    End Function

    ''' <summary>
    ''' Vraci poznamku uzivatele
    ''' </summary>
    Public ReadOnly Property KONTAKTY_Poznamka(ByVal IDKontakt As Integer) As String
        Get
            ' Returns the trimmed Poznamka_1 text. A missing contact, a null note and any error
            ' while opening or reading all give "", because the empty Catch swallows the
            ' exception.
            Dim cString As String = ""
            Dim rs As New ADODB.Recordset
            Try
                rs.Open("SELECT Poznamka_1 from SYSTEM_Kontakty where ID=" & IDKontakt, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
                If rs.EOF = False Then
                    cString = Trim(rs.Fields("Poznamka_1").Value & "")
                Else
                    cString = ""
                End If
                rs.Close()
                rs = Nothing
            Catch
            End Try
            Return cString
        End Get
    End Property

    Function KONTAKTY_GetPocetProduktu(ByVal ID As Integer) As Integer
        ' Counts products whose supplier is this contact. The nolock hint reads without waiting
        ' for locks, so rows from uncommitted transactions can be counted. A null scalar becomes
        ' "" through the concatenation, and Val turns that into 0.
        Dim rs As SqlCommand = New SqlCommand("SELECT count(ID) as cid from (SELECT ID FROM SKLAD_Produkty with (nolock) WHERE ID_Dodavatel=" & ID & ") SKLAD_Produkty ", Database.Connection)
        KONTAKTY_GetPocetProduktu = Val(rs.ExecuteScalar & "")
        Database.Close(rs)
    End Function

    Function KONTAKTY_GetPocetDokladu(ByVal ID As Integer) As Integer
        ' Same pattern as KONTAKTY_GetPocetProduktu, counting DOKLADY rows whose ID_Kontakt is
        ' this contact.
        Dim rs As SqlCommand = New SqlCommand("SELECT count(ID) as cid from (SELECT ID FROM DOKLADY  with (nolock) WHERE ID_Kontakt=" & ID & ") DOKLADY ", Database.Connection)
        KONTAKTY_GetPocetDokladu = Val(rs.ExecuteScalar & "")
        Database.Close(rs)
    End Function


    ''' <summary>
    ''' Flag stored as an integer column. Only a stored value of 1 reads as True; 0, null or any
    ''' other number reads as False.
    ''' </summary>
    Property KONTAKTY_ZasilatKopieFaktur(ByVal ID As Integer) As Boolean
        Get
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from SYSTEM_Kontakty where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            ' When no row has this ID, nothing is assigned, so the getter returns the Boolean
            ' default False.
            If rs.EOF = False Then
                If Val(rs.Fields("ZasilatKopieFaktur").Value & "") = 1 Then KONTAKTY_ZasilatKopieFaktur = True Else KONTAKTY_ZasilatKopieFaktur = False
            End If
            rs.Close()
            rs = Nothing
        End Get
        Set(ByVal value As Boolean)
            ' cSet starts at 0 and only Case True changes it, so False is written as 0 and True as
            ' 1.
            Dim cSet As Integer
            Dim rs As New ADODB.Recordset
            cSet = 0
            Select Case value
                Case True
                    cSet = 1
                Case False
            End Select
            ' The UPDATE runs through Recordset.Open and returns no rows; an ID with no row
            ' updates nothing and raises no error.
            rs.Open("UPDATE SYSTEM_KONTAKTY SET ZasilatKopieFaktur=" & cSet & " where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            rs = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Same read/write pattern as KONTAKTY_ZasilatKopieFaktur, on the ZasilatNaklListy column.
    ''' </summary>
    Property KONTAKTY_ZasilatNaklListy(ByVal ID As Integer) As Boolean
        Get
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from SYSTEM_Kontakty where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            If rs.EOF = False Then
                If Val(rs.Fields("ZasilatNaklListy").Value & "") = 1 Then KONTAKTY_ZasilatNaklListy = True Else KONTAKTY_ZasilatNaklListy = False
            End If
            rs.Close()
            rs = Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim cSet As Integer
            Dim rs As New ADODB.Recordset
            cSet = 0
            Select Case value
                Case True
                    cSet = 1
                Case False
            End Select
            rs.Open("UPDATE SYSTEM_KONTAKTY SET ZasilatNaklListy=" & cSet & " where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            rs = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Getter returns the trimmed address, or "" when the contact is missing or the column is null.
    ''' </summary>
    Property KONTAKTY_EmailKopieFaktur(ByVal ID As Integer) As String
        Get
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from SYSTEM_Kontakty where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            If rs.EOF = False Then
                KONTAKTY_EmailKopieFaktur = Trim(rs.Fields("EmailKopieFaktur").Value & "")
            Else
                KONTAKTY_EmailKopieFaktur = ""
            End If
            rs.Close()
            rs = Nothing
        End Get
        Set(ByVal value As String)
            Dim rs As New ADODB.Recordset
            ' The value is stored as given, untrimmed and not passed through
            ' KONTAKTY_ValidateEmail; only single quotes are doubled to keep the SQL literal
            ' intact.
            rs.Open("UPDATE SYSTEM_KONTAKTY SET EmailKopieFaktur='" & Replace(value, "'", "''") & "' where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            rs = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as KONTAKTY_EmailKopieFaktur, on the EmailNaklListy column.
    ''' </summary>
    Property KONTAKTY_EmailNaklListy(ByVal ID As Integer) As String
        Get
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from SYSTEM_Kontakty where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            If rs.EOF = False Then
                KONTAKTY_EmailNaklListy = Trim(rs.Fields("EmailNaklListy").Value & "")
            Else
                KONTAKTY_EmailNaklListy = ""
            End If
            rs.Close()
            rs = Nothing
        End Get
        Set(ByVal value As String)
            Dim rs As New ADODB.Recordset
            rs.Open("UPDATE SYSTEM_KONTAKTY SET EmailNaklListy='" & Replace(value, "'", "''") & "' where ID=" & ID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
            rs = Nothing
        End Set
    End Property

    Function KONTAKTY_ValidateEmail(ByVal data As String) As Boolean
        Dim cou1, cou2 As Integer
        Dim t1, t2 As Integer
        t1 = 0
        t2 = 0
        cou1 = 0
        cou2 = 0
        ' First pass counts "@" characters into t1.
        For cou1 = 0 To data.Length - 1
            If data(cou1).ToString = "@" Then
                t1 = t1 + 1
            End If
        Next
        ' Second pass counts "." characters into t2.
        For cou1 = 0 To data.Length - 1
            If data(cou1).ToString = "." Then
                t2 = t2 + 1
            End If
        Next
        If t1 = 1 And t2 > 0 Then
            KONTAKTY_ValidateEmail = True
        Else
            KONTAKTY_ValidateEmail = False
        End If
    End Function

    ''' <summary>
    ''' Merges a duplicate contact into the correct one. Every shown reference to IDKontaktSpatny is
    ''' repointed to IDKontaktSpravny, and then the duplicate contact row is deleted. All statements
    ''' run in one transaction: if one fails, the ones before it are rolled back and the rest are
    ''' skipped.
    ''' </summary>
    Sub KONTAKTY_SjednotitKontakty(ByVal IDKontaktSpravny As Integer, ByVal IDKontaktSpatny As Integer)
        ' One recordset object runs every statement in turn; action queries return no rows. If
        ' both IDs are equal, each UPDATE sets a column to the value it already has, but the
        ' DELETE statements still remove that contact's price rows, discounts and the contact row
        ' itself.
        Dim rs As New ADODB.Recordset
        ' The transaction is on the shared connection, so it also covers any other work on that
        ' connection until commit or rollback.
        CurrentConnection.mdCurrent.ADO.BeginTrans()
        Try
            ' DOKLADY refers to a contact through three columns (ID_Kontakt, ID_Objednatel,
            ' ID_Prijemce), each moved by its own statement. A document where the duplicate is
            ' only the recipient is still repointed.
            rs.Open("UPDATE DOKLADY SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY SET ID_Objednatel=" & IDKontaktSpravny & " WHERE ID_Objednatel=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY SET ID_Prijemce=" & IDKontaktSpravny & " WHERE ID_Prijemce=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY_Prijemky SET ID_Dodavatel=" & IDKontaktSpravny & " WHERE ID_Dodavatel=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY_Prijemky SET ID_Prijemce=" & IDKontaktSpravny & " WHERE ID_Prijemce=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY_Prijemky SET ID_Objednatel=" & IDKontaktSpravny & " WHERE ID_Objednatel=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE AUTOMAT SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE BANKA_Vypisy_Polozky SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE BANKA_Prikazy_Polozky SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY_ObchodniPripady SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOKLADY_PrijmoveDoklady SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE DOPRAVA_NakladoveListy SET ID_Prijemce=" & IDKontaktSpravny & " WHERE ID_Prijemce=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE MARKETING_Akce_Polozky SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE OBJEDNAVKY SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE OBJEDNAVKY SET ID_Prijemce=" & IDKontaktSpravny & " WHERE ID_Prijemce=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE POHLEDAVKY SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE REKLAMACE SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SKLAD_Kosik SET ID_Zakaznik=" & IDKontaktSpravny & " WHERE ID_Zakaznik=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            ' Moving supplier links means products of the duplicate now count in
            ' KONTAKTY_GetPocetProduktu for the kept contact.
            rs.Open("UPDATE SKLAD_Produkty SET ID_Dodavatel=" & IDKontaktSpravny & " WHERE ID_Dodavatel=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SMLOUVY SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            ' Price lists are moved, not merged. If both contacts had a list flagged
            ' Je_Aktualni=1, the kept contact ends up with two, and KONTAKTY_GetCenazCenikuZaMJ
            ' takes whichever matching row the server returns first.
            rs.Open("UPDATE SYSTEM_Kontakty_Ceniky SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            ' Price and discount rows of the duplicate (here and in Indivceny, Indivceny_ms and
            ' Slevy) are deleted rather than moved, so the kept contact keeps only its own prices
            ' and discounts.
            rs.Open("DELETE SYSTEM_Kontakty_Ceny WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            ' Several child tables name the column KontaktID instead of ID_Kontakt, so each
            ' statement uses that table's own column name.
            rs.Open("UPDATE SYSTEM_Kontakty_CislaUctu SET KontaktID=" & IDKontaktSpravny & " WHERE KontaktID=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SYSTEM_Kontakty_Cross SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SYSTEM_Kontakty_DanovePovinnosti SET KontaktID=" & IDKontaktSpravny & " WHERE KontaktID=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("DELETE SYSTEM_Kontakty_Indivceny  WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("DELETE SYSTEM_Kontakty_Indivceny_ms  WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SYSTEM_Kontakty_Osoby SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SYSTEM_Kontakty_OstRegistrCisla SET KontaktID=" & IDKontaktSpravny & " WHERE KontaktID=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE SYSTEM_Kontakty_SeznamKontaktu SET KontaktID=" & IDKontaktSpravny & " WHERE KontaktID=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("DELETE SYSTEM_Kontakty_Slevy WHERE ID_Zakaznik=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE VRACENKY SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rs.Open("UPDATE ZASILKY SET ID_Kontakt=" & IDKontaktSpravny & " WHERE ID_Kontakt=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            ' The contact row is deleted last, so the deletion happens only after every earlier
            ' statement has succeeded.
            rs.Open("DELETE SYSTEM_Kontakty WHERE ID=" & IDKontaktSpatny, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            ' Commit makes every move and deletion above visible at once.
            CurrentConnection.mdCurrent.ADO.CommitTrans()
        Catch
            ' After rollback the error is reported through RaiseErr with the translated label plus
            ' Err.Description, and it is not rethrown. The sub then returns normally, so a caller
            ' can't tell from the call alone that the merge failed.
            CurrentConnection.mdCurrent.ADO.RollbackTrans()
            NETCore.UserInterface.UI.RaiseErr(Translator.TranslateLabel("Problém ve funkci: CoreOld.KONTAKTY_SjednotitKontakty()") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub

#End Region

End Class
