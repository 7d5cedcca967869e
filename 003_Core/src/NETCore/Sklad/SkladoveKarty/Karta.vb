' Reads and writes the SKLAD_Karty records, each keyed by a product and sklad pair. It covers
' their quantities, min/max limits, assigned positions, change history and derived prices, almost
' entirely through Shared members that each build an SQL string, run it on the shared Connection
' and pass the command to Close. The few instance members only forward to an implementation object
' registered through SetNew, so SetNew has to run before Add, Open or the ShowUI calls. Scalar
' reads append "" to the ExecuteScalar result, so a missing row yields an empty string before
' conversion, and Val turns that into 0. Many members catch errors, report them as a private event
' or a message box depending on the user's interface type, and return 0, -1 or False. Composite
' reads such as MJZustatek chain the single-value properties, and AktualizovatZjednodusenePozice
' rebuilds the Pozice_Zjednodusena text of cards from their position rows.
Imports Core.CurrentConnection
Imports Core.NETCore
Imports Core.NETCore.Encryption
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.GlobalEnums
Imports Core.NETCore.Products
Imports Core.NETCore.Objednavky
Imports Core.NETCore.Objednavky.Enums
Imports Core.NETCore.Sklad.DokladyPol
Imports Core.NETCore.sysFiles
Imports Core.NETCore.UserInterface
Imports Core.NETCore.WorkListSQL
Imports Core.Setting
Imports Core.Uzivatele
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Core.Login.Enums

Namespace NETCore.Sklad.SkladoveKarty
    Public Class Karta

        Implements IxlezaInterface_Karta

        ''' <summary>
        ''' Each read of GetNew creates a fresh Karta and nothing is cached; all instances share the
        ''' one implementation stored by SetNew.
        ''' </summary>
        Public Shared ReadOnly Property GetNew() As Karta
            Get
                GetNew = New Karta
            End Get
        End Property

        ''' <summary>
        ''' Stores the implementation object in a shared slot that every instance's Add, Open,
        ''' ShowUI_Rezervace and ShowUI_Objednavky call goes through. It must therefore run first,
        ''' and a later call replaces the implementation for all instances at once.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Karta.iInterfaceClass_Karta = InterfaceClass
        End Sub

        ''' <summary>
        ''' Delegates entirely to the registered implementation; the returned Integer is whatever it
        ''' produces for the product and sklad pair.
        ''' </summary>
        Public Function Add(ByVal IDProdukt As Integer, ByVal IDSklad As Integer) As Integer Implements IxlezaInterface_Karta.Add
            Return IxlezaInterfaceClass_Karta.iInterfaceClass_Karta.Add(IDProdukt, IDSklad)
        End Function


        Public Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Karta.Open
            Return IxlezaInterfaceClass_Karta.iInterfaceClass_Karta.Open(ID)
        End Function

        ''' <summary>
        ''' Both ShowUI members pass only the product ID on; no card ID is involved in either call.
        ''' </summary>
        Public Sub ShowUI_Rezervace(ByVal IDProdukt As Integer) Implements IxlezaInterface_Karta.ShowUI_Rezervace
            Call IxlezaInterfaceClass_Karta.iInterfaceClass_Karta.ShowUI_Rezervace(IDProdukt)
        End Sub


        Public Sub ShowUI_Objednavky(ByVal IDProdukt As Integer) Implements IxlezaInterface_Karta.ShowUI_Objednavky
            Call IxlezaInterfaceClass_Karta.iInterfaceClass_Karta.ShowUI_Objednavky(IDProdukt)
        End Sub

        ''' <summary>
        ''' Deletes a card only when the user holds the SkladKartaStornovat permission and no
        ''' document line references it. Each refusal returns False, and only the reference check
        ''' shows a localized warning here.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            ' The permission check comes first, so a user without it gets False before any query
            ' runs.
            If Core.Uzivatele.Opravneni.OveritOpravneni(Core.Uzivatele.Opravneni.OpravneniSklad.SkladKartaStornovat) = False Then Return False
            If IsDeletable(ID) = False Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2935#>"), MsgBoxStyle.Exclamation)
                Return False
            End If

            ' This is a hard DELETE, unlike DeletePozice, which only flags rows. Any failure of
            ' the statement is reported and turns into False, while the Finally still hands the
            ' command to Close.
            Dim SQLcmd As New SqlClient.SqlCommand("DELETE SKLAD_Karty WHERE ID=" & ID, Connection)
            Try
                SQLcmd.ExecuteNonQuery()
            Catch ex As Exception
                ' In the Events interface errors go to the private event list instead of a message
                ' box. The same two-way report is used throughout this class.
                If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

                End If
                Return False
            Finally
                Close(SQLcmd)
            End Try
            Return True
        End Function

        ''' <summary>
        ''' A card counts as deletable only while no DOKLADY_Polozky row points at it through
        ''' ID_SkladKarta; a single referencing line is enough to return False. There is no error
        ''' handling, so a failing query propagates to the caller, including Delete.
        ''' </summary>
        Public Shared ReadOnly Property IsDeletable(ByVal ID As Integer) As Boolean
            Get
                Dim isExist As Boolean = True
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT count(*) FROM DOKLADY_Polozky with (nolock) WHERE ID_SkladKarta=" & ID, Connection)
                ' An empty scalar becomes "" and Val("") gives 0, so a missing count is treated as
                ' no references.
                If Val(SQLcmd.ExecuteScalar & "") > 0 Then
                    isExist = False
                End If
                Close(SQLcmd)
                Return isExist
            End Get
        End Property

        ''' <summary>
        ''' Writes both limits first and then records them in history. SaveHistoryItem compares
        ''' against the newest history row, so repeating unchanged values adds no history entry. The
        ''' two setters run separate UPDATE statements.
        ''' </summary>
        Public Shared Sub SetMinimumMaximum(ByVal ID As Integer, ByVal Min As Double, ByVal Max As Double, ByVal Type As ChangeHistorySourceType)
            MinimumMJ(ID) = Min
            MaximumMJ(ID) = Max
            SaveHistoryItem(ID, Min, Max, Type)
        End Sub

        ''' <summary>
        ''' The getter returns 0 when the card does not exist or the column is null, because Val
        ''' turns the empty string into 0. The setter writes the value through cSQLnum and has no
        ''' error handling.
        ''' </summary>
        Public Shared Property MinimumMJ(ByVal ID As Integer) As Double
            Get
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT Minimum_MJ FROM SKLAD_Karty WHERE ID=" & ID, Connection)
                MinimumMJ = Val(SQLcmd.ExecuteScalar & "")
                Close(SQLcmd)
            End Get
            Set(ByVal Value As Double)
                Dim SQLcmd As New SqlClient.SqlCommand("UPDATE SKLAD_Karty SET Minimum_MJ=" & cSQLnum(Value) & " WHERE ID=" & ID, Connection)
                SQLcmd.ExecuteNonQuery()
                Close(SQLcmd)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors MinimumMJ for the Maximum_MJ column, with the same 0 result for a missing card.
        ''' </summary>
        Public Shared Property MaximumMJ(ByVal ID As Integer) As Double
            Get
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT Maximum_MJ FROM SKLAD_Karty WHERE ID=" & ID, Connection)
                MaximumMJ = Val(SQLcmd.ExecuteScalar & "")
                Close(SQLcmd)
            End Get
            Set(ByVal Value As Double)
                Dim SQLcmd As New SqlClient.SqlCommand("UPDATE SKLAD_Karty SET Maximum_MJ=" & cSQLnum(Value) & " WHERE ID=" & ID, Connection)
                SQLcmd.ExecuteNonQuery()
                Close(SQLcmd)
            End Set
        End Property


        ''' <summary>
        ''' Appends a history row only when the limits differ from the newest row for the card,
        ''' meaning the one with the highest ID. For example, if the newest row holds New_Min 5 and
        ''' New_Max 20, a call with 5 and 20 exits without writing. A call with 5 and 25 inserts a
        ''' row carrying the change type as its integer value and the current user's ID. Errors are
        ''' reported, not thrown.
        ''' </summary>
        Public Shared Sub SaveHistoryItem(ByVal ID As Integer, ByVal Min As Double, ByVal Max As Double, ByVal Type As ChangeHistorySourceType)
            Try
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT TOP 1 * FROM SKLAD_Karty_ChangeHistory WHERE ID_SkladKarta=" & ID & " ORDER BY ID Desc", Connection)
                Dim SQLoReader As SqlClient.SqlDataReader = SQLcmd.ExecuteReader

                If SQLoReader.Read = True AndAlso cSysnum(SQLoReader("New_Min") & "") = Min And cSysnum(SQLoReader("New_Max") & "") = Max Then
                    Close(SQLoReader, SQLcmd)
                    Exit Sub
                Else
                    Close(SQLoReader, SQLcmd)
                End If

                ' INSERT with a SELECT of literal values, so each call that gets this far inserts
                ' exactly one row.
                SQLcmd = New SqlClient.SqlCommand("INSERT INTO    SKLAD_Karty_ChangeHistory                " & _
                "(ID_Zpusob,                ID_Uzivatel,                ID_SkladKarta,                New_Min,                New_Max) SELECT         " & CInt(Type) & " ,                " & mdCurrent.User.ID & ",                " & _
                ID & " ,                " & cSQLnum(Min) & ",                " & cSQLnum(Max) & "                ", Connection)
                SQLcmd.ExecuteNonQuery()
                Close(SQLcmd)
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

                End If
            End Try
        End Sub

        ''' <summary>
        ''' Addresses the card by its ID. The getter trims the stored text and gives "" for a
        ''' missing card; the setter passes the value through CorrectSQLString with a limit of 50.
        ''' </summary>
        Public Shared Property UmisteniZjednodusene(ByVal ID As Integer) As String
            Get
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT Pozice_Zjednodusena FROM SKLAD_Karty WHERE ID=" & ID, Connection)
                UmisteniZjednodusene = Trim(SQLcmd.ExecuteScalar & "")
                Close(SQLcmd)
            End Get
            Set(ByVal Value As String)
                Dim SQLcmd As New SqlClient.SqlCommand("UPDATE SKLAD_Karty SET Pozice_Zjednodusena='" & CorrectSQLString(Value, 50) & "' WHERE ID=" & ID, Connection)
                SQLcmd.ExecuteNonQuery()
                Close(SQLcmd)
            End Set
        End Property


        ''' <summary>
        ''' Same column, addressed by the product and sklad pair instead of the card ID; the
        ''' setter's UPDATE touches every row matching both IDs.
        ''' </summary>
        Public Shared Property UmisteniZjednodusene(ByVal IDProdukt As Integer, ByVal IDSklad As Integer) As String
            Get
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT Pozice_Zjednodusena FROM SKLAD_Karty WHERE ID_Produkt=" & IDProdukt & " AND ID_Sklad=" & IDSklad, Connection)
                UmisteniZjednodusene = Trim(SQLcmd.ExecuteScalar & "")
                Close(SQLcmd)
            End Get
            Set(ByVal Value As String)
                Dim SQLcmd As New SqlClient.SqlCommand("UPDATE SKLAD_Karty SET Pozice_Zjednodusena='" & CorrectSQLString(Value, 50) & "' WHERE ID_Sklad=" & IDSklad & " AND ID_Produkt=" & IDProdukt, Connection)
                SQLcmd.ExecuteNonQuery()
                Close(SQLcmd)
            End Set
        End Property

        ''' <summary>
        ''' Shows the position picker modally and returns the ID cell of the first selected row when
        ''' the dialog ends with OK, otherwise -1. The Using block disposes the form on both paths.
        ''' </summary>
        Public Shared Function GetPositionList(ByVal FreeOnly As Boolean) As Integer
            Using frm As New frmSkladVyberPozice(FreeOnly)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Return frm.grd.Selected.Rows(0).Cells("ID").Value
            End Using
            Return -1
        End Function

        ''' <summary>
        ''' Takes a new ID from NewID and fills that row with the position, card, creation time and
        ''' current user. The UPDATE changes a row only if a SKLAD_Karty_Pozice row with that ID
        ''' already exists. GetID with CreateIfNoExist follows the same NewID-then-UPDATE pattern.
        ''' </summary>
        Public Shared Sub AddPozice(ByVal IDPozice As Integer, ByVal IDSkladKarta As Integer)
            Dim ID As Integer = NewID("SKLAD_Karty_Pozice")
            Dim SQLcmd As New SqlClient.SqlCommand("UPDATE     SKLAD_Karty_Pozice " & _
                                "SET        ID=" & ID & "," & _
                                "            ID_Pozice=" & IDPozice & "," & _
                                "            ID_SkladKarta=" & IDSkladKarta & "," & _
                                "            Created_Date=GetDate()," & _
                                "            Created_IDUser=" & mdCurrent.User.ID & _
                                "WHERE      ID=" & ID, Connection)
            SQLcmd.ExecuteNonQuery()
            Close(SQLcmd)
        End Sub

        ''' <summary>
        ''' Soft delete: the row stays and receives Deleted=1 plus a date and user, so readers must
        ''' filter on Deleted. The argument is matched against SKLAD_Karty_Pozice.ID, the assignment
        ''' row itself, not against ID_Pozice.
        ''' </summary>
        Public Shared Sub DeletePozice(ByVal IDPozice As Integer)
            Dim SQLcmd As New SqlClient.SqlCommand("UPDATE SKLAD_Karty_Pozice SET    Deleted=1,Deleted_Date=GetDate(),Deleted_IDUser=" & mdCurrent.User.ID & " WHERE ID=" & IDPozice, Connection)
            SQLcmd.ExecuteNonQuery()
            Close(SQLcmd)
        End Sub

        ''' <summary>
        ''' Builds the text of one card's active positions. Each joined SKLAD_CIS_Pozice row becomes
        ''' Patro-Rada-Regal-Police-Oddil, with 'X' for null parts, and every entry is followed by
        ''' ", ". For example, parts 1, null, 3, 2, null give "1-X-3-2-X, ", two positions A and B
        ''' give "A, B, " with a trailing separator, and a card with no positions gives "".
        ''' </summary>
        Public Shared Function ZakladniPoziceDoZjednodusenePozice(ByVal IDSkladKarta As Integer) As String

            Try
                ' Because the result starts as "", an error in the middle of the read returns the
                ' entries gathered so far instead of Nothing.
                ZakladniPoziceDoZjednodusenePozice = ""

                Dim SQLcmd As SqlClient.SqlCommand
                ' The inner join to PROVOZOVNY_CIS_Sklady drops positions whose sklad has no row
                ' there, while the LEFT JOIN to v_UZIVATELE_Jmeno keeps rows whose creator is
                ' unknown. Only rows with Deleted=0 qualify, so a null Deleted is excluded, and
                ' only the Umisteni column is used below.
                Dim SQLstr As String = "SELECT " & _
                "     SKLAD_Karty_Pozice.ID, " & _
                "           SKLAD_Karty_Pozice.Deleted, " & _
                "           isnull(SKLAD_CIS_Pozice.Patro, 'X') " & _
                "           + '-' + isnull(SKLAD_CIS_Pozice.Rada, 'X') " & _
                "            + '-' + isnull(SKLAD_CIS_Pozice.Regal, 'X') " & _
                "            + '-' + isnull(SKLAD_CIS_Pozice.Police, 'X') " & _
                "            + '-' + isnull(SKLAD_CIS_Pozice.Oddil, 'X')  as Umisteni, " & _
                "            v_UZIVATELE_Jmeno.Uzivatel as Uzivatel, " & _
                "            SKLAD_Karty_Pozice.Created_Date as Zavedeno" & _
                " FROM       SKLAD_CIS_Pozice " & _
                "           JOIN " & _
                "           PROVOZOVNY_CIS_Sklady " & _
                "           ON SKLAD_CIS_Pozice.ID_Sklad = PROVOZOVNY_CIS_Sklady.ID" & _
                "            JOIN " & _
                "           SKLAD_Karty_Pozice " & _
                "           ON SKLAD_Karty_Pozice.ID_Pozice=SKLAD_CIS_Pozice.ID" & _
                "                       LEFT JOIN " & _
                "           v_UZIVATELE_Jmeno " & _
                "           ON v_UZIVATELE_Jmeno.ID=SKLAD_Karty_Pozice.Created_IDUser" & _
                " WHERE      SKLAD_Karty_Pozice.ID_SkladKarta=" & IDSkladKarta & " " & _
                "           AND SKLAD_Karty_Pozice.Deleted=0 "

                SQLcmd = New SqlClient.SqlCommand(SQLstr, Connection)
                Dim SQLoReader As SqlClient.SqlDataReader = SQLcmd.ExecuteReader

                Do While SQLoReader.Read = True
                    ZakladniPoziceDoZjednodusenePozice &= SQLoReader("Umisteni") & ", "
                Loop
                Close(SQLoReader, SQLcmd)

            Catch ex As Exception
                If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

                End If
            End Try
        End Function


        ''' <summary>
        ''' Counts live assignments of one position across all cards. Isnull(Deleted,0) makes rows
        ''' with a null flag count as live, unlike the Deleted=0 filter in
        ''' ZakladniPoziceDoZjednodusenePozice.
        ''' </summary>
        Public Shared Function GetPocetKaretPridelenyKPozici(ByVal IDPozice As Integer) As Integer

            Dim SQLcmd As New SqlClient.SqlCommand("SELECT Count(ID) as Pocet FROM SKLAD_Karty_Pozice WHERE ID_Pozice=" & IDPozice & " AND Isnull(Deleted,0)=0 ", Connection)
            GetPocetKaretPridelenyKPozici = Val(SQLcmd.ExecuteScalar & "")
            Close(SQLcmd)
        End Function

        ''' <summary>
        ''' Returns 0 when the card is missing and -1 when the query fails, so callers must treat
        ''' both values as no product. The Val result is converted to Integer on return.
        ''' </summary>
        Public Shared ReadOnly Property IDProdukt(ByVal ID As Integer) As Integer
            Get
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT ID_Produkt FROM SKLAD_Karty with (nolock) WHERE ID=" & ID, Connection)
                Try
                    Return Val(SQLcmd.ExecuteScalar & "")
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

                    End If
                    Return -1
                Finally
                    Close(SQLcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same lookup for ID_Sklad but without error handling: a missing card gives 0 and a
        ''' failure propagates to the caller.
        ''' </summary>
        Public Shared ReadOnly Property IDSklad(ByVal ID As Integer) As Integer
            Get
                Dim SQLcmd As New SqlClient.SqlCommand("SELECT ID_Sklad FROM SKLAD_Karty with (nolock) WHERE ID=" & ID, Connection)
                IDSklad = Val(SQLcmd.ExecuteScalar & "")
                Close(SQLcmd)
            End Get
        End Property

        ''' <summary>
        ''' Rewrites Pozice_Zjednodusena for every card that has at least one SKLAD_Karty_Pozice
        ''' row, reporting progress on the main form and allowing cancellation.
        ''' </summary>
        Public Shared Sub AktualizovatZjednodusenePozice()

            Dim DataReader As SqlClient.SqlDataReader
            Dim SQLcmd As SqlClient.SqlCommand

            Dim pocetKaret As Integer = 0
            Dim cisloRadku As Integer = 0

            ' The LEFT JOIN plus "ID is not null" keeps only cards that have assignment rows,
            ' deleted ones included, and yields one row per assignment. A card with three
            ' assignments is therefore counted three times and rebuilt three times. The count
            ' query and the reader query share the same subquery, so the progress total matches
            ' the number of loop passes.
            SQLcmd = New SqlClient.SqlCommand("SELECT Count(ID) as cid FROM (SELECT     SKLAD_Karty.ID " & _
                                              "FROM       SKLAD_Karty " & _
                                              "           LEFT JOIN" & _
                                              "            SKLAD_Karty_Pozice ON SKLAD_Karty_Pozice.ID_SkladKarta=SKLAD_Karty.ID" & _
                                              " WHERE      SKLAD_Karty_Pozice.ID is not null) DTBL ", Database.Connection)
            pocetKaret = Val(SQLcmd.ExecuteScalar & "")
            Database.Close(SQLcmd)


            SQLcmd = New SqlClient.SqlCommand("SELECT ID FROM (SELECT     SKLAD_Karty.ID " & _
                                              "FROM       SKLAD_Karty " & _
                                              "           LEFT JOIN" & _
                                              "            SKLAD_Karty_Pozice ON SKLAD_Karty_Pozice.ID_SkladKarta=SKLAD_Karty.ID" & _
                                              " WHERE      SKLAD_Karty_Pozice.ID is not null) DTBL", Database.Connection)
            DataReader = SQLcmd.ExecuteReader
            Dim Canceled As Boolean = False
            Try
            ' Each pass reports progress with the total and the zero-based row number, then
            ' rebuilds one card. Canceled is checked only after that card is written, so a cancel
            ' takes effect before the next row.
            Do While DataReader.Read() = True
                MainForm.GetNew.RaiseProgress(
                    pocetKaret,
                    cisloRadku,
                    "Aktualizace skladových pozic", Canceled, True)
                ' Feeds the position text into the ID-based setter, which passes it through
                ' CorrectSQLString with limit 50.
                UmisteniZjednodusene(DataReader("ID")) = ZakladniPoziceDoZjednodusenePozice(DataReader("ID"))
                If Canceled = True Then Exit Do
                cisloRadku += 1
            Loop
            Finally
                ' The Finally closes the reader and command even if a rebuild throws; the
                ' argument-less RaiseProgress after it runs only when the loop ended normally or
                ' by cancel.
                Close(DataReader, SQLcmd)
            End Try
            MainForm.GetNew.RaiseProgress()
        End Sub

        ''' <summary>
        ''' Looks up the card for the product in the current sklad taken from mdCurrent. Val gives 0
        ''' when no card exists, and that 0 is turned into -1, so -1 is the only not-found value
        ''' here.
        ''' </summary>
        Public Shared Function GetID(ByVal IDProdukt As Integer) As Integer
            Dim SQLcmd As New SqlClient.SqlCommand("SELECT ID from SKLAD_Karty with (nolock) " & _
                                                   "WHERE  ID_Produkt=" & IDProdukt & " AND " & _
                                                   "       ID_Sklad=" & mdCurrent.IDSklad, Connection)
            GetID = Val(SQLcmd.ExecuteScalar & "")

            Close(SQLcmd)
            If GetID = 0 Then
                Return -1
            Else
                Return GetID
            End If

        End Function


        ''' <summary>
        ''' Returns the existing card ID for the pair. When none exists, it either creates one with
        ''' the configured default minimum and maximum, zero receipt and issue quantities and both
        ''' flags cleared, or returns -1. Errors also return -1.
        ''' </summary>
        Public Shared Function GetID(ByVal IDProdukt As Integer, ByVal IDSklad As Integer, Optional ByVal CreateIfNoExist As Boolean = False) As Integer
            Dim SQLoReader As SqlClient.SqlDataReader = Nothing
            Dim SQLcmd As New SqlClient.SqlCommand
            SQLcmd.Connection = Connection
            Try

                SQLcmd.CommandText = "SELECT ID from SKLAD_Karty with (nolock) " & _
                                                    "WHERE  ID_Produkt=" & IDProdukt & " AND " & _
                                                    "       ID_Sklad=" & IDSklad
                SQLoReader = SQLcmd.ExecuteReader
                ' On the found path, Exit Function still runs the Finally, which closes the
                ' reader. Otherwise the reader is closed here so the same command object can run
                ' the UPDATE.
                If SQLoReader.Read = True Then
                    GetID = Val(SQLoReader("ID") & "")
                    Exit Function
                Else
                    SQLoReader.Close()
                End If

                If CreateIfNoExist = True Then
                    ' As in AddPozice, the new values are written into the row carrying the ID
                    ' from NewID, and that ID is returned after the UPDATE.
                    Dim ID As Integer = NewID("SKLAD_Karty")

                    SQLcmd.CommandText = "UPDATE     SKLAD_Karty " & _
                    "SET        ID_Sklad=" & IDSklad & " ," & _
                    "            ID_Produkt=" & IDProdukt & " ," & _
                    "            Minimum_MJ=" & cSQLnum(SettingForSkladProdukty.SkladovaKartaMinimum) & " ," & _
                    "            Maximum_MJ=" & cSQLnum(SettingForSkladProdukty.SkladovaKartaMaximum) & " ," & _
                    "            MJ_Prijem=0 ," & _
                    "            MJ_Vydej=0 ," & _
                    "            Is_Archived=0 ," & _
                    "            Is_Deleted=0" & _
                    " WHERE      ID=" & ID

                    SQLcmd.ExecuteNonQuery()

                    GetID = ID
                Else
                    GetID = -1
                End If
                Exit Function
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                    UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

                End If
                Return -1
            Finally
                Close(SQLoReader, SQLcmd)
            End Try
        End Function

        ''' <summary>
        ''' Reads MJ_FIFO of the card as its stock quantity; a failure is reported and gives 0.
        ''' </summary>
        Public Shared ReadOnly Property MJSkladem(ByVal ID As Integer) As Double
            Get
                Dim SQLcmd As New SqlClient.SqlCommand
                Try
                    SQLcmd.Connection = Connection

                    SQLcmd.CommandText = "SELECT MJ_FIFO FROM SKLAD_Karty with (nolock) WHERE ID=" & ID

                    MJSkladem = cSysnum(SQLcmd.ExecuteScalar & "")
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

                    End If
                    MJSkladem = 0
                Finally
                    Close(SQLcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Sums MJ_FIFO of the same product's cards in every other sklad, counting nulls as 0. For
        ''' example, cards of one product in sklads 1, 2 and 3 holding 10, 4 and 6 give 10 for the
        ''' card in sklad 1. The sklad and product come from two extra lookups first.
        ''' </summary>
        Public Shared ReadOnly Property MJSklademOstatniSklady(ByVal ID As Integer) As Double
            Get
                Dim SQLcmd As New SqlClient.SqlCommand
                Try
                    Dim skladID As Integer = IDSklad(ID)
                    Dim produktID As Integer = IDProdukt(ID)
                    SQLcmd.Connection = Connection

                    SQLcmd.CommandText = "SELECT sum(isnull(MJ_FIFO,0.0)) as MJ_FIFO FROM SKLAD_Karty with (nolock) WHERE ID_Sklad<>" & skladID & " AND ID_Produkt=" & produktID

                    MJSklademOstatniSklady = cSysnum(SQLcmd.ExecuteScalar & "")
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    MJSklademOstatniSklady = 0
                Finally
                    Close(SQLcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Open ordered quantity for the card's product across all sklads, not just the card's own.
        ''' For Odberatele, each line contributes Mnozstvi minus Mnozstvi_Dodano minus
        ''' Mnozstvi_Zruseno, e.g. 10-3-2=5, and lines at or below 0 are excluded. Other order types
        ''' give 0. There is no Try, so query failures propagate.
        ''' </summary>
        Public Shared ReadOnly Property MJObjednano(ByVal ID As Integer, ByVal Typ As TypObjednavky) As Double
            Get
                Dim SQLcmd As SqlClient.SqlCommand
                Dim produktID As Integer = IDProdukt(ID)
                Select Case Typ
                    Case TypObjednavky.Odberatele
                        SQLcmd = New SqlClient.SqlCommand("SELECT SUM(isnull(Mnozstvi,0.0) - isnull(Mnozstvi_Dodano,0.0) - isnull(Mnozstvi_Zruseno,0.0)) as MJ FROM (SELECT OBJEDNAVKY_Polozky.* FROM OBJEDNAVKY_Polozky with (nolock) JOIN OBJEDNAVKY with (nolock) ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID WHERE OBJEDNAVKY_Polozky.ID_Produkt=" & produktID & " AND OBJEDNAVKY.ID_Typ=" & CInt(TypObjednavky.Odberatele) & " AND (isnull(Mnozstvi,0.0) - isnull(Mnozstvi_Dodano,0.0) - isnull(Mnozstvi_Zruseno,0.0)) > 0.0 ) OBJEDNAVKY_Polozky ", Connection)
                        MJObjednano = cSysnum(SQLcmd.ExecuteScalar & "")
                        Close(SQLcmd)
                    Case TypObjednavky.uDodavatele
                        ' For uDodavatele, the open part is Mnozstvi minus Mnozstvi_Odecet,
                        ' counted only on lines with Je_Odeslano=1 and Je_Vyrizeno null or 0. For
                        ' example, 8 ordered and 3 deducted give 5.
                        SQLcmd = New SqlClient.SqlCommand("SELECT SUM(isnull(Mnozstvi,0.0) - isnull(Mnozstvi_Odecet,0.0)) as MJ FROM (SELECT OBJEDNAVKY_Polozky.* FROM OBJEDNAVKY_Polozky with (nolock) JOIN OBJEDNAVKY with (nolock) ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID WHERE OBJEDNAVKY_Polozky.ID_Produkt=" & produktID & " AND OBJEDNAVKY.ID_Typ=" & CInt(TypObjednavky.uDodavatele) & " AND (isnull(Mnozstvi,0.0) - isnull(Mnozstvi_Odecet,0.0)) > 0.0 AND isnull(Je_Vyrizeno,0)=0 AND isnull(Je_Odeslano,0)=1) OBJEDNAVKY_Polozky ", Connection)
                        MJObjednano = cSysnum(SQLcmd.ExecuteScalar & "")
                        Close(SQLcmd)
                    Case Else
                        Return 0
                End Select
            End Get
        End Property

        ''' <summary>
        ''' A null MJ_Rezervace is turned into 0.0 in SQL; a failure is reported and gives 0.
        ''' </summary>
        Public Shared ReadOnly Property MJRezervace(ByVal IDSkladKarta As Integer) As Double
            Get
                Try

                    Dim SQLcmd As New SqlClient.SqlCommand("SELECT         isnull(MJ_Rezervace,0.0) as MJ_Rezervace " & _
                                                           "FROM           SKLAD_Karty with (nolock) " & _
                                                           "WHERE         ID=" & IDSkladKarta & "                 ", Connection)
                    MJRezervace = cSysnum(SQLcmd.ExecuteScalar & "")
                    Close(SQLcmd)


                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Sums Mnozstvi_Expedovat over open Odberatele order lines of the product, in two parts
        ''' added together: first the orders of the current stredisko, then the orders of strediska
        ''' that PROVOZOVNY_PripojeneStrediska links to it. The result variable starts at 0, so +=
        ''' accumulates both parts. For example, 4 from the own stredisko and 3 from a linked one
        ''' give 7. A failure in either query resets the total to 0.
        ''' </summary>
        Public Shared ReadOnly Property MJExpedice(ByVal IDProdukt As Integer) As Double
            Get

                Dim SQLcmd As SqlClient.SqlCommand

                Try

                    SQLcmd = New SqlClient.SqlCommand("SELECT          SUM(isnull(Mnozstvi_Expedovat,0)) as Mnozstvi " & _
                        "FROM (SELECT       Mnozstvi,Mnozstvi_Dodano,Mnozstvi_Zruseno,Mnozstvi_Expedovat " & _
                        "FROM         OBJEDNAVKY_Polozky with(nolock) " & _
                            "             JOIN OBJEDNAVKY with(nolock) ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID " & _
                        "WHERE        (isnull(Mnozstvi,0) - isnull(Mnozstvi_Dodano,0) - isnull(Mnozstvi_Zruseno,0)) > 0 AND " & _
                        "             OBJEDNAVKY_Polozky.ID_Produkt=" & IDProdukt & " AND " & _
                        "             OBJEDNAVKY.ID_Typ=" & CInt(TypObjednavky.Odberatele) & " " & _
                        "            AND OBJEDNAVKY.ID_Stredisko=" & mdCurrent.IDStredisko & " ) DTBL ", Connection)

                    MJExpedice += cSysnum(SQLcmd.ExecuteScalar & "")
                    Close(SQLcmd)

                    ' The LEFT JOIN is filtered on PROVOZOVNY_PripojeneStrediska.ID_Stredisko, so
                    ' orders without a link row drop out. This part counts only orders whose
                    ' stredisko is registered as attached to the current one.
                    SQLcmd = New SqlClient.SqlCommand("SELECT         SUM(isnull(Mnozstvi_Expedovat,0)) as Mnozstvi " & _
                    "FROM (SELECT       Mnozstvi,Mnozstvi_Dodano,Mnozstvi_Zruseno,Mnozstvi_Expedovat " & _
                    "FROM         OBJEDNAVKY_Polozky with(nolock) " & _
                        "             JOIN OBJEDNAVKY with(nolock) ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID " & _
                        "             LEFT JOIN PROVOZOVNY_PripojeneStrediska with (nolock) ON OBJEDNAVKY.ID_Stredisko=PROVOZOVNY_PripojeneStrediska.ID_Stredisko_Pripojene " & _
                        "WHERE        (isnull(Mnozstvi,0) - isnull(Mnozstvi_Dodano,0) - isnull(Mnozstvi_Zruseno,0)) > 0 AND " & _
                        "             OBJEDNAVKY_Polozky.ID_Produkt=" & IDProdukt & " AND " & _
                        "             OBJEDNAVKY.ID_Typ=" & CInt(TypObjednavky.Odberatele) & " " & _
                        "            AND PROVOZOVNY_PripojeneStrediska.ID_Stredisko=" & mdCurrent.IDStredisko & " ) DTBL ", Connection)

                    MJExpedice += cSysnum(SQLcmd.ExecuteScalar & "")
                    Close(SQLcmd)
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    MJExpedice = 0
                End Try

            End Get
        End Property

        ''' <summary>
        ''' Builds the balance for one card. MJDispozice is stock minus reservations, e.g. 12 on
        ''' stock and 5 reserved give 7. MJExpedice is taken per product for the current stredisko,
        ''' not per card.
        ''' </summary>
        Public Shared ReadOnly Property MJZustatek(ByVal ID As Integer) As ZustatekSkladoveKarty
            Get
                Dim produktID As Integer = IDProdukt(ID)
                MJZustatek.MJSkladem = MJSkladem(ID)
                MJZustatek.MJRezervace = MJRezervace(ID)
                MJZustatek.MJDispozice = MJZustatek.MJSkladem - MJZustatek.MJRezervace
                MJZustatek.MJExpedice = MJExpedice(produktID)
            End Get
        End Property

        ''' <summary>
        ''' Resolves the card through GetID without creating it; when the lookup returns 0 or less,
        ''' every field is set to 0.
        ''' </summary>
        Public Shared ReadOnly Property MJZustatek(ByVal IDProdukt As Integer, ByVal IDSklad As Integer) As ZustatekSkladoveKarty
            Get
                Dim ID As Integer = GetID(IDProdukt, IDSklad)
                If ID > 0 Then
                    MJZustatek.MJSkladem = MJSkladem(ID)
                    MJZustatek.MJRezervace = MJRezervace(ID)
                    MJZustatek.MJDispozice = MJZustatek.MJSkladem - MJZustatek.MJRezervace
                    MJZustatek.MJExpedice = MJExpedice(IDProdukt)
                Else
                    MJZustatek.MJSkladem = 0
                    MJZustatek.MJRezervace = 0
                    MJZustatek.MJDispozice = 0
                    MJZustatek.MJExpedice = 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Takes the Cena_MJ_Nakupni of the newest DOKLADY_Polozky row (highest ID) for the card
        ''' that either received quantity or issued a negative quantity; a failure gives 0.
        ''' </summary>
        Public Shared ReadOnly Property Cena_PosledniNakupni(ByVal IDSkladKarta As Integer) As Double
            Get
                Try

                    Dim SQLcmd As New SqlClient.SqlCommand("SELECT TOP 1 Cena_MJ_Nakupni FROM DOKLADY_Polozky WHERE ID_SkladKarta=" & _
                                                           IDSkladKarta & " " & _
                                                           "AND (isnull(Mnozstvi_Prijem,0) > 0 OR isnull(Mnozstvi_Vydej,0) < 0) " & _
                                                           "order by ID Desc ", Connection)
                    Cena_PosledniNakupni = cSysnum(SQLcmd.ExecuteScalar & "")
                    Close(SQLcmd)

                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Average value per unit, FIFO_Hodnota divided by MJ_FIFO, e.g. 250 over 10 gives 25. A
        ''' zero quantity yields 0.0 in SQL instead of a division error.
        ''' </summary>
        Public Shared ReadOnly Property Cena_Skladova(ByVal IDSkladKarta As Integer) As Double
            Get
                Try

                    Dim SQLcmd As New SqlClient.SqlCommand("SELECT CASE WHEN MJ_FIFO=0.0 THEN 0.0 ELSE FIFO_Hodnota / MJ_FIFO END as CenaPrumer" & _
                                                           " FROM SKLAD_Karty with (nolock) WHERE ID=" & IDSkladKarta, Connection)
                    Cena_Skladova = cSysnum(SQLcmd.ExecuteScalar & "")
                    Close(SQLcmd)

                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = InterfaceTypes.Events Then
                        UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return 0
                End Try
            End Get
        End Property


    End Class
End Namespace
