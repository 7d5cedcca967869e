' Keeps supplier stock-level rows in SYSTEM_Kontakty_Dodavatele_StavSkladu and runs the
' per-supplier imports that refill them. StavySkladu's shared methods insert, delete, clear and
' link those rows to product IDs. The nested Gorecki, AutoPartner, Dorvonia and NSG classes read
' and write their import settings as Z_SYSTEM_GLOBAL_SETTING rows on every property access and
' cache nothing. Gorecki, AutoPartner and Dorvonia stage one file in the application folder by FTP
' or copy, need schema.ini there, and hand the folder and name to sp_StavySkladuDodavatele_Update.
' NSG stages its file in temporary folders, can unzip and re-encode it, and its RunImport turns
' the CSV into stock and price rows through OPENROWSET.
Namespace NETCore.Partneri.Dodavatel
''' <summary>
''' Every member is Shared and runs its statements on Database.Connection, so the class holds no
''' instance state. Its four table methods and the NSG batch in RunImport work on the same rows of
''' SYSTEM_Kontakty_Dodavatele_StavSkladu, keyed by ID_Partner for the supplier and by ID for a
''' single row.
''' </summary>
Public Class StavySkladu


    ''' <summary>
    ''' Inserts one stock row. ID_Produkt and ID_Skupina are filled later by UpdateItems_ProduktIDs.
    ''' Errors are not rethrown: under Events they go to the event log, otherwise a MsgBox
    ''' opens.
    ''' </summary>
    Public Shared Sub CreateItem(ByVal IDDodavatel As Integer, _
                                 ByVal KodDodavatele As String, _
                                 ByVal MJSkladem As Integer, _
                                 ByVal Znacka As String, _
                                 ByVal Pobocka As String)

        Try
            ' The INSERT ... SELECT has no FROM clause, so each call inserts exactly one row built
            ' from literals. IDDodavatel goes in as a plain number and MJSkladem through
            ' Database.cSQLnum. The code, brand and branch pass through Database.CorrectSQLString
            ' with widths 30, 50 and 50 and are wrapped in single quotes. The statement does not
            ' look for an existing row with the same code, so two identical calls give two rows
            ' unless a table constraint rejects the second.
            Dim command As New SqlClient.SqlCommand("INSERT INTO  " &
                                                    "          SYSTEM_Kontakty_Dodavatele_StavSkladu " &
                                                    "           ( " &
                                                    "           ID_Partner, " &
                                                    "           Kod_Zbozi, " &
                                                    "           MJ_Skladem, " &
                                                    "           Znacka, " &
                                                    "           Pobocka " &
                                                    "           ) " &
                                                    "SELECT    " & IDDodavatel &
                                                    "           ,'" & Database.CorrectSQLString(KodDodavatele, 30) &
                                                    "',            " & Database.cSQLnum(MJSkladem) & ",            '" & Database.CorrectSQLString(Znacka, 50) &
                                                    "',            '" & Database.CorrectSQLString(Pobocka, 50) & "' ", Database.Connection)
            command.ExecuteNonQuery()
            Database.Close(command)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Deletes by the table's own ID column, not by supplier. The affected-row count from
    ''' ExecuteNonQuery is discarded, so the result is True whenever the statement ran, even if no
    ''' row had that ID. False comes only after an exception, which is reported the same way as in
    ''' CreateItem and is not rethrown.
    ''' </summary>
    Public Shared Function DeleteItem(ByVal ID As Integer) As Boolean

        Try
            Dim command As New SqlClient.SqlCommand("DELETE SYSTEM_Kontakty_Dodavatele_StavSkladu where ID=" & ID, Database.Connection)
            command.ExecuteNonQuery()
            Database.Close(command)
            Return True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Removes every stock row of one supplier by ID_Partner; this is the same delete RunImport
    ''' performs per supplier before reinserting. Returns True when the DELETE ran, including when
    ''' the supplier had no rows, and False after a reported exception. The Finally block closes the
    ''' command on both the success and the failure path.
    ''' </summary>
    Public Shared Function ClearItems(ByVal IDDodavatel As Integer) As Boolean
        Dim command As New SqlClient.SqlCommand
        command.Connection = Database.Connection
        ' CommandTimeout counts seconds, so 600000 lets the client wait about 6.9 days (600000 /
        ' 86400) before giving up on a large delete.
        command.CommandTimeout = 600000
        Try
            command.CommandText = "DELETE SYSTEM_Kontakty_Dodavatele_StavSkladu where ID_Partner=" & IDDodavatel
            command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
            Return False
        Finally
            Database.Close(command)
        End Try
    End Function

    ''' <summary>
    ''' Fills ID_Skupina and ID_Produkt for all stock rows of one supplier in one UPDATE. Example: a
    ''' row with Kod_Zbozi "A1" and Znacka "X", and a cross row of the same contact with Cizi_Kod
    ''' "A1", Znacka "X" and ID_Produkt 40, gives ID_Skupina 40. A level-2 product of that supplier
    ''' whose ID_Parent is 40 and whose ID is 77 then gives ID_Produkt 77. With no cross row both
    ''' become -1; with a cross row but no product, the result is 40 and -1.
    ''' </summary>
    Public Shared Function UpdateItems_ProduktIDs(ByVal IDDodavatel As Integer) As Boolean
        Try
            ' The cross match needs equal code and equal brand, so a NULL Znacka on either side
            ' never matches and yields -1. An empty brand matches only an empty brand. If several
            ' cross rows or several level-2 products match one stock row, UPDATE ... FROM takes
            ' one of them without a defined order. RunImport repeats this same statement inline,
            ' with @IDDod in place of IDDodavatel.
            Dim command As New SqlClient.SqlCommand(
                "UPDATE SYSTEM_Kontakty_Dodavatele_StavSkladu " &
                    "SET ID_Produkt=isnull(Produkty.ID,-1), " &
                         "ID_Skupina = isnull(Minicross.ID_Skupina, -1) " &
                    "FROM SYSTEM_Kontakty_Dodavatele_StavSkladu " &
                    "Left Join (SELECT ID_Produkt as ID_Skupina, Cizi_Kod,Znacka FROM SYSTEM_Kontakty_Cross with (nolock) WHERE ID_Kontakt=" & IDDodavatel & ") MiniCross " &
                        "ON SYSTEM_Kontakty_Dodavatele_StavSkladu.Kod_Zbozi=MiniCross.Cizi_Kod AND SYSTEM_Kontakty_Dodavatele_StavSkladu.Znacka=MiniCross.Znacka " &
                    "Left Join (SELECT ID, ID_Parent FROM SKLAD_Produkty with (nolock) WHERE ID_Level=2 AND ID_Dodavatel=" & IDDodavatel & ") Produkty " &
                        "ON Produkty.ID_Parent=MiniCross.ID_Skupina " &
                    "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner=" & IDDodavatel, Database.Connection)
            command.ExecuteNonQuery()
            Database.Close(command)
            Return True
        Catch
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Keeps the Gorecki import settings in Z_SYSTEM_GLOBAL_SETTING rows 810 to 817. Each property
    ''' get or set runs its own query, and nothing is cached, so values changed elsewhere are seen
    ''' on the next read.
    ''' </summary>
    Public Class Gorecki

        ''' <summary>
        ''' These integer values are exactly what TypDownloadu writes to and reads from setting 817:
        ''' 0 for FTP and 1 for File.
        ''' </summary>
        Public Enum TypStahovani
            FTP = 0
            File = 1
        End Enum


        ''' <summary>
        ''' Switches the Gorecki import on or off. The getter reads setting 810 fresh on every call.
        ''' The setter may also remove scheduled tasks of this import, as described at the check
        ''' below.
        ''' </summary>
        Public Shared Property PouzivatImportStavuSkladu As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=810", Database.Connection)
                Dim pouzivat As Boolean

                ' Appending "" turns a NULL or missing row into "", which Val reads as 0, so a
                ' missing setting means False. Val reads the leading number: "1" and "1.0" give
                ' True, while "2", "yes" or "" give False.
                If Val(cmd.ExecuteScalar & "") = 1 Then
                    pouzivat = True
                Else
                    pouzivat = False
                End If
                Database.Close(cmd)
                Return pouzivat
            End Get
            Set(ByVal value As Boolean)
                Dim cmd As SqlClient.SqlCommand
                Dim pHodnota As Integer = 0
                If value Then
                    pHodnota = 1
                Else
                    pHodnota = 0
                End If

                Dim pom As Integer = 0
                ' Only switching off inspects GLOBAL_Tasks for tasks of type
                ' GlobalTaskType.StavySkladuDodavatelGoreckiImport. Switching on neither creates
                ' nor checks any task.
                If value = False Then
                    cmd = New SqlClient.SqlCommand("SELECT COUNT(ID) as Pocet FROM GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StavySkladuDodavatelGoreckiImport, Database.Connection)
                    pom = cmd.ExecuteScalar
                    Database.Close(cmd)
                    If pom > 0 Then

                        ' The setter opens a Yes/No message box, so setting False needs an
                        ' interactive session when such tasks exist. On No the tasks remain, and
                        ' the flag is still stored as 0 below.
                        If MsgBox(Translator.LocalizedStringByKey("<LS:2601#>"), vbYesNo) = vbYes Then
                            cmd = New SqlClient.SqlCommand("DELETE GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StavySkladuDodavatelGoreckiImport, Database.Connection)
                            cmd.ExecuteNonQuery()
                        End If

                    End If
                End If


                ' The flag is written after the task check, whatever the answer. The UPDATE only
                ' changes an existing row with SET_ID 810; if none exists, zero rows are affected,
                ' nothing is stored and no error is raised.
                cmd = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & pHodnota & "' where SET_ID=810", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Full path of the source file used in File mode. Import_SQLProcedure copies from this
        ''' path and keeps only its file-name part for the procedure.
        ''' </summary>
        Public Shared Property FileJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=812", Database.Connection)
                ' Trim drops surrounding spaces, and a missing row or NULL value comes back as "".
                ' An empty string therefore means the setting is not configured.
                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt
            End Get
            Set(ByVal value As String)
                Dim cmd = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=812", Database.Connection)
                ' The value goes in as a parameter, so quotes or backslashes in a path need no
                ' escaping. Appending "" stores Nothing as an empty string rather than NULL.
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Integer passed as the first argument of sp_StavySkladuDodavatele_Update. Val reads the
        ''' leading digits, so "125" gives 125, "12abc" gives 12, and a missing or empty row gives
        ''' 0.
        ''' </summary>
        Public Shared Property IDKartyGorecki As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=811", Database.Connection)
                Dim tt As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As Integer)
                ' The integer is written as quoted text, so reading it back through Val returns
                ' the same number.
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=811", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        ''' <summary>
        ''' FTPServer, FTPLogin, FTPHeslo and FTPJmenoSouboruProImport (settings 813 to 816) are
        ''' read anew at every use in Import_SQLProcedure. One FTP import therefore queries several
        ''' of them more than once, and an edit made during an import can be seen midway.
        ''' </summary>
        Public Shared Property FTPServer As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=813", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=813", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property FTPLogin As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=814", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=814", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPHeslo As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=815", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=815", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Serves both as the remote name for GetFile and as the local name checked afterwards.
        ''' Example: "stav.csv" is expected at the application folder plus "\stav.csv".
        ''' </summary>
        Public Shared Property FTPJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=816", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=816", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 817 selects the source in Import_SQLProcedure. Only a stored 1 gives File; 0, 2,
        ''' empty text or a missing row all give FTP, so FTP is the fallback.
        ''' </summary>
        Public Shared Property TypDownloadu As TypStahovani
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=817", Database.Connection)
                Dim pom As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)

                Select Case pom
                    Case 1
                        Return TypStahovani.File
                    Case Else
                        Return TypStahovani.FTP
                End Select


            End Get
            Set(ByVal value As TypStahovani)
                ' CType turns the enum into its number, so File is stored as "1" and FTP as "0",
                ' matching the getter's mapping.
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CType(value, Integer) & "' where SET_ID=817", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Holds one goods code and one quantity, fixed by the constructor and exposed through
        ''' read-only properties with no setters.
        ''' </summary>
        Public Class Polozka
            Private iKodZbozi As String = ""
            Private iMnozstvi As Double = 0.0

            Public Sub New(ByVal KodZbozi As String, ByVal Mnozstvi As Double)
                iKodZbozi = KodZbozi
                iMnozstvi = Mnozstvi
            End Sub

            Public ReadOnly Property KodZbozi As String
                Get
                    Return iKodZbozi
                End Get
            End Property

            Public ReadOnly Property Mnozstvi As Double
                Get
                    Return iMnozstvi
                End Get
            End Property
        End Class


        ''' <summary>
        ''' Stages the supplier file in the application folder, then runs
        ''' sp_StavySkladuDodavatele_Update on it and deletes the staged file. Returns True only
        ''' after the procedure has finished. It returns False on a failed FTP connect or download,
        ''' a file missing on disk, a missing schema.ini, or an exception from the procedure.
        ''' </summary>
        Public Shared Function Import_SQLProcedure(ByVal showprogress As Boolean, ByVal Params As String) As Boolean


            Dim PathToFile As String = ""


            ' TypDownloadu is read once here; the FTP branch then reads the server, login,
            ' password and file name settings as it needs them.
            Select Case TypDownloadu
                Case TypStahovani.FTP
                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2602#>") & FTPServer)

                    Dim ftp As New Communication.ftp.Ftpclient
                    ' The port is fixed at 21. The mode is Active when the lower-cased Params
                    ' contains "active" and Passive otherwise: "Active" and "inactive" both give
                    ' Active, "" gives Passive. Params must not be Nothing in this branch, because
                    ' ToLower is called on it outside any Try.
                    If Not ftp.ConnectToServer(FTPServer, 21, IIf(Params.ToLower.Contains("active"), Communication.ftp.Ftpclient.ConnectionModes.Active, Communication.ftp.Ftpclient.ConnectionModes.Passive), FTPLogin, FTPHeslo) Then
                        If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                        Return False
                    End If

                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2603#>") & FTPJmenoSouboruProImport & " ze serveru FTP")

                    ' The file is fetched into the application folder. Its presence is checked
                    ' again below, because the procedure reads it from that folder.
                    If Not ftp.GetFile(My.Application.Info.DirectoryPath, FTPJmenoSouboruProImport) Then

                        If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                        Return False
                    End If

                    ' PathToFile holds only the bare file name. The folder goes to the procedure
                    ' separately as @Slozka.
                    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & FTPJmenoSouboruProImport) Then
                        PathToFile = FTPJmenoSouboruProImport
                    Else
                        Return False
                    End If
                Case TypStahovani.File
                    ' Example: "D:\data\stav.csv" gives PathToFile "stav.csv" and a copy at the
                    ' application folder plus "\stav.csv". File.Copy here has no overwrite flag
                    ' and runs outside the Try, so an existing file of that name raises an
                    ' exception to the caller instead of returning False.
                    If System.IO.File.Exists(FileJmenoSouboruProImport) Then
                        PathToFile = System.IO.Path.GetFileName(FileJmenoSouboruProImport)
                        System.IO.File.Copy(FileJmenoSouboruProImport, My.Application.Info.DirectoryPath & "\" & PathToFile)
                    Else
                        Return False
                    End If
            End Select


            ' schema.ini is looked for in the application folder because both branches placed the
            ' data file there, and that folder is what @Slozka passes to the procedure.
            If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\schema.ini") Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2604#>"))
                Return False
            End If

            Dim sql As String
            ' The integer ID is concatenated into the statement while the folder and file go as
            ' parameters. Example: ID 125, folder "C:\App\" and file "stav.csv" run
            ' sp_StavySkladuDodavatele_Update with those three values. The folder always ends with
            ' a backslash.
            sql = "EXEC sp_StavySkladuDodavatele_Update " & IDKartyGorecki & ",@Slozka,@Soubor"

            Try

                Dim cmd As New SqlClient.SqlCommand(sql, Database.Connection)
                cmd.Parameters.AddWithValue("@Slozka", My.Application.Info.DirectoryPath & "\")
                cmd.Parameters.AddWithValue("@Soubor", PathToFile)
                ' 600000 seconds, about 6.9 days, so a long procedure run is not cut off by the
                ' client.
                cmd.CommandTimeout = 600000
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return True
            Catch
                MsgBox(Err.Description)
            Finally
                ' Runs after success and after failure alike. PathToFile is always set by this
                ' point, because every earlier exit returns before the Try.
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & PathToFile) Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & PathToFile)
            End Try

        End Function

    End Class

    ''' <summary>
    ''' Same import flow as Gorecki, kept in settings 800 to 807, with scheduled tasks of type
    ''' GlobalTaskType.StateOfStockImportAutoPartner. The settings are separate rows, so the two
    ''' suppliers can use different servers, files and modes.
    ''' </summary>
    Public Class AutoPartner

        Public Enum TypStahovani
            FTP = 0
            File = 1
        End Enum

        ''' <summary>
        ''' Setting 800: only a stored value of 1 reads as True. Turning it off first offers to
        ''' delete scheduled AutoPartner import tasks, then stores 0 whatever the answer.
        ''' </summary>
        Public Shared Property PouzivatImportStavuSkladu As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=800", Database.Connection)
                Dim pouzivat As Boolean

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    pouzivat = True
                Else
                    pouzivat = False
                End If
                Database.Close(cmd)
                Return pouzivat
            End Get
            Set(ByVal value As Boolean)
                Dim cmd As SqlClient.SqlCommand
                Dim pHodnota As Integer = 0
                If value Then
                    pHodnota = 1
                Else
                    pHodnota = 0
                End If

                Dim pom As Integer = 0
                If value = False Then
                    cmd = New SqlClient.SqlCommand("SELECT COUNT(ID) as Pocet FROM GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StateOfStockImportAutoPartner, Database.Connection)
                    pom = cmd.ExecuteScalar
                    Database.Close(cmd)
                    If pom > 0 Then

                        If MsgBox(Translator.LocalizedStringByKey("<LS:2605#>"), vbYesNo) = vbYes Then
                            cmd = New SqlClient.SqlCommand("DELETE GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StateOfStockImportAutoPartner, Database.Connection)
                            cmd.ExecuteNonQuery()
                        End If

                    End If
                End If


                ' Writes '1' or '0' to setting 800. With no such row the UPDATE affects nothing
                ' and raises no error.
                cmd = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & pHodnota & "' where SET_ID=800", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' FTPServer, FTPLogin, FTPHeslo and FTPJmenoSouboruProImport map to settings 801 to 804
        ''' and are returned trimmed, with "" for a missing row.
        ''' </summary>
        Public Shared Property FTPServer As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=801", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=801", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property FTPLogin As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=802", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=802", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPHeslo As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=803", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=803", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=804", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=804", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Setting 805, read through Val, so a missing row gives 0. Import_SQLProcedure
        ''' concatenates this number into the EXEC statement as the procedure's first argument.
        ''' </summary>
        Public Shared Property IDKartyAutoPartner As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=805", Database.Connection)
                Dim tt As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As Integer)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=805", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 806: only 1 maps to File; every other stored value, including a missing row,
        ''' maps to FTP.
        ''' </summary>
        Public Shared Property TypDownloadu As TypStahovani
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=806", Database.Connection)
                Dim pom As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)

                Select Case pom
                    Case 1
                        Return TypStahovani.File
                    Case Else
                        Return TypStahovani.FTP
                End Select


            End Get
            Set(ByVal value As TypStahovani)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CType(value, Integer) & "' where SET_ID=806", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 807 holds the full source path used in File mode. Only its file-name part
        ''' reaches the stored procedure.
        ''' </summary>
        Public Shared Property FileJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=807", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt
            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=807", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Immutable pair of goods code and quantity, with the same shape as the Polozka classes of
        ''' the other suppliers.
        ''' </summary>
        Public Class Polozka
            Private iKodZbozi As String = ""
            Private iMnozstvi As Double = 0.0

            Public Sub New(ByVal KodZbozi As String, ByVal Mnozstvi As Double)
                iKodZbozi = KodZbozi
                iMnozstvi = Mnozstvi
            End Sub

            Public ReadOnly Property KodZbozi As String
                Get
                    Return iKodZbozi
                End Get
            End Property

            Public ReadOnly Property Mnozstvi As Double
                Get
                    Return iMnozstvi
                End Get
            End Property
        End Class


        ''' <summary>
        ''' Same steps and results as Gorecki.Import_SQLProcedure, but it uses the AutoPartner
        ''' settings and passes IDKartyAutoPartner to sp_StavySkladuDodavatele_Update.
        ''' </summary>
        Public Shared Function Import_SQLProcedure(ByVal showprogress As Boolean, ByVal Params As String) As Boolean

            Dim PathToFile As String = ""
            Select Case TypDownloadu
                Case TypStahovani.FTP
                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2602#>") & FTPServer)

                    Dim ftp As New Communication.ftp.Ftpclient
                    ' Port 21; Active mode when Params contains "active" in any letter case,
                    ' Passive otherwise. A Nothing Params throws here outside any Try.
                    If Not ftp.ConnectToServer(FTPServer, 21, IIf(Params.ToLower.Contains("active"), Communication.ftp.Ftpclient.ConnectionModes.Active, Communication.ftp.Ftpclient.ConnectionModes.Passive), FTPLogin, FTPHeslo) Then
                        If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                        Return False
                    End If

                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2603#>") & FTPJmenoSouboruProImport & " ze serveru FTP")

                    If Not ftp.GetFile(My.Application.Info.DirectoryPath, FTPJmenoSouboruProImport) Then

                        If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                        Return False
                    End If

                    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & FTPJmenoSouboruProImport) Then
                        PathToFile = FTPJmenoSouboruProImport
                    Else
                        Return False
                    End If
                Case TypStahovani.File
                    ' The copy goes into the application folder under the bare file name with no
                    ' overwrite. An existing file of that name raises an exception to the caller.
                    If System.IO.File.Exists(FileJmenoSouboruProImport) Then
                        PathToFile = System.IO.Path.GetFileName(FileJmenoSouboruProImport)
                        System.IO.File.Copy(FileJmenoSouboruProImport, My.Application.Info.DirectoryPath & "\" & PathToFile)
                    Else
                        Return False
                    End If
            End Select

            If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\schema.ini") Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2604#>"))
                Return False
            End If

            Dim sql As String
            ' Example: with IDKartyAutoPartner 7 the statement becomes an EXEC of the procedure
            ' with 7, followed by the @Slozka and @Soubor parameters.
            sql = "EXEC sp_StavySkladuDodavatele_Update " & IDKartyAutoPartner & ",@Slozka,@Soubor"

            Try

                Dim cmd As New SqlClient.SqlCommand(sql, Database.Connection)
                cmd.Parameters.AddWithValue("@Slozka", My.Application.Info.DirectoryPath & "\")
                cmd.Parameters.AddWithValue("@Soubor", PathToFile)
                cmd.CommandTimeout = 600000
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return True
            Catch
                ' On a procedure error the user sees Err.Description and the function ends with
                ' the default False.
                MsgBox(Err.Description)
            Finally
                ' Removes the staged copy from the application folder on both success and failure.
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & PathToFile) Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & PathToFile)
            End Try

        End Function

    End Class

    ''' <summary>
    ''' Same import flow as Gorecki and AutoPartner, kept in settings 818 to 825, with tasks of type
    ''' GlobalTaskType.StavySkladuDodavatelDorvoniaImport.
    ''' </summary>
    Public Class Dorvonia

        Public Enum TypStahovani
            FTP = 0
            File = 1
        End Enum


        ''' <summary>
        ''' Setting 818 reads True only for a stored 1. Switching off offers to delete scheduled
        ''' Dorvonia import tasks before storing 0.
        ''' </summary>
        Public Shared Property PouzivatImportStavuSkladu As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=818", Database.Connection)
                Dim pouzivat As Boolean

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    pouzivat = True
                Else
                    pouzivat = False
                End If
                Database.Close(cmd)
                Return pouzivat
            End Get
            Set(ByVal value As Boolean)
                Dim cmd As SqlClient.SqlCommand
                Dim pHodnota As Integer = 0
                If value Then
                    pHodnota = 1
                Else
                    pHodnota = 0
                End If

                Dim pom As Integer = 0
                If value = False Then
                    cmd = New SqlClient.SqlCommand("SELECT COUNT(ID) as Pocet FROM GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StavySkladuDodavatelDorvoniaImport, Database.Connection)
                    pom = cmd.ExecuteScalar
                    Database.Close(cmd)
                    If pom > 0 Then

                        If MsgBox(Translator.LocalizedStringByKey("<LS:4176#>"), vbYesNo) = vbYes Then
                            cmd = New SqlClient.SqlCommand("DELETE GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StavySkladuDodavatelDorvoniaImport, Database.Connection)
                            cmd.ExecuteNonQuery()
                        End If

                    End If
                End If


                cmd = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & pHodnota & "' where SET_ID=818", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        Public Shared Property FTPServer As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=819", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=819", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property FTPLogin As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=820", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=820", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPHeslo As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=821", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=821", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=822", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=822", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Setting 823 through Val, so a missing row gives 0. This is the ID passed first to
        ''' sp_StavySkladuDodavatele_Update by Import_SQLProcedure below.
        ''' </summary>
        Public Shared Property IDKartyDorvonia As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=823", Database.Connection)
                Dim tt As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As Integer)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=823", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Typed with AutoPartner.TypStahovani, not Dorvonia's own enum. Both use 0 for FTP and 1
        ''' for File, so stored values agree, but callers must compare against
        ''' AutoPartner.TypStahovani.
        ''' </summary>
        Public Shared Property TypDownloadu As AutoPartner.TypStahovani
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=824", Database.Connection)
                Dim pom As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)

                Select Case pom
                    Case 1
                        Return AutoPartner.TypStahovani.File
                    Case Else
                        Return AutoPartner.TypStahovani.FTP
                End Select


            End Get
            Set(ByVal value As AutoPartner.TypStahovani)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CType(value, Integer) & "' where SET_ID=824", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 825 holds the full source path for File mode, returned trimmed and as "" when
        ''' missing.
        ''' </summary>
        Public Shared Property FileJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=825", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt
            End Get
            Set(ByVal value As String)
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=825", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Immutable code and quantity pair, set only in the constructor.
        ''' </summary>
        Public Class Polozka
            Private iKodZbozi As String = ""
            Private iMnozstvi As Double = 0.0

            Public Sub New(ByVal KodZbozi As String, ByVal Mnozstvi As Double)
                iKodZbozi = KodZbozi
                iMnozstvi = Mnozstvi
            End Sub

            Public ReadOnly Property KodZbozi As String
                Get
                    Return iKodZbozi
                End Get
            End Property

            Public ReadOnly Property Mnozstvi As Double
                Get
                    Return iMnozstvi
                End Get
            End Property
        End Class


        ''' <summary>
        ''' Same steps as the other Import_SQLProcedure methods, with the Dorvonia settings and
        ''' IDKartyDorvonia. Its Select Case compares against AutoPartner.TypStahovani labels to
        ''' match TypDownloadu's type.
        ''' </summary>
        Public Shared Function Import_SQLProcedure(ByVal showprogress As Boolean, ByVal Params As String) As Boolean

            Dim PathToFile As String = ""
            Select Case TypDownloadu
                Case AutoPartner.TypStahovani.FTP
                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2602#>") & FTPServer)

                    Dim ftp As New Communication.ftp.Ftpclient
                    If Not ftp.ConnectToServer(FTPServer, 21, IIf(Params.ToLower.Contains("active"), Communication.ftp.Ftpclient.ConnectionModes.Active, Communication.ftp.Ftpclient.ConnectionModes.Passive), FTPLogin, FTPHeslo) Then
                        If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                        Return False
                    End If

                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2603#>") & FTPJmenoSouboruProImport & " ze serveru FTP")

                    If Not ftp.GetFile(My.Application.Info.DirectoryPath, FTPJmenoSouboruProImport) Then

                        If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                        Return False
                    End If

                    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & FTPJmenoSouboruProImport) Then
                        PathToFile = FTPJmenoSouboruProImport
                    Else
                        Return False
                    End If
                Case AutoPartner.TypStahovani.File
                    ' Copies the configured file into the application folder under its bare name.
                    ' The copy has no overwrite, and an exception from it is not caught here.
                    If System.IO.File.Exists(FileJmenoSouboruProImport) Then
                        PathToFile = System.IO.Path.GetFileName(FileJmenoSouboruProImport)
                        System.IO.File.Copy(FileJmenoSouboruProImport, My.Application.Info.DirectoryPath & "\" & PathToFile)
                    Else
                        Return False
                    End If
            End Select

            If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\schema.ini") Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2604#>"))
                Return False
            End If

            Dim sql As String
            ' IDKartyDorvonia is concatenated as an integer; the folder and file name travel as
            ' parameters.
            sql = "EXEC sp_StavySkladuDodavatele_Update " & IDKartyDorvonia & ",@Slozka,@Soubor"

            Try

                Dim cmd As New SqlClient.SqlCommand(sql, Database.Connection)
                cmd.Parameters.AddWithValue("@Slozka", My.Application.Info.DirectoryPath & "\")
                cmd.Parameters.AddWithValue("@Soubor", PathToFile)
                cmd.CommandTimeout = 600000
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                Return True
            Catch
                MsgBox(Err.Description)
            Finally
                ' Deletes the staged file whether the procedure succeeded or not.
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & PathToFile) Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & PathToFile)
            End Try

        End Function

    End Class

    ''' <summary>
    ''' NSG settings live in rows 826 to 837. Besides the FTP and file settings of the other
    ''' suppliers, it stores the unzip flag, the name of the file inside the archive, and the code
    ''' page conversion settings. Its import goes through Import_Procedure and RunImport instead of
    ''' the stored procedure.
    ''' </summary>
    Public Class NSG

        Public Enum TypStahovani
            FTP = 0
            File = 1
        End Enum

        ''' <summary>
        ''' Setting 826 reads True only for a stored 1. Turning it off offers to remove scheduled
        ''' NSG import tasks of type GlobalTaskType.StavySkladuDodavatelNSGImport.
        ''' </summary>
        Public Shared Property PouzivatImportStavuSkladu As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=826", Database.Connection)
                Dim pouzivat As Boolean

                If Val(cmd.ExecuteScalar & "") = 1 Then
                    pouzivat = True
                Else
                    pouzivat = False
                End If
                Database.Close(cmd)
                Return pouzivat
            End Get
            Set(ByVal value As Boolean)
                ' Unlike the other supplier classes, each NSG setter first calls
                ' Core.Setting.Service.VerifySetID with the SET_ID and a default text. The
                ' defaults are "0" for flags, "" for texts, "1" for the download type, and the two
                ' code page numbers.
                Core.Setting.Service.VerifySetID(826, "0")
                Dim cmd As SqlClient.SqlCommand
                Dim pHodnota As Integer = 0
                If value Then
                    pHodnota = 1
                Else
                    pHodnota = 0
                End If

                Dim pom As Integer = 0
                If value = False Then
                    cmd = New SqlClient.SqlCommand("SELECT COUNT(ID) as Pocet FROM GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StavySkladuDodavatelNSGImport, Database.Connection)
                    pom = cmd.ExecuteScalar
                    Database.Close(cmd)
                    If pom > 0 Then

                        ' This prompt is a literal Czech text rather than a Translator key, so it
                        ' shows the same wording in every language.
                        If MsgBox("Vybrali jste nepoužívat import stavu dodavatele NSG. V současné chvíli máte aktivní naplánovanou úlohu , která tento import provádí. Přejete si tuto úloho odstranit ze seznamu naplánovaných úloh?", vbYesNo) = vbYes Then
                            cmd = New SqlClient.SqlCommand("DELETE GLOBAL_Tasks WHERE ID_Ukol=" & GlobalTaskType.StavySkladuDodavatelNSGImport, Database.Connection)
                            cmd.ExecuteNonQuery()
                        End If

                    End If
                End If


                cmd = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & pHodnota & "' where SET_ID=826", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPServer As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=827", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                ' FTPServer, FTPLogin, FTPHeslo and FTPJmenoSouboruProImport map to settings 827
                ' to 830. They are read trimmed and written as parameters, with Nothing stored as
                ' "".
                Core.Setting.Service.VerifySetID(827, "")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=827", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FTPLogin As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=828", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Core.Setting.Service.VerifySetID(828, "")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=828", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property FTPHeslo As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=829", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Core.Setting.Service.VerifySetID(829, "")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=829", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property FTPJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=830", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt

            End Get
            Set(ByVal value As String)
                Core.Setting.Service.VerifySetID(830, "")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=830", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Setting 831: only 1 maps to File, and anything else, including a missing row, maps to
        ''' FTP.
        ''' </summary>
        Public Shared Property TypDownloadu As TypStahovani
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=831", Database.Connection)
                Dim pom As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)

                Select Case pom
                    Case 1
                        Return TypStahovani.File
                    Case Else
                        Return TypStahovani.FTP
                End Select


            End Get
            Set(ByVal value As TypStahovani)
                ' The default text given to VerifySetID here is "1", which the getter reads as
                ' File, whereas an empty value reads as FTP.
                Core.Setting.Service.VerifySetID(831, "1")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CType(value, Integer) & "' where SET_ID=831", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property FileJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=832", Database.Connection)

                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt
            End Get
            Set(ByVal value As String)
                Core.Setting.Service.VerifySetID(832, "")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=832", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Reads setting 833 through a data reader. No row gives False, a value of 1 gives True,
        ''' and any other value gives False. Import_Procedure consults it to decide whether to
        ''' unzip.
        ''' </summary>
        Public Shared Property ChkUnzipFile As Boolean
            Get
                Dim htt As Boolean
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=833", Database.Connection)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    If Val(dr.Item("SET_VALUE") & "") = 1 Then
                        htt = True
                    Else
                        htt = False
                    End If
                Else
                    htt = False
                End If
                Database.Close(dr, cmd)

                Return htt
            End Get
            Set(ByVal value As Boolean)
                Core.Setting.Service.VerifySetID(833, "0")
                ' IIf stores '1' for True and '0' for False, the only values the getter
                ' distinguishes.
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, 1, 0) & "' where SET_ID=833", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 834 is the name of the file taken from the archive after unzipping.
        ''' Import_Procedure switches PathToFile to this name, so it must match the extracted file's
        ''' name.
        ''' </summary>
        Public Shared Property CiloveJmenoSouboruProImport As String
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=834", Database.Connection)
                Dim tt As String = Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return tt
            End Get
            Set(ByVal value As String)
                Core.Setting.Service.VerifySetID(834, "")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Hodnota where SET_ID=834", Database.Connection)
                cmd.Parameters.AddWithValue("@Hodnota", value & "")
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Setting 835, read like ChkUnzipFile: True only when a row exists with the value 1.
        ''' </summary>
        Public Shared Property ConvertCodePage As Boolean
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=835", Database.Connection)
                Dim htt As Boolean

                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    If Val(dr.Item("SET_VALUE") & "") = 1 Then
                        htt = True
                    Else
                        htt = False
                    End If

                Else
                    htt = False
                End If
                Database.Close(dr, cmd)
                Return htt
            End Get
            Set(ByVal value As Boolean)
                Core.Setting.Service.VerifySetID(835, "0")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, 1, 0) & "' where SET_ID=835", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 836: any value below 1, including a missing row, empty text or 0, falls back to
        ''' 65001. Import_Procedure passes the result to Encoding.GetEncoding for reading, so an
        ''' unknown code page fails there and ends the import.
        ''' </summary>
        Public Shared Property SourceCodePage As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=836", Database.Connection)
                Dim tt As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                If tt < 1 Then tt = 65001
                Return tt
            End Get
            Set(ByVal value As Integer)
                Core.Setting.Service.VerifySetID(836, "65001")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=836", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        ''' <summary>
        ''' Setting 837 falls back to 1250 for values below 1. It is the encoding used to write the
        ''' converted file that RunImport reads.
        ''' </summary>
        Public Shared Property DestinationCodePage As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=837", Database.Connection)
                Dim tt As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                If tt < 1 Then tt = 1250
                Return tt
            End Get
            Set(ByVal value As Integer)
                Core.Setting.Service.VerifySetID(837, "1250")
                Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & value & "' where SET_ID=837", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' Fetches the file into a fresh work folder, optionally unzips it, re-encodes or copies it
        ''' into a second folder, and places schema.ini beside it. It then hands that folder to RunImport.
        ''' Every failure logs a "#ERR#" line, leaves vysledek False and jumps to Uklid, which
        ''' removes both folders.
        ''' </summary>
        Public Shared Function Import_Procedure(ByVal showprogress As Boolean, ByVal Params As String) As Boolean

            ' Every step reports through UIPrivate.AddEvent rather than message boxes, so the
            ' routine needs no user. The star lines bracket one run in the event log.
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "***********************************************************************")
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Zahájení importu NSG")

            ' Starts as False, the Boolean default; only the result of RunImport can make it True.
            Dim vysledek As Boolean

            '// Adresáře
            Dim PathToFile As String = ""
            ' A fresh GUID in each folder name gives every run its own pair of folders under the
            ' application directory. Two runs therefore never share files, and cleanup deletes
            ' exactly these paths.
            Dim DocasnaSlozkaDownload As String = My.Application.Info.DirectoryPath & "\NSG_IMPORT_DOWNLOAD_" & System.Guid.NewGuid.ToString
            ' RunImport reads PathToFile from this folder. The code page conversion writes the data
            ' file here, or without it the file is copied here; schema.ini is copied here below.
            Dim DocasnaSlozkaToSQL As String = My.Application.Info.DirectoryPath & "\NSG_IMPORT_TOSQL_" & System.Guid.NewGuid.ToString


            '{ Vytvoření dočasných složek

            '// Složka Download
            Try
                ' CreateDirectory throws when it cannot create the folder, and the Exists check is
                ' a second guard. Either failure logs and jumps to Uklid.
                System.IO.Directory.CreateDirectory(DocasnaSlozkaDownload)
                If Not System.IO.Directory.Exists(DocasnaSlozkaDownload) Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při vytváření dočasné složky pro stažení dat")
                    vysledek = False
                    GoTo Uklid
                End If
            Catch ex As Exception
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při vytváření dočasné složky pro stažení dat :" & ex.ToString)
                vysledek = False
                GoTo Uklid
            End Try

            '// Složka ToSQL
            Try
                System.IO.Directory.CreateDirectory(DocasnaSlozkaToSQL)
                If Not System.IO.Directory.Exists(DocasnaSlozkaToSQL) Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při vytváření dočasné složky pro import do SQL")
                    vysledek = False
                    GoTo Uklid
                End If
            Catch ex As Exception
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při vytváření dočasné složky pro import do SQL :" & ex.ToString)
                vysledek = False
                GoTo Uklid
            End Try

            '{ Stahování souboru pro import
            Select Case TypDownloadu
                Case TypStahovani.FTP
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Stahování souboru z FTP (params:" & Params & ")")
                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2602#>") & FTPServer)

                    Dim ftp As New Communication.ftp.Ftpclient
                    Try
                        ' Port 21, with the mode chosen from Params as in the other classes. Here
                        ' exceptions from ConnectToServer, including a NullReferenceException from
                        ' a Nothing Params, are caught and logged as a connect failure.
                        If Not ftp.ConnectToServer(FTPServer, 21, IIf(Params.ToLower.Contains("active"), Communication.ftp.Ftpclient.ConnectionModes.Active, Communication.ftp.Ftpclient.ConnectionModes.Passive), FTPLogin, FTPHeslo) Then
                            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při připojení k FTP")
                            vysledek = False
                            GoTo Uklid
                        End If

                    Catch ex As Exception
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při připojení k FTP : " & ex.ToString)
                        vysledek = False
                        GoTo Uklid
                    End Try

                    If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2603#>") & FTPJmenoSouboruProImport & " ze serveru FTP")


                    Try
                        ' The file lands in the run's download folder, not in the application
                        ' folder as in Import_SQLProcedure.
                        If Not ftp.GetFile(DocasnaSlozkaDownload, FTPJmenoSouboruProImport) Then
                            If showprogress Then NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
                            vysledek = False
                            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: chyba při stahování souboru z FTP")
                            GoTo Uklid
                        End If
                    Catch ex As Exception
                        vysledek = False
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba při stahování souboru z FTP : " & ex.ToString)
                        GoTo Uklid
                    End Try

                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Soubor stažen z FTP")

                    Try
                        ' PathToFile becomes the bare FTP file name; every later step combines it
                        ' with one of the two temporary folders.
                        If System.IO.File.Exists(DocasnaSlozkaDownload & "\" & FTPJmenoSouboruProImport) Then
                            PathToFile = FTPJmenoSouboruProImport
                        Else
                            vysledek = False
                            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor nenalezen na disku")
                            GoTo Uklid
                        End If
                    Catch ex As Exception
                        vysledek = False
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor nenalezen na disku : " & ex.ToString)
                        GoTo Uklid
                    End Try

                Case TypStahovani.File

                    Try
                        ' The download folder was just created empty, so the copy without
                        ' overwrite does not meet an existing file. PathToFile keeps only the file
                        ' name.
                        If System.IO.File.Exists(FileJmenoSouboruProImport) Then
                            PathToFile = System.IO.Path.GetFileName(FileJmenoSouboruProImport)
                            System.IO.File.Copy(FileJmenoSouboruProImport, DocasnaSlozkaDownload & "\" & PathToFile)
                            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Soubor zkopírován")
                        Else
                            vysledek = False
                            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor nenalezen na disku")
                            GoTo Uklid
                        End If
                    Catch ex As Exception
                        vysledek = False
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor nenalezen na disku " & ex.ToString)
                        GoTo Uklid
                    End Try

            End Select

            '{ Dekomprese souboru
            Try
                ' Only the number of extracted files is checked, not whether
                ' CiloveJmenoSouboruProImport is among them. If it is missing, the copy or read in
                ' the conversion step throws, which logs and jumps to Uklid.
                If ChkUnzipFile Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Dekomprese souboru metodou ZIP zahájena")
                    Dim zip As New Chilkat.Zip

                    zip.UnlockComponent("CHILKAT-UNLOCK-CODE")

                    zip.OpenZip(DocasnaSlozkaDownload & "\" & PathToFile)

                    '// Složka podle nastavení
                    Dim SlozkaExport As String = DocasnaSlozkaDownload
                    ' Backslashes are replaced with forward slashes before the path is given to
                    ' Unzip. Example: "C:\App\NSG_IMPORT_DOWNLOAD_x" becomes
                    ' "C:/App/NSG_IMPORT_DOWNLOAD_x".
                    SlozkaExport = Replace(SlozkaExport, "\", "/")

                    '// Počet extrahovaných souborů
                    Dim pocetExtrahovanychSouboru As Integer = 0

                    '// Extrakce
                    pocetExtrahovanychSouboru = zip.Unzip(SlozkaExport)

                    '// Uvolnění objektu 
                    zip.Dispose()

                    '// Pokud nebyla provedena extrakce
                    If pocetExtrahovanychSouboru > 0 Then
                        ' From here on the import works on the extracted file, named by setting
                        ' 834, and the archive itself is left in the download folder.
                        PathToFile = CiloveJmenoSouboruProImport
                    Else
                        vysledek = False
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Dekomprese souboru zip se nezdařila. Extrahováno 0 souborů.")
                        GoTo Uklid
                    End If

                End If
                ' This line is logged whether or not unzipping was enabled.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Dekomprese souboru metodou ZIP dokončena")
            Catch ex As Exception
                vysledek = False
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Dekomprese souboru zip se nezdařila : " & ex.ToString)
                GoTo Uklid
            End Try

            '{ Konverze kodování
            Try
                ' Reads a GUID-named copy in the download folder and writes the re-encoded text
                ' into the ToSQL folder under PathToFile. The name RunImport receives is therefore
                ' the same with or without conversion.
                If ConvertCodePage Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Konverze kodování souboru zahájena")

                    Dim soubor As String = "toconv_" & System.Guid.NewGuid.ToString & ".txt"

                    '// Nejprve kopie
                    System.IO.File.Copy(DocasnaSlozkaDownload & "\" & PathToFile, DocasnaSlozkaDownload & "\" & soubor)

                    ' SourceCodePage and DestinationCodePage already return these same numbers
                    ' when their settings are below 1, so the values used are the stored ones or
                    ' these defaults.
                    Dim s_codepage As Integer = 65001
                    Dim t_codepage As Integer = 1250

                    If Val(SourceCodePage) > 0 Then s_codepage = Val(SourceCodePage)
                    If Val(DestinationCodePage) > 0 Then t_codepage = Val(DestinationCodePage)

                    Dim fr As New System.IO.StreamReader(DocasnaSlozkaDownload & "\" & soubor, System.Text.Encoding.GetEncoding(s_codepage))
                    ' Append is False, so the writer creates or overwrites the file in the ToSQL
                    ' folder.
                    Dim fw As New System.IO.StreamWriter(DocasnaSlozkaToSQL & "\" & PathToFile, False, System.Text.Encoding.GetEncoding(t_codepage))

                    ' Peek returns -1 at the end of the stream. Each line is rewritten with
                    ' WriteLine, so every line, the last included, ends with the writer's line
                    ' terminator whatever the source used.
                    While fr.Peek >= 0
                        fw.WriteLine(fr.ReadLine)
                    End While

                    fw.Close()
                    fw.Dispose()
                    fr.Close()
                    fr.Dispose()
                    ' Both streams are closed before cleanup later deletes the folders, so no
                    ' handle from this step stays open on those files.
                    GC.Collect()
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Konverze kodování souboru dokončena")
                Else
                    ' Without conversion the file is copied byte for byte into the ToSQL folder
                    ' under the same name.
                    System.IO.File.Copy(DocasnaSlozkaDownload & "\" & PathToFile, DocasnaSlozkaToSQL & "\" & PathToFile)
                End If
            Catch ex As Exception
                vysledek = False
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Při konverzi kodování souboru : " & ex.ToString)
                GoTo Uklid
            End Try

            '{ Kopírování schema.ini
            Try
                ' schema.ini is copied with overwrite into the ToSQL folder, which is the folder
                ' RunImport passes as DBQ to the Microsoft Access Text Driver. That driver reads
                ' schema.ini from the same folder as the data file.
                If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\schema.ini") Then
                    vysledek = False
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Zdrojový soubor schema.ini nenalezen na disku")
                    GoTo Uklid
                Else
                    Try
                        System.IO.File.Copy(My.Application.Info.DirectoryPath & "\schema.ini", DocasnaSlozkaToSQL & "\schema.ini", True)
                    Catch
                        vysledek = False
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor schema.ini nenalezen na disku")
                        GoTo Uklid
                    End Try

                End If
            Catch ex As Exception
                vysledek = False
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor schema.ini nenalezen na disku : " & ex.ToString)
                GoTo Uklid
            End Try

            Try
                ' Confirms that the copy actually landed before RunImport starts.
                If Not System.IO.File.Exists(DocasnaSlozkaToSQL & "\schema.ini") Then
                    vysledek = False
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor schema.ini nenalezen v dočasné složce")
                    GoTo Uklid
                End If
            Catch ex As Exception
                vysledek = False
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba: Soubor schema.ini nenalezen v dočasné složce : " & ex.ToString)
                GoTo Uklid
            End Try

            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Provedení importu zahájeno")
            ' RunImport logs its own errors and tells whether the import succeeded.
            vysledek = RunImport(DocasnaSlozkaToSQL & "\", PathToFile)
            ' Logged after RunImport returns, whether it succeeded or failed; RunImport's own log
            ' lines show which.
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Provedení importu dokončeno")

Uklid:
            ' Uklid is reached after success and after every failure. It waits 5000 ms, then
            ' deletes both folders.
            System.Threading.Thread.Sleep(5000)

            '{ Úklid dočasných soubolů

            '// Složka download
            Try
                ' The recursive delete removes the downloaded, extracted and converted files with
                ' the folder. If the folder was never created, Delete throws, and the error is
                ' only logged without changing vysledek.
                System.IO.Directory.Delete(DocasnaSlozkaDownload, True)
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Provedeno odstranění dočasné pracovní složky Download")
            Catch ex As Exception
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Nezdařilo se odstranění dočasné pracovní složky Download : " & ex.ToString)
            End Try

            '// Složka SQL
            Try
                System.IO.Directory.Delete(DocasnaSlozkaToSQL, True)
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Provedeno odstranění dočasné pracovní složky SQL")
            Catch ex As Exception
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Nezdařilo se odstranění dočasné pracovní složky SQL : " & ex.ToString)
            End Try


            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Úloha dokončena")
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "***********************************************************************")
            ' True only when RunImport returned True; cleanup failures never change the result.
            Return vysledek
        End Function

        ''' <summary>
        ''' Immutable code and quantity pair, set only in the constructor.
        ''' </summary>
        Public Class Polozka
            Private iKodZbozi As String = ""
            Private iMnozstvi As Double = 0.0

            Public Sub New(ByVal KodZbozi As String, ByVal Mnozstvi As Double)
                iKodZbozi = KodZbozi
                iMnozstvi = Mnozstvi
            End Sub

            Public ReadOnly Property KodZbozi As String
                Get
                    Return iKodZbozi
                End Get
            End Property

            Public ReadOnly Property Mnozstvi As Double
                Get
                    Return iMnozstvi
                End Get
            End Property
        End Class

#Region " Importní procedura "


        ''' <summary>
        ''' Runs the whole import for every supplier found in the CSV, then recreates product cards,
        ''' resets and recalculates purchase prices, and rebuilds indexes. Any exception is only
        ''' logged with its message and is not rethrown; the result is False then, and True when
        ''' every step ran.
        ''' </summary>
        Public Shared Function RunImport(ByVal CSVFileFolder As String, ByVal CSVFileName As String) As Boolean
            ' The first sql string is one T-SQL batch. It loads the CSV into @NSGData, then for
            ' each supplier rewrites the stock rows, links them to products and rebuilds that
            ' supplier's rows in SYSTEM_Kontakty_Cenik. It runs once in a transaction before the
            ' per-supplier recalculation.
            Dim sql, sql2 As String
            Dim tcmd2 As SqlClient.SqlCommand
            Dim tcmd3 As SqlClient.SqlCommand
            Dim cnDatabase As SqlClient.SqlConnection


            ' Cispart is cut to 40 characters, and Vyrobce to 50 only when the contact's
            ' Dodavatel_PouzivatVyrobce is 1; otherwise it is ''. Cena is raised by
            ' Dodavatel_Procenta: 250 with 12 gives 250 * 1.12 = 280. Stav keeps the first run of
            ' digits, dots and minus signs: ">12.5 ks" gives "12.5", and prefixing '0' gives
            ' 12.50. Any Stav containing '-' gives 0.00, and a NULL Stav also gives 0.00 because
            ' charindex returns NULL.
            sql = "DECLARE        @NSGData table                        " &
                "(                        " &
                "Dodavatel int,                        " &
                "Cispart nvarchar(40) collate CZECH_CI_AI ,                        " &
                "Vyrobce nvarchar(50) collate CZECH_CI_AI ,                        " &
                "Cena decimal(18,4) ,                         " &
                "Stav decimal(18,2)                        " &
                ")  " &
                "INSERT INTO  @NSGData                        (                        " &
                "Dodavatel ,                        " &
                "Cispart  ,                        " &
                "Vyrobce ,                        " &
                "Cena ,                         " &
                "Stav                         ) SELECT          SYSTEM_Kontakty.ID,                        " &
                "SubString(isnull(DTBL.cispart,''), 1, 40)," &
                "CASE WHEN ISNULL(SYSTEM_KONTAKTY.Dodavatel_PouzivatVyrobce,0)=1 THEN SubString(isnull(DTBL.vyrobce,'') ,1,50) ELSE '' END," &
                "isnull(DTBL.cena,0.00) * (1 + (isnull(SYSTEM_KONTAKTY.Dodavatel_Procenta, 0.00) / 100)) ," &
                 "CASE WHEN charindex('-', DTBL.Stav ,0) = 0 THEN isnull(convert(Decimal(18,2), '0' + Left(SubString(isnull(DTBL.Stav ,'0'), PatIndex('%[0-9.-]%', isnull(DTBL.Stav,'0')), 8000), PatIndex('%[^0-9.-]%', SubString(isnull(DTBL.Stav,'0'), PatIndex('%[0-9.-]%', isnull(DTBL.Stav,'0')), 8000) + 'X')-1)),0.00) ELSE 0.00 END " &
                "FROM           OPENROWSET ('MSDASQL','Driver={Microsoft Access Text Driver (*.txt, *.csv)};DBQ="
            ' Rows stay only when DTBL.Dodavatel matches a contact's IDOtherIs and cispart is not
            ' NULL. @Dodavatele numbers the distinct suppliers 1 to N, and the WHILE runs @i from
            ' 1 to N. Stock rows are summed per code and brand: with Vyrobce '', "A1" rows from
            ' brands X and Y holding 3 and 4 merge into one row of 7.
            sql = sql & Replace(CSVFileFolder, "'", "''") & "' , 'SELECT * from " & Replace(CSVFileName, "'", "''") & "') DTBL                     LEFT JOIN SYSTEM_KONTAKTY ON DTBL.Dodavatel=SYSTEM_KONTAKTY.IDOtherIs WHERE          SYSTEM_Kontakty.ID is not null AND DTBL.cispart is not null                     
                        DECLARE @Dodavatele table(ID int identity (1,1),IDDodavatel int)
                        INSERT INTO @Dodavatele (IDDodavatel ) SELECT DISTINCT Dodavatel  FROM @NSGData 
                        DECLARE @i int; SET @i = 1
                        DECLARE @DodavateleCount int ; SET @DodavateleCount = (select COUNT(id) from @Dodavatele ) 
                        WHILE @i < @DodavateleCount +1
                        BEGIN
                        DECLARE @IDDod int; SET @IDDod =(SELECT IDDodavatel FROM @Dodavatele  WHERE ID=@i) 
                        DELETE FROM SYSTEM_Kontakty_Dodavatele_StavSkladu WHERE ID_Partner = @IDDod
                        INSERT INTO SYSTEM_Kontakty_Dodavatele_StavSkladu                        (                       ID_Partner ,                       Kod_Zbozi ,                        MJ_Skladem,                        Znacka                        ) SELECT          Dodavatel ,                        Cispart ,                        sum(isnull(Stav,0.0)) as Stav  ,                        Vyrobce  FROM             @NSGData WHERE          Dodavatel=@IDDod  GROUP BY     Dodavatel ,                        Cispart ,                        Vyrobce  
                         
                        UPDATE  SYSTEM_Kontakty_Dodavatele_StavSkladu SET ID_Produkt=isnull(Produkty.ID,-1),ID_Skupina = isnull(Minicross.ID_Skupina, -1)
                        FROM SYSTEM_Kontakty_Dodavatele_StavSkladu
                        LEFT JOIN (SELECT ID_Produkt as ID_Skupina, Cizi_Kod,Znacka FROM SYSTEM_Kontakty_Cross with (nolock) WHERE ID_Kontakt=@IDDod) MiniCross 
                             ON SYSTEM_Kontakty_Dodavatele_StavSkladu.Kod_Zbozi=MiniCross.Cizi_Kod AND SYSTEM_Kontakty_Dodavatele_StavSkladu.Znacka=MiniCross.Znacka
                        LEFT JOIN (SELECT ID, ID_Parent FROM SKLAD_Produkty with (nolock) WHERE ID_Level=2 AND ID_Dodavatel=@IDDod) Produkty
                             ON Produkty.ID_Parent=MiniCross.ID_Skupina 
                        WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner=@IDDod 
                        "

            '{ Smazání stávajících polozek pro aktualizovaného dodavatele
            sql = sql & "DELETE	SYSTEM_Kontakty_Cenik WHERE ID_Kontakt = @IDDod "

            '{ Vytvoření tabulky nových položek  
            sql = sql & " DECLARE       @NovePolozky TABLE                        (                       ID int identity,                        Cispart nvarchar(40) collate CZECH_CI_AI ,                        Cena decimal(18,4),                        Vyrobce nvarchar(50) collate CZECH_CI_AI                        ) INSERT INTO   @NovePolozky                        (                       Cispart ,                        Cena,                        Vyrobce                        ) SELECT          Cenik.Cispart  ,                        Cenik.Cena,                        Cenik.Vyrobce  FROM              (SELECT * FROM @NSGData WHERE Dodavatel =@IDDod ) Cenik                        LEFT JOIN                         (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt =@IDDod ) CenikSystem                        ON Cenik.Cispart = CenikSystem.Cizi_Kod AND  Cenik.Vyrobce = CenikSystem.Znacka WHERE          CenikSystem.ID  is null  DECLARE        @MaxID as int ; SET @MaxID = (SELECT MAX(ID) FROM SYSTEM_Kontakty_Cenik) INSERT INTO    SYSTEM_Kontakty_Cenik                            (                           ID,                            ID_Kontakt ,                            Cizi_Kod ,                            Cena,                            Datum,                            Datum_Akt,                            Znacka                            ) SELECT             ISNULL(@MaxID,0) + ID,                            @IDDod ,                            Cispart ,                            Cena ,                            GETDATE(),                            GETDATE(),                             Vyrobce FROM                  @NovePolozky DELETE FROM    @NovePolozky SET @i=@i+1 End "



            ' Starts as Nothing so that the Catch can tell whether the batch command was ever
            ' created.
            Dim comm As SqlClient.SqlCommand = Nothing
            Try

                '{ Provedení vlastní aktualizace
                cnDatabase = Database.Connection
                ' The whole batch runs in one transaction named "Import" with ReadUncommitted
                ' isolation, so its stock and price changes commit together or not at all.
                ' Everything after Commit runs outside it.
                Dim transaction As SqlClient.SqlTransaction = cnDatabase.BeginTransaction(IsolationLevel.ReadUncommitted, "Import")
                ' Inside the loop, each supplier's SYSTEM_Kontakty_Cenik rows are deleted first,
                ' so the left join finds no match and every CSV row, duplicates included, becomes
                ' a price row. New IDs are MAX(ID) plus the identity of @NovePolozky, which DELETE
                ' does not reset. Example: max 500 and 3 rows give 501 to 503; a second supplier
                ' with 2 rows then gives 507 and 508.
                comm = New SqlClient.SqlCommand(sql, cnDatabase, transaction)
                ' 6000000 seconds, about 69 days, so the client does not cut the batch off.
                comm.CommandTimeout = 6000000
                comm.ExecuteNonQuery()
                transaction.Commit()
                Database.Close(comm)

                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Proveden fyzický import dat  (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")

                '{ Přepočet ceny dodavatele 

                Dim Dodavatele As New List(Of Integer)

                '// Načtení seznamu dodavatelů
                sql = "SELECT DISTINCT SYSTEM_Kontakty.ID FROM OPENROWSET ('MSDASQL','Driver={Microsoft Access Text Driver (*.txt, *.csv)};DBQ="
                ' This list reads the CSV a second time and does not require cispart, so it can
                ' include a supplier whose rows all lack a code, although the batch wrote nothing
                ' for that supplier.
                sql = sql & Replace(CSVFileFolder, "'", "''") & "' , 'SELECT * from " & Replace(CSVFileName, "'", "''") & "') DTBL LEFT JOIN SYSTEM_KONTAKTY ON DTBL.Dodavatel=SYSTEM_KONTAKTY.IDOtherIs where SYSTEM_Kontakty.ID is not null "

                tcmd2 = New SqlClient.SqlCommand(sql, Database.Connection)
                tcmd2.CommandTimeout = 6000000

                Dim dr As SqlClient.SqlDataReader = tcmd2.ExecuteReader
                While dr.Read
                    ' Val turns each contact ID into an Integer; DISTINCT in the query keeps each
                    ' supplier once.
                    Dodavatele.Add(Val(dr.Item("ID") & ""))
                End While

                Database.Close(dr, tcmd2)

                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Seznam dodavatelů pro přepočet vytvořen, Celkem " & Dodavatele.Count & " dodavatelů (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")

                Dim i As Integer = 1
                ' For each supplier in list order, VytvoritKartyProduktu runs first, then
                ' VynulovatPevneNakupniCeny, then PrepocetProduktu. An exception in any call jumps
                ' to the Catch, skipping the remaining suppliers; those already processed stay
                ' done.
                For i = 0 To Dodavatele.Count - 1

                    '// Vytvoření karet produktů
                    NETCore.Ceny.Prodejni.Produktove.VytvoritKartyProduktu(Dodavatele(i), False)
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Vytváření karet produktů pro dodavatele " & Dodavatele(i) & " (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")

                    '// Vynulování cen
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Reset cen pro dodavatele " & Dodavatele(i) & " (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")
                    ' PrepocetProduktu receives KurzZaklad of the exchange rate for the currency
                    ' that Partner.IDCurrencyPriceList returns for this supplier, so each supplier
                    ' is recalculated with its own currency's rate.
                    Cenik.VynulovatPevneNakupniCeny(Dodavatele(i))

                    '// Přepočet nákupních cen kurzem
                    Cenik.PrepocetProduktu(Dodavatele(i), NETCore.WorldRegions.ExchangeRates.GetExchnageRate(Partner.IDCurrencyPriceList(Dodavatele(i))).KurzZaklad, True, False)
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Přepočet nákupních cen kurzem pro dodavatele " & Dodavatele(i) & " (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")
                Next

                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Přepočety dodavatelů dokončeny (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")

                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Zahájení reindexace (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")

                ' DBCC DBREINDEX with '' rebuilds every index of the table, with fill factor 80.
                ' It runs once, after all suppliers, for the stock table and
                ' SYSTEM_Kontakty_Cenik.
                sql2 = "dbcc dbreindex (SYSTEM_Kontakty_Dodavatele_StavSkladu,'',80) dbcc dbreindex (SYSTEM_Kontakty_Cenik,'',80) "

                tcmd3 = New SqlClient.SqlCommand(sql2, Database.Connection)
                tcmd3.CommandTimeout = 6000000
                tcmd3.ExecuteNonQuery()
                Database.Close(tcmd3)
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Ukončení reindexace (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ")")
                Return True
            Catch ex As Exception
                ' Only ex.Message is logged, with a timestamp, and no exception reaches
                ' Import_Procedure, which just receives False.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "#ERR# Chyba při provádění úlohy (" & Format(Now, "dd.MM.yyyy HH:mm:ss") & ") - " & ex.Message.ToString)
                ' Rollback applies to the batch transaction. Errors in the supplier loop or the
                ' reindex come after the Commit, so the imported stock and price rows stay in
                ' place.
                If comm IsNot Nothing AndAlso comm.Transaction IsNot Nothing Then comm.Transaction.Rollback()
                If comm IsNot Nothing Then Database.Close(comm)
                Return False
            End Try
        End Function

#End Region

    End Class

End Class
End Namespace
