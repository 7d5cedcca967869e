' Static helpers for SQL Server work: opening connections to the main database and to a separate
' files database, handing out new row IDs, closing commands and adapters, and turning VB values
' into SQL literal text. Both connection strings are built on every call from
' CurrentConnection.mdCurrent.ConnectFile, so that object must be filled in before any call.
' Connection retries the open and records each connection it opens in a shared list, which
' getConnectionCountToConsole prunes and counts. NewID and NewIDFiles get their connections from
' Connection and ConnectionFiles, run their insert inside a transaction, and close the connection
' themselves.
Imports System.Data.SqlClient
Imports Core.Login.Enums

Namespace NETCore

Public Class Database
    ''' <summary>
    ''' Shared by all callers in the process. In this class, only Connection(Attempt) adds to it,
    ''' after a successful test query, and only getConnectionCountToConsole removes from it.
    ''' </summary>
    Private Shared iConnectionList As New List(Of SqlConnection)

    'connection class
    Public Shared ReadOnly Property Connection() As SqlClient.SqlConnection
        Get
            ' Starts the retry chain at attempt 0. Attempts 0 through 3 make four tries in all
            ' before the error is reported and Nothing is returned.
            Return Connection(0)
        End Get
    End Property

    Public Shared ReadOnly Property ConnectionList() As List(Of SqlConnection)
        Get
            ' Returns the shared list object itself, so whatever a caller does to it changes what
            ' this class sees.
            Return iConnectionList
        End Get
    End Property

    ''' <summary>
    ''' Each call builds and opens a new connection, and the caller must close it. With
    ''' Pooling=true, closing hands the physical connection back to the ADO.NET pool.
    ''' </summary>
    Public Shared ReadOnly Property Connection(ByVal Attempt As Integer) As SqlClient.SqlConnection
        Get
            Dim cn As SqlClient.SqlConnection
            Dim cm As SqlClient.SqlCommand
            Dim dt As Date

            cn = New SqlClient.SqlConnection("server=" + CurrentConnection.mdCurrent.ConnectFile.DBServerName + ";" _
                                             + "Database=" + CurrentConnection.mdCurrent.ConnectFile.DBDatabaseName + ";" _
                                             + "User ID=" + CurrentConnection.mdCurrent.ConnectFile.DBUserName + ";" _
                                             + "password=" + CurrentConnection.mdCurrent.ConnectFile.DBUserPwd + ";" _
                                             + "Pooling=true")
            ' A connection counts as usable only if Open succeeds and the GetDate query answers
            ' within its timeout. Either failure lands in Catch and triggers the next attempt.
            Try
                cn.Open()

                'Test konektivity na jiz zavedeny ucetni rok
                cm = New SqlClient.SqlCommand("SELECT GetDate() ", cn)
                cm.CommandTimeout = 1 'Aby se ihned nabourani neprojevilo commandtimeoutem (straníme si mene)

                ' ExecuteScalar forces a real round trip to the server. The returned date only
                ' serves as the test.
                dt = cm.ExecuteScalar

                '2020.10.28 Evidence all connections to DB
                iConnectionList.Add(cn)

                ' The connection is returned open and has already been added to iConnectionList.
                Return cn
            Catch ex As Exception
                ' The failed connection is disposed before the next attempt so it is not held
                ' open.
                cn.Dispose()
                If Attempt < 3 Then
                    Return Connection(Attempt + 1)
                Else
                    ' After the last attempt, the error text goes to the event UI when
                    ' InterfaceType is Events and to a message box otherwise.
                    If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
                    Else
                        If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                            Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
                        Else
                            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
                        End If
                    End If
                    ' Callers must test for Nothing. NewID(Table, Attempt) below calls
                    ' BeginTransaction on the result directly.
                    Return Nothing
                End If
            End Try
        End Get
    End Property

    'Vraci spojeni k databazi filesserver, vraci vzdy nove spojeni, ktere je potreba po vyuziti uzavrit!
    Public Shared ReadOnly Property ConnectionFiles() As SqlClient.SqlConnection
        Get
            ' Unlike Connection, this makes one attempt, runs no test query and does not add to
            ' iConnectionList. On failure it reports the error and returns Nothing.
            Try
                Dim cn As SqlClient.SqlConnection
                cn = New SqlClient.SqlConnection("server=" + CurrentConnection.mdCurrent.ConnectFile.DBFilesServerName + ";" _
                                                 + "Database=" + CurrentConnection.mdCurrent.ConnectFile.DBFilesDatabaseName + ";" _
                                                 + "User ID=" + CurrentConnection.mdCurrent.ConnectFile.DBFilesUserName + ";" _
                                                 + "password=" + CurrentConnection.mdCurrent.ConnectFile.DBFilesUserPwd + ";")
                cn.Open()
                Return cn
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
                End If
                Return Nothing
            End Try
        End Get
    End Property


    ''' <summary>
    ''' Public entry point. It returns the new ID, or -1 after repeated failure or an exception.
    ''' </summary>
    Public Shared Function NewID(ByVal Table As String) As Integer

        'Vrací ID záznamu v tabulce Table
        Try
            Dim Try_myID = 0
            Dim myID As Integer
            Dim Attempt As Integer = 0
            ' The private overload signals failure with -1, so it is called up to ten times
            ' (Attempt 0 to 9). If it returns -1, -1, then 57, the loop stops after three calls
            ' and returns 57.
            Do
                myID = NewID(Table, Attempt)
                Try_myID = myID
                If Try_myID = -1 Then
                    Attempt = Attempt + 1
                End If
            Loop While Try_myID = -1 And Attempt < 10

            If Try_myID = -1 Then
                ' All ten calls returned -1, so the user is warned and myID, still -1, is returned
                ' below.
                MsgBox(LocalizedStringByKey("<LS:2437#>") & Err.Description, MsgBoxStyle.Critical)
            End If
            Return myID
        Catch
            ' An exception thrown out of the loop, for example from BeginTransaction in the
            ' overload, ends here and gives -1.
            MsgBox(LocalizedStringByKey("<LS:2437#>") & Err.Description, MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Runs one batch in a ReadCommitted transaction. It commits and returns the ID, or rolls back
    ''' and returns -1 on any error inside the Try.
    ''' </summary>
    Private Shared Function NewID(ByVal Table As String, ByVal Attempt As Integer) As Integer 'private function for NewID
        Dim cm As SqlClient.SqlCommand
        Dim cn As SqlClient.SqlConnection = Connection

        ' This sits outside the Try, so a failure here is not rolled back here and goes on to the
        ' public NewID's Catch.
        Dim trn As SqlClient.SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadCommitted)

        'Vrací ID záznamu v tabulce Table
        Try
            ' The table name is escaped two ways: "]" is doubled for use inside [ ] identifier
            ' brackets, and "'" is doubled for the string literal compared with
            ' INFORMATION_SCHEMA. For example, a]b becomes [a]]b].
            Dim sTable As String = Replace(Table, "]", "]]")
            Dim sTableName As String = Replace(Table, "'", "''")
            Dim sText As String
            ' The batch checks whether the named dbo table has an identity column. If it does, it
            ' inserts Default Values and returns SCOPE_IDENTITY(). If not, it takes Max(ID)+1 (1
            ' on an empty table), inserts a row holding only that ID, and returns it. With Max(ID)
            ' = 41, it inserts and returns 42.
            sText = "DECLARE @IndentON int " _
                & "SELECT @IndentON = (SELECT CASE WHEN isnull((SELECT count(*) FROM INFORMATION_SCHEMA.COLUMNS " _
                & "WHERE TABLE_SCHEMA = 'dbo' and COLUMNPROPERTY(object_id(TABLE_NAME), COLUMN_NAME, 'IsIdentity') = 1 " _
                & " and table_name='" + sTableName + "'),0) > 0 THEN 1 ELSE 0 END ) " _
                & "IF @IndentON = 0 " _
                & "   BEGIN " _
                    & "		DECLARE @ID int ; SET @ID = isnull((SELECT Max(ID) FROM [" + sTable + "]),0) + 1 ; INSERT INTO [" + sTable + "] (ID) SELECT @ID ; SELECT @ID " _
                & "   END " _
                & "ELSE " _
                & "   BEGIN " _
                    & "		INSERT INTO [" + sTable + "] Default Values " _
                    & " SELECT SCOPE_IDENTITY() " _
                & "   END "
            cm = New SqlClient.SqlCommand(sText, cn, trn)
            ' A timeout raises an exception, which rolls back and returns -1. The public NewID
            ' then tries again.
            cm.CommandTimeout = 1 'Aby se ihned nabourani neprojevilo commandtimeoutem (straníme si mene)
            ' ExecuteScalar returns an Object. SCOPE_IDENTITY() comes back as a decimal and is
            ' converted to Integer on assignment.
            NewID = cm.ExecuteScalar
            trn.Commit()
            Return NewID
        Catch
            trn.Rollback()
            Return -1
        Finally
            ' Runs after both Commit and Rollback. The closed connection stays in iConnectionList
            ' until getConnectionCountToConsole prunes it.
            If cn IsNot Nothing Then
                cn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Vrací ID záznamu v databázi filesserver tabulce Table
    ''' </summary>
    ''' <param name="Table"></param>
    ''' <returns></returns>
    ''' <remarks>Vraci ID zaznamu v tabulce Table - pozor jina databaze !!!</remarks>
    Public Shared Function NewIDFiles(ByVal Table As String) As Integer
        ' Declared before the Try so that Finally can close it whatever fails.
        Dim cn As SqlClient.SqlConnection = Nothing
        Try
            Dim sTable As String = Replace(Table, "]", "]]")
            Dim cm As SqlClient.SqlCommand
            ' Max(ID) is read under an update lock held until commit, and the inserted value is returned.
            cn = ConnectionFiles
            Dim trn As SqlClient.SqlTransaction = cn.BeginTransaction()
            ' Always uses Max(ID)+1, with no identity check, and gives 1 on an empty table. No
            ' CommandTimeout is set, so the ADO.NET default of 30 seconds applies.
            cm = New SqlClient.SqlCommand("DECLARE @ID int ; SET @ID = isnull((SELECT Max(ID) FROM [" + sTable + "] WITH (UPDLOCK, HOLDLOCK)),0) + 1 ; INSERT INTO [" + sTable + "] (ID) SELECT @ID ; SELECT @ID", cn, trn)
            NewIDFiles = cm.ExecuteScalar
            trn.Commit()
            ' Close(cm) disposes the committed transaction and closes the connection. The second
            ' Close in Finally is harmless because SqlConnection.Close on a closed connection does
            ' nothing.
            Close(cm)
        Catch
            ' Any exception in the sequence shows the localized message and makes the result -1.
            MsgBox(LocalizedStringByKey("<LS:2437#>") & Err.Description, MsgBoxStyle.Critical)
            NewIDFiles = -1
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' cm must not be Nothing, since its members are read unconditionally. The reader is closed
    ''' before its connection.
    ''' </summary>
    Public Shared Sub Close(ByVal rd As SqlClient.SqlDataReader, ByVal cm As SqlClient.SqlCommand)
        If rd IsNot Nothing Then rd.Close()
        If cm.Transaction IsNot Nothing Then cm.Transaction.Dispose()
        If cm.Connection IsNot Nothing Then cm.Connection.Close()
    End Sub

    ''' <summary>
    ''' Same as the overload above, for a caller that holds no reader.
    ''' </summary>
    Public Shared Sub Close(ByVal cm As SqlClient.SqlCommand)
        If cm.Transaction IsNot Nothing Then cm.Transaction.Dispose()
        If cm.Connection IsNot Nothing Then cm.Connection.Close()
    End Sub

    'V pripade nasledneho Query da ukazuje EOF - tezko zjistitelny problem ci bug ... proto se dellect
    'nahrazuje dellect nevidim vliv ... malo testovano !!!
    Public Shared Sub Close(ByVal da As SqlClient.SqlDataAdapter)
        ' Acts only when the adapter, its SelectCommand and that command's Connection all exist.
        ' If any of them is Nothing, nothing is disposed, not even the adapter. Unlike the other
        ' overloads, this one disposes the connection as well as closing it, so it cannot be
        ' reopened.
        If da IsNot Nothing Then
            If da.SelectCommand IsNot Nothing Then
                If da.SelectCommand.Connection IsNot Nothing Then
                    If da.SelectCommand.Transaction IsNot Nothing Then da.SelectCommand.Transaction.Dispose()
                    da.SelectCommand.Connection.Close()
                    da.SelectCommand.Connection.Dispose()
                    da.SelectCommand.Dispose()
                    da.Dispose()
                End If
            End If
        End If
    End Sub

    'Pomocne funkce pro formatovani z Vb na SQL
    Public Shared Function cSQLnum(ByVal num As Double, ByVal RoundDigits As Integer) As String
        ' Rounds first, then formats. For example, (2.34567, 2) rounds to 2.35 and becomes
        ' "2.3500".
        cSQLnum = cSQLnum(System.Math.Round(num, RoundDigits))
    End Function

    ''' <summary>
    ''' The default ToString decides the format. Values shown with a separator get four decimals,
    ''' and values without one get two. Replacing "," gives the period SQL expects in any culture.
    ''' For example, 3 gives "3.00", and 3.5 shown as "3,5" gives "3,5000" and then "3.5000".
    ''' </summary>
    Public Shared Function cSQLnum(ByVal num As Double) As String
        Dim strnum As String = num.ToString
        If strnum.Contains(".") Or strnum.Contains(",") Then
            cSQLnum = Replace(Format(num, "#0.0000"), ",", ".")
        Else
            cSQLnum = Replace(Format(num, "#0.00"), ",", ".")
        End If
    End Function

    Public Shared Function isSQLErr(ByVal err As String) As Boolean
        ' InStr returns a position, and any nonzero value counts as True. This also matches the
        ' ##TRD_ code handled below.
        If InStr(err, "##TR") Then Return True
        Return False
    End Function

    Public Shared Function SQLErrToText(ByVal err As String) As String
        ' Codes are tested in order and the first match wins. Any text without a known code falls
        ' through to the generic message at the end.
        If InStr(err, "##TR_100##") Then Return "Nelze odstranit položku (DOKLADY_Polozky) protože je již aplikován výdej dle FIFO."
        If InStr(err, "##TR_010##") Then Return "Nelze provést změnu stavu přijetí na sklad (na nenaskladněno (DOKLADY_Polozky.PrijmutoNaSklad)) protože je již aplikován výdej dle FIFO."
        If InStr(err, "##TR_001##") Then Return "Nelze provést zápis položky na sklad (DOKLADY_Polozky.ID_SkladKarta) protože není nastavena skladová karta."
        If InStr(err, "##TR_002##") Then Return "Nelze provést zápis položky na sklad (DOKLADY_Polozky.ID_Produkt) protože není nastavena karta produktu."
        If InStr(err, "##TR_004##") Then Return "Nelze provést zápis položky na sklad protože není nastavena vazab na příjemku."
        If InStr(err, "##TR_011##") Then Return "Nelze provést změnu (skladové karty) (DOKLADY_Polozky.ID_SkladKarta) protože je již aplikován výdej dle FIFO."
        If InStr(err, "##TR_012##") Then Return "Nelze provést změnu (karta produktu) (DOKLADY_Polozky.ID_Produkt) protože je již aplikován výdej dle FIFO."
        If InStr(err, "##TR_014##") Then Return "Nelze provést změnu druhu pohybu (DOKLADY_Polozky.ID_DruhPohybu) protože je již aplikován výdej dle FIFO."
        If InStr(err, "##TR_015##") Then Return "elze provést změnu vazby na příjemku/výdejku (DOKLADY_Polozky.ID_Prijemka) protože je již položka zapsána na sklad a je aplikován výdej dle FIFO."
        If InStr(err, "##TR_021##") Then Return "Množství u položky příjmu nelze změnit na 0."
        If InStr(err, "##TR_0022##") Then Return "Nelze provést změnu množství na požadovanou hodnotu, protože je již aplikován výdej dle FIFO v množství větším, než je nová hodnota."
        If InStr(err, "##TR_2002##") Then Return "Nelze provést zápis položky na sklad (DOKLADY_Polozky.ID_Produkt) protože není nastavena karta produktu."
        If InStr(err, "##TR_2004##") Then Return "Nelze provést zápis položky na sklad protože není nastavena vazba na výdejku."
        If InStr(err, "##TR_2001##") Then Return "Pro vyskladnění není dostatečná zásoba."
        If InStr(err, "##TRD_001##") Then Return "Nelze odstranit položku (DOKLADY_Polozky) protože je již aplikován výdej dle FIFO."
        Return "Other DB LEVEL error."
    End Function

    ''' <summary>
    ''' Returns unquoted Null for Nothing, for a value CDate rejects (including DBNull), and for
    ''' year 1, January 1 at any time of day. Every other date becomes a quoted day.month.year
    ''' 24-hour text.
    ''' </summary>
    Public Shared Function cSQLDat(ByVal d) As String
        Try
            If d Is Nothing Then Return "Null"
            Dim dat As Date = CDate(d)
            If dat.Year = 1 And dat.Month = 1 And dat.Day = 1 Then Return "Null"
            Return "'" + Format(dat, "dd.MM.yyyy HH:mm:ss") + "'"
        Catch
            Return "Null"
        End Try
    End Function

    Public Shared Function cStringDate(ByVal d As Object, ByVal NullText As String) As String
        ' Delegates with the same day.month.year 24-hour pattern that cSQLDat uses.
        cStringDate = cStringDate(d, "dd.MM.yyyy HH:mm:ss", NullText)
    End Function

    Public Shared Function cStringDate(ByVal d As Object, ByVal Format As String, ByVal NullText As String) As String
        Try
            ' Strings.Format is named in full because the Format parameter hides the function.
            ' Nothing, DBNull or a formatting failure gives NullText.
            If d Is Nothing OrElse IsDBNull(d) Then Return NullText
            Return Strings.Format(d, Format)
        Catch
            Return NullText
        End Try
    End Function

    Public Shared Function cSysnum(ByVal num As String) As Double
        ' Nothing and blank text both return Nothing, which as a Double is 0.
        If num Is Nothing Then Return Nothing
        If Trim(num).Length = 0 Then Return Nothing
        num = Replace(num, " ", "")
        num = Replace(num, "EUR", "")
        num = Replace(num, "PLN", "")
        num = Replace(num, "CZK", "")
        num = Replace(num, "USD", "")
        num = Replace(num, "Kč", "")
        ' The conversion to Double happens on Return and uses the current culture. If it throws,
        ' the text is retried with commas turned into periods, then with periods turned into
        ' commas, and if all fail, Nothing (0) is returned.
        Try
            Return num
        Catch
            Try
                Return Replace(num, ",", ".")
            Catch
                Try
                    Return Replace(num, ".", ",")
                Catch
                    Return Nothing
                End Try
            End Try
        End Try
    End Function



    Public Shared Function CorrectSQLString(ByVal s As String) As String
        ' MaxLen 0 means no length limit.
        CorrectSQLString = CorrectSQLString(s, 0)
    End Function

    Public Shared Function CorrectSQLString(ByVal s As String, ByVal MaxLen As Integer) As String
        CorrectSQLString = CorrectSQLString(s, MaxLen, False)
    End Function

    ''' <summary>
    ''' Nothing gives "". Quotes are doubled and square brackets are removed. With
    ''' ExtractUnsupportedChars set, spaces, dots, commas, hyphens and underscores are removed
    ''' first, matching what cConvertFindField strips on the SQL side.
    ''' </summary>
    Public Shared Function CorrectSQLString(ByVal s As String, ByVal MaxLen As Integer, ByVal ExtractUnsupportedChars As Boolean) As String
        If s Is Nothing Then Return ""
        If s.Length = 0 Then Return s
        If ExtractUnsupportedChars Then
            s = Replace(Replace(Replace(Replace(Replace(s, " ", ""), ".", ""), ",", ""), "-", ""), "_", "")
        End If
        CorrectSQLString = Replace(Replace(Replace(s, "'", "''"), "[", ""), "]", "")
        If CorrectSQLString.Length > MaxLen And MaxLen > 0 Then
            CorrectSQLString = Left(CorrectSQLString, MaxLen)
            ' Truncation must not split a doubled quote. For example, "ab'" with MaxLen 3 becomes
            ' "ab''", is cut to "ab'", and then, having an odd trailing quote, becomes "ab".
            If (CorrectSQLString.Length - CorrectSQLString.TrimEnd("'"c).Length) Mod 2 = 1 Then CorrectSQLString = Left(CorrectSQLString, MaxLen - 1)
        End If
    End Function

    Public Shared Function cConvertFindField(ByVal Field As String) As String
        Dim s As String
        ' Field is inserted as it is, so it must already be a valid SQL column expression. The
        ' result strips the same characters as CorrectSQLString(s, n, True) plus brackets, so the
        ' two sides compare alike.
        s = "Replace(Replace(Replace(Replace(Replace(Replace(Replace(" + Field + ", ' ', ''), '.', ''), ',', ''), '-', ''), '_', ''),'[',''),']','')"
        Return s
    End Function

    'Po kazde chybe se problem zprostaruje tim, ze rusim spojeni a nechavam jej zavrit opet GC
    Public Shared Sub getConnectionCountToConsole()
        ' Removing an item during For Each would break the enumerator. So after each removal the
        ' scan restarts through Continue While. For example, a list of [closed, open, closed]
        ' takes two restarts and ends with one entry.
        While True
            For Each MySqlConnection As SqlConnection In ConnectionList
                If IsNothing(MySqlConnection) Then
                    'musel byt jiz zkracen 
                    ConnectionList.Remove(MySqlConnection)
                    Continue While
                Else
                    If MySqlConnection.State = ConnectionState.Open Or _
                       MySqlConnection.State = ConnectionState.Connecting Or _
                       MySqlConnection.State = ConnectionState.Executing Or _
                       MySqlConnection.State = ConnectionState.Fetching Then
                        'Je z nejakeho duvodu stale ve stavu pracujiciho ... pockam na dalsi kolo
                    Else
                        'Jinak jiz neni platny
                        ConnectionList.Remove(MySqlConnection)
                        Continue While
                    End If
                End If
            Next
            ' Reached only after a full pass that removed nothing. Entries still Open, Connecting,
            ' Executing or Fetching are kept.
            Exit While
        End While

        Console.WriteLine(String.Format("Prave je otevreno {0} spojeni.", ConnectionList.Count))
    End Sub

    ''' <summary>
    ''' Bundles the results of a query for passing between calls. Each constructor fills only its
    ''' own fields and leaves the others Nothing, so readers must check which property was set.
    ''' </summary>
    <Serializable()> Public Class AsyncDataStructure
        Dim icm As SqlClient.SqlCommand
        Dim ird As SqlClient.SqlDataReader
        Dim ids As DataSet
        Dim idt As DataTable

        Public ReadOnly Property cm() As SqlClient.SqlCommand
            Get
                Return icm
            End Get
        End Property
        Public ReadOnly Property rd() As SqlClient.SqlDataReader
            Get
                Return ird
            End Get
        End Property
        Public ReadOnly Property ds() As DataSet
            Get
                Return ids
            End Get
        End Property
        Public ReadOnly Property td() As DataTable
            Get
                Return idt
            End Get
        End Property

        Public Sub New(ByVal cm As SqlClient.SqlCommand, ByVal rd As SqlClient.SqlDataReader)
            icm = cm
            ird = rd
        End Sub

        Public Sub New(ByVal ds As DataSet)
            ids = ds
        End Sub

        Public Sub New(ByVal dt As DataTable)
            idt = dt
        End Sub

    End Class

End Class
End Namespace
