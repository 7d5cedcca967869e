' Keeps one supplier's price list in SYSTEM_Kontakty_Cenik and copies those prices into
' Cena_Nakupni of SKLAD_Produkty. Create adds or refreshes one price row matched by the supplier's
' code and Znacka, and Clear deletes every row of a contact. PrepocetProduktu links products
' through SYSTEM_Kontakty_Cross to those rows and writes their purchase price, while
' VynulovatPevneNakupniCeny sets those prices to zero and Cena reads one price back. Every member
' runs on the shared Database.Connection, closes its objects through Database.Close and reports
' exceptions instead of passing them on.
Imports System.Data.SqlClient
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.CurrentConnection
Imports Core.Login.Enums

Namespace NETCore.Partneri.Dodavatel
Public Class Cenik

#Region "Nakup"

    Public Shared Sub Clear(ByVal IDDodavatel As Integer)
        Dim cmd As New SqlCommand
        cmd.Connection = Database.Connection
        ' CommandTimeout counts seconds, so 5 * 60 * 1000 gives 300000 seconds, and in practice a
        ' long delete is never cut off.
        cmd.CommandTimeout = 5 * 60 * 1000
        Try
            ' Only price-list rows go; purchase prices already written into SKLAD_Produkty stay
            ' until PrepocetProduktu or VynulovatPevneNakupniCeny runs.
            cmd.CommandText = "DELETE  SYSTEM_Kontakty_Cenik  WHERE  ID_Kontakt=" & IDDodavatel
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The Events interface gets a text event and any other interface gets a modal message
            ' box; in both cases the caller continues as if the call had succeeded.
            If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try

    End Sub


    ''' <summary>
    ''' Returns the ID of the refreshed or newly filled row, or -1 when Kod is empty or CenaMJ
    ''' compares equal to zero (for example "0"); the database is not touched in that case.
    ''' </summary>
    Public Shared Function Create(ByVal IDDodavatel As Integer, ByVal Kod As String, ByVal Znacka As String, ByVal Nazev As String, ByVal CenaMJ As String, ByVal TestExist As Boolean) As Integer
        Dim ID As Integer
        Try
            If Kod = "" Or CenaMJ = 0 Then
                Return -1
            End If

            Dim cmd As SqlCommand
            Dim dr As SqlDataReader


            '' Test existence kodu u daneho
            If TestExist = True Then
                ' LIKE is used, so % or _ in Kod or Znacka act as wildcards; when several rows
                ' match, only the first one read is taken.
                cmd = New SqlCommand("SELECT     ID " & _
            "FROM       SYSTEM_Kontakty_Cenik " & _
            "WHERE      Cizi_Kod like @Kod AND Znacka Like @Znacka AND ID_Kontakt=" & IDDodavatel, Database.Connection)
                ' Appending "" turns Nothing into an empty string, so the parameter always carries
                ' a value.
                cmd.Parameters.AddWithValue("@Kod", Kod & "")
                cmd.Parameters.AddWithValue("@Znacka", Znacka & "")
                dr = cmd.ExecuteReader
                If dr.Read = True Then
                    ID = CInt(dr("ID"))
                End If
                Database.Close(dr, cmd)
            Else
                ' Without the existence test the insert branch always runs, so repeated calls
                ' create duplicate rows for the same code.
                ID = -1
            End If


            ' For an existing row only the price, the name and Datum_Akt change; Cizi_Kod, Znacka
            ' and ID_Kontakt keep their stored values.
            If ID > 0 Then
                cmd = New SqlCommand("UPDATE     SYSTEM_Kontakty_Cenik " & _
                          "SET        Cena=" & Database.cSQLnum(CenaMJ) & ", " & _
                          "           Cizi_Nazev='" & Database.CorrectSQLString(Nazev, 300) & "', " & _
                          "           Datum_Akt=GetDate() " & _
                          "WHERE      ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return ID
            Else
                ' The following statement is an UPDATE by ID, so it writes data only if a row with
                ' IDCenik already exists; the code relies on Database.NewID having made it. Text
                ' values are passed with the limits 40, 300 and 50.
                Dim IDCenik As Integer = Database.NewID("SYSTEM_Kontakty_Cenik")
                cmd = New SqlCommand("UPDATE     SYSTEM_Kontakty_Cenik " & _
                          "SET        ID_Kontakt=" & IDDodavatel & ", " & _
                          "           Cena=" & Database.cSQLnum(CenaMJ) & ", " & _
                          "           Cizi_Kod='" & Database.CorrectSQLString(Kod, 40) & "', " & _
                          "           Cizi_Nazev='" & Database.CorrectSQLString(Nazev, 300) & "', " & _
                          "           Znacka='" & Database.CorrectSQLString(Znacka, 50) & "', " & _
                          "           Datum_Akt=GetDate() " & _
                          "WHERE      ID=" & IDCenik, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return IDCenik


            End If
        Catch ex As Exception
            If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        ' Reached only after an exception, because both branches return earlier; the result is
        ' then 0 if the failure came before the lookup, otherwise the found ID or -1.
        Return ID
    End Function

    ''' <summary>
    ''' Zeroes the purchase price of every level-2 product of the supplier, including rows with
    ''' Price_Locked set, which PrepocetProduktu can leave alone.
    ''' </summary>
    Public Shared Sub VynulovatPevneNakupniCeny(ByVal IDDOdavatel As Integer)
        Try
            Dim strSQL As String = ""
            strSQL += "UPDATE 	SKLAD_Produkty "
            strSQL += "SET			Cena_Nakupni = 0.0  "
            strSQL += "FROM		SKLAD_Produkty "
            strSQL += "WHERE		ID_Level=2 AND ID_Dodavatel=" & IDDOdavatel
            Dim cmd As New SqlClient.SqlCommand(strSQL, Database.Connection)
            ' 600000 seconds, the same long timeout used by PrepocetProduktu.
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Runs the same UPDATE twice, first through all cross rows of the supplier and then only
    ''' through rows with Is_True=1. Because the second pass runs last, its price wins when a parent
    ''' product has several cross rows. The new price is Cena * Kurz, for example 10 * 25.5 = 255,
    ''' or CenaZM unchanged when PouzitZakladniMenu is True.
    ''' </summary>
    Public Shared Sub PrepocetProduktu(ByVal IDDodavatel As Integer, ByVal Kurz As Double, ByVal PrepsatZamcene As Boolean, Optional PouzitZakladniMenu As Boolean = False)

        Dim cmd As New SqlCommand

        Try

            Dim strSQL As String


            '' Pres jeden mod softveru - obsahuje cenik produktu
            strSQL = ""
            strSQL &= "DECLARE @IDDodavatel int ; SET @IDDodavatel = " & IDDodavatel & " "
            ' Kurz is stored as Decimal(19,5), so the rate is rounded to five decimal places
            ' before it multiplies Cena.
            strSQL &= "DECLARE @Kurz Decimal(19,5); SET @Kurz = " & Database.cSQLnum(Kurz) & " "
            strSQL &= " "
            strSQL &= " "
            strSQL &= "UPDATE	SKLAD_Produkty "
            strSQL &= "SET	Cena_Nakupni = (0.0000 + " & IIf(PouzitZakladniMenu = False, "SYSTEM_Kontakty_Cenik.Cena * @Kurz ", "SYSTEM_Kontakty_Cenik.CenaZM") & ")  "
            strSQL &= "FROM	SKLAD_Produkty "
            strSQL &= "	    JOIN "
            ' Only level-2 products of the supplier are changed. When PrepsatZamcene is False,
            ' rows with Price_Locked set are skipped, and a NULL Price_Locked counts as unlocked.
            strSQL &= "	    (SELECT ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=@IDDodavatel AND ID_Level=2 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0", "") & ") Produkty "
            strSQL &= "	    ON Produkty.ID= SKLAD_Produkty.ID "
            strSQL &= "	    JOIN "
            strSQL &= "	    (SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=@IDDodavatel) SYSTEM_Kontakty_Cross  "
            ' The cross row is found through the product's ID_Parent, not its own ID, so all
            ' level-2 children of one parent get the same price.
            strSQL &= "	ON SYSTEM_Kontakty_Cross.ID_Produkt=Produkty.ID_Parent "
            strSQL &= "        JOIN  "
            strSQL &= "       (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=@IDDodavatel) SYSTEM_Kontakty_Cenik  "
            ' Both Cizi_Kod and Znacka must be equal; because this is a plain equality join, a
            ' NULL on either side never matches.
            strSQL &= "        ON SYSTEM_Kontakty_Cenik.Cizi_Kod=SYSTEM_Kontakty_Cross.Cizi_Kod AND SYSTEM_Kontakty_Cenik.Znacka=SYSTEM_Kontakty_Cross.Znacka "
            strSQL &= "WHERE   isnull(SYSTEM_Kontakty_Cross.ID_Produkt,-1) > 0"

            cmd = New SqlCommand(strSQL, Database.Connection)
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            ''''''' Pro dodavatele s prio
            strSQL = "DECLARE @IDDodavatel int ; SET @IDDodavatel = " & IDDodavatel & " "
            strSQL &= "DECLARE @Kurz Decimal(19,5); SET @Kurz = " & Database.cSQLnum(Kurz) & " "
            strSQL &= " "
            strSQL &= " "
            strSQL &= "UPDATE	SKLAD_Produkty "
            strSQL &= "SET	Cena_Nakupni = (0.0000 + " & IIf(PouzitZakladniMenu = False, "SYSTEM_Kontakty_Cenik.Cena * @Kurz ", "SYSTEM_Kontakty_Cenik.CenaZM") & ")  "
            strSQL &= "FROM	SKLAD_Produkty "
            strSQL &= "	    JOIN "
            strSQL &= "	    (SELECT ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=@IDDodavatel AND ID_Level=2 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0", "") & ") Produkty "
            strSQL &= "	    ON Produkty.ID= SKLAD_Produkty.ID "
            strSQL &= "	    JOIN "
            ' Is_True=1 limits the second pass to the marked cross rows, which then overwrite what
            ' the first pass wrote for the same products.
            strSQL &= "	    (SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=@IDDodavatel AND Is_True=1) SYSTEM_Kontakty_Cross  "
            strSQL &= "	ON SYSTEM_Kontakty_Cross.ID_Produkt=Produkty.ID_Parent "
            strSQL &= "        JOIN  "
            strSQL &= "       (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=@IDDodavatel) SYSTEM_Kontakty_Cenik  "
            strSQL &= "        ON SYSTEM_Kontakty_Cenik.Cizi_Kod=SYSTEM_Kontakty_Cross.Cizi_Kod AND SYSTEM_Kontakty_Cenik.Znacka=SYSTEM_Kontakty_Cross.Znacka "
            strSQL &= "WHERE   isnull(SYSTEM_Kontakty_Cross.ID_Produkt,-1) > 0"

            cmd = New SqlCommand(strSQL, Database.Connection)
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Closes the command on the failure path too; on success it has already been closed
            ' once.
            Database.Close(cmd)
        End Try
    End Sub


    ''' <summary>
    ''' ExecuteScalar returns only the first column of the first row, which is Cena, so ID_Mena and
    ''' Mena are read but not used. When nothing matches, an empty string goes to cSysnum, and when
    ''' an exception occurs the result is 0.
    ''' </summary>
    Public Shared ReadOnly Property Cena(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer) As Double
        Get
            Try
                Dim cmd As New SqlCommand("SELECT " & _
                    "        SYSTEM_Kontakty_Cenik.Cena, " & _
                    "               SYSTEM_Kontakty_Cenik.ID_Mena, " & _
                    "               SYSTEM_Kontakty_Cenik.Mena " & _
                    "FROM           SYSTEM_Kontakty_Cross with (nolock) " & _
                    "               INNER JOIN " & _
                    "               SYSTEM_Kontakty_Cenik with (nolock) ON  " & _
                    "               SYSTEM_Kontakty_Cross.Cizi_Kod = SYSTEM_Kontakty_Cenik.Cizi_Kod AND SYSTEM_Kontakty_Cenik.Znacka = SYSTEM_Kontakty_Cross.Znacka " & _
                    "WHERE          SYSTEM_Kontakty_Cross.ID_Produkt=" & IDSkupina & " AND " & _
                    "                SYSTEM_Kontakty_Cross.ID_Kontakt=" & IDDodavatel & " AND " & _
                    "                SYSTEM_Kontakty_Cenik.ID_Kontakt=" & IDDodavatel & _
                    "        ", Database.Connection)
                Dim result As Double = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return result
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return 0
            End Try
        End Get
    End Property

#End Region

End Class
End Namespace
