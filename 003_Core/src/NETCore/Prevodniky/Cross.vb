' Looks up, creates, links, merges and deletes OEM cross-reference records in SQL Server tables,
' shown as error text in the event panel or a message box. Every shared method opens its own
' command on Database.Connection and closes it with Database.Close. Values reach the database
' through string-built SQL, except for manufacturer names, which are passed as parameters. Missing
' or failed results come back as -1 (sometimes 0), not as exceptions. Records are built in layers:
' GetID_Vyrobce supplies the manufacturer for Create, and CreateConnection then links an OEM
' record to a product. SloucitKarty merges two OEM records, moving the old one's links and
' breakdown rows before Delete removes what is left.
Imports System.Data.SqlClient
Imports Core.DatabazoveProcedury
Imports Core.ZahájeníSpojení
Imports MdCore

Namespace NETCore.Prevodniky

    ''' <summary>
    ''' Instance members pass work to the object stored by SetNew, while the shared members do the
    ''' database work directly.
    ''' </summary>
    Public Class Cross
        Implements IxlezaInterface_Cross 'implementuje interface

        ''' <summary>
        ''' Each read makes a fresh instance, because the class has no fields of its own to share.
        ''' </summary>
        Public Shared ReadOnly Property GetNew() As Cross 'vrátí novou instanci této třídy
            Get
                Return New Cross
            End Get
        End Property

        ''' <summary>
        ''' SetNew must run before Add or Open on any instance, since both pass their calls to
        ''' whatever object this stores.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Cross.iInterfaceClass = InterfaceClass
        End Sub


        ''' <summary>
        ''' Whatever the stored object's Add returns is turned into an Integer with CInt, so a value
        ''' that cannot convert throws here.
        ''' </summary>
        Public Function Add() As Integer Implements IxlezaInterface_Cross.Add
            Return CInt(IxlezaInterfaceClass_Cross.iInterfaceClass.Add())
        End Function


        ''' <summary>
        ''' Removes one OEM record and every row that refers to it, all in one transaction. It
        ''' returns True on commit and False when the permission check or the batch fails.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            ' The check comes before the transaction is opened, so a refused user causes no
            ' database work at all.
            If Not Core.Uzivatele.Opravneni.OveritOpravneni(222) Then Return False
            Dim command As SqlCommand
            Dim conn As SqlConnection = Database.Connection
            ' The transaction is bound to the same connection the command uses, so all seven
            ' deletes commit together or not at all.
            Dim myTrans As SqlTransaction = conn.BeginTransaction()
            Try
                ' The statements run as one batch in one round trip. The CROSS_Rozklady and
                ' CROSS_Vlastnosti rows are matched by a type column equal to 2 plus this ID.
                ' Rozklady rows go whether the record is the whole or the part.
                command = New SqlCommand("       DELETE CROSS_Oem WHERE ID=" & ID & _
                                         "        DELETE CROSS_Connection WHERE ID_Oem=" & ID & _
                                         "         DELETE CROSS_Rozklady WHERE ID_Typ_Celek=2 AND ID_Celek=" & ID & _
                                         "        DELETE CROSS_Rozklady WHERE ID_Typ_Dil=2 AND ID_Dil=" & ID & _
                                         "        DELETE CROSS_Oem_Tvary WHERE ID_Oem=" & ID & _
                                         "        DELETE CROSS_Oem_Obrazky WHERE ID_Oem=" & ID & _
                                         "        DELETE CROSS_Vlastnosti WHERE ID_Produkt_Typ=2 AND ID_Produkt=" & ID & _
                                         "        ", conn, myTrans)
                command.ExecuteNonQuery()
                myTrans.Commit()
                Return True
            Catch excep As Exception
                ' A failed rollback is swallowed, so the original error is the one that gets
                ' reported.
                Try : myTrans.Rollback("Delete")
                Catch : End Try
                ' Errors that Database recognises as SQL errors get its translated text, whatever
                ' the interface type. All other errors follow the events-or-message-box rule.
                If Database.isSQLErr(excep.ToString) Then
                    MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & Database.SQLErrToText(excep.ToString), MsgBoxStyle.Exclamation)
                Else
                    ' Events-interface users get the error in the event panel. Everyone else
                    ' gets a message box. The same rule is repeated in every handler below.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & excep.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & excep.ToString, MsgBoxStyle.Exclamation)
                    End If
                End If
                Delete = False
            Finally
                ' The connection is closed on every path, including the early commit return,
                ' because Finally runs after Return.
                If Not (conn Is Nothing) Then
                    conn.Close()
                End If
            End Try
        End Function


        ''' <summary>
        ''' Deletes a single link row by its own ID, leaving the OEM record and the product
        ''' untouched.
        ''' </summary>
        Public Shared Function DeleteConnection(ByVal IDConnection As Integer) As Boolean
            Dim command As SqlCommand = Nothing
            Try
                ' The check sits inside Try, but it returns False before any command exists, so
                ' nothing needs closing.
                If Not Core.Uzivatele.Opravneni.OveritOpravneni(223) Then Return False
                command = New SqlCommand("DELETE CROSS_Connection WHERE ID=" & IDConnection, Database.Connection)
                command.ExecuteNonQuery()
                ' The command is closed here on success and again in the handler on failure,
                ' because there is no Finally block.
                Database.Close(command)
                Return True
            Catch exc As Exception
                If command IsNot Nothing Then Database.Close(command)
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            End Try
        End Function

        Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Cross.Open
            IxlezaInterfaceClass_Cross.iInterfaceClass.Open(ID)
        End Sub

        ''' <summary>
        ''' Returns the manufacturer's name with spaces trimmed. A missing ID yields an empty
        ''' string, because a Nothing result concatenated with "" is "".
        ''' </summary>
        Public Shared ReadOnly Property NazevVyrobce(ByVal ID As Integer) As String
            Get
                Dim command As New SqlCommand("SELECT Nazev from CROSS_Vyrobci with (nolock) where ID=" & ID, Database.Connection)
                ' Appending "" turns a Nothing scalar into an empty string before Trim, so no null
                ' check is needed.
                NazevVyrobce = Trim(command.ExecuteScalar & "")
                Database.Close(command)
            End Get
        End Property


        ''' <summary>
        ''' Returns the manufacturer's type ID, or 0 when no manufacturer has that ID, because
        ''' Val("") is 0.
        ''' </summary>
        Public Shared ReadOnly Property TypVyrobce(ByVal ID As Integer) As Integer
            Get
                Dim command As New SqlCommand("SELECT ID_Typ from CROSS_Vyrobci with (nolock) where ID=" & ID, Database.Connection)
                ' The result passes through a string and Val, so a missing row gives 0 rather than
                ' an exception.
                TypVyrobce = Val(command.ExecuteScalar & "")
                Database.Close(command)
                Return TypVyrobce
            End Get
        End Property

        ''' <summary>
        ''' Finds an OEM record by its number, and by manufacturer when a name is given. It returns
        ''' -1 for a blank number or no match.
        ''' </summary>
        Public Shared Function GetID(ByVal OECislo As String, ByVal OEVyrobce As String) As Integer
            ' A number made only of spaces counts as blank, so "  " returns -1 without any query.
            If Trim(OECislo) = "" Then Return -1
            Dim command As SqlCommand
            ' With a manufacturer name, the lookup also filters on its ID. GetID_Vyrobce is called
            ' with Create False, so it never adds a manufacturer, and an unknown name filters on
            ' -1.
            If Trim(OEVyrobce).Length > 0 Then
                command = New SqlCommand("SELECT ID FROM   CROSS_Oem with (nolock) WHERE  OEM_Cislo_EX1 like '" & df.STRING_UnicodeFormat(OECislo, False) & "' AND ID_Vyrobce=" & GetID_Vyrobce(OEVyrobce, False), Database.Connection)
            Else
                command = New SqlCommand("SELECT ID FROM   CROSS_Oem with (nolock) WHERE  OEM_Cislo_EX1 like '" & df.STRING_UnicodeFormat(OECislo, False) & "'  ", Database.Connection)
            End If
            ' When several rows match the LIKE pattern, ExecuteScalar takes the first row's ID.
            GetID = Val(command.ExecuteScalar & "")
            Database.Close(command)
            ' A 0 from Val means nothing was found, so it becomes -1 to match the other not-found
            ' results in this class.
            If GetID = 0 Then GetID = -1
        End Function

        ''' <summary>
        ''' Adds a new OEM record on every call, without checking for an existing one, and returns
        ''' its ID. It returns -1 for a blank number or on any error.
        ''' </summary>
        Public Shared Function Create(ByVal OECislo As String, ByVal OEVyrobce As String, ByVal OENazev As String, Optional ByVal IDImport As Integer = -1) As Integer
            Dim command As SqlCommand = Nothing
            Try
                If Trim(OECislo) = "" Then Return -1
                ' The row is filled by the UPDATE below, not inserted, so this relies on the
                ' returned ID already existing in CROSS_Oem. Otherwise the update changes nothing
                ' and the ID is still returned.
                Dim ID As Integer = Database.NewID("CROSS_Oem")
                ' GetID_Vyrobce is called with Create True, so an unknown manufacturer name is
                ' added first. A blank name stores -1 as ID_Vyrobce. OEM_Cislo and OEM_Cislo_EX1
                ' are formatted by different helpers from the same input.
                command = New SqlCommand("UPDATE     CROSS_Oem SET        OEM_Cislo='" & df.STRING_UnicodeFormat(OECislo, False) & "',            OEM_Cislo_EX1='" & Database.CorrectSQLString(OECislo, 30, True) & "',            ID_Vyrobce=" & GetID_Vyrobce(OEVyrobce, True) & ",            Nazev_2='" & Database.CorrectSQLString(OENazev, 150) & "',            ID_Import=" & IDImport & " WHERE      ID=" & ID, Database.Connection)
                command.ExecuteNonQuery()
                Database.Close(command)
                Return ID
            Catch exc As Exception
                If command IsNot Nothing Then Database.Close(command)
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Returns the ID of the manufacturer whose name matches. When none is found, it adds one
        ''' if Create is True, or returns -1 if not. Example: "ABC" stored as ID 4 returns 4; an
        ''' unknown "XYZ" returns -1 with Create False and a new ID with Create True.
        ''' </summary>
        Public Shared Function GetID_Vyrobce(ByVal Vyrobce As String, ByVal Create As Boolean) As Integer
            Dim command As SqlCommand = Nothing
            Try
                If Trim(Vyrobce) = "" Then Return (-1)
                ' The name is a parameter, yet LIKE still applies, so % or _ in the name work as
                ' wildcards.
                command = New SqlCommand("SELECT ID from CROSS_Vyrobci with (nolock) where Nazev like @Nazev", Database.Connection)
                command.Parameters.AddWithValue("@Nazev", Vyrobce)
                GetID_Vyrobce = Val(command.ExecuteScalar & ""): Database.Close(command)
                ' A found ID returns at once. From here on, the function value is already -1,
                ' which is what comes back when Create is False.
                If GetID_Vyrobce = 0 Then
                    GetID_Vyrobce = (-1)
                Else : Return GetID_Vyrobce
                End If
                ' Like Create, this fills a row from Database.NewID with UPDATE, so it depends on
                ' that row existing.
                If Create = True Then
                    Dim ID As Integer = Database.NewID("CROSS_Vyrobci")
                    command = New SqlCommand("UPDATE CROSS_Vyrobci SET    Nazev=@Nazev WHERE  ID=" & ID, Database.Connection)
                    command.Parameters.AddWithValue("@Nazev", Vyrobce)
                    command.ExecuteNonQuery()
                    Database.Close(command)
                    Return ID
                End If
            Catch exc As Exception
                If command IsNot Nothing Then Database.Close(command)
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
                Return (-1)
            End Try
        End Function

        ''' <summary>
        ''' Links an OEM record to a product and returns the link's ID. An existing link for the
        ''' same pair is returned instead of a duplicate.
        ''' </summary>
        Public Shared Function CreateConnection(ByVal IDOem As Integer, ByVal IDSkupina As Integer, Optional ByVal IDImport As Integer = -1) As Integer
            Dim command As SqlCommand = Nothing
            Try
                ' Only exactly -1 is refused here. Other non-existent IDs, such as 0, go through
                ' to the query.
                If IDOem = -1 Or IDSkupina = -1 Then Return -1
                command = New SqlCommand("SELECT ID FROM   CROSS_Connection with (nolock) where        ID_Produkt=" & IDSkupina & " AND        ID_Oem=" & IDOem, Database.Connection)
                ' Example: a pair already linked as row 12 returns 12 here. A missing pair gives
                ' 0, which is set to -1 and falls through to the insert below.
                CreateConnection = Val(command.ExecuteScalar & ""): Database.Close(command)
                If CreateConnection = 0 Then
                    CreateConnection = -1
                Else : Return CreateConnection
                End If
                If CreateConnection = -1 Then
                    Dim ID As Integer = Database.NewID("CROSS_Connection")
                    command = New SqlCommand("UPDATE     CROSS_Connection SET        ID_Produkt=" & IDSkupina & ",            ID_Oem=" & IDOem & ",            ID_Import=" & IDImport & " WHERE      ID=" & ID, Database.Connection)
                    command.ExecuteNonQuery()
                    Database.Close(command)
                    Return ID
                End If
            Catch exc As Exception
                If command IsNot Nothing Then Database.Close(command)
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Merges OEM record IDOld into IDNew. Links and breakdown rows move first, then Delete
        ''' removes the old record together with anything not moved.
        ''' </summary>
        Public Shared Function SloucitKarty(ByVal IDOld As Integer, ByVal IDNew As Integer) As Integer
            ' Merging a record into itself does nothing and returns that ID.
            If IDOld = IDNew Then Return IDOld
            If IDNew = -1 Or IDOld = -1 Then Return (-1)
            ' The order matters. Rows must be moved to IDNew before Delete runs, because Delete
            ' removes every row still pointing at IDOld.
            SloucitSpojeni(IDOld, IDNew)
            SloucitRozklady(IDOld, IDNew)
            ' Delete checks its own permission, so a refused user leaves the moved rows on IDNew
            ' but keeps the old OEM record.
            Cross.Delete(IDOld)
        End Function

        ''' <summary>
        ''' Moves the old OEM record's product links to the new record without creating duplicate
        ''' product pairs.
        ''' </summary>
        Private Shared Sub SloucitSpojeni(ByVal IDOemToDelete As Integer, ByVal IDOemNew As Integer)
            Dim command As New SqlCommand
            Try
                ' First, old links to products the new record already has are deleted. Then the
                ' rest are re-pointed. Example: old 5 links products 10 and 11, new 7 links 10, so
                ' 5–10 is deleted and 5–11 becomes 7–11. Reversing the two steps would leave
                ' duplicate 7–10 rows.
                command.CommandText = " DECLARE @IDCelekOld int ; SET @IDCelekOld = " & IDOemToDelete & _
                                      " DECLARE @IDCelekNew int ; SET @IDCelekNew = " & IDOemNew & _
                                      "              DELETE     CROSS_Connection " & _
                                      "FROM        CROSS_Connection                  Join " & _
                                      vbTab & vbTab & "            (SELECT * FROM CROSS_Connection WHERE ID_Oem=@IDCelekNew) ConnectionCompare " & _
                                      vbTab & vbTab & "            ON CROSS_Connection.ID_Produkt = ConnectionCompare.ID_Produkt  WHERE" & vbTab & "    CROSS_Connection.ID_Oem = @IDCelekOld  " & _
                                      "                   Update         CROSS_Connection SET" & vbTab & vbTab & "        ID_Oem = @IDCelekNew  " & _
                                      "                   FROM    CROSS_Connection                    Left Join " & _
                                      vbTab & vbTab & "            (SELECT * FROM CROSS_Connection WHERE ID_Oem =@IDCelekNew ) ConnectionNew " & _
                                      vbTab & vbTab & "            ON ConnectionNew.ID_Produkt = CROSS_Connection.ID_Produkt  WHERE" & vbTab & "    CROSS_Connection.ID_Oem = @IDCelekOld AND ConnectionNew.ID is null " & _
                                      "               "
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch exc As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try
        End Sub

        ''' <summary>
        ''' Moves breakdown rows where the old OEM record is the whole (ID_Typ_Celek 2) to the new
        ''' record. Rows where the old record is the part are not moved; Delete removes them.
        ''' </summary>
        Private Shared Sub SloucitRozklady(ByVal IDOemToDelete As Integer, ByVal IDOemNew As Integer)
            Dim command As New SqlCommand
            Try
                ' The pattern matches SloucitSpojeni, keyed on the part pair ID_Typ_Dil/ID_Dil.
                ' Old rows whose part the new record already has are deleted, and the remaining
                ' old rows get ID_Celek set to the new ID.
                command.CommandText = "  DECLARE @IDCelekOld int ; SET @IDCelekOld = " & IDOemToDelete & _
                                      "  DECLARE @IDCelekNew int ; SET @IDCelekNew = " & IDOemNew & "                          " & _
                                      "DELETE     CROSS_Rozklady             FROM       CROSS_Rozklady             Join " & _
                                      vbTab & vbTab & "    (SELECT * FROM CROSS_Rozklady WHERE ID_Celek=@IDCelekNew AND ID_Typ_Celek=2) RozkladyCompare " & _
                                      vbTab & vbTab & "    ON RozkladyCompare.ID_Typ_Dil=CROSS_Rozklady.ID_Typ_Dil  AND  RozkladyCompare.ID_Dil =CROSS_Rozklady.ID_Dil            WHERE" & vbTab & "CROSS_Rozklady.ID_Celek=@IDCelekOld AND CROSS_Rozklady.ID_Typ_Celek=2  " & _
                                      "                        Update     CROSS_Rozklady    " & _
                                      "        SET" & vbTab & vbTab & "ID_Celek = @IDCelekNew     " & _
                                      "         FROM       CROSS_Rozklady             Left Join " & _
                                      vbTab & vbTab & "    (SELECT * FROM CROSS_Rozklady WHERE ID_Celek=@IDCelekNew AND ID_Typ_Celek=2) RozkladyNew " & _
                                      vbTab & vbTab & "    ON RozkladyNew.ID_Typ_Dil=CROSS_Rozklady.ID_Typ_Dil  AND  RozkladyNew.ID_Dil =CROSS_Rozklady.ID_Dil WHERE" & vbTab & "CROSS_Rozklady.ID_Typ_Celek=2 AND CROSS_Rozklady.ID_Celek=@IDCelekOld AND RozkladyNew.ID is null    "
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch exc As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try
        End Sub

        ''' <summary>
        ''' Reads or sets an OEM record's manufacturer ID. Reading a missing record gives 0, not -1
        ''' as GetID does.
        ''' </summary>
        Public Shared Property IDVyrobce(ByVal ID As Integer) As Integer
            Get
                Dim command As New SqlCommand("SELECT ID_Vyrobce from CROSS_Oem with (nolock) where ID=" & ID, Database.Connection)
                ' Errors in the getter are not caught, so a failed query reaches the caller and
                ' the command is left unclosed.
                IDVyrobce = Val(command.ExecuteScalar & ""): Database.Close(command)
                Return IDVyrobce
            End Get
            Set(ByVal value As Integer)
                ' Finally closes the command whether the update worked or not. An ID with no row
                ' updates nothing and raises no error.
                Dim command As New SqlCommand
                Try
                    command.CommandText = "UPDATE  CROSS_Oem SET ID_Vyrobce=" & value & " WHERE ID=" & ID
                    command.Connection = Database.Connection
                    command.ExecuteNonQuery()
                Catch exc As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                    End If
                Finally
                    Database.Close(command)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Removes only the manufacturer row. OEM records that still carry this ID_Vyrobce are left
        ''' as they are by this method.
        ''' </summary>
        Public Shared Sub OdstranitVyrobce(ByVal IDVyrobce As Integer)
            Dim command As New SqlCommand
            Try
                ' An ID with no matching row deletes nothing and reports no error.
                command.CommandText = "DELETE     CROSS_Vyrobci WHERE ID=" & IDVyrobce
                command.Connection = Database.Connection
                command.ExecuteNonQuery()
            Catch exc As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & exc.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(command)
            End Try
        End Sub

    End Class

End Namespace
