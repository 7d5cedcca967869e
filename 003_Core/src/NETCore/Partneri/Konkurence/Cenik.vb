' Keeps a per-partner list of competitor prices in SYSTEM_Kontakty_ConcurencyPriceList, where a
' row is matched by item code, supplier and group within a partner. Clear removes a partner's
' whole list. Exists checks for a matching row, Create either refreshes the price on the matching
' row or fills a new one, and Cena reads a stored price back. Each method runs its command on a
' shared connection and passes it to a Close helper when done. Except in Clear, exceptions are
' caught inside the method, reported according to the current user's interface type, and turned
' into a default return value.
Namespace NETCore.Partneri.Konkurence
    Public Class Cenik
        ''' <summary>
        ''' Deletes every competitor price row of the partner, whatever its code, supplier or group;
        ''' there is no Try block here, so a database error reaches the caller.
        ''' </summary>
        Public Shared Sub Clear(ByVal IDPartner As Integer)
            Dim sc As New SqlClient.SqlCommand("DELETE  SYSTEM_Kontakty_ConcurencyPriceList WHERE      ID_Partner=" & IDPartner, Database.Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Sub
        ''' <summary>
        ''' Same check with no row left out: -1 fails the IgnoreID &gt; 0 test, so the extra
        ''' condition is never added.
        ''' </summary>
        Public Shared Function Exists(ByVal IDPartner As Integer, ByVal Kod As String, ByVal Dodavatel As String, ByVal IDSkupina As Integer) As Boolean
            Return Exists(IDPartner, Kod, Dodavatel, IDSkupina, -1)
        End Function
        ''' <summary>
        ''' Returns True when a row with the same code, supplier and group already exists for the
        ''' partner, optionally leaving one row ID out of the match. On an exception the function
        ''' result is never assigned, so after the error is reported the caller gets False.
        ''' </summary>
        Public Shared Function Exists(ByVal IDPartner As Integer, ByVal Kod As String, ByVal Dodavatel As String, ByVal IDSkupina As Integer, ByVal IgnoreID As Integer) As Boolean
            Try
                ' An empty code never counts as a match, so no query runs for it.
                If Kod = "" Then
                    Return False
                End If

                ' Code and supplier go in as parameters while the integer keys are concatenated;
                ' with IgnoreID 15 the text ends in " AND ID<>15", so row 15 can be checked
                ' against the others without matching itself.
                Dim SQL As New SqlClient.SqlCommand("SELECT     ID " & _
                                             "FROM       SYSTEM_Kontakty_ConcurencyPriceList " & _
                                             "WHERE      Kod_Polozky = @Kod AND " & _
                                             "           Dodavatel = @Dodavatel AND  " & _
                                             "           ID_Skupina=" & IDSkupina & " AND " & _
                                             "           ID_Partner=" & IDPartner & " " & _
                                             "           " & IIf(IgnoreID > 0, " AND ID<>" & IgnoreID, "") _
                                             , Connection)
                SQL.Parameters.AddWithValue("@Kod", Kod)
                ' A Nothing supplier is compared as an empty string.
                SQL.Parameters.AddWithValue("@Dodavatel", If(Dodavatel, ""))
                Dim R As SqlClient.SqlDataReader = SQL.ExecuteReader
                ' Only whether a first row exists matters; how many rows match is not counted.
                If R.Read Then
                    Exists = True
                Else
                    Exists = False
                End If
                Close(R, SQL)
            Catch ex As Exception
                ' Users on the Events interface get the error as a private text event, all others
                ' get a blocking message box.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Function
        ''' <summary>
        ''' Stores a competitor price and returns a row ID: the matched row's ID when it was
        ''' updated, the new ID otherwise, -1 when the code is empty or CenaMJ is zero, and 0 when
        ''' an exception was reported. With TestExist False no lookup runs and a new row is always
        ''' filled, even if an equal one exists.
        ''' </summary>
        Public Shared Function Create(ByVal IDPartner As Integer, ByVal Kod As String, ByVal Dodavatel As String, ByVal IDSkupina As Integer, ByVal CenaMJCizi As String, ByVal Kurz As Double, ByVal CenaMJ As Double, ByVal TestExist As Boolean) As Integer
            Try
                Dim ID As Integer = 0
                ' Or evaluates both sides; either an empty code or a zero price is refused before
                ' any database work.
                If Kod = "" Or CenaMJ = 0 Then
                    Return -1
                End If
                ' ID ends as 0 when the lookup finds nothing and as -1 when the lookup is skipped;
                ' both fall into the new-row branch below, because only a positive ID means a
                ' match.
                If TestExist Then
                    ' Same match as the Exists overload without an excluded ID, but it keeps the
                    ' ID of the first row read.
                    Dim SQL As New SqlClient.SqlCommand("SELECT     ID " & _
                                                        "FROM       SYSTEM_Kontakty_ConcurencyPriceList " & _
                                                        "WHERE      Kod_Polozky = @Kod AND " & _
                                                        "           Dodavatel = @Dodavatel AND " & _
                                                        "           ID_Skupina=" & IDSkupina & " AND " & _
                                                        "           ID_Partner=" & IDPartner, Connection)
                    SQL.Parameters.AddWithValue("@Kod", Kod)
                    SQL.Parameters.AddWithValue("@Dodavatel", If(Dodavatel, ""))
                    Dim R As SqlClient.SqlDataReader = SQL.ExecuteReader
                    If R.Read Then
                        ID = R("ID")
                    End If
                    Close(R, SQL)
                Else
                    ID = -1
                End If

                If ID > 0 Then
                    ' A matched row keeps its code, supplier, group and partner; only the foreign
                    ' price, rate, price, user and timestamp are rewritten.
                    Dim SQL As New SqlClient.SqlCommand("UPDATE     SYSTEM_Kontakty_ConcurencyPriceList " & _
                                                        "SET        Cena_Cizi=" & cSQLnum(CenaMJCizi) & "," & _
                                                        "           Kurz=" & cSQLnum(Kurz) & "," & _
                                                        "           Cena=" & cSQLnum(CenaMJ) & "," & _
                                                        "           ID_UZivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                                                        "           Datum=GetDate() " & _
                                                        "WHERE      ID=" & ID, Connection)
                    SQL.ExecuteNonQuery()
                    Database.Close(SQL)
                    Create = ID
                    Exit Function
                Else
                    Dim SQL As String
                    ' The ID comes from NewID for this table, and the row with that ID is then
                    ' given all its columns by an UPDATE; code and supplier pass through
                    ' CorrectSQLString with 50 as the length argument.
                    Dim nID As Integer = NewID("SYSTEM_Kontakty_ConcurencyPriceList")
                    SQL = "UPDATE     SYSTEM_Kontakty_ConcurencyPriceList " & _
                          "SET        Kod_Polozky='" & CorrectSQLString(Kod, 50) & "'," & _
                          "           Dodavatel='" & CorrectSQLString(Dodavatel, 50) & "'," & _
                          "           ID_Skupina=" & IDSkupina & "," & _
                          "           ID_Partner=" & IDPartner & "," & _
                          "           Cena_Cizi=" & cSQLnum(CenaMJCizi) & "," & _
                          "           Kurz=" & cSQLnum(Kurz) & "," & _
                          "           Cena=" & cSQLnum(CenaMJ) & "," & _
                          "           ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                          "           Datum=GetDate() " & _
                          "FROM       SYSTEM_Kontakty_ConcurencyPriceList " & _
                          "WHERE      ID=" & nID
                    Dim SQLc As New SqlClient.SqlCommand(SQL, Connection)
                    SQLc.ExecuteNonQuery()
                    Database.Close(SQLc)
                    Create = nID
                End If

            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns the stored price for a partner, group and supplier, or 0 after reporting an
        ''' exception. The supplier here is an Integer written into a LIKE pattern as its digits.
        ''' ExecuteScalar takes the first column of the first row, and with no ORDER BY, which of
        ''' several matching rows that is is not fixed.
        ''' </summary>
        Public Shared ReadOnly Property Cena(ByVal IDPartner As Integer, ByVal IDSkupina As Integer, ByVal Dodavatel As Integer) As Double
            Get
                Try
                    ' WITH (NOLOCK) lets the read go ahead without waiting on locks held by other
                    ' transactions.
                    Dim SQL As New SqlClient.SqlCommand("SELECT         SYSTEM_Kontakty_ConcurencyPriceList.Cena " & _
                                                        "FROM           SYSTEM_Kontakty_ConcurencyPriceList with (nolock) " & _
                                                        "WHERE          SYSTEM_Kontakty_ConcurencyPriceList.ID_Skupina=" & IDSkupina & " AND " & _
                                                        "                 SYSTEM_Kontakty_ConcurencyPriceList.ID_Partner=" & IDPartner & " AND " & _
                                                        "                 SYSTEM_Kontakty_ConcurencyPriceList.Dodavatel Like '" & Dodavatel & "'        ", Database.Connection)

                    ' With no matching row ExecuteScalar gives Nothing, and concatenating "" turns
                    ' it into an empty string before cSysnum converts it.
                    Dim C As Double = cSysnum(SQL.ExecuteScalar & "")
                    Database.Close(SQL)
                    Return C
                Catch ex As Exception
                    If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return 0
                End Try
            End Get
        End Property
    End Class
End Namespace
