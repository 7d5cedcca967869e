' Manages stock issue documents. Each document is a header row in DOKLADY_Prijemky, its lines sit
' in DOKLADY_Polozky and are linked through ID_Prijemka, and removed or changed lines are archived
' in DOKLADY_Polozky_Storno. Headers and lines are created by reserving an ID with NewID and then
' filling that row with one UPDATE. CreateItem then calls AddChainedItem, which adds child lines
' tied to their parent by ID_PolozkaZdroj. Deletion, cancellation (Je_Storno) and counter
' documents (StornoDocument) are guarded by IsDeletable and the storno checks. Most methods run
' their own SQL on Database.Connection, report failures by message box or event list, and return
' -1 or False.
Imports Core.CurrentConnection
Imports Microsoft.VisualBasic.DateAndTime
Imports Core.Porovnani
Imports Core.Translation.Translator
Imports Core.CurrentConnection.mdCurrent
Imports Core.Uzivatele


Namespace NETCore.Sklad
    ''' <summary>
    ''' Instance members only check permissions and forward to the object stored in
    ''' IxlezaInterfaceClass_Vydejky.iInterfaceClass. That object therefore has to be set, for
    ''' example through SetNew, before Add, Open or FastInventaryRemove is called on any instance.
    ''' Every other member is Shared, takes a document or line ID as its argument and keeps no state
    ''' between calls, so all data lives in the database.
    ''' </summary>
    Public Class Vydejka
        Implements IxlezaInterface_Vydejky

        ''' <summary>
        ''' These are the codes stored in Deleted_IDAction of DOKLADY_Polozky_Storno. _NA and
        ''' ValueAdd both equal 1, so a stored 1 cannot tell which was meant. ValueRemove (2) is
        ''' written for quantity decreases. Delete (3) is written for whole-line removal and is also
        ''' the code DeleteItem searches for when it undoes a history row.
        ''' </summary>
        Public Enum DeletedItemActions
            _NA = 1
            ValueAdd = 1
            ValueRemove = 2
            Delete = 3
        End Enum

        ''' <summary>
        ''' Each read returns a new instance that holds no state. Its members act through the shared
        ''' implementation object, so any two instances behave identically.
        ''' </summary>
        Public Shared ReadOnly Property GetNew() As Vydejka
            Get
                Return New Vydejka()
            End Get
        End Property

        ''' <summary>
        ''' Stores the implementation object used by all instances. The parameter is typed Object,
        ''' so calls through iInterfaceClass are late-bound. An object lacking Add, Open or
        ''' FastInventaryRemove therefore fails only when that member is first called.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Vydejky.iInterfaceClass = InterfaceClass
        End Sub

        ''' <summary>
        ''' Returns -1 without reaching the implementation when the user lacks the line-insert
        ''' permission. Otherwise the implementation's own result is returned unchanged.
        ''' </summary>
        Public Function Add() As Integer Implements IxlezaInterface_Vydejky.Add
            If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_Insert) = False Then Return -1
            Return IxlezaInterfaceClass_Vydejky.iInterfaceClass.Add()
        End Function

        ''' <summary>
        ''' Without the view permission the call returns silently, so the caller cannot tell a
        ''' refused open from a successful one.
        ''' </summary>
        Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Vydejky.Open
            If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_View) = False Then Exit Sub
            IxlezaInterfaceClass_Vydejky.iInterfaceClass.Open(ID)
        End Sub

        ''' <summary>
        ''' Returns False when the clear permission is missing, which is the same value the
        ''' implementation may return for its own failure.
        ''' </summary>
        Public Function FastInventaryRemove(ByVal IDProdukt As Integer) As Boolean Implements IxlezaInterface_Vydejky.FastInventaryRemove
            If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_Clear) = False Then Return False
            Return IxlezaInterfaceClass_Vydejky.iInterfaceClass.FastInventaryRemove(IDProdukt)
        End Function

        ''' <summary>
        ''' Deletes a whole issue document. The checks run in a fixed order: delete permission, then
        ''' IsDeletable (which shows its own message), then a second HasStornoDocument test.
        ''' IsDeletable skips the counter-document check for documents that are themselves storno
        ''' documents, so this second test is what refuses a storno document that has a further
        ''' counter document pointing at it. The lines go first through DeleteByStockDocument; the
        ''' serial-number links and the header are then handled in one transaction. Returns True
        ''' only when that batch commits.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            Dim CMDistorno As SqlClient.SqlCommand
            Dim ConnectionDB As SqlClient.SqlConnection
            Dim Transakce As SqlClient.SqlTransaction

            If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_Delete) = False Then Return False

            If IsDeletable(ID) = False Then
                Return False
            End If
            If HasStornoDocument(ID) Then
                MsgBox(LocalizedStringByKey("<LS:3086#>"), MsgBoxStyle.Information)
                Return False
            End If


            ' Runs on its own before the transaction is opened, so the rollback further down
            ' covers only the serial-number and header statements, not what this call changed. A
            ' False here stops the method before ConnectionDB is opened.
            If Core.NETCore.Doklady.Vydane.Polozka.DeleteByStockDocument(ID) = False Then Return False

            ConnectionDB = Database.Connection()
            Transakce = ConnectionDB.BeginTransaction
            Try


                ' One batch of three statements. First, serial-number rows issued by this
                ' document's positive-quantity lines get ID_Polozka_Out reset to -1, so those
                ' serial numbers count as unissued again. Second, serial-number rows brought in by
                ' its negative-quantity lines (through ID_Polozka_In) are removed outright. Third,
                ' the header row is deleted. A line whose Mnozstvi_Vydej is exactly 0 matches
                ' neither join.
                CMDistorno = New SqlClient.SqlCommand("UPDATE 	" & _
                "DOKLADY_Polozky_SerNum SET ID_Polozka_Out = -1 FROM DOKLADY_Polozky_SerNum Join (SELECT * from DOKLADY_Polozky WHERE Mnozstvi_Vydej>0 and ID_Prijemka=" & ID & ") DOKLADY_Polozky " & _
                "ON DOKLADY_Polozky_SerNum.ID_Polozka_Out = DOKLADY_Polozky.ID " & _
                "DELETE    DOKLADY_Polozky_SerNum " & _
                "FROM DOKLADY_Polozky_SerNum Join	(SELECT * from DOKLADY_Polozky WHERE Mnozstvi_Vydej<0 and ID_Prijemka=" & ID & ") DOKLADY_Polozky " & _
                "ON DOKLADY_Polozky_SerNum.ID_Polozka_In = DOKLADY_Polozky.ID " & _
                "DELETE    " & _
                "DOKLADY_Prijemky WHERE ID=" & ID, ConnectionDB, Transakce)

                CMDistorno.ExecuteNonQuery()
                Transakce.Commit()
                Return True
            Catch ex As Exception
                Try
                    ' The rollback has its own Try because SqlTransaction.Rollback throws when the
                    ' transaction can no longer be rolled back, for example after the connection
                    ' has broken. That second error is discarded so that the original exception is
                    ' the one reported.
                    Transakce.Rollback("Delete")
                Catch
                End Try
                ' Errors recognised by isSQLErr are shown as a database-level message built by
                ' SQLErrToText. Any other error goes to the private event list when the current
                ' user's interface type is enumEvents, and to a message box otherwise. Most
                ' methods in this class use the same two-way reporting.
                If isSQLErr(ex.ToString) Then
                    MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
                Else
                    If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End If
                Return False
            Finally
                ' Runs after the Return in either branch, so the connection is closed on success
                ' and on failure alike. Closing it also ends any transaction that was never
                ' committed or rolled back.
                If ConnectionDB IsNot Nothing Then ConnectionDB.Close()
            End Try
        End Function

        ''' <summary>
        ''' Performs the same deletion as Delete but skips the permission, period-lock, invoice-link
        ''' and storno checks and their messages. Copy calls it to drop the header it has just
        ''' created when the user cancels the item dialog.
        ''' </summary>
        Public Shared Function DeleteConcept(ByVal ID As Integer) As Boolean
            Dim CMDistorno As SqlClient.SqlCommand
            Dim ConnectionDB As SqlClient.SqlConnection
            Dim Transakce As SqlClient.SqlTransaction

            ' As in Delete, the lines are removed before the transaction begins and outside its
            ' rollback.
            If Core.NETCore.Doklady.Vydane.Polozka.DeleteByStockDocument(ID) = False Then Return False

            ConnectionDB = Database.Connection()
            Transakce = ConnectionDB.BeginTransaction()
            Try

                CMDistorno = New SqlClient.SqlCommand("UPDATE 	" & _
                "DOKLADY_Polozky_SerNum SET ID_Polozka_Out = -1 FROM DOKLADY_Polozky_SerNum Join (SELECT * from DOKLADY_Polozky WHERE Mnozstvi_Vydej>0 and ID_Prijemka=" & ID & ") DOKLADY_Polozky " & _
                "ON DOKLADY_Polozky_SerNum.ID_Polozka_Out = DOKLADY_Polozky.ID " & _
                "DELETE    DOKLADY_Polozky_SerNum " & _
                "FROM DOKLADY_Polozky_SerNum Join	(SELECT * from DOKLADY_Polozky WHERE Mnozstvi_Vydej<0 and ID_Prijemka=" & ID & ") DOKLADY_Polozky " & _
                "ON DOKLADY_Polozky_SerNum.ID_Polozka_In = DOKLADY_Polozky.ID " & _
                "DELETE    " & _
                "DOKLADY_Prijemky WHERE ID=" & ID, ConnectionDB, Transakce)

                CMDistorno.ExecuteNonQuery()
                Transakce.Commit()
                Return True
            Catch ex As Exception
                Try
                    Transakce.Rollback("Delete")
                Catch
                End Try
                If isSQLErr(ex.ToString) Then
                    MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
                Else
                    If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End If
                Return False
            Finally
                If ConnectionDB IsNot Nothing Then ConnectionDB.Close()
            End Try
        End Function

        ''' <summary>
        ''' Pre-check for Storno, which runs none of these tests itself. It requires the
        ''' document-level delete permission rather than the line-level one used by Delete. Each
        ''' refusal shows a message to the user and covers one of three cases: documents that
        ''' IsDeletable rejects, counter documents (StornoDocument = 1), and documents already
        ''' cancelled (Je_Storno = 1). Returns True only when every check passes.
        ''' </summary>
        Public Shared Function StornoValidation(ByVal ID As Integer) As Boolean
            If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Delete) = False Then Return False

            If IsDeletable(ID) = False Then
                Return False
            End If
            If IsStornoDocument(ID) Then
                MsgBox("Dokladu typu storno doklad nelze stornovat.", MsgBoxStyle.Information)
                Return False
            End If
            If IsStornoDocumentSimple(ID) Then
                MsgBox("Stornovaný doklad nelze stornovat.", MsgBoxStyle.Information)
                Return False
            End If

            Return True
        End Function
        ''' <summary>
        ''' Cancels a document in place. Every line is deleted through DeleteItem, and only if each
        ''' deletion reports success is the header flagged with Je_Storno, the current user, the
        ''' server time and the reason. Returns that combined outcome, or False on an exception.
        ''' </summary>
        Public Shared Function Storno(ByVal ID As Integer, ByVal Duvod As String) As Boolean

            Dim CMDistorno As SqlClient.SqlCommand
            Dim ConnectionDB As SqlClient.SqlConnection
            Dim Transakce As SqlClient.SqlTransaction


            ' The transaction wraps only the final header UPDATE. The line deletions in the loop
            ' do not use ConnectionDB, so they are kept even when the header is never flagged.
            ' When ValidovatDoklad ends up False, nothing executes inside the transaction and the
            ' Finally block simply closes the connection.
            ConnectionDB = Database.Connection()
            Transakce = ConnectionDB.BeginTransaction
            Try
                Dim ValidovatDoklad As Boolean
                Dim CMD As Object
                Dim ReaderCMD As SqlClient.SqlDataReader

                ValidovatDoklad = True

                Try
                    ' The reader runs on Database.Connection rather than ConnectionDB, so this
                    ' SELECT is outside the transaction and lists the lines as they were before
                    ' any deletion in this loop.
                    CMD = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=" & ID, Database.Connection)
                    ReaderCMD = CMD.ExecuteReader
                    While ReaderCMD.Read
                        If DeleteItem(ReaderCMD.Item("ID")) = False Then
                            ValidovatDoklad = False
                        End If
                    End While
                    Database.Close(CMD)
                Catch ex As Exception
                    ' An exception while reading or deleting lines is reported here and also
                    ' blocks the header update. It does not reach the outer handler, so no
                    ' rollback is attempted for it.
                    ValidovatDoklad = False
                    If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End Try

                If ValidovatDoklad Then
                    ' Je_Storno_Uzivatel gets the current user's ID and Je_Storno_Datum gets the
                    ' server time from GetDate(). The reason is passed through CorrectSQLString
                    ' with 100 as its second argument before it is placed inside quotes.
                    CMDistorno = New SqlClient.SqlCommand("UPDATE        DOKLADY_Prijemky " & _
                    "SET           Je_Storno=1 ," & _
                    "              Je_Storno_Uzivatel=" & Core.CurrentConnection.mdCurrent.User.ID & "," & _
                    "              Je_Storno_Datum=GetDate(), " & _
                    "              Je_Storno_Duvod='" & CorrectSQLString(Duvod, 100) & "' WHERE DOKLADY_Prijemky.ID=" & ID & "               ", _
                    ConnectionDB, Transakce)

                    CMDistorno.ExecuteNonQuery()
                    Transakce.Commit()
                End If
                Return ValidovatDoklad

            Catch ex As Exception
                Try
                    Transakce.Rollback("Delete")
                Catch
                End Try
                If isSQLErr(ex.ToString) Then
                    MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
                Else
                    If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End If
                Return False

            Finally
                If ConnectionDB IsNot Nothing Then ConnectionDB.Close()
            End Try

        End Function

        ''' <summary>
        ''' Returns True when Periody.Overovani.Uzamceno reports the period containing the
        ''' document's Datum as locked. With no matching row, ExecuteScalar returns Nothing, which
        ''' becomes the default Date value when assigned. A NULL Datum comes back as DBNull, and the
        ''' conversion to Date throws. Unlike IsDeletable, this property shows no message.
        ''' </summary>
        Public Shared ReadOnly Property IsPeriodLocked(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim StockDate As Date

                CMD = New SqlClient.SqlCommand("SELECT Datum from DOKLADY_Prijemky with (nolock) where ID=" & ID, Database.Connection)
                StockDate = CMD.ExecuteScalar
                Database.Close(CMD)


                If Periody.Overovani.Uzamceno(StockDate) Then
                    Return True
                End If
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Gatekeeper used by Delete and StornoValidation. It makes three checks in order, and each
        ''' one that fails shows a localized message and returns False. The checks are: the
        ''' document's period is locked; the header's ID_Doklad is above 0; the document is not
        ''' itself a counter document but already has one. Because it shows messages, calling it as
        ''' a quiet test still interrupts the user.
        ''' </summary>
        Public Shared ReadOnly Property IsDeletable(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim StockDate As Date

                CMD = New SqlClient.SqlCommand("SELECT Datum from DOKLADY_Prijemky with (nolock) where ID=" & ID, Database.Connection)
                StockDate = CMD.ExecuteScalar
                Database.Close(CMD)


                If Periody.Overovani.Uzamceno(StockDate) Then
                    MsgBox(LocalizedStringByKey("<LS:2936#>"), MsgBoxStyle.Information)
                    Return False
                End If

                CMD = New SqlClient.SqlCommand("SELECT ID_Doklad from DOKLADY_Prijemky with (nolock) where ID=" & ID, Database.Connection)
                ' Val applied to the value concatenated with an empty string turns NULL or a
                ' missing row into 0, so both count as unlinked, as does the -1 that Create
                ' writes. The command is closed in both branches because this branch returns
                ' before the shared Close below.
                If Val(CMD.ExecuteScalar & "") > 0 Then
                    Database.Close(CMD)
                    MsgBox(LocalizedStringByKey("<LS:2937#>"), MsgBoxStyle.Information)
                    Return False
                End If
                Database.Close(CMD)

                ' AndAlso short-circuits, so counter documents skip the HasStornoDocument query
                ' entirely; for them, Delete makes that check itself.
                If IsStornoDocument(ID) = False AndAlso HasStornoDocument(ID) Then
                    MsgBox(LocalizedStringByKey("<LS:3086#>"), MsgBoxStyle.Information)
                    Return False
                End If

                Return True
            End Get
        End Property

        ''' <summary>
        ''' True only when Printed holds 1; NULL, 0 or a missing row all read as not printed.
        ''' </summary>
        Public Shared Property Tisknuto(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Hotovo As Boolean

                CMD = New SqlClient.SqlCommand("SELECT Printed FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Hotovo = IIf(Val(CMD.ExecuteScalar & "") = 1, True, False)
                Database.Close(CMD)

                Return Hotovo
            End Get
            Set(ByVal value As Boolean)
                Dim CMD As SqlClient.SqlCommand
                ' SQL Server evaluates every right-hand side of a SET against the row as it was
                ' before the update, so the CASE tests the previous Printed value. Date and user
                ' are therefore stamped only on a change from not printed (NULL or 0) to printed.
                ' Example: the first set to True stamps both; a second True keeps the first stamp;
                ' False clears Printed but keeps the stamp; a later True stamps anew because
                ' Printed was 0.
                CMD = New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky " & _
                "SET        " & _
                "Printed_Date=CASE WHEN isnull(Printed,0)=0 AND " & IIf(value, 1, 0) & "=1 THEN GetDate() ELSE Printed_Date END ," & _
                "           Printed_IDUzivatel=CASE WHEN isnull(Printed,0)=0 AND " & IIf(value, 1, 0) & "=1 THEN " & CurrentConnection.mdCurrent.User.ID & " ELSE Printed_IDUzivatel END ," & _
                "           Printed=" & IIf(value, 1, 0) & "  " & _
                "WHERE ID=" & ID, _
                Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            End Set
        End Property

        ''' <summary>
        ''' True for a counter document, the kind Copy creates with StornoDocument = 1. This differs
        ''' from IsStornoDocumentSimple, which reads the Je_Storno flag set by Storno.
        ''' </summary>
        Public Shared ReadOnly Property IsStornoDocument(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Hotovo As Boolean

                CMD = New SqlClient.SqlCommand("SELECT StornoDocument FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Hotovo = IIf(Val(CMD.ExecuteScalar & "") = 1, True, False)
                Database.Close(CMD)

                Return Hotovo
            End Get
        End Property
        ''' <summary>
        ''' True when at least one other header names this document in StornoDocument_IDOrigin. Copy
        ''' fills that column with the source ID for counter documents and with -1 otherwise.
        ''' </summary>
        Public Shared ReadOnly Property HasStornoDocument(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Hotovo As Boolean

                CMD = New SqlClient.SqlCommand("SELECT count(ID) FROM DOKLADY_Prijemky with (nolock) WHERE StornoDocument_IDOrigin=" & ID, Database.Connection)
                Hotovo = IIf(Val(CMD.ExecuteScalar & "") > 0, True, False)
                Database.Close(CMD)

                Return Hotovo
            End Get
        End Property
        ''' <summary>
        ''' True when Storno has cancelled the document in place (Je_Storno = 1).
        ''' </summary>
        Public Shared ReadOnly Property IsStornoDocumentSimple(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Hotovo As Boolean

                CMD = New SqlClient.SqlCommand("SELECT Je_Storno FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Hotovo = IIf(Val(CMD.ExecuteScalar & "") = 1, True, False)
                Database.Close(CMD)

                Return Hotovo
            End Get
        End Property
        ''' <summary>
        ''' Counts lines marked for stock intake (PrijmoutNaSklad = 1) that are not yet processed
        ''' (PrijmutoNaSklad NULL or 0); isnull makes NULL behave as 0 on both flags. CreateItem
        ''' writes PrijmoutNaSklad = 1 and sets PrijmutoNaSklad from its Zpracovat argument, so
        ''' lines created with Zpracovat False land here. DeleteUnSavedItems removes exactly this
        ''' set.
        ''' </summary>
        Public Shared ReadOnly Property MaPolozkyKPrijmuti(ByVal IDVydejka As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Hotovo As Boolean

                CMD = New SqlClient.SqlCommand("SELECT Count(ID) FROM DOKLADY_Polozky WITH (nolock) WHERE isnull(PrijmoutNaSklad,0)=1 AND isnull(PrijmutoNaSklad,0)=0 AND ID_Prijemka=" & IDVydejka, Database.Connection)
                Hotovo = IIf(Val(CMD.ExecuteScalar & "") > 0, True, False)
                Database.Close(CMD)

                Return Hotovo
            End Get
        End Property

        ''' <summary>
        ''' Exchange rate stored on the header. The methods in this class that divide by it
        ''' (CreateItemOther, CreateItemOutText and both CreateItem overloads) first replace a 0
        ''' with 1.
        ''' </summary>
        Public Shared Property Kurz(ByVal IDVydejka As Integer) As Double
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Double

                CMD = New SqlClient.SqlCommand("SELECT Kurz FROM DOKLADY_Prijemky WITH (nolock) WHERE ID=" & IDVydejka, Database.Connection)
                Value = cSysnum(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
            Set(ByVal value As Double)
                ' The setter reports errors only by message box, without the event-list branch
                ' used elsewhere, and does not rethrow them.
                Dim CMD As New SqlClient.SqlCommand
                Try
                    CMD.CommandText = "UPDATE DOKLADY_Prijemky SET Kurz=" & cSQLnum(value) & " WHERE ID=" & IDVydejka
                    CMD.Connection = Database.Connection
                    CMD.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(CMD)
                End Try

            End Set
        End Property

        ''' <summary>
        ''' A 0 coming from a NULL, zero or missing ID_Mena is mapped to -1, so callers test for "no
        ''' currency" with -1 rather than 0.
        ''' </summary>
        Public Shared ReadOnly Property IDMena(ByVal IDVydejka As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT ID_Mena FROM DOKLADY_Prijemky WITH (nolock) WHERE ID=" & IDVydejka, Database.Connection)
                Value = Val(CMD.ExecuteScalar & "")
                If Value = 0 Then
                    Value = -1
                End If
                Database.Close(CMD)

                Return Value
            End Get
        End Property
        ''' <summary>
        ''' Uses the same 0-to-(-1) mapping as IDMena. VydejkaDoDokladu relies on -1 here to decide
        ''' that the foreign currency and rate still have to be filled in.
        ''' </summary>
        Public Shared Property IDMenaCizi(ByVal IDVydejka As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT ID_Mena_Cizi FROM DOKLADY_Prijemky WITH (nolock) WHERE ID=" & IDVydejka, Database.Connection)
                Value = Val(CMD.ExecuteScalar & "")
                If Value = 0 Then
                    Value = -1
                End If
                Database.Close(CMD)

                Return Value
            End Get
            Set(ByVal value As Integer)
                ' As in the Kurz setter, errors are shown in a message box and not rethrown.
                Dim CMD As New SqlClient.SqlCommand
                Try
                    CMD.CommandText = "UPDATE DOKLADY_Prijemky SET ID_Mena_Cizi=" & value & " WHERE ID=" & IDVydejka
                    CMD.Connection = Database.Connection
                    CMD.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(CMD)
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Sums the after-discount line totals in domestic currency for all lines of the document,
        ''' whatever their ID_Doklad. With no lines, SUM returns NULL, which reaches cSysnum as an
        ''' empty string.
        ''' </summary>
        Public Shared ReadOnly Property Castka(ByVal IDVydejka As Integer) As Double
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Double

                CMD = New SqlClient.SqlCommand("SELECT Sum(Cena_Celkem_PoSleve) as Castka FROM DOKLADY_Polozky WITH (nolock) WHERE ID_Prijemka=" & IDVydejka, Database.Connection)
                Value = cSysnum(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
        End Property
        ''' <summary>
        ''' Same sum over the foreign-currency column, which the line builders in this class fill by
        ''' dividing domestic values by the header rate.
        ''' </summary>
        Public Shared ReadOnly Property CastkaCizi(ByVal IDVydejka As Integer) As Double
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Double

                CMD = New SqlClient.SqlCommand("SELECT Sum(Cena_Celkem_PoSleve_Cizi) as Castka FROM DOKLADY_Polozky WITH (nolock) WHERE ID_Prijemka=" & IDVydejka, Database.Connection)
                Value = cSysnum(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
        End Property
        ''' <summary>
        ''' Removes lines still waiting for stock intake, the same set MaPolozkyKPrijmuti counts;
        ''' finding no matching lines still counts as success. The single DELETE runs in a
        ''' transaction, so a failure rolls it back before the localized error message is shown.
        ''' </summary>
        Public Shared Function DeleteUnSavedItems(ByVal IDVydejka As Integer) As Boolean
            Dim CMD As New SqlClient.SqlCommand("")
            Dim Connection As SqlClient.SqlConnection
            Dim Transakce As SqlClient.SqlTransaction

            Connection = Database.Connection()
            Transakce = Connection.BeginTransaction

            Try
                CMD = New SqlClient.SqlCommand("DELETE DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND isnull(PrijmutoNaSklad,0)=0 AND ID_Prijemka=" & IDVydejka & " ", Connection, Transakce)
                CMD.ExecuteNonQuery()
                Transakce.Commit()
                Return True
            Catch ex As Exception
                Transakce.Rollback()
                MsgBox(LocalizedStringByKey("<LS:2938#>") & vbNewLine & vbNewLine & LocalizedStringByKey("<LS:2939#>") & " " & ex.Message, MsgBoxStyle.Exclamation)
                Return False
            Finally
                Database.Close(CMD)
            End Try

        End Function
        ''' <summary>
        ''' Integer kept in DocGroup; NULL or a missing row reads as 0. GetNewDocumentGroupID
        ''' produces a value above every stored one, for use with the setter.
        ''' </summary>
        Public Shared Property DocumentGroup(ByVal ID As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT DocGroup FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Value = Val(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
            Set(ByVal value As Integer)
                Dim CMD As SqlClient.SqlCommand

                CMD = New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky SET DocGroup=" & value & "  WHERE ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            End Set
        End Property

        ''' <summary>
        ''' Document number, trimmed; NULL or a missing row gives an empty string. Copy appends -S
        ''' to it when numbering a counter document.
        ''' </summary>
        Public Shared ReadOnly Property Cislo(ByVal ID As Integer) As String
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As String

                CMD = New SqlClient.SqlCommand("SELECT Cislo FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Value = Trim(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
        End Property
        ''' <summary>
        ''' Same Nothing and DBNull behaviour as IsPeriodLocked: a missing row yields the default
        ''' Date, and a NULL Datum throws.
        ''' </summary>
        Public Shared ReadOnly Property Datum(ByVal ID As Integer) As Date
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Date

                CMD = New SqlClient.SqlCommand("SELECT Datum FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Value = CMD.ExecuteScalar
                Database.Close(CMD)

                Return Value
            End Get
        End Property
        ''' <summary>
        ''' Reads and writes the ID_Dodavatel column. Create stores the customer passed as
        ''' IDOdberatel in that column, so this property and the column hold the same value under
        ''' two names.
        ''' </summary>
        Public Shared Property IDOdberatel(ByVal ID As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT ID_Dodavatel FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Value = Val(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
            Set(ByVal Value As Integer)
                Dim CMD As SqlClient.SqlCommand

                CMD = New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky SET ID_Dodavatel=" & Value & "  WHERE ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            End Set
        End Property
        ''' <summary>
        ''' Maps to ID_Prijemce. Create writes its IDPrijemce argument both into this column and
        ''' into ID_Objednatel, but this setter changes only ID_Prijemce.
        ''' </summary>
        Public Shared Property IDPrijemce(ByVal ID As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT ID_Prijemce FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Value = Val(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
            Set(ByVal Value As Integer)
                Dim CMD As SqlClient.SqlCommand

                CMD = New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky SET ID_Prijemce=" & Value & "  WHERE ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            End Set
        End Property

        ''' <summary>
        ''' Returns the highest DocGroup plus one; an empty table or an all-NULL column gives 1.
        ''' Example: stored groups 3 and 7 give 8. The number is not reserved, so two callers that
        ''' both read before either writes receive the same number.
        ''' </summary>
        Public Shared Function GetNewDocumentGroupID() As Integer
            Dim CMD As SqlClient.SqlCommand
            Dim Value As Integer

            CMD = New SqlClient.SqlCommand("SELECT isnull(max(DocGroup),0) FROM DOKLADY_Prijemky with (nolock) ", Database.Connection)
            Value = Val(CMD.ExecuteScalar & "") + 1
            Database.Close(CMD)

            Return Value
        End Function
        ''' <summary>
        ''' Copies the partner's current name, address, registration numbers and contacts into the
        ''' header's ODB columns. The document thereby keeps its own snapshot, which later partner
        ''' edits do not change. Partner data is fetched for the main trading currency taken from
        ''' settings. Each value goes through CorrectSQLString with its own per-column number, and
        ''' nums_DIC2 is stored in Adresa_ODB_ICDPH. Errors are reported but not returned.
        ''' </summary>
        Public Shared Sub ImportInfoOdberatel(ByVal ID As Integer, ByVal IDOdberatel As Integer)
            Dim CMD As SqlClient.SqlCommand
            Dim OdberatelInfo As Core.NETCore.Partneri.Partner.PartnerData
            Try
                OdberatelInfo = Core.NETCore.Partneri.Partner.PartnerInfo(IDOdberatel, Setting.SettingForMenaKurz.HlavniObchodniMena)
                CMD = New SqlClient.SqlCommand("UPDATE     DOKLADY_Prijemky SET  " & _
                "      Adresa_ODB_Nazev='" & CorrectSQLString(OdberatelInfo.NazevFirmy, 120) & "', " & _
                "      Adresa_ODB_Ulice='" & CorrectSQLString(OdberatelInfo.Adresa_Ulice, 100) & "', " & _
                "      Adresa_ODB_Mesto='" & CorrectSQLString(OdberatelInfo.Adresa_Mesto, 140) & "', " & _
                "      Adresa_ODB_PSC='" & CorrectSQLString(OdberatelInfo.Adesa_PSC, 10) & "', " & _
                "      Adresa_ODB_Okres='" & CorrectSQLString(OdberatelInfo.Adresa_Okres, 50) & "', " & _
                "      Adresa_ODB_Kraj='" & CorrectSQLString(OdberatelInfo.Adresa_Kraj, 30) & "', " & _
                "      Adresa_ODB_Stat='" & CorrectSQLString(OdberatelInfo.Adresa_Stat, 50) & "', " & _
                "      Adresa_ODB_ICO='" & CorrectSQLString(OdberatelInfo.nums_ICO, 20) & "', " & _
                "      Adresa_ODB_DIC='" & CorrectSQLString(OdberatelInfo.nums_DIC, 20) & "', " & _
                "      Adresa_ODB_ICDPH='" & CorrectSQLString(OdberatelInfo.nums_DIC2, 20) & "', " & _
                "      ODB_Telefon='" & CorrectSQLString(OdberatelInfo.kontakt_Telefon, 30) & "', " & _
                "      ODB_Fax='" & CorrectSQLString(OdberatelInfo.kontakt_Fax, 30) & "', " & _
                "      ODB_Mobil='" & CorrectSQLString(OdberatelInfo.kontakt_Mobil, 30) & "', " & _
                "      ODB_Email='" & CorrectSQLString(OdberatelInfo.kontakt_Email, 60) & "', " & _
                "      ODB_Www='" & CorrectSQLString(OdberatelInfo.kontakt_Www, 50) & "' " & _
                "FROM       DOKLADY_Prijemky " & _
                "WHERE      ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Writes the same snapshot for the recipient into the PRJ columns, except that no ICDPH
        ''' column is written, unlike the customer block. Create calls it with the customer's ID
        ''' when no recipient is given.
        ''' </summary>
        Public Shared Sub ImportInfoPrijemce(ByVal ID As Integer, ByVal IDPrijemce As Integer)
            Dim CMD As SqlClient.SqlCommand
            Dim PrijemceInfo As Core.NETCore.Partneri.Partner.PartnerData
            Try
                PrijemceInfo = Core.NETCore.Partneri.Partner.PartnerInfo(IDPrijemce, Setting.SettingForMenaKurz.HlavniObchodniMena)
                CMD = New SqlClient.SqlCommand("UPDATE     DOKLADY_Prijemky SET  " & _
                "      Adresa_PRJ_Nazev='" & CorrectSQLString(PrijemceInfo.NazevFirmy, 120) & "', " & _
                "      Adresa_PRJ_Ulice='" & CorrectSQLString(PrijemceInfo.Adresa_Ulice, 100) & "', " & _
                "      Adresa_PRJ_Mesto='" & CorrectSQLString(PrijemceInfo.Adresa_Mesto, 140) & "', " & _
                "      Adresa_PRJ_PSC='" & CorrectSQLString(PrijemceInfo.Adesa_PSC, 10) & "', " & _
                "      Adresa_PRJ_Okres='" & CorrectSQLString(PrijemceInfo.Adresa_Okres, 50) & "', " & _
                "      Adresa_PRJ_Kraj='" & CorrectSQLString(PrijemceInfo.Adresa_Kraj, 30) & "', " & _
                "      Adresa_PRJ_Stat='" & CorrectSQLString(PrijemceInfo.Adresa_Stat, 50) & "', " & _
                "      Adresa_PRJ_ICO='" & CorrectSQLString(PrijemceInfo.nums_ICO, 20) & "', " & _
                "      Adresa_PRJ_DIC='" & CorrectSQLString(PrijemceInfo.nums_DIC, 20) & "', " & _
                "      PRJ_Telefon='" & CorrectSQLString(PrijemceInfo.kontakt_Telefon, 30) & "', " & _
                "      PRJ_Fax='" & CorrectSQLString(PrijemceInfo.kontakt_Fax, 30) & "', " & _
                "      PRJ_Mobil='" & CorrectSQLString(PrijemceInfo.kontakt_Mobil, 30) & "', " & _
                "      PRJ_Email='" & CorrectSQLString(PrijemceInfo.kontakt_Email, 60) & "', " & _
                "      PRJ_Www='" & CorrectSQLString(PrijemceInfo.kontakt_Www, 50) & "' " & _
                "FROM       DOKLADY_Prijemky " & _
                "WHERE      ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Shortcut that passes no transport (-1) and the current time as the delivery time.
        ''' </summary>
        Public Shared Function Create(ByVal IDOdberatel As Integer, ByVal IDPrijemce As Integer, ByVal IDDruhVydeje As Core.Sklad.Enums.DruhVydeje, ByVal IDSklad As Integer, ByVal Prevod As Boolean, ByVal IDObjednavka As Integer) As Integer
            Return Create(IDOdberatel, IDPrijemce, -1, Now, IDDruhVydeje, IDSklad, Prevod, IDObjednavka)
        End Function

        ''' <summary>
        ''' Shortcut that adds an empty note.
        ''' </summary>
        Public Shared Function Create(ByVal IDOdberatel As Integer, ByVal IDPrijemce As Integer, ByVal IDDoprava As Integer, ByVal DorucitKdy As Date, ByVal IDDruhVydeje As Core.Sklad.Enums.DruhVydeje, ByVal IDSklad As Integer, ByVal Prevod As Boolean, ByVal IDObjednavka As Integer) As Integer
            Return Create(IDOdberatel, IDPrijemce, IDDoprava, DorucitKdy, IDDruhVydeje, IDSklad, Prevod, "", IDObjednavka)
        End Function
        ''' <summary>
        ''' Creates a header and returns its ID, or -1 on any exception. NewID supplies the ID, and
        ''' one UPDATE then fills the row with: type and internal flag from Prevod; a number from
        ''' the issue-document numbering series; -1 for ID_Doklad and ID_DruhPrijmu; the current
        ''' cost centre; the native currency plus the customer's currency and its selling rate;
        ''' server time for Datum and Datum_Expedice; and the customer's payment form. For anything
        ''' other than a transfer, the customer and recipient address snapshots are imported
        ''' afterwards.
        ''' </summary>
        Public Shared Function Create(ByVal IDOdberatel As Integer, ByVal IDPrijemce As Integer, ByVal IDDoprava As Integer, ByVal DorucitKdy As Date, ByVal IDDruhVydeje As Core.Sklad.Enums.DruhVydeje, ByVal IDSklad As Integer, ByVal Prevod As Boolean, ByVal Poznamka As String, ByVal IDObjednavka As Integer) As Integer
            Dim CMD As SqlClient.SqlCommand
            Dim IDMenaCizi As Integer
            Dim KurzCizi As Double
            Dim ID As Integer
            Try
                ID = NewID("DOKLADY_Prijemky")
                ' The function value is set as soon as the ID exists; if anything below throws,
                ' the catch returns -1 instead.
                Create = ID
                ' The foreign currency comes from the customer's record, and the rate is that
                ' currency's selling rate (KurzProdej). The line builders later divide domestic
                ' prices by this Kurz.
                IDMenaCizi = Core.NETCore.Partneri.Partner.IDCurrency(IDOdberatel)
                KurzCizi = Core.NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMenaCizi).KurzProdej
                ' Prevod selects ID_Typ (Vydej or PrevodNaSklad) and Je_Interni (0 or 1).
                ' IDPrijemce is written into both ID_Objednatel and ID_Prijemce, and the customer
                ' goes into ID_Dodavatel, which IDOdberatel reads back. The note passes through
                ' CorrectSQLString with 300.
                CMD = New SqlClient.SqlCommand("UPDATE      DOKLADY_Prijemky SET         " & _
                "ID_Typ=" & IIf(Prevod = False, Core.Sklad.Enums.DruhPohybu.Vydej, Core.Sklad.Enums.DruhPohybu.PrevodNaSklad) & " , " & _
                       "Je_Interni=" & IIf(Prevod = False, 0, 1) & " , " & _
                       "Cislo='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_ph_Vydejka) & "' , " & _
                       "ID_Doklad=" & -1 & " , " & _
                       "ID_DruhPrijmu=" & -1 & " , " & _
                       "ID_DruhVydeje=" & IDDruhVydeje & " , " & _
                       "ID_Sklad=" & IDSklad & " , " & _
                       "ID_Doprava=" & IDDoprava & " , " & _
                       "ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & " , " & _
                       "ID_Dodavatel=" & IDOdberatel & " , " & _
                       "ID_Objednatel=" & IDPrijemce & " , " & _
                       "ID_Prijemce=" & IDPrijemce & " , " & _
                       "ID_Mena=" & NETCore.WorldRegions.Currency.Nativni.ID & " , " & _
                       "ID_Mena_Cizi=" & IDMenaCizi & " , " & _
                       "Kurz=" & cSQLnum(KurzCizi) & " , " & _
                       "Datum=GetDate(), " & _
                       "ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " , " & _
                       "ID_FormaUhrady=" & Core.NETCore.Partneri.Partner.FormaUhrady(IDOdberatel) & " , " & _
                       "Datum_Expedice=GetDate() , " & _
                       "Poznamka='" & CorrectSQLString(Poznamka, 300) & "' , " & _
                       "ID_Objednavka=" & IDObjednavka & "  " & _
                "FROM       DOKLADY_Prijemky " & _
                "WHERE ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)

                ' Transfers between warehouses get no partner address snapshot.
                If Prevod = False Then
                    ImportInfoOdberatel(ID, IDOdberatel)
                    ' A recipient ID of 0 or below falls back to the customer. Example: IDPrijemce
                    ' -1 with IDOdberatel 42 imports the address of partner 42 into the PRJ
                    ' columns. IIf evaluates both branches, but both are plain integers, so
                    ' nothing extra happens.
                    ImportInfoPrijemce(ID, IIf(IDPrijemce > 0, IDPrijemce, IDOdberatel))
                End If

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function
        ''' <summary>
        ''' Builds a counter document through Copy with all three flags set: lines are negated,
        ''' StornoDocument is marked with this ID as origin, the number gets the -S suffix, and the
        ''' user chooses which lines to copy.
        ''' </summary>
        Public Shared Function CreateStornoDocument(ByVal ID As Integer) As Integer
            Return Copy(ID, True, True, True)
        End Function

        ''' <summary>
        ''' Unlike CreateStornoDocument, this adds no new header: the lines the user picks are
        ''' copied back into the same document through CopyItemOut with the negate flag, and the
        ''' document is then recalculated. It refuses, with a message, when the contra-entry
        ''' permission is missing, when the header is linked (ID_Doklad above 0), or when the
        ''' document is already cancelled. Returns the same ID on OK, and -1 on cancel, refusal or
        ''' exception.
        ''' </summary>
        Public Shared Function CreateStornoDocument2(ByVal ID As Integer) As Integer

            Try

                If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_ContraEntry_UI) = False Then
                    Return -1
                End If
                If IDDoklad(ID) > 0 Then
                    MsgBox(LocalizedStringByKey("<LS:2937#>"), MsgBoxStyle.Information)
                    Return -1
                End If
                If IsStornoDocumentSimple(ID) Then
                    MsgBox(LocalizedStringByKey("<LS:2478#>"), MsgBoxStyle.Information)
                    Return -1
                End If


                ' Uses the same dialog and flags that Copy uses for a counter document; the first
                ' argument is the source whose lines are listed.
                Dim CopyDokladOptions As New Core.frmCopyDokladOptions(ID, Core.frmCopyDokladOptions.CopyItemsSourceType.skladovydoklad, True, True, True)

                If CopyDokladOptions.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If ID > 0 Then
                        Dim I As Integer

                        For I = 0 To CopyDokladOptions.lstItems.CheckedItems.Count - 1
                            ' Each checked row carries the source line ID in its ID sub-item. The
                            ' fourth argument is the target document, here the source itself, so
                            ' the negated copies end up next to the originals.
                            Core.NETCore.Doklady.Vydane.Polozka.CopyItemOut(CInt(CopyDokladOptions.lstItems.CheckedItems.Item(I).SubItems("ID").Value), -1, True, ID, True, 0)
                        Next I

                        ' Recalculates once, after all lines have been copied, rather than after
                        ' each line.
                        Core.Doklady.Doklad.PrepocetDokladu(ID)

                        If CopyDokladOptions.chkVyskladnit.Checked = True Then

                        End If
                    End If
                Else
                    Return -1
                End If


                Return ID


            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try

        End Function
        ''' <summary>
        ''' Copies a header into a new row and returns the new ID, or -1 when refused, cancelled or
        ''' failing. Negate is handed to the item dialog and to CopyItemOut. StornoDocument decides
        ''' which permission is required, how the copy is numbered and whether the counter-document
        ''' link is set. ItemSelection decides whether lines and address snapshots are copied at
        ''' all.
        ''' </summary>
        Public Shared Function Copy(ByVal ID As Integer, ByVal Negate As Boolean, ByVal StornoDocument As Boolean, ByVal ItemSelection As Boolean) As Integer
            Dim CMD As SqlClient.SqlCommand
            Dim IDNewDoklad As Integer
            Dim NewCislo As String
            Dim I As Integer
            Try
                If StornoDocument Then
                    If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_ContraEntry_UI) = False Then
                        Return -1
                    End If
                Else
                    If Opravneni.OveritOpravneni(Opravneni.enum_Opravneni.op_SkladoveDoklady_Polozka_Insert) = False Then
                        Return -1
                    End If
                End If

                ' The refusal rules are as follows. A counter document cannot get another counter
                ' document. A linked document (ID_Doklad above 0) cannot be plainly copied if it
                ' is a counter document, and cannot be countered if it is not. Example: an
                ' ordinary document with ID_Doklad 5 can still be copied with StornoDocument False
                ' but is refused with True.
                If IsStornoDocument(ID) Then
                    If StornoDocument Then
                        MsgBox(LocalizedStringByKey("<LS:2472#>"), MsgBoxStyle.Information)
                        Return -1
                    Else
                        If IDDoklad(ID) > 0 Then
                            MsgBox(LocalizedStringByKey("<LS:2937#>"), MsgBoxStyle.Information)
                            Return -1
                        End If
                    End If
                Else
                    If StornoDocument Then
                        If IDDoklad(ID) > 0 Then
                            MsgBox(LocalizedStringByKey("<LS:2937#>"), MsgBoxStyle.Information)
                            Return -1
                        End If
                    End If
                End If

                ' Any cancelled document (Je_Storno) is refused in both modes, after the rules
                ' above have passed.
                If IsStornoDocumentSimple(ID) Then
                    MsgBox(LocalizedStringByKey("<LS:2478#>"), MsgBoxStyle.Information)
                    Return -1
                End If

                ' The new ID becomes the return value at once, so with ItemSelection False the
                ' method ends with this ID after only the header update.
                IDNewDoklad = NewID("DOKLADY_Prijemky")
                Copy = IDNewDoklad

                NewCislo = ""
                ' Plain copies take a fresh number from the numbering series. Counter documents
                ' reuse the source number plus -S; for example, 1045 becomes 1045-S.
                If StornoDocument = False Then
                    NewCislo = CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_ph_Vydejka)
                Else
                    NewCislo = Cislo(ID) & "-S"
                End If


                ' An UPDATE with a self-join: ToCopy is the source header and the target is the
                ' new row. The copied columns include type, warehouse, partners, payment form,
                ' note and order. Datum and Datum_Expedice get server time, and ID_Uzivatel gets
                ' the current user. ID_Mena, ID_Mena_Cizi and Kurz are not in the list, and
                ' address snapshots are added only in the ItemSelection branch. The number goes in
                ' through the @Cislo parameter.
                CMD = New SqlClient.SqlCommand("UPDATE      DOKLADY_Prijemky SET " & _
                "                   DOKLADY_Prijemky.ID_Typ=ToCopy.ID_Typ , " & _
                           "           DOKLADY_Prijemky.Je_Interni=ToCopy.Je_Interni , " & _
                           "           DOKLADY_Prijemky.Cislo=@Cislo, " & _
                           "           DOKLADY_Prijemky.ID_Doklad=ToCopy.ID_Doklad , " & _
                           "           DOKLADY_Prijemky.ID_DruhPrijmu=ToCopy.ID_DruhPrijmu , " & _
                           "           DOKLADY_Prijemky.ID_DruhVydeje=ToCopy.ID_DruhVydeje , " & _
                           "           DOKLADY_Prijemky.ID_Sklad=ToCopy.ID_Sklad , " & _
                           "           DOKLADY_Prijemky.ID_Doprava=ToCopy.ID_Doprava , " & _
                           "           DOKLADY_Prijemky.ID_Stredisko=ToCopy.ID_Stredisko , " & _
                           "           DOKLADY_Prijemky.ID_Dodavatel=ToCopy.ID_Dodavatel , " & _
                           "           DOKLADY_Prijemky.ID_Objednatel=ToCopy.ID_Objednatel , " & _
                           "           DOKLADY_Prijemky.ID_Prijemce=ToCopy.ID_Prijemce , " & _
                           "           DOKLADY_Prijemky.Datum=GetDate(), " & _
                           "           DOKLADY_Prijemky.ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " , " & _
                           "           DOKLADY_Prijemky.ID_FormaUhrady=ToCopy.ID_FormaUhrady , " & _
                           "           DOKLADY_Prijemky.Datum_Expedice=GetDate() , " & _
                           "           DOKLADY_Prijemky.Poznamka=ToCopy.Poznamka , " & _
                           "           DOKLADY_Prijemky.ID_Objednavka=ToCopy.ID_Objednavka,  " & _
                           "           DOKLADY_Prijemky.StornoDocument=" & IIf(StornoDocument, 1, 0) & ", " & _
                           "           DOKLADY_Prijemky.StornoDocument_IDOrigin=" & IIf(StornoDocument, ID, -1) & " " & _
                "FROM       DOKLADY_Prijemky " & _
                "           JOIN " & _
                "           (SELECT * FROM DOKLADY_Prijemky) ToCopy " & _
                "           ON ToCopy.ID=" & ID & " " & _
                "WHERE      DOKLADY_Prijemky.ID=" & IDNewDoklad, Database.Connection)
                CMD.Parameters.AddWithValue("@Cislo", NewCislo)

                CMD.ExecuteNonQuery()
                Database.Close(CMD)


                ' On OK, the checked lines are copied, the new document is recalculated and the
                ' address snapshots are imported. On cancel, DeleteConcept removes the new header
                ' and -1 is returned.
                If ItemSelection Then
                    Dim CopyDokladOptions As New Core.frmCopyDokladOptions(ID, Core.frmCopyDokladOptions.CopyItemsSourceType.skladovydoklad, Negate, StornoDocument, True)

                    If CopyDokladOptions.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If IDNewDoklad > 0 Then
                            For I = 0 To CopyDokladOptions.lstItems.CheckedItems.Count - 1
                                Core.NETCore.Doklady.Vydane.Polozka.CopyItemOut(CInt(CopyDokladOptions.lstItems.CheckedItems.Item(I).SubItems("ID").Value), -1, Negate, IDNewDoklad, True, 0)
                            Next I

                            Core.Doklady.Doklad.PrepocetDokladu(IDNewDoklad)

                            If CopyDokladOptions.chkVyskladnit.Checked = True Then

                            End If
                        End If

                        ' The snapshots are rebuilt from the partners' current records, found
                        ' through the source's IDOdberatel and IDPrijemce, not copied from the
                        ' source's stored address columns. The copy therefore reflects any partner
                        ' edits made since the source was created.
                        ImportInfoOdberatel(IDNewDoklad, IDOdberatel(ID))
                        ImportInfoPrijemce(IDNewDoklad, IDPrijemce(ID))


                    Else
                        DeleteConcept(IDNewDoklad)
                        Return -1
                    End If
                End If
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function
        ''' <summary>
        ''' Deletes the lines of IDVydejka whose ID_PolozkaZdroj names IDPolozka, that is, the child
        ''' lines AddChainedItem created for that parent. Finding none still returns True.
        ''' DeleteItem calls this before deleting the parent line itself.
        ''' </summary>
        Public Shared Function RemoveChainedItem(ByVal IDVydejka As Integer, ByVal IDPolozka As Integer) As Boolean
            Dim CMD As SqlClient.SqlCommand
            Dim Connection As SqlClient.SqlConnection
            Dim Transakce As SqlClient.SqlTransaction

            Connection = Database.Connection()
            Transakce = Connection.BeginTransaction

            Try
                CMD = New SqlClient.SqlCommand("DELETE DOKLADY_Polozky where ID_Prijemka=" & IDVydejka & " AND ID_PolozkaZdroj=" & IDPolozka & "        ", Connection, Transakce)
                CMD.ExecuteNonQuery()
                Transakce.Commit()
                Return True
            Catch ex As Exception
                Try
                    Transakce.Rollback("Delete")
                Catch
                End Try
                If isSQLErr(ex.ToString) Then
                    MsgBox("DATABASE LEVEL ERROR:" & vbNewLine & SQLErrToText(ex.ToString), MsgBoxStyle.Exclamation)
                Else
                    If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If

                End If
                Return False
            Finally
                If Connection IsNot Nothing Then Connection.Close()
            End Try
        End Function
        ''' <summary>
        ''' Runs AddChainedItem for every line with ID_Typ 1, the type CreateItem writes for product
        ''' lines. Returns True when at least one parent produced a non-zero count. The reader stays
        ''' open while AddChainedItem issues its own queries.
        ''' </summary>
        Public Shared Function AddChainedItems(ByVal IDVydejka As Integer, ByVal ZapsatZbozi As Boolean) As Boolean
            Dim CMD As SqlClient.SqlCommand
            Dim Reader As SqlClient.SqlDataReader
            Dim ReturnValue As Boolean

            ReturnValue = False

            CMD = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=" & IDVydejka & " AND ID_Typ=" & 1, Database.Connection)

            Reader = CMD.ExecuteReader
            While Reader.Read
                If AddChainedItem(IDVydejka, Reader.Item("ID"), ZapsatZbozi) > 0 Then
                    ReturnValue = True
                End If
            End While

            Database.Close(CMD)
            Return ReturnValue

        End Function
        ''' <summary>
        ''' Adds the child lines configured for the product on line IDPolozka and returns how many
        ''' were configured, counting chained items plus surcharges. Returns 0 without writing when
        ''' the line does not exist or has no product (ID below 1). Child lines take the parent's
        ''' quantity and carry IDPolozka in ID_PolozkaZdroj; that link is how later calls find
        ''' existing children and reuse them instead of adding duplicates.
        ''' </summary>
        Public Shared Function AddChainedItem(ByVal IDVydejka As Integer, ByVal IDPolozka As Integer, ByVal ZapsatZbozi As Boolean) As Integer
            Dim CMD As SqlClient.SqlCommand
            '--------------------
            Dim IDProdukt_Zdroj As Integer
            Dim Mnozstvi As Double
            '--------------------
            Dim ReturnValue As Integer

            IDProdukt_Zdroj = -1
            Mnozstvi = 1

            CMD = New SqlClient.SqlCommand("SELECT ID_Produkt, Mnozstvi_Vydej FROM DOKLADY_Polozky WHERE ID=" & IDPolozka, Database.Connection)
            Dim Reader2 As SqlClient.SqlDataReader
            Reader2 = CMD.ExecuteReader
            If Reader2.Read Then
                IDProdukt_Zdroj = Val(Reader2.Item("ID_Produkt") & "")
                Mnozstvi = cSysnum(Reader2.Item("Mnozstvi_Vydej") & "")
            End If
            Database.Close(Reader2, CMD)
            ' A missing row leaves IDProdukt_Zdroj at -1, so this return happens before the
            ' default Mnozstvi of 1 could be used for writing.
            If IDProdukt_Zdroj < 1 Then Return 0

            Dim ChainedItems As List(Of Core.NETCore.Produkty.Produkt.ChainedItem)

            Dim Priplatky As List(Of Core.NETCore.Produkty.Produkt.Priplatek)


            ' Services become service lines through CreateItemOther. Products are resolved to a
            ' supplier-specific product and a stock card in the current session warehouse
            ' (mdCurrent.IDSklad), not the document's own warehouse, and are then added with
            ' CreateItem. Item types other than these two are skipped.
            If Core.NETCore.Produkty.Produkt.HasChainedItems(IDProdukt_Zdroj, False) Then
                ChainedItems = Core.NETCore.Produkty.Produkt.ChainedItems(IDProdukt_Zdroj, False)
                For Each Item As Core.NETCore.Produkty.Produkt.ChainedItem In ChainedItems
                    Select Case Item.IDTyp
                        Case NETCore.Produkty.Enums.TypKarty.Sluzba
                            CreateItemOther(IDVydejka, Item.IDProdukt, IDPolozka, Mnozstvi, False)
                        Case NETCore.Produkty.Enums.TypKarty.Produkt
                            Dim IDProduktW As Integer
                            Dim IDDodavatelW As Integer
                            Dim PlayerID As Integer
                            Dim SKartaID As Integer
                            Dim MJID As Integer

                            IDProduktW = Item.IDProdukt
                            ' The supplier used for the Produkt.GetID lookup comes from the parent
                            ' product, not from the chained one.
                            IDDodavatelW = Core.NETCore.Produkty.Produkt.IDDodavatel(IDProdukt_Zdroj)
                            PlayerID = Core.NETCore.Produkty.Produkt.GetID(IDProduktW, IDDodavatelW, True)
                            SKartaID = NETCore.Sklad.SkladoveKarty.Karta.GetID(PlayerID, CurrentConnection.mdCurrent.IDSklad, True)
                            MJID = Core.NETCore.Produkty.Skupina.MernaJednotka_Zakladni(IDProduktW)
                            ' Both price arguments get Item.Cena, so the counter price equals the
                            ' selling price and the discount amount is 0. Because IDPolozka is
                            ' passed as the parent, CreateItem returns an existing child with the
                            ' same product instead of adding a second one. ZapsatZbozi is passed
                            ' as Zpracovat, so the child's stock flags follow this call.
                            CreateItem(IDVydejka, PlayerID, SKartaID, MJID, Mnozstvi, "", 0, Item.Cena, Item.Cena, 0, False, , ZapsatZbozi, , , , , IDPolozka)
                    End Select
                Next
                ' Counts every chained item, including skipped types and failed creations.
                ' Example: one service, one product and one surcharge give 3.
                ReturnValue = ChainedItems.Count
            Else
                ReturnValue = 0
            End If

            ' Surcharges become text lines priced at Item.Cena per unit. BezDPH is False, so VAT
            ' comes from the service-card setting, and the parent product is recorded in
            ' ID_ASTKarta.
            Priplatky = Core.NETCore.Produkty.Produkt.Priplatky(IDProdukt_Zdroj)

            If Priplatky.Count > 0 Then
                ReturnValue = ReturnValue + Priplatky.Count
                For Each Item As Core.NETCore.Produkty.Produkt.Priplatek In Priplatky

                    CreateItemOutText(IDVydejka, Item.Nazev, Mnozstvi, Item.Cena, False, IDPolozka, IDProdukt_Zdroj)
                Next
            End If

            Return ReturnValue

        End Function
        ''' <summary>
        ''' Writes a service line (ID_Typ 2) priced from the customer's catalogue price and returns
        ''' its ID, or -1 on error. An existing line with the same parent and service is rewritten
        ''' in place; otherwise NewID supplies a new ID. The lookup runs even when IDParentItem is
        ''' -1, so with no parent it reuses a line with ID_PolozkaZdroj -1 for that service. The
        ''' line is not marked for stock intake.
        ''' </summary>
        Public Shared Function CreateItemOther(ByVal IDVydejka As Integer, ByVal IDSluzba As Integer, ByVal IDParentItem As Integer, ByVal Mnozstvi As Double, ByVal Negate As Boolean) As Integer
            Dim CommandCreateItem As SqlClient.SqlCommand
            Dim Dotaz As String
            '----------------------
            Dim Sazba_DPH As Core.Ucto.DPH.SazbaDPH
            Dim IDPartner As Integer
            Dim PC As InterfaceDefinition.RALMETEC.CatalogItemPrice
            Dim C_DPH As CoreOld.structure_DPH
            Dim IDMJednotka As Integer
            '----------------------
            Dim ReturnValue As Integer

            Try
                ReturnValue = -1
                ' A missing or zero header rate becomes 1. Foreign amounts then equal domestic
                ' ones, and the divisions below cannot divide by zero.
                Dim KurzCizi As Double = Kurz(IDVydejka)
                If KurzCizi = 0 Then KurzCizi = 1


                CommandCreateItem = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=" & IDVydejka & " AND ID_PolozkaZdroj=" & IDParentItem & " AND ID_Produkt=" & IDSluzba, Database.Connection)
                ReturnValue = Val(CommandCreateItem.ExecuteScalar & "")
                Database.Close(CommandCreateItem)

                IDPartner = IDOdberatel(IDVydejka)

                Sazba_DPH = Core.NETCore.Produkty.Skupina.DPHSazba(IDSluzba)
                PC = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(IDPartner, IDSluzba)
                ' VAT per unit is derived from the selling (after-discount) price, not from the
                ' counter price.
                C_DPH = CoreOld.NUMERIC_DPH_Vypocet(PC.CenaProdejni, Sazba_DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
                IDMJednotka = Core.NETCore.Produkty.Sluzba.MernaJednotka_Zakladni(IDSluzba)
                ' A new ID is taken only when no existing line was found; either way, the UPDATE
                ' below rewrites every column it lists.
                If ReturnValue < 1 Then
                    ReturnValue = NewID("DOKLADY_Polozky")
                End If

                Dotaz = ""
                Dotaz = Dotaz & "UPDATE  DOKLADY_Polozky "
                Dotaz = Dotaz & "SET "

                Dotaz = Dotaz & "ID_Produkt = " & IDSluzba & ", "
                Dotaz = Dotaz & "ID_Prijemka = " & IDVydejka & ", "
                Dotaz = Dotaz & "ID_DruhPohybu = " & 2 & ", "
                Dotaz = Dotaz & "ID_MJednotka = " & IDMJednotka & ", "
                Dotaz = Dotaz & "ID_DPH = " & Sazba_DPH.IDSazba & ", "
                Dotaz = Dotaz & "ID_PolozkaZdroj = " & IDParentItem & " , "
                Dotaz = Dotaz & "Mnozstvi_Vydej = " & cSQLnum(Mnozstvi) & " ,  "
                ' The pricing scheme is shared with the service CreateItem: Cena_MJ is the counter
                ' price, Cena_MJ_PoSleve is the selling price, the discount is their difference
                ' times the quantity, and foreign columns are domestic values divided by the rate.
                ' Example: counter 100, selling 90, quantity 2 and rate 25 give Cena_Celkem 200,
                ' Cena_Celkem_PoSleve 180, Sleva_Castka 20 and Cena_Celkem_PoSleve_Cizi 7.2.
                Dotaz = Dotaz & "Cena_MJ = " & cSQLnum(PC.CenaPultova) & ", "
                Dotaz = Dotaz & "Cena_MJ_Cizi = " & cSQLnum(PC.CenaPultova / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem = " & cSQLnum(PC.CenaPultova * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_Cizi = " & cSQLnum((PC.CenaPultova * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_DPH = " & cSQLnum(C_DPH.DPHCastka) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH = " & cSQLnum((C_DPH.DPHCastka * Mnozstvi)) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH_Cizi=" & cSQLnum((C_DPH.DPHCastka * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_PoSleve = " & cSQLnum(PC.CenaProdejni) & ", "
                Dotaz = Dotaz & "Cena_MJ_PoSleve_Cizi=" & cSQLnum(PC.CenaProdejni / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve = " & cSQLnum(PC.CenaProdejni * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve_Cizi=" & cSQLnum((PC.CenaProdejni * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Sleva_Procenta = " & cSQLnum(PC.RabatCelkem) & ", "
                Dotaz = Dotaz & "Sleva_Castka = " & cSQLnum((PC.CenaPultova - PC.CenaProdejni) * Mnozstvi) & ", "
                Dotaz = Dotaz & "Sleva_Castka_Cizi=" & cSQLnum(((PC.CenaPultova - PC.CenaProdejni) * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Kurz=" & cSQLnum(KurzCizi) & ", "

                Dotaz = Dotaz & "PrijmoutNaSklad=0 , "
                Dotaz = Dotaz & "PrijmutoNaSklad=0 , "
                Dotaz = Dotaz & "Poznamka = '' , "

                Dotaz = Dotaz & "DPHSazba = " & cSQLnum(Sazba_DPH.Sazba) & ", "
                Dotaz = Dotaz & "Cena_MJ_Nakupni = 0.0, "
                Dotaz = Dotaz & "Je_Zaokrouhleni = 0, "
                Dotaz = Dotaz & "ID_Typ = " & 2 & ", "
                Dotaz = Dotaz & "ID_Pripad = -1 "
                Dotaz = Dotaz & "WHERE      ID=" & ReturnValue

                CommandCreateItem = New SqlClient.SqlCommand(Dotaz, Database.Connection)
                CommandCreateItem.ExecuteNonQuery()
                Database.Close(CommandCreateItem)

                CreateItemOther = ReturnValue
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try

        End Function
        ''' <summary>
        ''' Writes a free-text line (ID_Typ 7) with no product or unit and returns its ID, or -1 on
        ''' error. When the parent is above 0, an existing child with the same parent and text is
        ''' rewritten; otherwise NewID gives a fresh line. ID_ASTKarta keeps the parent's product.
        ''' No discount applies, so the PoSleve columns equal the list-price columns.
        ''' </summary>
        Public Shared Function CreateItemOutText(ByVal IDVydejka As Integer, ByVal Text As String, ByVal Mnozstvi As Double, ByVal CenaMJ As Double, ByVal BezDPH As Boolean, ByVal IDParentItem As Integer, ByVal IDParentItemIDProdukt As Integer) As Integer
            Dim CommandCreateItem As New SqlClient.SqlCommand
            CommandCreateItem.Connection = Database.Connection
            Dim Dotaz As String
            '----------------------
            Dim IDItem As Integer = -1
            '----------------------
            Dim KurzCizi As Double
            KurzCizi = Kurz(IDVydejka)
            ' A zero rate becomes 1, so the foreign columns then equal the domestic ones.
            If KurzCizi = 0 Then KurzCizi = 1

            Try
                If IDParentItem > 0 Then


                    ' The lookup compares Nazev_2 with the text after the same
                    ' CorrectSQLString(Text, 80) treatment used when the line is written, so a
                    ' repeated call with the same text finds the earlier line.
                    CommandCreateItem.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=" & IDVydejka & " AND ID_PolozkaZdroj=" & IDParentItem & " AND Nazev_2='" & CorrectSQLString(Text, 80) & "' "
                    IDItem = Val(CommandCreateItem.ExecuteScalar & "")

                End If
                If IDItem < 1 Then
                    IDItem = NewID("DOKLADY_Polozky")
                End If

                Dim IDD2 As Integer
                Dim IDSazbaDPH_P As Integer
                Dim Sazba_DPH As Double

                IDD2 = IDOdberatel(IDVydejka)

                IDSazbaDPH_P = -1
                Sazba_DPH = 0

                ' With VAT, the service-card rate setting supplies the rate ID and, through
                ' GetDPHValue, its percentage. Without VAT, GetDPHIDByValue(0) looks up the rate
                ' ID for a 0 percentage, and the percentage is 0.
                If BezDPH = False Then
                    IDSazbaDPH_P = Setting.SettingForSkladProdukty.KartaSluzbyDPHSazba
                    Sazba_DPH = Core.Ucto.DPH.UI.GetDPHValue(Setting.SettingForSkladProdukty.KartaSluzbyDPHSazba)
                Else
                    IDSazbaDPH_P = Core.Ucto.DPH.UI.GetDPHIDByValue(0)
                    Sazba_DPH = 0
                End If


                Dim C_DPH As CoreOld.structure_DPH

                C_DPH = CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, Sazba_DPH, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)

                Dotaz = ""
                Dotaz = Dotaz & "UPDATE  DOKLADY_Polozky "
                Dotaz = Dotaz & "SET "

                Dotaz = Dotaz & "ID_Produkt = " & -1 & ", "
                Dotaz = Dotaz & "ID_Prijemka = " & IDVydejka & ", "
                Dotaz = Dotaz & "ID_DruhPohybu = " & 2 & ", "
                Dotaz = Dotaz & "ID_MJednotka = " & -1 & ", "
                Dotaz = Dotaz & "ID_ASTKarta = " & IDParentItemIDProdukt & " , "
                Dotaz = Dotaz & "ID_PolozkaZdroj = " & IDParentItem & " , "
                Dotaz = Dotaz & "ID_DPH = " & IDSazbaDPH_P & ", "
                Dotaz = Dotaz & "Nazev_2='" & CorrectSQLString(Text, 80) & "' , "
                Dotaz = Dotaz & "Mnozstvi_Vydej = " & cSQLnum(Mnozstvi) & " ,  "
                Dotaz = Dotaz & "Cena_MJ = " & cSQLnum(CenaMJ) & ", "
                Dotaz = Dotaz & "Cena_MJ_Cizi = " & cSQLnum(CenaMJ / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem = " & cSQLnum(CenaMJ * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_Cizi = " & cSQLnum((CenaMJ * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_DPH = " & cSQLnum(C_DPH.DPHCastka) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH = " & cSQLnum((C_DPH.DPHCastka * Mnozstvi)) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH_Cizi=" & cSQLnum((C_DPH.DPHCastka * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_PoSleve = " & cSQLnum(CenaMJ) & ", "
                Dotaz = Dotaz & "Cena_MJ_PoSleve_Cizi=" & cSQLnum(CenaMJ / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve = " & cSQLnum(CenaMJ * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve_Cizi=" & cSQLnum((CenaMJ * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Sleva_Procenta = " & cSQLnum(0) & ", "
                Dotaz = Dotaz & "Sleva_Castka = " & cSQLnum(0) & ", "
                Dotaz = Dotaz & "Sleva_Castka_Cizi=" & cSQLnum(0) & ", "

                Dotaz = Dotaz & "Kurz=" & cSQLnum(KurzCizi) & ", "

                Dotaz = Dotaz & "PrijmoutNaSklad=0 , "
                Dotaz = Dotaz & "PrijmutoNaSklad=0 , "
                Dotaz = Dotaz & "Poznamka = '' , "

                Dotaz = Dotaz & "DPHSazba = " & cSQLnum(Sazba_DPH) & ", "
                Dotaz = Dotaz & "Cena_MJ_Nakupni = 0.0, "
                Dotaz = Dotaz & "Je_Zaokrouhleni = 0, "
                Dotaz = Dotaz & "ID_Typ = " & 7 & ", "
                Dotaz = Dotaz & "ID_Pripad = -1 "
                Dotaz = Dotaz & "WHERE      ID=" & IDItem

                CommandCreateItem.CommandText = Dotaz
                CommandCreateItem.ExecuteNonQuery()

                CreateItemOutText = IDItem
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            Finally
                Database.Close(CommandCreateItem)
            End Try
        End Function
        ''' <summary>
        ''' Main product-line builder (ID_Typ 1). Returns the new line's ID, an existing child's ID,
        ''' or -1. A zero quantity writes nothing. When IDParentItem is above 0 and a line with that
        ''' parent and product already exists, its ID is returned without any update. Otherwise the
        ''' new line is marked for stock intake, with PrijmutoNaSklad taken from Zpracovat, and
        ''' AddChainedItem then adds the line's own children with the same flag.
        ''' </summary>
        Public Shared Function CreateItem(ByVal IDVydejka As Integer, ByVal IDProdukt As Integer, ByVal IDSkladKarta As Integer, ByVal IDMJednotka As Integer, ByVal Mnozstvi As Double, ByVal Poznamka As String, ByVal CenaVydejni As Double, ByVal CenaMJ As Double, ByVal CenaMJ_Pult As Double, ByVal SlevaProcenta As Double, Optional ByVal BezDPH As Boolean = False, Optional ByVal IDVyrobek As Integer = -1, Optional ByVal Zpracovat As Boolean = True, Optional ByVal IDObjednavka As Integer = -1, Optional ByVal IDPripad As Integer = -1, Optional ByVal IDObjednavkaPolozka As Integer = -1, Optional ByVal IDProdejce As Integer = -1, Optional ByVal IDParentItem As Integer = -1, Optional ByVal Negate As Boolean = False, Optional ByVal IDReklamace As Integer = -1, Optional ByVal IDOriginItem As Integer = -1, Optional ByVal IDVratka As Integer = -1) As Integer
            Dim CommandCreateItem As New SqlClient.SqlCommand
            Dim Dotaz As String
            '----------------------
            Dim Sazba_DPH As Core.Ucto.DPH.SazbaDPH
            '----------------------
            Dim IDItem As Integer = -1
            '----------------------
            Dim KurzCizi As Double

            CommandCreateItem.Connection = Database.Connection

            Try
                KurzCizi = Kurz(IDVydejka)
                If KurzCizi = 0 Then KurzCizi = 1

                ' This check comes after the rate is read but before any lookup or NewID, so a
                ' zero quantity leaves the database untouched.
                If Mnozstvi = 0 Then
                    CreateItem = -1
                    Exit Function
                End If

                Dim IDExists As Integer = -1

                If IDParentItem > 0 Then
                    ' The existing-child lookup runs only when a parent is given; without one,
                    ' each call adds a new line.
                    CommandCreateItem.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=" & IDVydejka & " AND ID_PolozkaZdroj=" & IDParentItem & " AND ID_Produkt=" & IDProdukt & "  "
                    IDExists = Val(CommandCreateItem.ExecuteScalar & "")
                End If
                If IDExists > 0 Then
                    CreateItem = IDExists
                    Exit Function
                End If
                IDItem = NewID("DOKLADY_Polozky")

                ' Applying Math.Abs before the sign flip makes the result negative whatever the
                ' input sign: 3 becomes -3, and -3 stays -3. The purchase price CenaVydejni is
                ' written only in this mode.
                If Negate = True Then
                    Mnozstvi = Math.Abs(Mnozstvi) * -1
                    CenaMJ = Math.Abs(CenaMJ) * -1
                    CenaMJ_Pult = Math.Abs(CenaMJ_Pult) * -1
                End If

                ' The VAT rate comes from the product's group, not from the product itself.
                Sazba_DPH = Core.NETCore.Produkty.Skupina.DPHSazba(Core.NETCore.Produkty.Produkt.IDSkupina(IDProdukt))

                Dotaz = ""
                Dotaz = Dotaz & "UPDATE     DOKLADY_Polozky SET "
                Dotaz = Dotaz & "                  ID_Typ=" & 1 & ", "
                Dotaz = Dotaz & "           ID_Prijemka=" & IDVydejka & ", "
                Dotaz = Dotaz & "           ID_Doklad=" & -1 & ", "
                Dotaz = Dotaz & "           ID_DodaciList=" & -1 & ", "
                Dotaz = Dotaz & "           ID_Produkt=" & IDProdukt & ", "
                Dotaz = Dotaz & "           ID_SkladKarta=" & IDSkladKarta & ", "
                Dotaz = Dotaz & "           ID_DruhPohybu=" & 2 & ", "
                Dotaz = Dotaz & "           ID_MJednotka=" & IDMJednotka & ", "
                Dotaz = Dotaz & "           ID_Vyrobek=" & IDVyrobek & ", "
                Dotaz = Dotaz & "           ID_PolozkaZdroj = " & IDParentItem & " , "
                Dotaz = Dotaz & "			ID_OriginItem=" & IDOriginItem & ", "
                ' Optional assignments: each fragment carries its own trailing comma and is empty
                ' when the ID is 0 or below, in which case this UPDATE leaves the column
                ' untouched.
                Dotaz = Dotaz & "           " & IIf(IDReklamace > 0, " ID_Reklamace=" & IDReklamace & ", ", "") & " "
                Dotaz = Dotaz & "           " & IIf(IDVratka > 0, " ID_Vratka=" & IDVratka & ", ", "") & " "
                Dotaz = Dotaz & "           Mnozstvi_Vydej=" & cSQLnum(Mnozstvi) & ", "
                Dotaz = Dotaz & "           Cizi_Nazev='' " & ", "
                Dotaz = Dotaz & "           Cizi_Kod=''" & ", "
                Dotaz = Dotaz & "           " & IIf(Negate, " Cena_MJ_Nakupni=" & cSQLnum(CenaVydejni) & ", ", "") & " "

                ' Cena_MJ is the counter price CenaMJ_Pult and Cena_MJ_PoSleve is the selling
                ' price CenaMJ; the discount is (counter minus selling) times the quantity.
                ' Example: counter 120, selling 100, quantity 2 and rate 25 give Cena_Celkem 240,
                ' Cena_Celkem_PoSleve 200, Sleva_Castka 40 and Sleva_Castka_Cizi 1.6. After
                ' negation, all of these totals are negative.
                Dotaz = Dotaz & "Cena_MJ = " & cSQLnum(CenaMJ_Pult) & ", "
                Dotaz = Dotaz & "Cena_MJ_Cizi = " & cSQLnum(CenaMJ_Pult / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem = " & cSQLnum(CenaMJ_Pult * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_Cizi = " & cSQLnum((CenaMJ_Pult * Mnozstvi) / KurzCizi) & ", "

                ' VAT per unit is computed from the selling price at the group rate; BezDPH
                ' replaces it with 0. The totals multiply that amount by the possibly negated
                ' quantity. IIf evaluates both branches, so the VAT calculation runs even when
                ' BezDPH is set, and its result is then discarded.
                Dotaz = Dotaz & "Cena_MJ_DPH = " & cSQLnum(IIf(BezDPH = False, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, Sazba_DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0)) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH = " & cSQLnum(IIf(BezDPH = False, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, Sazba_DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0) * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH_Cizi=" & cSQLnum((IIf(BezDPH = False, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, Sazba_DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0) * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_PoSleve = " & cSQLnum(CenaMJ) & ", "
                Dotaz = Dotaz & "Cena_MJ_PoSleve_Cizi=" & cSQLnum(CenaMJ / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve = " & cSQLnum(CenaMJ * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve_Cizi=" & cSQLnum((CenaMJ * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Sleva_Procenta = " & cSQLnum(SlevaProcenta) & ", "
                Dotaz = Dotaz & "Sleva_Castka = " & cSQLnum((CenaMJ_Pult - CenaMJ) * Mnozstvi) & ", "
                Dotaz = Dotaz & "Sleva_Castka_Cizi=" & cSQLnum(((CenaMJ_Pult - CenaMJ) * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Kurz=" & cSQLnum(KurzCizi) & ", "

                ' With BezDPH, the stored rate is 0 and ID_DPH gets the literal rate ID written in
                ' the code instead of the group's rate ID.
                Dotaz = Dotaz & "			DPHSazba=" & cSQLnum(IIf(BezDPH = False, Sazba_DPH.Sazba, 0)) & ", "
                Dotaz = Dotaz & "           ID_DPH=" & IIf(BezDPH = False, Sazba_DPH.IDSazba, 15938) & ", "
                Dotaz = Dotaz & "           PrijmoutNaSklad=" & 1 & ", "

                Dotaz = Dotaz & "           PrijmutoNaSklad=" & IIf(Zpracovat, 1, 0) & ", "
                Dotaz = Dotaz & "           Je_Zaokrouhleni=" & 0 & ", "

                Dotaz = Dotaz & "           ID_Objednavka=" & IDObjednavka & ", "
                Dotaz = Dotaz & "           ID_Pripad=" & IDPripad & ", "
                Dotaz = Dotaz & "           ID_Objednavka_Polozka=" & IDObjednavkaPolozka & ", "
                Dotaz = Dotaz & "           ID_Prodejce=" & IDProdejce & " "
                Dotaz = Dotaz & "            "
                Dotaz = Dotaz & "WHERE       ID=" & IDItem

                CommandCreateItem.CommandText = Dotaz
                CommandCreateItem.ExecuteNonQuery()
                CreateItem = IDItem

                ' Runs only after the line has been written, because AddChainedItem reads the
                ' product and quantity back from the database by IDItem. Its count is ignored;
                ' CreateItem returns IDItem either way.
                AddChainedItem(IDVydejka, IDItem, Zpracovat)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            Finally
                Database.Close(CommandCreateItem)
            End Try
        End Function

        ''' <summary>
        ''' Service-line variant that matches CreateItemOther in prices and flags, with two
        ''' differences. The existing-line lookup runs only for a parent above 0, and ID_Doklad is
        ''' set to -1, the value VydejkaDoDokladu selects on.
        ''' </summary>
        Public Shared Function CreateItem(ByVal IDVydejka As Integer, ByVal IDSluzba As Integer, ByVal IDParentItem As Integer, ByVal Mnozstvi As Double, ByVal Negate As Boolean) As Integer
            Dim CommandCreateItem As New SqlClient.SqlCommand
            Dim Dotaz As String
            '----------------------
            Dim Sazba_DPH As Core.Ucto.DPH.SazbaDPH
            Dim IDPartner As Integer
            Dim PC As InterfaceDefinition.RALMETEC.CatalogItemPrice
            Dim C_DPH As CoreOld.structure_DPH
            Dim IDMJednotka As Integer
            '----------------------
            Dim ReturnValue As Integer
            '----------------------
            CommandCreateItem.Connection = Database.Connection

            Try
                ReturnValue = -1
                Dim KurzCizi As Double = Kurz(IDVydejka)
                If KurzCizi = 0 Then KurzCizi = 1

                If IDParentItem > 0 Then

                    CommandCreateItem.CommandText = "SELECT ID FROM DOKLADY_Polozky with (nolock) WHERE ID_Prijemka=" & IDVydejka & " AND ID_PolozkaZdroj=" & IDParentItem & " AND ID_Produkt=" & IDSluzba
                    ReturnValue = Val(CommandCreateItem.ExecuteScalar & "")
                    ' Val gives 0 when no line matches. That 0 is turned into -1 so that the NewID
                    ' branch below applies.
                    If ReturnValue = 0 Then
                        ReturnValue = -1
                    End If
                End If
                IDPartner = IDOdberatel(IDVydejka)

                Sazba_DPH = Core.NETCore.Produkty.Skupina.DPHSazba(IDSluzba)
                PC = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(IDPartner, IDSluzba)
                C_DPH = CoreOld.NUMERIC_DPH_Vypocet(PC.CenaProdejni, Sazba_DPH.Sazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda)
                IDMJednotka = Core.NETCore.Produkty.Sluzba.MernaJednotka_Zakladni(IDSluzba)
                If ReturnValue < 1 Then
                    ReturnValue = NewID("DOKLADY_Polozky")
                End If

                Dotaz = ""
                Dotaz = Dotaz & "UPDATE  DOKLADY_Polozky "
                Dotaz = Dotaz & "SET "

                Dotaz = Dotaz & "ID_Produkt = " & IDSluzba & ", "
                Dotaz = Dotaz & "ID_Prijemka = " & IDVydejka & ", "
                Dotaz = Dotaz & "ID_Doklad = " & -1 & ", "
                Dotaz = Dotaz & "ID_DruhPohybu = " & 2 & ", "
                Dotaz = Dotaz & "ID_MJednotka = " & IDMJednotka & ", "
                Dotaz = Dotaz & "ID_DPH = " & Sazba_DPH.IDSazba & ", "
                Dotaz = Dotaz & "ID_PolozkaZdroj = " & IDParentItem & " , "
                Dotaz = Dotaz & "Mnozstvi_Vydej = " & cSQLnum(Mnozstvi) & " ,  "
                Dotaz = Dotaz & "Cena_MJ = " & cSQLnum(PC.CenaPultova) & ", "
                Dotaz = Dotaz & "Cena_MJ_Cizi = " & cSQLnum(PC.CenaPultova / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem = " & cSQLnum(PC.CenaPultova * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_Cizi = " & cSQLnum((PC.CenaPultova * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_DPH = " & cSQLnum(C_DPH.DPHCastka) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH = " & cSQLnum((C_DPH.DPHCastka * Mnozstvi)) & ", "
                Dotaz = Dotaz & "Cena_Celkem_DPH_Cizi=" & cSQLnum((C_DPH.DPHCastka * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Cena_MJ_PoSleve = " & cSQLnum(PC.CenaProdejni) & ", "
                Dotaz = Dotaz & "Cena_MJ_PoSleve_Cizi=" & cSQLnum(PC.CenaProdejni / KurzCizi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve = " & cSQLnum(PC.CenaProdejni * Mnozstvi) & ", "
                Dotaz = Dotaz & "Cena_Celkem_PoSleve_Cizi=" & cSQLnum((PC.CenaProdejni * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Sleva_Procenta = " & cSQLnum(PC.RabatCelkem) & ", "
                Dotaz = Dotaz & "Sleva_Castka = " & cSQLnum((PC.CenaPultova - PC.CenaProdejni) * Mnozstvi) & ", "
                Dotaz = Dotaz & "Sleva_Castka_Cizi=" & cSQLnum(((PC.CenaPultova - PC.CenaProdejni) * Mnozstvi) / KurzCizi) & ", "

                Dotaz = Dotaz & "Kurz=" & cSQLnum(KurzCizi) & ", "

                Dotaz = Dotaz & "PrijmoutNaSklad=0 , "
                Dotaz = Dotaz & "PrijmutoNaSklad=0 , "
                Dotaz = Dotaz & "Poznamka = '' , "

                Dotaz = Dotaz & "DPHSazba = " & cSQLnum(Sazba_DPH.Sazba) & ", "
                Dotaz = Dotaz & "Cena_MJ_Nakupni = 0.0, "
                Dotaz = Dotaz & "Je_Zaokrouhleni = 0, "
                Dotaz = Dotaz & "ID_Typ = " & 2 & ", "
                Dotaz = Dotaz & "ID_Pripad = -1 "
                Dotaz = Dotaz & "WHERE      ID=" & ReturnValue

                CommandCreateItem.CommandText = Dotaz
                CommandCreateItem.ExecuteNonQuery()
                CreateItem = ReturnValue
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            Finally
                Database.Close(CommandCreateItem)
            End Try

        End Function
        ''' <summary>
        ''' Archives line ID into DOKLADY_Polozky_Storno with action Delete, the current user and
        ''' the server time. Its columns are copied as they stand, and the line's ID is kept in
        ''' ID_Origin. The history ID is the table's highest ID plus one, computed inside the same
        ''' statement. Returns the line ID, not the history ID. A nonexistent line inserts nothing
        ''' yet still returns ID; -1 comes back only on an exception.
        ''' </summary>
        Public Shared Function CreateItem_DeletedList(ByVal ID As Integer) As Integer
            Dim DCommand As SqlClient.SqlCommand
            Dim Dotaz As String

            Try

                Dotaz = ""
                Dotaz = Dotaz & "INSERT INTO DOKLADY_Polozky_Storno        (ID," & _
                    "ID_Origin" & _
                    "        ,ID_Prijemka" & _
                    "        ,ID_Doklad" & _
                    "        ,ID_Doklad_2" & _
                    "        ,ID_Skupina" & _
                    "        ,ID_Produkt" & _
                    "        ,ID_SkladKarta" & _
                    "        ,ID_MJednotka" & _
                    "        ,ID_DPH" & _
                    "        ,ID_Typ" & _
                    "        ,ID_PolozkaZdroj" & _
                    "        ,ID_Prodejce" & _
                    "        ,ID_Objednavka" & _
                    "        ,ID_TypKorekce" & _
                    "        ,Mnozstvi_Prijem" & _
                    "        ,Mnozstvi_Vydej" & _
                    "        ,Nazev_2" & _
                    "        ,Cena_MJ_Pult" & _
                    "        ,Cena_MJ" & _
                    "        ,Cena_MJ_Cizi" & _
                    "        ,Cena_Celkem" & _
                    "        ,Cena_Celkem_Cizi" & _
                    "        ,Sleva_Procenta" & _
                    "        ,Sleva_Castka" & _
                    "        ,Sleva_Castka_Cizi" & _
                    "        ,Cena_MJ_PoSleve" & _
                    "        ,Cena_MJ_PoSleve_Cizi" & _
                    "        ,Cena_Celkem_PoSleve" & _
                    "        ,Cena_Celkem_PoSleve_Cizi" & _
                    "        ,Cena_MJ_Nakupni" & _
                    "        ,Cena_MJ_Skladova" & _
                    "        ,Cena_MJ_DPH" & _
                    "        ,Cena_Celkem_DPH" & _
                    "        ,Cena_Celkem_Cenik" & _
                    "        ,Cena_Celkem_DPH_Cizi" & _
                    "        ,DPHSazba" & _
                    "        ,Kurz" & _
                    "        ,Poznamka" & _
                    "        ,Deleted_IDUzivatel" & _
                    "        ,Deleted_Date" & _
                    "        ,Deleted_IDAction) " & _
                    "SELECT isnull((SELECT Max(ID) FROM DOKLADY_Polozky_Storno),0) + 1" & _
                    "        ,ID" & _
                    "        ,ID_Prijemka" & _
                    "        ,ID_Doklad" & _
                    "        ,ID_Doklad_2" & _
                    "        ,ID_Skupina" & _
                    "        ,ID_Produkt" & _
                    "        ,ID_SkladKarta" & _
                    "        ,ID_MJednotka" & _
                    "        ,ID_DPH" & _
                    "        ,ID_Typ" & _
                    "        ,ID_PolozkaZdroj" & _
                    "        ,ID_Prodejce" & _
                    "        ,ID_Objednavka" & _
                    "        ,ID_TypKorekce" & _
                    "        ,Mnozstvi_Prijem" & _
                    "        ,Mnozstvi_Vydej" & _
                    "        ,Nazev_2" & _
                    "        ,Cena_MJ_Pult" & _
                    "        ,Cena_MJ" & _
                    "        ,Cena_MJ_Cizi" & _
                    "        ,Cena_Celkem" & _
                    "        ,Cena_Celkem_Cizi" & _
                    "        ,Sleva_Procenta" & _
                    "        ,Sleva_Castka" & _
                    "        ,Sleva_Castka_Cizi" & _
                    "        ,Cena_MJ_PoSleve" & _
                    "        ,Cena_MJ_PoSleve_Cizi" & _
                    "        ,Cena_Celkem_PoSleve" & _
                    "        ,Cena_Celkem_PoSleve_Cizi" & _
                    "        ,Cena_MJ_Nakupni" & _
                    "        ,Cena_MJ_Skladova" & _
                    "        ,Cena_MJ_DPH" & _
                    "        ,Cena_Celkem_DPH" & _
                    "        ,Cena_Celkem_Cenik" & _
                    "        ,Cena_Celkem_DPH_Cizi" & _
                    "        ,DPHSazba" & _
                    "        ,Kurz" & _
                    "        ,Poznamka" & _
                    "        , " & CurrentConnection.mdCurrent.User.ID & _
                    "        ,GetDate()" & _
                    "        ," & DeletedItemActions.Delete & _
                    " FROM    DOKLADY_Polozky " & _
                    "WHERE   DOKLADY_Polozky.ID=" & ID

                DCommand = New SqlClient.SqlCommand(Dotaz, Database.Connection)
                DCommand.ExecuteNonQuery()
                Database.Close(DCommand)
                CreateItem_DeletedList = ID
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function
        ''' <summary>
        ''' Archives every line whose ID_Doklad equals ID. Failures on single lines are reported
        ''' inside CreateItem_DeletedList and do not stop the loop, so True means only that the
        ''' query ran.
        ''' </summary>
        Public Shared Function CreateItem_DeletetedList_ByDocument(ByVal ID As Integer) As Boolean
            Dim CommandItems As New SqlClient.SqlCommand
            Dim ReaderItms As SqlClient.SqlDataReader

            Try
                CommandItems.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE ID_Doklad=" & ID
                CommandItems.Connection = Database.Connection
                ReaderItms = CommandItems.ExecuteReader
                While ReaderItms.Read
                    CreateItem_DeletedList(ReaderItms.Item("ID"))
                End While
                Return True
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                Database.Close(ReaderItms, CommandItems)
            End Try
        End Function
        ''' <summary>
        ''' Same as the document variant, but selects lines by ID_Prijemka, the issue document they
        ''' belong to.
        ''' </summary>
        Public Shared Function CreateItem_DeletetedList_ByStockDocument(ByVal ID As Integer) As Boolean
            Dim CommandItems As New SqlClient.SqlCommand
            Dim ReaderItms As SqlClient.SqlDataReader

            Try
                CommandItems.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=" & ID
                CommandItems.Connection = Database.Connection
                ReaderItms = CommandItems.ExecuteReader
                While ReaderItms.Read
                    CreateItem_DeletedList(ReaderItms.Item("ID"))
                End While
                Return True
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                Database.Close(ReaderItms, CommandItems)
            End Try
        End Function
        ''' <summary>
        ''' Records a change in line ID's quantity rather than a deletion. Differences is NewValue
        ''' minus OriginValue and becomes the archived Mnozstvi_Vydej. The after-discount totals are
        ''' the unit price times that difference, while the other totals are copied as they stand.
        ''' Equal values write nothing and return -1.
        ''' </summary>
        Public Shared Function CreateItem_DeletedList(ByVal ID As Integer, ByVal OriginValue As Double, ByVal NewValue As Double) As Integer
            Dim DCommand As SqlClient.SqlCommand
            Dim Dotaz As String
            Dim Differences As Double
            Dim IDAction As DeletedItemActions

            Try
                Differences = NewValue - OriginValue

                IDAction = DeletedItemActions._NA

                If OriginValue = NewValue Then
                    IDAction = DeletedItemActions._NA
                    Return -1
                End If
                ' A decrease is stored as ValueRemove (2), and an increase as _NA, whose number 1
                ' is also ValueAdd. Example: going from 5 to 3 gives Differences -2 and action 2,
                ' and with a unit price of 100 the archived Cena_Celkem_PoSleve is -200.
                If OriginValue < NewValue Then
                    IDAction = DeletedItemActions._NA
                ElseIf OriginValue > NewValue Then
                    IDAction = DeletedItemActions.ValueRemove
                End If



                Dotaz = ""
                ' Unlike the deletion overload, this overload leaves Mnozstvi_Prijem out of the
                ' column list.
                Dotaz = Dotaz & "INSERT INTO DOKLADY_Polozky_Storno        (ID," & _
                    "ID_Origin" & _
                    "        ,ID_Prijemka" & _
                    "        ,ID_Doklad" & _
                    "        ,ID_Doklad_2" & _
                    "        ,ID_Skupina" & _
                    "        ,ID_Produkt" & _
                    "        ,ID_SkladKarta" & _
                    "        ,ID_MJednotka" & _
                    "        ,ID_DPH" & _
                    "        ,ID_Typ" & _
                    "        ,ID_PolozkaZdroj" & _
                    "        ,ID_Prodejce" & _
                    "        ,ID_Objednavka" & _
                    "        ,ID_TypKorekce" & _
                    "        ,Mnozstvi_Vydej" & _
                    "        ,Nazev_2" & _
                    "        ,Cena_MJ_Pult" & _
                    "        ,Cena_MJ" & _
                    "        ,Cena_MJ_Cizi" & _
                    "        ,Cena_Celkem" & _
                    "        ,Cena_Celkem_Cizi" & _
                    "        ,Sleva_Procenta" & _
                    "        ,Sleva_Castka" & _
                    "        ,Sleva_Castka_Cizi" & _
                    "        ,Cena_MJ_PoSleve" & _
                    "        ,Cena_MJ_PoSleve_Cizi" & _
                    "        ,Cena_Celkem_PoSleve" & _
                    "        ,Cena_Celkem_PoSleve_Cizi" & _
                    "        ,Cena_MJ_Nakupni" & _
                    "        ,Cena_MJ_Skladova" & _
                    "        ,Cena_MJ_DPH" & _
                    "        ,Cena_Celkem_DPH" & _
                    "        ,Cena_Celkem_Cenik" & _
                    "        ,Cena_Celkem_DPH_Cizi" & _
                    "        ,DPHSazba" & _
                    "        ,Kurz" & _
                    "        ,Poznamka" & _
                    "        ,Deleted_IDUzivatel" & _
                    "        ,Deleted_Date" & _
                    "        ,Deleted_IDAction) " & _
                    "SELECT isnull((SELECT Max(ID) FROM DOKLADY_Polozky_Storno),0) + 1" & _
                    "        ,ID" & _
                    "        ,ID_Prijemka" & _
                    "        ,ID_Doklad" & _
                    "        ,ID_Doklad_2" & _
                    "        ,ID_Skupina" & _
                    "        ,ID_Produkt" & _
                    "        ,ID_SkladKarta" & _
                    "        ,ID_MJednotka" & _
                    "        ,ID_DPH" & _
                    "        ,ID_Typ" & _
                    "        ,ID_PolozkaZdroj" & _
                    "        ,ID_Prodejce" & _
                    "        ,ID_Objednavka" & _
                    "        ,ID_TypKorekce" & _
                    "        ," & cSQLnum(Differences) & _
                    "        ,Nazev_2" & _
                    "        ,Cena_MJ_Pult" & _
                    "        ,Cena_MJ" & _
                    "        ,Cena_MJ_Cizi" & _
                    "        ,Cena_Celkem" & _
                    "        ,Cena_Celkem_Cizi" & _
                    "        ,Sleva_Procenta" & _
                    "        ,Sleva_Castka" & _
                    "        ,Sleva_Castka_Cizi" & _
                    "        ,Cena_MJ_PoSleve" & _
                    "        ,Cena_MJ_PoSleve_Cizi" & _
                    "        ,Cena_MJ_PoSleve * " & cSQLnum(Differences) & _
                    "        ,Cena_MJ_PoSleve_Cizi  * " & cSQLnum(Differences) & _
                    "       ,Cena_MJ_Nakupni" & _
                    "        ,Cena_MJ_Skladova" & _
                    "        ,Cena_MJ_DPH" & _
                    "        ,Cena_Celkem_DPH" & _
                    "        ,Cena_Celkem_Cenik" & _
                    "        ,Cena_Celkem_DPH_Cizi" & _
                    "        ,DPHSazba" & _
                    "        ,Kurz" & _
                    "        ,Poznamka" & _
                    "        , " & CurrentConnection.mdCurrent.User.ID & _
                    "        ,GetDate()" & _
                    "        ," & IDAction & _
                    " FROM    DOKLADY_Polozky " & _
                    "WHERE   DOKLADY_Polozky.ID=" & ID

                DCommand = New SqlClient.SqlCommand(Dotaz, Database.Connection)
                DCommand.ExecuteNonQuery()
                Database.Close(DCommand)
                CreateItem_DeletedList = ID
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function
        ''' <summary>
        ''' Removes line ID in three steps: first the lines chained to it, then the line itself,
        ''' then its serial-number links. If either of the first two steps fails, the history row
        ''' that DeleteByID wrote for this line during this call is deleted instead, if it wrote one.
        ''' </summary>
        Public Shared Function DeleteItem(ByVal ID As Integer) As Boolean
            ' History rows written from here on get IDs above the highest one now.
            Dim Historie As New SqlClient.SqlCommand("SELECT isnull(Max(ID),0) FROM DOKLADY_Polozky_Storno", Database.Connection)
            ' SqlCommand keeps its Parameters when CommandText changes. The three values set here
            ' (the snapshot result, the line ID and the Delete code) therefore serve the history
            ' lookup installed on the next line; the snapshot query itself has no placeholders and
            ' ignores them.
            Historie.Parameters.AddWithValue("@IDHistorie", Historie.ExecuteScalar)
            Historie.Parameters.AddWithValue("@ID", ID)
            Historie.Parameters.AddWithValue("@Akce", CInt(DeletedItemActions.Delete))
            ' Finds the newest Delete row for this line written after the snapshot, or -1 if there
            ' is none. Example: with a snapshot of 120, DeleteByID archives the line as 121 and
            ' then fails, so 121 is found and removed. If DeleteByID failed before archiving, -1
            ' comes back and DeleteItem_DeletedList matches no row.
            Historie.CommandText = "SELECT isnull(Max(ID),-1) FROM DOKLADY_Polozky_Storno WHERE ID>@IDHistorie AND ID_Origin=@ID AND Deleted_IDAction=@Akce"
            ' Children are removed first, on the document given by Polozka.IDSkladovyDoklad(ID);
            ' if that step fails, the parent line is left in place.
            If RemoveChainedItem(Polozka.IDSkladovyDoklad(ID), ID) Then
                If Core.NETCore.Doklady.Vydane.Polozka.DeleteByID(ID) = True Then

                    Dim DCommand As SqlClient.SqlCommand

                    ' Serial-number cleanup for this one line, mirroring the document-level batch
                    ' in Delete. Serial numbers are released when the line issued stock (positive
                    ' quantity) and removed when the line brought them in (negative quantity).
                    DCommand = New SqlClient.SqlCommand("" & _
                    "UPDATE 	   DOKLADY_Polozky_SerNum SET ID_Polozka_Out = -1 FROM DOKLADY_Polozky_SerNum Join (SELECT * from DOKLADY_Polozky WHERE Mnozstvi_Vydej>0 and ID=" & ID & ") DOKLADY_Polozky " & _
                    "ON DOKLADY_Polozky_SerNum.ID_Polozka_Out = DOKLADY_Polozky.ID " & _
                    "DELETE        DOKLADY_Polozky_SerNum " & _
                    "FROM DOKLADY_Polozky_SerNum Join	(SELECT * from DOKLADY_Polozky WHERE Mnozstvi_Vydej<0 and ID=" & ID & ") DOKLADY_Polozky " & _
                    "ON DOKLADY_Polozky_SerNum.ID_Polozka_In = DOKLADY_Polozky.ID " & _
                    "", Database.Connection)
                    DCommand.ExecuteNonQuery()
                    Database.Close(DCommand)
                    Database.Close(Historie)
                    Return True
                Else
                    DeleteItem_DeletedList(Historie.ExecuteScalar)
                End If
            Else
                DeleteItem_DeletedList(Historie.ExecuteScalar)
            End If
            Database.Close(Historie)
            Return False
        End Function
        ''' <summary>
        ''' Deletes one history row by its own history ID, not by ID_Origin; an ID of -1 matches
        ''' nothing. Errors are reported, not rethrown.
        ''' </summary>
        Public Shared Function DeleteItem_DeletedList(ByVal ID As Integer) As Boolean
            Dim DCommand As New SqlClient.SqlCommand
            Try
                DCommand.CommandText = "DELETE DOKLADY_Polozky_Storno where id=" & ID
                DCommand.Connection = Database.Connection
                DCommand.ExecuteNonQuery()
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(DCommand)
            End Try
        End Function
        ''' <summary>
        ''' Removes the history rows whose ID_Doklad equals ID, with one DeleteItem_DeletedList call
        ''' per row while the reader stays open.
        ''' </summary>
        Public Shared Function DeleteItem_DeletedList_ByDocument(ByVal ID As Integer) As Boolean
            Dim CommandItems As New SqlClient.SqlCommand
            Dim ReaderItms As SqlClient.SqlDataReader

            Try
                CommandItems.CommandText = "SELECT ID FROM DOKLADY_Polozky_Storno WHERE ID_Doklad=" & ID
                CommandItems.Connection = Database.Connection
                ReaderItms = CommandItems.ExecuteReader
                While ReaderItms.Read
                    DeleteItem_DeletedList(ReaderItms.Item("ID"))
                End While
                Return True
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                Database.Close(ReaderItms, CommandItems)
            End Try
        End Function
        ''' <summary>
        ''' Same as above, but selects history rows by ID_Prijemka.
        ''' </summary>
        Public Shared Function DeleteItem_DeletedList_ByStockDocument(ByVal ID As Integer) As Boolean
            Dim CommandItems As New SqlClient.SqlCommand
            Dim ReaderItms As SqlClient.SqlDataReader

            Try
                CommandItems.CommandText = "SELECT ID FROM DOKLADY_Polozky_Storno WHERE ID_Prijemka=" & ID
                CommandItems.Connection = Database.Connection
                ReaderItms = CommandItems.ExecuteReader
                While ReaderItms.Read
                    DeleteItem_DeletedList(ReaderItms.Item("ID"))
                End While
                Return True
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                Database.Close(ReaderItms, CommandItems)
            End Try
        End Function
        ''' <summary>
        ''' Builds a new issue document from the lines of sales document IDDoklad that are marked
        ''' for stock intake but not yet processed, moving those lines onto it rather than copying
        ''' them. With ItemsDialog, the user chooses the lines and the warehouse, and cancelling
        ''' returns False. Without it, every pending line moves to the session warehouse. Returns
        ''' True on completion, and False on refusal or error.
        ''' </summary>
        Public Shared Function DokladDoVydejky(ByVal IDDoklad As Integer, ByVal ItemsDialog As Boolean) As Boolean
            Try
                Dim CMD As SqlClient.SqlCommand
                Dim Reader As SqlClient.SqlDataReader

                Dim IDSklad As Integer = CurrentConnection.mdCurrent.IDSklad

                Dim IDOdberatel As Integer
                Dim IDPrijemce As Integer
                Dim IDVydejka As Integer

                Dim ListItems As New Collection
                Dim I As Integer

                If ItemsDialog Then

                    Dim FLot As New frmSDItemsSelection(IDDoklad)

                    If FLot.ShowDialog = Windows.Forms.DialogResult.OK Then
                        For I = 0 To FLot.lstItems.CheckedItems.Count - 1
                            ' The keys of the checked rows are normalised through Val and CInt to
                            ' plain integer strings; each is later compared by Val with the line
                            ' IDs.
                            ListItems.Add(CInt(Val(FLot.lstItems.CheckedItems.Item(I).Key & "")).ToString)
                        Next I

                        ' The warehouse chosen in the dialog replaces the session default, both
                        ' for the main-stock check and for the stock-card lookups.
                        IDSklad = FLot.cboSklad.SelectedItem.DataValue
                    Else    '</ UŽIVATEL POŽADOVAL STORNO>
                        Return False
                    End If
                End If


                ' Unless the setting allows secondary warehouses, a non-main warehouse is refused
                ' before any document is created.
                If Setting.SettingForProvozovnyStrediskaSklady.PovolitPrijemNaVedlejsiSklady = False Then '<CHECK MAINSTOCK>
                    If Not Sklady.JeHlavni(IDSklad) Then
                        MsgBox(LocalizedStringByKey("<LS:2940#>"), MsgBoxStyle.Exclamation)
                        Return False
                    End If
                End If '</CHECK MAINSTOCK>

                '<BASIC CREATE>
                IDOdberatel = Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDDoklad)
                IDPrijemce = Core.NETCore.Doklady.Vydane.Doklad.IDPrijemce(IDDoklad)
                ' The customer is passed as both customer and recipient, with -1 as the order. A
                ' failed Create (-1) returns here with nothing moved.
                IDVydejka = Create(IDOdberatel, IDOdberatel, Core.Sklad.Enums.DruhVydeje.BeznyVydej, IDSklad, False, -1)
                If IDVydejka < 1 Then Return False
                '</BASIC CREATE>

                '<ITEMS>
                CMD = New SqlClient.SqlCommand("SELECT * FROM       DOKLADY_Polozky with (nolock) WHERE ID_Doklad=" & IDDoklad & " AND PrijmoutNaSklad=1 AND isnull(PrijmutoNaSklad,0)=0 ", Database.Connection)
                Reader = CMD.ExecuteReader
                While Reader.Read
                    Dim IDKarta As Integer

                    If ItemsDialog Then
                        For Each StockInstance As String In ListItems
                            If Val(StockInstance) = Val(Reader.Item("ID") & "") Then
                                IDKarta = Core.NETCore.Sklad.SkladoveKarty.Karta.GetID(Reader.Item("ID_Produkt"), IDSklad, True)
                                Dim CMDUpdateItems As New SqlClient.SqlCommand
                                CMDUpdateItems.Connection = Database.Connection
                                CMDUpdateItems.CommandText = "UPDATE DOKLADY_Polozky SET ID_SkladKarta=" & IDKarta & " WHERE ID=" & Reader.Item("ID") & " "
                                CMDUpdateItems.CommandText = CMDUpdateItems.CommandText & "UPDATE DOKLADY_Polozky SET ID_Prijemka=" & IDVydejka & " WHERE ID=" & Reader.Item("ID") & " AND PrijmoutNaSklad=1 AND isnull(PrijmutoNaSklad,0)=0 "
                                CMDUpdateItems.CommandText = CMDUpdateItems.CommandText & "UPDATE DOKLADY_Polozky SET PrijmutoNaSklad=1 WHERE ID=" & Reader.Item("ID") & " AND isnull(PrijmoutNaSklad,0)=1 "

                                CMDUpdateItems.ExecuteNonQuery()
                                Database.Close(CMDUpdateItems)
                            End If
                        Next
                    Else
                        ' Without the dialog, every selected line gets the same three updates,
                        ' using the session warehouse's stock card.
                        IDKarta = Core.NETCore.Sklad.SkladoveKarty.Karta.GetID(Reader.Item("ID_Produkt"), IDSklad, True)
                        Dim CMDUpdateItems As New SqlClient.SqlCommand
                        CMDUpdateItems.Connection = Database.Connection
                        CMDUpdateItems.CommandText = "UPDATE DOKLADY_Polozky SET ID_SkladKarta=" & IDKarta & " WHERE ID=" & Reader.Item("ID") & " "
                        CMDUpdateItems.CommandText = CMDUpdateItems.CommandText & "UPDATE DOKLADY_Polozky SET ID_Prijemka=" & IDVydejka & " WHERE ID=" & Reader.Item("ID") & " AND PrijmoutNaSklad=1 AND isnull(PrijmutoNaSklad,0)=0 "
                        CMDUpdateItems.CommandText = CMDUpdateItems.CommandText & "UPDATE DOKLADY_Polozky SET PrijmutoNaSklad=1 WHERE ID=" & Reader.Item("ID") & " AND isnull(PrijmoutNaSklad,0)=1 "

                        CMDUpdateItems.ExecuteNonQuery()
                        Database.Close(CMDUpdateItems)
                    End If
                End While
                Database.Close(Reader, CMD)
                '</ITEMS>


                If Not ItemsDialog Then
                    ' Runs after the loop for the whole sales document, inside an explicit
                    ' transaction. By then the loop has already attached and marked the lines, so
                    ' the first UPDATE normally finds nothing left to attach. The second marks as
                    ' processed every intake line now sitting on the new document.
                    CMD = New SqlClient.SqlCommand("BEGIN TRAN UPDATE DOKLADY_Polozky SET ID_Prijemka=" & IDVydejka & " WHERE ID_Doklad=" & IDDoklad & " AND PrijmoutNaSklad=1 AND isnull(PrijmutoNaSklad,0)=0 UPDATE DOKLADY_Polozky SET PrijmutoNaSklad=1 WHERE ID_Prijemka=" & IDVydejka & " AND isnull(PrijmoutNaSklad,0)=1 COMMIT ", Database.Connection)
                    CMD.ExecuteNonQuery()
                    Database.Close(CMD)
                End If


                Return True


            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Attaches to sales document IDDoklad every line of the issue document whose ID_Doklad is
        ''' exactly -1. If the header still has no foreign currency (-1), it first takes the
        ''' customer's currency and selling rate, stores them on the header, and recomputes the
        ''' foreign columns of those same lines. Returns True, or False on error.
        ''' </summary>
        Public Shared Function VydejkaDoDokladu(ByVal IDDoklad As Integer, ByVal IDVydejka As Integer) As Boolean
            Dim CMD As New SqlClient.SqlCommand
            Dim IDPartner As Integer
            Dim Kurz As Double
            Dim IDMena As Integer
            CMD.Connection = Database.Connection

            Try


                If IDMenaCizi(IDVydejka) = -1 Then
                    IDPartner = IDOdberatel(IDVydejka)
                    IDMena = Core.NETCore.Partneri.Partner.IDCurrency(IDPartner)
                    Dim KurzCizi As Core.NETCore.WorldRegions.ExchangeRates.ExchnageRate
                    KurzCizi = Core.NETCore.WorldRegions.ExchangeRates.GetExchnageRate(IDMena)
                    Kurz = KurzCizi.KurzProdej
                    IDMenaCizi(IDVydejka) = IDMena
                    ' The local variable Kurz hides the Kurz property inside this method, so the
                    ' property is reached through the class name.
                    Vydejka.Kurz(IDVydejka) = Kurz

                    ' Foreign values are the domestic values divided by the new rate. Example: a
                    ' rate of 25 turns a Cena_Celkem of 500 into a Cena_Celkem_Cizi of 20.
                    CMD.CommandText = "" & _
                    "UPDATE      DOKLADY_Polozky SET " & _
                    "            Cena_MJ_Cizi=Cena_MJ / " & cSQLnum(Kurz) & ", " & _
                    "           Cena_Celkem_Cizi=Cena_Celkem / " & cSQLnum(Kurz) & ", " & _
                    "           Cena_Celkem_DPH_Cizi=Cena_Celkem_DPH / " & cSQLnum(Kurz) & ", " & _
                    "           Cena_MJ_PoSleve_Cizi=Cena_MJ_PoSleve / " & cSQLnum(Kurz) & ", " & _
                    "           Cena_Celkem_PoSleve_Cizi=Cena_Celkem_PoSleve / " & cSQLnum(Kurz) & ", " & _
                    "           Sleva_Castka_Cizi= Sleva_Castka / " & cSQLnum(Kurz) & ", " & _
                    "           Kurz=" & cSQLnum(Kurz) & " WHERE      ID_Prijemka=" & IDVydejka & " AND ID_Doklad=-1 "
                    CMD.ExecuteNonQuery()
                End If

                ' The ID_Doklad = -1 filter keeps lines already in a document from being moved;
                ' lines whose ID_Doklad is NULL are not matched either.
                CMD.CommandText = "BEGIN TRAN UPDATE DOKLADY_Polozky SET ID_Doklad=" & IDDoklad & " WHERE ID_Prijemka=" & IDVydejka & " AND ID_Doklad=-1 COMMIT "
                CMD.ExecuteNonQuery()

                Return True
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                Database.Close(CMD)
            End Try


        End Function
        ''' <summary>
        ''' Moves one line into a sales document whatever its current ID_Doklad; errors are
        ''' reported, not returned.
        ''' </summary>
        Public Shared Sub PolozkaDoDokladu(ByVal IDDoklad As Integer, ByVal IDPolozkaVydejky As Integer)
            Dim CMD As SqlClient.SqlCommand

            Try


                CMD = New SqlClient.SqlCommand("BEGIN TRAN UPDATE DOKLADY_Polozky SET ID_Doklad=" & IDDoklad & " WHERE ID=" & IDPolozkaVydejky & " COMMIT ", Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Creates an issue document from an order and returns its ID, or -1 when nothing was
        ''' expedited or an error occurs. The header is created lazily, on the first order line with
        ''' Mnozstvi_Expedovat above 0, so an order without such lines creates no document. Each
        ''' such line becomes a processed product line, after which the order line's expedited
        ''' quantity is moved into its delivered quantity.
        ''' </summary>
        Public Shared Function CreateFromOrder(ByVal IDObjednavka As Integer, ByVal UpdatePrice As Boolean) As Integer
            Dim CMD As SqlClient.SqlCommand
            Dim IDOdberatel As Integer = -1
            Dim IDPrijemce As Integer = -1
            Dim IDDoprava As Integer = -1
            Dim IDUzivatel As Integer = -1
            Dim IDPripad As Integer = -1
            Dim IDVydejka As Integer
            Dim Poznamka As String = ""

            Try

                CMD = New SqlClient.SqlCommand("SELECT ID_Kontakt,ID_Prijemce,ID_Doprava,ID_Pripad,Poznamka,ID_Uzivatel FROM OBJEDNAVKY with (nolock) WHERE ID=" & IDObjednavka, Database.Connection)
                Dim Reader As SqlClient.SqlDataReader
                Reader = CMD.ExecuteReader
                ' If the order is missing, every ID stays at -1 and the note stays empty.
                If Reader.Read Then
                    IDOdberatel = Val(Reader.Item("ID_Kontakt") & "")
                    IDPrijemce = Val(Reader.Item("ID_Prijemce") & "")
                    IDDoprava = Val(Reader.Item("ID_Doprava") & "")
                    IDPripad = Val(Reader.Item("ID_Pripad") & "")
                    Poznamka = Trim(Reader.Item("Poznamka") & "")
                    IDUzivatel = Val(Reader.Item("ID_Uzivatel") & "")
                End If
                Database.Close(Reader, CMD)


                IDVydejka = -1
                CMD = New SqlClient.SqlCommand("SELECT * FROM OBJEDNAVKY_Polozky WHERE ID_Objednavka=" & IDObjednavka & " AND Mnozstvi_Expedovat>0 ", Database.Connection)

                Reader = CMD.ExecuteReader

                While Reader.Read
                    ' When Create fails it returns -1, so the next order line tries to create the
                    ' header again.
                    If IDVydejka = -1 Then
                        IDVydejka = Create(IDOdberatel, IDPrijemce, IDDoprava, Now, Core.Sklad.Enums.DruhVydeje.BeznyVydej, CurrentConnection.mdCurrent.IDSklad, False, Poznamka, IDObjednavka)
                    End If

                    If IDVydejka > 0 Then

                        Dim IDProduktW As Integer
                        Dim IDSkladKarta As Integer
                        Dim IDMnozMJ As Integer
                        Dim CenaMJ As Double
                        Dim CenaMJProdejce As Double
                        Dim SlevaProcenta As Double
                        Dim IDOrderItem As Integer


                        Dim MJExpedited As Double

                        IDProduktW = Val(Reader.Item("ID_Produkt") & "")
                        ' The stock card is looked up by product alone, without a warehouse
                        ' argument.
                        IDSkladKarta = Core.NETCore.Sklad.SkladoveKarty.Karta.GetID(IDProduktW)
                        IDMnozMJ = Val(Reader.Item("ID_MJednotka") & "")
                        CenaMJ = cSysnum(Reader.Item("Cena_MJ") & "")
                        CenaMJProdejce = cSysnum(Reader.Item("Cena_MJ_PoSleve") & "")
                        SlevaProcenta = cSysnum(Reader.Item("Sleva_Procenta") & "")

                        ' UpdatePrice replaces the order's prices with the customer's current
                        ' catalogue values: counter price, selling price and total discount.
                        If UpdatePrice Then
                            Dim PCW As InterfaceDefinition.RALMETEC.CatalogItemPrice

                            PCW = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(IDOdberatel, IDProduktW)
                            CenaMJ = PCW.CenaPultova
                            CenaMJProdejce = PCW.CenaProdejni
                            SlevaProcenta = PCW.RabatCelkem
                        End If

                        MJExpedited = cSysnum(Reader.Item("Mnozstvi_Expedovat") & "")
                        IDOrderItem = Val(Reader.Item("ID") & "")

                        If MJExpedited > 0 Then
                            ' The selling price goes in as CenaMJ and the order's Cena_MJ as the
                            ' counter price. Zpracovat True marks the line processed, the order's
                            ' ID_Uzivatel is stored as ID_Prodejce, and the order note also
                            ' becomes the line note. The order line is updated only when a line
                            ' was created. Example: Mnozstvi_Dodano 4 and Mnozstvi_Expedovat 3
                            ' become Dodano 7 and Expedovat 0.
                            If CreateItem(IDVydejka, IDProduktW, IDSkladKarta, IDMnozMJ, MJExpedited, Poznamka, 0, CenaMJProdejce, CenaMJ, SlevaProcenta, , , True, IDObjednavka, IDPripad, IDOrderItem, IDUzivatel) > 0 Then
                                UpdateOrderItem(Reader.Item("ID"), cSysnum(Reader.Item("Mnozstvi_Dodano") & "") + MJExpedited)
                            End If
                        End If

                    End If
                End While

                Database.Close(Reader, CMD)


                Return IDVydejka
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try

        End Function
        ''' <summary>
        ''' Same per-line processing as CreateFromOrder, but appended to the existing document
        ''' IDVydejka instead of a new one. The order header is read for the customer used in
        ''' pricing and the user stored as seller. The line note is empty, BezDPH is passed as False
        ''' explicitly, and IDPripad is not passed on. Returns IDVydejka, or -1 on error.
        ''' </summary>
        Public Shared Function UpdateFromOrder(ByVal IDObjednavka As Integer, ByVal IDVydejka As Integer, ByVal UpdatePrice As Boolean) As Integer
            Dim CMD As New SqlClient.SqlCommand
            Dim Reader As SqlClient.SqlDataReader = Nothing
            Dim IDOdberatel As Integer = -1
            Dim IDPrijemce As Integer = -1
            Dim IDDoprava As Integer = -1
            Dim IDUzivatel As Integer = -1
            Dim IDPripad As Integer = -1
            Dim Poznamka As String = ""

            Try
                CMD.Connection = Database.Connection


                CMD.CommandText = "SELECT ID_Kontakt,ID_Prijemce,ID_Doprava,ID_Pripad,Poznamka,ID_Uzivatel FROM OBJEDNAVKY with (nolock) WHERE ID=" & IDObjednavka
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    IDOdberatel = Val(Reader.Item("ID_Kontakt") & "")
                    IDPrijemce = Val(Reader.Item("ID_Prijemce") & "")
                    IDDoprava = Val(Reader.Item("ID_Doprava") & "")
                    IDPripad = Val(Reader.Item("ID_Pripad") & "")
                    Poznamka = Trim(Reader.Item("Poznamka") & "")
                    IDUzivatel = Val(Reader.Item("ID_Uzivatel") & "")
                End If
                ' The reader must be closed before the same command runs its next query.
                Reader.Close()

                CMD.CommandText = "SELECT * FROM OBJEDNAVKY_Polozky WHERE ID_Objednavka=" & IDObjednavka & " AND Mnozstvi_Expedovat>0 "
                Reader = CMD.ExecuteReader

                Do While Reader.Read

                    Dim IDProduktW As Integer
                    Dim IDSkladKarta As Integer
                    Dim IDMnozMJ As Integer
                    Dim CenaMJ As Double
                    Dim CenaMJProdejce As Double
                    Dim SlevaProcenta As Double
                    Dim IDOrderItem As Integer


                    Dim MJExpedited As Double

                    IDProduktW = Val(Reader.Item("ID_Produkt") & "")
                    IDSkladKarta = Core.NETCore.Sklad.SkladoveKarty.Karta.GetID(IDProduktW)
                    IDMnozMJ = Val(Reader.Item("ID_MJednotka") & "")
                    CenaMJ = cSysnum(Reader.Item("Cena_MJ") & "")
                    CenaMJProdejce = cSysnum(Reader.Item("Cena_MJ_PoSleve") & "")
                    SlevaProcenta = cSysnum(Reader.Item("Sleva_Procenta") & "")

                    If UpdatePrice Then
                        Dim PCW As InterfaceDefinition.RALMETEC.CatalogItemPrice

                        PCW = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(IDOdberatel, IDProduktW)
                        CenaMJ = PCW.CenaPultova
                        CenaMJProdejce = PCW.CenaProdejni
                        SlevaProcenta = PCW.RabatCelkem
                    End If

                    MJExpedited = cSysnum(Reader.Item("Mnozstvi_Expedovat") & "")
                    IDOrderItem = Val(Reader.Item("ID") & "")

                    If MJExpedited > 0 Then
                        If CreateItem(IDVydejka, IDProduktW, IDSkladKarta, IDMnozMJ, MJExpedited, "", 0, CenaMJProdejce, CenaMJ, SlevaProcenta, False, , True, IDObjednavka, , IDOrderItem, IDUzivatel) > 0 Then
                            UpdateOrderItem(Reader.Item("ID"), cSysnum(Reader.Item("Mnozstvi_Dodano") & "") + MJExpedited)
                        End If
                    End If


                Loop


                Database.Close(Reader, CMD)

                Return IDVydejka
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            Finally
                Database.Close(Reader, CMD)
            End Try

        End Function

        ''' <summary>
        ''' MJExpedited here is the new delivered total, not the expedited amount. The expedited
        ''' quantity is reset to 0, so CreateFromOrder and UpdateFromOrder no longer pick the line
        ''' up.
        ''' </summary>
        Private Shared Sub UpdateOrderItem(ByVal IDItem As Integer, ByVal MJExpedited As Double)
            Try
                Dim CMD As SqlClient.SqlCommand

                CMD = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET Mnozstvi_Expedovat=0, Mnozstvi_Dodano=" & cSQLnum(MJExpedited) & " WHERE ID=" & IDItem, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Sales document the header is linked to. Create writes -1, and IsDeletable, Copy and
        ''' CreateStornoDocument2 treat values above 0 as linked. The value is read through
        ''' Database.cSysnum and converted to Integer on assignment.
        ''' </summary>
        Public Shared Property IDDoklad(ByVal ID As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT ID_Doklad FROM DOKLADY_Prijemky WHERE ID=" & ID, Database.Connection)
                Value = Database.cSysnum(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
            Set(ByVal value As Integer)
                Dim CMD As SqlClient.SqlCommand

                CMD = New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky SET ID_Doklad=" & value & " WHERE ID=" & ID, Database.Connection)
                CMD.ExecuteNonQuery()
                Database.Close(CMD)

            End Set
        End Property

        ''' <summary>
        ''' Warehouse of the document, read the same way as IDDoklad.
        ''' </summary>
        Public Shared ReadOnly Property IDSklad(ByVal ID As Integer) As Integer
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Value As Integer

                CMD = New SqlClient.SqlCommand("SELECT ID_Sklad FROM DOKLADY_Prijemky WHERE ID=" & ID, Database.Connection)
                Value = Database.cSysnum(CMD.ExecuteScalar & "")
                Database.Close(CMD)

                Return Value
            End Get
        End Property

        ''' <summary>
        ''' True when Je_Interni is 1, which Create sets for transfers.
        ''' </summary>
        Public Shared Property InterniVydejka(ByVal ID As Integer) As Boolean
            Get
                Dim CMD As SqlClient.SqlCommand
                Dim Hotovo As Boolean

                CMD = New SqlClient.SqlCommand("SELECT Je_Interni FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & ID, Database.Connection)
                Hotovo = IIf(Val(CMD.ExecuteScalar & "") = 1, True, False)
                Database.Close(CMD)

                Return Hotovo
            End Get
            Set(ByVal value As Boolean)
                Try


                    Dim CMD As SqlClient.SqlCommand

                    ' Making a document internal first reprices each line from its purchase price:
                    ' Cena_MJ_Nakupni is passed twice, together with 0, to
                    ' Polozka.UpdateCastka_Vydej. The partner IDs are then set to -1 and the
                    ' address snapshot columns are blanked; contact columns and ICDPH are left as
                    ' they are. Setting False only clears the flag and does not restore partner
                    ' data removed earlier.
                    If value Then

                        CMD = New SqlClient.SqlCommand("SELECT ID, Cena_MJ_Nakupni FROM DOKLADY_Polozky WHERE ID_Prijemka=" & ID, Database.Connection)
                        Dim Reader As SqlClient.SqlDataReader
                        Reader = CMD.ExecuteReader

                        Dim Castka As Double

                        ' The reader stays open while UpdateCastka_Vydej writes each line.
                        While Reader.Read
                            Castka = cSysnum(Reader.Item("Cena_MJ_Nakupni") & "")
                            Polozka.UpdateCastka_Vydej(Reader.Item("ID"), Castka, Castka, 0)
                        End While

                        Database.Close(Reader, CMD)

                        CMD = New SqlClient.SqlCommand(" " & _
                        "UPDATE     DOKLADY_Prijemky SET " & _
                        "       ID_Dodavatel=-1, " & _
                        "           ID_Objednatel=-1, " & _
                        "           ID_Prijemce=-1, " & _
                        "           Adresa_ODB_Nazev= '', " & _
                        "           Adresa_ODB_Ulice= '', " & _
                        "           Adresa_ODB_Mesto= '', " & _
                        "           Adresa_ODB_PSC= '', " & _
                        "           Adresa_ODB_Kraj= ''," & _
                        "           Adresa_ODB_Stat= '', " & _
                        "           Adresa_ODB_ICO= '', " & _
                        "           Adresa_ODB_DIC= '', " & _
                        "           Adresa_PRJ_Nazev= '', " & _
                        "           Adresa_PRJ_Ulice= '', " & _
                        "           Adresa_PRJ_Mesto= '', " & _
                        "           Adresa_PRJ_PSC= '', " & _
                        "           Adresa_PRJ_Okres= ''," & _
                        "           Adresa_PRJ_Kraj= ''," & _
                        "           Adresa_PRJ_Stat= '' " & _
                        "WHERE      ID=" & ID, Database.Connection)

                        CMD.ExecuteNonQuery()
                        Database.Close(CMD)

                    End If

                    ' The flag is written last in both directions, after any repricing and
                    ' clearing.
                    CMD = New SqlClient.SqlCommand("UPDATE     DOKLADY_Prijemky SET " & _
                    "           Je_Interni= " & IIf(value, 1, 0) & " " & _
                    "WHERE      ID=" & ID, Database.Connection)

                    CMD.ExecuteNonQuery()
                    Database.Close(CMD)
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = CurrentConnection.mdCurrent.User.enumInterfaces.enumEvents Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End Try
            End Set
        End Property

    End Class
End Namespace
