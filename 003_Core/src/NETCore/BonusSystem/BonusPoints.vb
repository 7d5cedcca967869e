' Keeps a partner's bonus-point ledger in two tables: points earned per issued document in
' SYSTEM_Kontakty_BonusPoints and points spent in SYSTEM_Kontakty_BonusPointsUsing. RecountPoints
' rebuilds a document's earned row from its line items. RemovePoints clears that row.
' AddUsedPoints replaces the spend row of a document item. AvailablePoints and BonusPointsList
' read the balance as earned minus spent, and the list also groups earned rows by month and lists
' each spend. Every member runs its SQL on the shared Database.Connection and closes each command
' before the next. Errors are caught, and getters return a zero or empty fallback.
Imports System
Imports System.data
Imports System.data.SqlClient
Imports Core.CurrentConnection, Core.Database

Namespace NETCore.BonusSystem
    Public Class BonusPoints
        ''' <summary>
        ''' One query subtracts the partner's summed spends from the summed earnings. isnull turns a
        ''' sum over no rows into 0.0, so a partner with no rows yields 0. Example: earned rows
        ''' 120.5 and 30 with one spend of 50 give 100.5. Nothing clamps the result, so it goes
        ''' negative when spends exceed earnings.
        ''' </summary>
        Public Shared ReadOnly Property AvailablePoints(ByVal IDPartner As Integer) As Double
            Get
                Try
                    Dim myCmd As New SqlCommand("SELECT isnull((SELECT SUM(Points) FROM SYSTEM_Kontakty_BonusPoints with (nolock) where ID_Partner = " & CStr(IDPartner) & "),0.0) - isnull((SELECT SUM(Points) FROM SYSTEM_Kontakty_BonusPointsUsing with (nolock) where ID_Partner = " & CStr(IDPartner) & "),0.0) as Points ", Database.Connection)
                    ' Appending "" turns a DBNull or Nothing scalar into a string before cSysnum
                    ' converts it.
                    AvailablePoints = cSysnum(CStr(myCmd.ExecuteScalar & ""))
                    Database.Close(myCmd)
                Catch ex As Exception
                    ' Errors go to the event feed under Events and to a message box otherwise;
                    ' every member repeats this and none rethrows.
                    If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    ' On failure the balance reads as 0.0, so callers cannot tell an error from an
                    ' empty account.
                    AvailablePoints = 0.0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Does nothing while the bonus program setting is off. A document not flagged by
        ''' BonusPointsEnabled loses its earned row. Otherwise every type-1 item is scored and the
        ''' document's row is replaced by a single row holding the total, with partner from
        ''' IDOdberatel and date from DUZP.
        ''' </summary>
        Public Shared Sub RecountPoints(ByVal IDDocument As Integer)
            Try
                If Setting.SettingForBonusovyProgram.PouzivatBonusovyProgram = True Then
                    ' The default values are divisors of the line price: a value of 100 and a line
                    ' total of 250 give 2.5 points.
                    Dim DefaultIntervalFakturyVydane As Double = Setting.SettingForBonusovyProgram.HodnotaBoduProFaktury
                    Dim DefaultIntervalDobropisyVydane As Double = Setting.SettingForBonusovyProgram.HodnotaBoduProDobropis
                    Dim myCmd As SqlCommand
                    Dim mySql As String
                    Dim myReader As SqlDataReader

                    If NETCore.Doklady.Vydane.Doklad.BonusPointsEnabled(IDDocument) = False Then
                        RemovePoints(IDDocument)
                    Else
                        Dim Body As Double = 0.0
                        ' The LEFT JOINs keep items with no product or supplier match. Their flag
                        ' columns come back null, Val of "" is 0, and such items fall through to
                        ' the default rule. Only rows with ID_Typ 1 are scored.
                        mySql = "SELECT     ID_Produkt,            Mnozstvi_Vydej,            Cena_Celkem_PoSleve,            SKLAD_Produkty.BonusSystem_Individual as BonusSystem_Individual_Produkt,            SKLAD_Produkty.BonusSystem_HodnotaFaktura as BonusSystem_HodnotaFaktura_Produkt ,            SKLAD_Produkty.BonusSystem_HodnotaDobropis as BonusSystem_HodnotaDobropis_Produkt ,            Dodavatele.BonusSystem_Individual as BonusSystem_Individual_Dodavatel,            Dodavatele.BonusSystem_HodnotaFaktura as BonusSystem_HodnotaFaktura_Dodavatel,            Dodavatele.BonusSystem_HodnotaDobropis as BonusSystem_HodnotaDobropis_Dodavatel             FROM       DOKLADY_Polozky with (nolock)            LEFT JOIN            SKLAD_Produkty with (nolock) ON DOKLADY_Polozky.ID_Produkt=SKLAD_Produkty.ID            LEFT JOIN              SYSTEM_Kontakty Dodavatele with (nolock) ON Dodavatele.ID=SKLAD_Produkty.ID_Dodavatel  WHERE      DOKLADY_Polozky.ID_Doklad=" & CStr(IDDocument) & " AND DOKLADY_Polozky.ID_Typ=" & 1 & " "
                        myCmd = New SqlCommand(mySql, Database.Connection)
                        myReader = myCmd.ExecuteReader
                        ' Each item takes the first matching rule: product flag 1, then supplier
                        ' flag 1 with a positive invoice value, then the defaults. A positive
                        ' Mnozstvi_Vydej adds points; zero or negative quantity subtracts, as a
                        ' credit note.
                        Do While myReader.Read = True
                            ' The product rule is per piece and ignores price. With an invoice
                            ' value of 2 and quantity 3, it adds 6. With a credit value of 2 and
                            ' quantity -3, it subtracts 6.
                            If Val(myReader.Item("BonusSystem_Individual_Produkt") & "") = 1 Then
                                'ma byt pouzito klasicke nastaveni na produktu
                                If cSysnum(myReader.Item("Mnozstvi_Vydej") & "") > 0.0 Then
                                    Body = Body + Math.Abs(cSysnum(myReader.Item("BonusSystem_HodnotaFaktura_Produkt") & "")) * Math.Abs(cSysnum(myReader.Item("Mnozstvi_Vydej") & ""))
                                Else
                                    Body = Body - Math.Abs(cSysnum(myReader.Item("BonusSystem_HodnotaDobropis_Produkt") & "")) * Math.Abs(cSysnum(myReader.Item("Mnozstvi_Vydej") & ""))
                                End If
                            Else
                                ' Math.Abs keeps a negative stored value from flipping the sign.
                                ' Because the supplier rule needs this value above zero, a flagged
                                ' supplier with no invoice value falls back to the defaults.
                                Dim HodnotaBoduDodavatel As Double = Math.Abs(cSysnum(myReader.Item("BonusSystem_HodnotaFaktura_Dodavatel") & ""))
                                If Val(myReader.Item("BonusSystem_Individual_Dodavatel") & "") = 1 And HodnotaBoduDodavatel > 0.0 Then
                                    'mam pouzit System od dodavatele
                                    If cSysnum(myReader.Item("Mnozstvi_Vydej") & "") > 0.0 Then
                                        ' Supplier rule: the discounted line total over the
                                        ' supplier value; 1500 over 100 adds 15.
                                        Body = Body + Math.Abs(cSysnum(myReader.Item("Cena_Celkem_PoSleve") & "")) / HodnotaBoduDodavatel
                                    Else
                                        Dim HodnotaDobropisDodavatel As Double = Math.Abs(cSysnum(myReader.Item("BonusSystem_HodnotaDobropis_Dodavatel") & ""))
                                        ' A missing or zero credit value falls back to the invoice
                                        ' value, which is already known to be positive, so the
                                        ' divisor here is never zero.
                                        If HodnotaDobropisDodavatel <= 0.0 Then HodnotaDobropisDodavatel = HodnotaBoduDodavatel
                                        Body = Body - Math.Abs(cSysnum(myReader.Item("Cena_Celkem_PoSleve") & "")) / HodnotaDobropisDodavatel
                                    End If
                                Else
                                    'pouziju standartni hodnotu bodu
                                    If cSysnum(myReader.Item("Mnozstvi_Vydej") & "") > 0.0 Then
                                        ' A credit line with total -250 and a default credit value
                                        ' of 100 goes to the Else branch and subtracts 2.5,
                                        ' because Abs strips the price sign.
                                        Body = Body + Math.Abs(cSysnum(myReader.Item("Cena_Celkem_PoSleve") & "")) / DefaultIntervalFakturyVydane
                                    Else
                                        Body = Body - Math.Abs(cSysnum(myReader.Item("Cena_Celkem_PoSleve") & "")) / DefaultIntervalDobropisyVydane
                                    End If
                                End If
                            End If
                        Loop
                        ' The reader is closed before the DELETE because the next commands reuse
                        ' the same connection, which cannot run another command while a reader is
                        ' open on it.
                        Database.Close(myReader, myCmd)

                        'smazu stare body
                        myCmd = New SqlCommand("DELETE   SYSTEM_Kontakty_BonusPoints WHERE ID_Document=" & CStr(IDDocument), Database.Connection)
                        ' Deleting before inserting keeps one earned row per document, so repeated
                        ' recounts replace the total rather than add to it.
                        myCmd.ExecuteNonQuery()
                        Database.Close(myCmd)

                        'pridam nove
                        mySql = "INSERT INTO    SYSTEM_Kontakty_BonusPoints                (               ID_Partner,                ID_Document,                Date,                Points                ) SELECT         " & CStr(Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDDocument)) & ",                " & CStr(IDDocument) & ",                " & cSQLDat(Core.NETCore.Doklady.Vydane.Doklad.DUZP(IDDocument)) & ",                " & cSQLnum(Body) & "                "
                        myCmd = New SqlCommand(mySql, Database.Connection)
                        myCmd.ExecuteNonQuery()
                        Database.Close(myCmd)
                    End If
                End If
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Deletes every earned row of the document. The Finally clause closes the command whether
        ''' or not the delete fails.
        ''' </summary>
        Public Shared Sub RemovePoints(ByVal IDDocument As Integer)
            Dim myCmd As New SqlCommand("DELETE  SYSTEM_Kontakty_BonusPoints WHERE ID_Document=" & CStr(IDDocument) & " ", Database.Connection)
            Try
                myCmd.ExecuteNonQuery()
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(myCmd)
            End Try
        End Sub

        ''' <summary>
        ''' Builds the partner's view in four reads: the totals, then opening-balance rows
        ''' (ID_Document -2), then monthly sums of document rows (ID_Document &gt; 0), then spends,
        ''' newest first. Earned rows with any other ID_Document count in the totals but appear in
        ''' neither list.
        ''' </summary>
        Public Shared ReadOnly Property BonusPointsList(ByVal IDPartner As Integer) As InterfaceDefinition.RALMETECBonusSystem.BonusPoints
            Get
                Try
                    ' Preset so that an empty reader still returns an object with zero totals.
                    BonusPointsList = New InterfaceDefinition.RALMETECBonusSystem.BonusPoints(0.0, 0.0)
                    Dim myCmd As New SqlCommand("SELECT isnull((SELECT SUM(Points) FROM SYSTEM_Kontakty_BonusPoints with (nolock) where ID_Partner = " & CStr(IDPartner) & "),0.0) as Points, isnull((SELECT SUM(Points) FROM SYSTEM_Kontakty_BonusPointsUsing with (nolock) where ID_Partner = " & CStr(IDPartner) & "),0.0) as PointsUsed ", Database.Connection)
                    Dim myReader As SqlDataReader = myCmd.ExecuteReader
                    If myReader.Read = True Then
                        ' The constructor takes the spent sum first and the earned sum second.
                        BonusPointsList = New InterfaceDefinition.RALMETECBonusSystem.BonusPoints(cSysnum(myReader.Item("PointsUsed") & ""), cSysnum(myReader.Item("Points") & ""))
                    End If
                    Database.Close(myReader, myCmd)

                    Dim mySql As String

                    'pocatecni stav
                    mySql = "SELECT     Date , Points as Points FROM      (SELECT Date ,  Points FROM SYSTEM_Kontakty_BonusPoints with (nolock) WHERE ID_Partner=" & CStr(IDPartner) & " and ID_Document=-2) BonusPoints  "
                    myCmd = New SqlCommand(mySql, Database.Connection)
                    myReader = myCmd.ExecuteReader
                    Do While myReader.Read = True
                        ' The fourth argument is 31 December of the year after the row's date. A
                        ' row dated in year N gets 31 December of N+1; the last argument is True
                        ' only for these opening rows.
                        Dim T As New InterfaceDefinition.RALMETECBonusSystem.BonusPoint(-2, cSysnum(myReader.Item("Points") & ""), "Počáteční stav (k: " & Format(myReader.Item("Date"), "dd.MM.yyyy") & ")", DateSerial(CDate(myReader.Item("Date")).Year + 1, 12, 31), True)
                        BonusPointsList.ListPoints.Add(T)
                    Loop
                    Database.Close(myReader, myCmd)

                    'jednotliva obdobi
                    mySql = "SELECT     Rok, Mesic , Sum(Points) as Points FROM      (SELECT Year(Date) as Rok , Month(Date) as Mesic,  Points FROM SYSTEM_Kontakty_BonusPoints with (nolock) WHERE ID_Partner=" & CStr(IDPartner) & " and ID_Document>0) BonusPoints GROUP BY   Rok, Mesic ORDER BY   Rok, Mesic Desc "
                    myCmd = New SqlCommand(mySql, Database.Connection)
                    myReader = myCmd.ExecuteReader
                    Do While myReader.Read = True
                        ' The entry ID joins the year with the month padded to two digits: month 3
                        ' of year Y becomes the integer Y03. The label uses the same year.month
                        ' text, and the fourth argument is 31 December of the following year.
                        Dim T As New InterfaceDefinition.RALMETECBonusSystem.BonusPoint(CInt(Val(myReader.Item("Rok") & Format$(Val(myReader.Item("Mesic")), "#00") & "")), cSysnum(myReader.Item("Points") & ""), CStr("Za období " & myReader.Item("Rok") & "." & Format$(Val(myReader.Item("Mesic")), "#00")), DateSerial(CInt(myReader.Item("Rok") + 1), 12, 31), False)
                        BonusPointsList.ListPoints.Add(T)
                    Loop
                    Database.Close(myReader, myCmd)

                    'pohyby
                    mySql = "SELECT SYSTEM_Kontakty_BonusPointsUsing.* ,        DOKLADY.Cislo_Dokladu as DocumentNumber ,        v_UZIVATELE_Jmeno.Uzivatel as UserName FROM   SYSTEM_Kontakty_BonusPointsUsing with (nolock)        LEFT JOIN        DOKLADY ON DOKLADY.ID=SYSTEM_Kontakty_BonusPointsUsing.ID_Document        LEFT JOIN        v_UZIVATELE_Jmeno ON SYSTEM_Kontakty_BonusPointsUsing.UserID=v_UZIVATELE_Jmeno.ID WHERE  SYSTEM_Kontakty_BonusPointsUsing.ID_Partner=" & CStr(IDPartner) & " ORDER BY SYSTEM_Kontakty_BonusPointsUsing.Date Desc "
                    myCmd = New SqlCommand(mySql, Database.Connection)
                    myReader = myCmd.ExecuteReader
                    Do While myReader.Read = True
                        ' UserName and DocumentNumber come from LEFT JOINs and are trimmed, so
                        ' they are empty when nothing matches. A null ID_Document becomes 0
                        ' through Val.
                        Dim T As New InterfaceDefinition.RALMETECBonusSystem.BonusMovement(CInt(myReader.Item("ID")), CDate(myReader.Item("Date")), CStr(myReader.Item("InfoText")), cSysnum(myReader.Item("Points") & ""), Trim(myReader.Item("UserName") & ""), CInt(Val(myReader.Item("ID_Document") & "")), Trim(myReader.Item("DocumentNumber") & ""))
                        BonusPointsList.ListMovements.Add(T)
                    Loop
                    Database.Close(myReader, myCmd)
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    ' Any error discards the partly filled lists and returns a fresh empty object.
                    BonusPointsList = New InterfaceDefinition.RALMETECBonusSystem.BonusPoints(0.0, 0.0)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Removing the item's earlier spend first makes a repeat call for the same IDDocumentItem
        ''' replace the spend rather than add another. Partner and date are taken from the document,
        ''' and Points is stored as given; AvailablePoints subtracts it.
        ''' </summary>
        Public Shared Sub AddUsedPoints(ByVal IDDocument As Integer, ByVal IDDocumentItem As Integer, ByVal Points As Double, ByVal InfoText As String)
            Try
                RemoveUsedPointsByDocumentItemID(IDDocumentItem)
                Dim mySql As String = "INSERT INTO    SYSTEM_Kontakty_BonusPointsUsing                (               ID_Document,                ID_DocumentItem ,                ID_Partner ,                Date,                Points,                InfoText) SELECT         " & CStr(IDDocument) & ",                " & CStr(IDDocumentItem) & ",                " & CStr(Core.NETCore.Doklady.Vydane.Doklad.IDOdberatel(IDDocument)) & ",                " & cSQLDat(Core.NETCore.Doklady.Vydane.Doklad.DUZP(IDDocument)) & ",                " & cSQLnum(Points) & ",                '" & CorrectSQLString(InfoText, 150) & "'                               "
                Dim mysqlcmd As New SqlCommand(mySql, Database.Connection)
                mysqlcmd.ExecuteNonQuery()
                Database.Close(mysqlcmd)
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Deletes every spend row of the item. AddUsedPoints relies on this before inserting.
        ''' </summary>
        Public Shared Sub RemoveUsedPointsByDocumentItemID(ByVal IDDocumentItem As Integer)
            Try
                Dim mysqlcmd As New SqlCommand("DELETE         SYSTEM_Kontakty_BonusPointsUsing WHERE          ID_DocumentItem = " & CStr(IDDocumentItem), Database.Connection)
                mysqlcmd.ExecuteNonQuery()
                Database.Close(mysqlcmd)
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Removes one spend row by its own ID, whatever document it belongs to.
        ''' </summary>
        Public Shared Sub RemoveUsedPointsByID(ByVal ID As Integer)
            Try
                Dim mysqlcmd As New SqlCommand("DELETE         SYSTEM_Kontakty_BonusPointsUsing WHERE          ID = " & CStr(ID), Database.Connection)
                mysqlcmd.ExecuteNonQuery()
                Database.Close(mysqlcmd)
            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' True only when the row's ID_Document is above zero. A missing row gives Nothing, which
        ''' becomes "" and Val 0, so the result is False, as it is for a row stored with document 0.
        ''' </summary>
        Public Shared ReadOnly Property HasDocumentConnection(ByVal IDUsedPoints As Integer) As Boolean
            Get
                Try
                    Dim MyCmd As New SqlCommand("SELECT ID_Document FROM SYSTEM_Kontakty_BonusPointsUsing with (nolock) where ID = " & CStr(IDUsedPoints) & "  ", Database.Connection)
                    HasDocumentConnection = CBool(IIf(Val(MyCmd.ExecuteScalar & "") > 0.0, True, False))
                    Database.Close(MyCmd)
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    HasDocumentConnection = False
                End Try
            End Get
        End Property
        ''' <summary>
        ''' Same lookup as HasDocumentConnection, returning the ID itself: 0 when the row is
        ''' missing, its ID_Document is null or zero, or the query fails.
        ''' </summary>
        Public Shared ReadOnly Property DocumentConnectionID(ByVal IDUsedPoints As Integer) As Integer
            Get
                Try
                    Dim MyCmd As New SqlCommand("SELECT ID_Document FROM SYSTEM_Kontakty_BonusPointsUsing with (nolock) where ID = " & CStr(IDUsedPoints) & "  ", Database.Connection)
                    DocumentConnectionID = CInt(Val(MyCmd.ExecuteScalar & ""))
                    Database.Close(MyCmd)
                Catch ex As Exception
                    If mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    DocumentConnectionID = 0
                End Try
            End Get
        End Property
    End Class

End Namespace
