' Groups open documents of each contact into package rows in DOKLADY_Pohledavky_Baliky and keeps
' those rows' totals and status columns up to date. CreateAutomatic finds each contact with
' qualifying documents and hands it to CreateByPartnerID. CreateByPartnerID calls Create for a new
' package row, links the documents to it through AddItem and then recomputes totals with
' UpdateValue. A document belongs to a package through DOKLADY.ID_Pohledavka, where -1 or null
' means unassigned, and AddItem, AddItems, RemoveItem and Delete all work by rewriting that
' column. The instance members Add and Open forward to a shared object that SetNew must store
' first, and the database methods catch and report their own exceptions instead of rethrowing
' them.
Namespace NETCore.PohledavkyBaliky
    Public Class BalikPohledavek
        Implements IxlezaInterface_BalikPohledavek

        ''' <summary>
        ''' Returns a new, separate instance on each read; the instances carry no state of their
        ''' own, since Add and Open always go through the shared iInterfaceClass.
        ''' </summary>
        Public Shared ReadOnly Property GetInterface() As Core.NETCore.PohledavkyBaliky.BalikPohledavek
            Get
                Return New Core.NETCore.PohledavkyBaliky.BalikPohledavek
            End Get
        End Property

        ''' <summary>
        ''' Stores the object that Add and Open forward to in the shared
        ''' IxlezaInterfaceClass_BalikPohledavek.iInterfaceClass, replacing any earlier object for
        ''' every instance at once, so it has to run before Add or Open is used.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_BalikPohledavek.iInterfaceClass = InterfaceClass
        End Sub

        ''' <summary>
        ''' Passes straight through to Add on the object stored by SetNew and returns its result
        ''' unchanged.
        ''' </summary>
        Public Function Add() As Integer Implements IxlezaInterface_BalikPohledavek.Add
            Return IxlezaInterfaceClass_BalikPohledavek.iInterfaceClass.Add()
        End Function

        ''' <summary>
        ''' Passes ID unchanged to Open on the object stored by SetNew.
        ''' </summary>
        Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_BalikPohledavek.Open
            IxlezaInterfaceClass_BalikPohledavek.iInterfaceClass.Open(ID)
        End Sub

        ''' <summary>
        ''' Creates one new package for each contact that has at least one qualifying document, by
        ''' calling CreateByPartnerID once per contact.
        ''' </summary>
        Public Shared Sub CreateAutomatic(ByVal ShowProgress As Boolean)
            Try
                Dim toleranceCastka As Double = Core.Setting.SettingForDokladyFakturace.PohledavkyToleranceCastka
                ' The setting is negated so it can go straight into dateadd(day, ...): a setting
                ' of 10 gives -10, which keeps only documents whose due date is at least 10 days
                ' before now.
                Dim toleranceSplatnost As Integer = Core.Setting.SettingForDokladyFakturace.PohledavkyToleranceSplatnost * -1

                Dim SQLCommand As SqlClient.SqlCommand
                Dim SQLDataReader1 As SqlClient.SqlDataReader

                ' The inner query applies the document filter, and the outer GROUP BY reduces the
                ' result to one row per ID_Kontakt, so a contact with several documents still gets
                ' a single package. The filter keeps ID_TypDokladu 2 and ID_DruhDokladu 1,
                ' ID_Pohledavka null or -1, Je_Storno null or 0, a due date between four years ago
                ' and the tolerance date, and an open amount above toleranceCastka. The LEFT JOIN
                ' with isnull counts a document with no payments as fully open. For example, an
                ' amount of 1000 with 950 paid and a tolerance of 100 leaves 50, so the document
                ' is excluded.
                SQLCommand = New SqlClient.SqlCommand("SELECT             ID_Kontakt from " & _
                        "            (SELECT             std_Doklady.ID_Kontakt FROM               std_Doklady   " & _
                        "                 INNER JOIN                                                                     			                                                                                                 DOKLADY                    ON std_Doklady.ID=DOKLADY.ID              " & _
                        "      LEFT OUTER JOIN                                                                     			                                                                                                (SELECT ID_Doklad, SUM(Castka) as Castka,SUM(Castka_Cizi) as Castka_Cizi FROM (SELECT * FROM DOKLADY_Uhrady ) DOKLADY_Uhrady GROUP BY ID_Doklad ) DOKLADY_Uhrady                                                                       			                                                                                                ON std_Doklady.ID=Doklady_Uhrady.ID_Doklad" & _
                    " WHERE              std_Doklady.ID_TypDokladu=2 and std_Doklady.ID_DruhDokladu=1      AND    " & _
                    "                isnull(std_Doklady.ID_Pohledavka,-1)= -1                AND               " & _
                    " isnull(std_Doklady.Je_Storno,0)=0                     AND                std_Doklady.Datum_Splatnost<= dateadd(day," & toleranceSplatnost & ",GetDate()) " & _
                        " AND                std_Doklady.Datum_Splatnost>= dateadd(year,-4,GetDate())  " & _
                        " AND                (isnull(DOKLADY.Castka,0) - isnull(DOKLADY_Uhrady.Castka,0))> " & Database.cSQLnum(toleranceCastka) & _
                        "                      )DTBL GROUP BY       ID_Kontakt  " &
                        "           ", Database.Connection)
                SQLDataReader1 = SQLCommand.ExecuteReader

                Try
                    ' Val of the value concatenated with an empty string turns a NULL ID_Kontakt
                    ' into 0, which CreateByPartnerID then ignores through its check for IDs below
                    ' 1.
                    While SQLDataReader1.Read
                        ' ted si udelame jeden balik pro tohoto zakaznika
                        CreateByPartnerID(Val(SQLDataReader1("ID_Kontakt") & ""))
                    End While
                Finally
                    ' The reader stays open while CreateByPartnerID runs for each row and is
                    ' closed here even if reading throws.
                    Database.Close(SQLDataReader1, SQLCommand)
                End Try
            Catch ex As Exception
                ' Errors go to the event log for Events-interface users and to a message box
                ' otherwise. The method then returns normally, so one failure here ends the loop
                ' over the remaining customers.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        Public Shared Sub CreateByPartnerID(ByVal IDPartner As Integer)
            Try
                ' IDs below 1, including the 0 that Val gives for a NULL contact, create no
                ' package.
                If IDPartner < 1 Then
                    Exit Sub
                End If
                ' These are the same tolerances as in CreateAutomatic, read again here so that a
                ' direct call applies the same filter.
                Dim toleranceCastka As Double = Core.Setting.SettingForDokladyFakturace.PohledavkyToleranceCastka
                Dim toleranceSplatnost As Integer = Core.Setting.SettingForDokladyFakturace.PohledavkyToleranceSplatnost * -1
                Dim IDBalik As Integer
                Dim SQLCommand As SqlClient.SqlCommand
                Dim SQLDataReader1 As SqlClient.SqlDataReader

                ' nejprve si zalozime balik sami pro sebe

                IDBalik = Create(IDPartner)

                ' Create has already run before this query, so a partner with no matching
                ' documents still gets a package, and UpdateValue then sets its total and document
                ' count to 0. The filter repeats the one in CreateAutomatic with an added
                ' ID_Kontakt condition, and if the two diverge, CreateAutomatic can open packages
                ' that this query leaves empty.
                SQLCommand = New SqlClient.SqlCommand("SELECT         std_Doklady.ID,                std_Doklady.ID_Kontakt FROM           std_Doklady             " & _
                    "     INNER JOIN                                                                     			                                                                                                DOKLADY                ON std_Doklady.ID=DOKLADY.ID              " & _
                    "      LEFT OUTER JOIN                                                                     			                                                                                                (SELECT ID_Doklad, SUM(Castka) as Castka,SUM(Castka_Cizi) as Castka_Cizi FROM (SELECT * FROM DOKLADY_Uhrady ) DOKLADY_Uhrady GROUP BY ID_Doklad ) DOKLADY_Uhrady                                                                       			                                                                                                ON std_Doklady.ID=Doklady_Uhrady.ID_Doklad" & _
                    " WHERE          std_Doklady.ID_TypDokladu=2 and std_Doklady.ID_DruhDokladu=1 AND                isnull(std_Doklady.ID_Pohledavka,-1)= -1                AND                isnull(std_Doklady.Je_Storno,0)=0                     AND                std_Doklady.Datum_Splatnost<=dateadd(day," & toleranceSplatnost & ",GetDate()) AND                std_Doklady.Datum_Splatnost>=dateadd(year,-4,GetDate())  AND                (isnull(DOKLADY.Castka,0) - isnull(DOKLADY_Uhrady.Castka,0))>" & Database.cSQLnum(toleranceCastka) & " AND                std_Doklady.ID_Kontakt=" & IDPartner, Database.Connection)
                SQLDataReader1 = SQLCommand.ExecuteReader

                Try
                    While SQLDataReader1.Read
                        ' Rows with a NULL or non-positive ID are skipped, because Val of the
                        ' value plus an empty string gives 0 for NULL.
                        If Val(SQLDataReader1("ID") & "") > 0 Then
                            ' Linking rewrites the document's ID_Pohledavka, which also takes it
                            ' out of the unassigned set that both queries select, so a later
                            ' CreateAutomatic run does not pick it again.
                            AddItem(IDBalik, SQLDataReader1("ID"))
                        End If
                    End While
                Finally
                    Database.Close(SQLDataReader1, SQLCommand)
                End Try

                ' Runs after the reader is closed, so Castka_Celkova, PocetDokladu and
                ' Datum_Aktualizace reflect all the documents just linked.
                UpdateValue(IDBalik)
            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Returns the new package ID, or -1 when any step fails after the error has been reported.
        ''' </summary>
        Public Shared Function Create(ByVal IDPartner As Integer) As Integer
            Try
                Dim IDBalik As Integer
                Dim SQLCommand As SqlClient.SqlCommand

                ' Database.NewID supplies the ID for the table, and the UPDATE below fills in the
                ' row with that ID. It sets the current user as both ID_Zavedl and ID_Resitel, the
                ' server's current time as Datum, the session's centre and premises, and the Czech
                ' currency entry as ID_Mena.
                IDBalik = Database.NewID("DOKLADY_Pohledavky_Baliky")
                SQLCommand = New SqlClient.SqlCommand("UPDATE DOKLADY_Pohledavky_Baliky SET    Cislo=@Cislo," & _
                "        ID_Zavedl=" & Core.CurrentConnection.mdCurrent.User.ID & "," & _
                "        ID_Resitel=" & Core.CurrentConnection.mdCurrent.User.ID & "," & _
                "        ID_Partner=" & IDPartner & "," & _
                "        Datum=getdate()," & _
                "        ID_Stredisko=" & Core.CurrentConnection.mdCurrent.IDStredisko & "," & _
                "        ID_Provozovna=" & Core.CurrentConnection.mdCurrent.IDProvozovna & "," & _
                "        ID_Mena=" & Core.NETCore.WorldRegions.Currency.CzechCurrency.ID & " WHERE  ID=" & IDBalik, Database.Connection)
                ' Cislo is the only value passed as a parameter; concatenating an empty string
                ' turns a Nothing result from CislenaRada_Konecna into an empty string.
                SQLCommand.Parameters.AddWithValue("@Cislo", CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.Pohledavka) & "")
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

                Return IDBalik
            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                ' Callers receive -1 as the package ID when creation failed.
                Return -1
            End Try
        End Function
        ''' <summary>
        ''' Runs three statements in one batch: it removes the package row, removes its
        ''' DOKLADY_Pohledavky_Reseni rows, and sets ID_Pohledavka of its documents back to -1 so
        ''' they become eligible for a new package. It returns True when the batch ran and False
        ''' after reporting an error.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            Try
                Dim SQLCommand As SqlClient.SqlCommand

                SQLCommand = New SqlClient.SqlCommand("DELETE     DOKLADY_Pohledavky_Baliky WHERE ID=" & ID & " DELETE     DOKLADY_Pohledavky_Reseni WHERE ID_Pohledavka=" & ID & " UPDATE     DOKLADY SET ID_Pohledavka=-1 WHERE ID_Pohledavka=" & ID & "        ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

                Return True
            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Links one document to a package by overwriting its ID_Pohledavka, which also moves it
        ''' out of any package it was in before. Package totals are not recomputed here, so callers
        ''' run UpdateValue afterwards, as CreateByPartnerID does.
        ''' </summary>
        Public Shared Sub AddItem(ByVal IDBalik As Integer, ByVal IDDoklad As Integer)
            Try
                Dim SQLCommand As SqlClient.SqlCommand

                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY SET ID_Pohledavka=" & IDBalik & "  WHERE ID=" & IDDoklad & "  ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

            End Try
        End Sub

        Public Shared Sub AddItems(ByVal IDBalik As Integer, ByVal Items As Core.Global.SelectedIDs)
            Try
                Dim count As Integer
                Dim SQLCommand As SqlClient.SqlCommand

                ' Each ID gets its own UPDATE. An empty Items list runs none, and an error stops
                ' the loop with the earlier updates already applied.
                For count = 0 To Items.Count - 1
                    SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY SET ID_Pohledavka=" & IDBalik & "  WHERE ID=" & Items(count) & "  ", Database.Connection)
                    SQLCommand.ExecuteNonQuery()
                    Database.Close(SQLCommand)
                Next
            Catch ex As Exception

                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        Public Shared Sub RemoveItem(ByVal IDDoklad As Integer)
            Try
                Dim SQLCommand As SqlClient.SqlCommand
                ' -1 is the value the selection queries treat as unassigned. The former package's
                ' totals stay as they were until UpdateValue is run for it.
                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY SET ID_Pohledavka=-1  WHERE ID=" & IDDoklad & "  ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        Public Shared Sub UpdateState(ByVal ID As Integer)
            Try
                Dim SQLCommand As SqlClient.SqlCommand

                ' Four statements in one batch, each reading this package's
                ' DOKLADY_Pohledavky_Reseni rows newest ID first. ID_PosledniAkce takes ID_Reseni
                ' of the newest row, and ID_PosledniAkce_Provedena takes ID_Reseni of the newest
                ' row with Je_Splneno 1. ID_PosledniReseni takes the row ID, not ID_Reseni, of
                ' that same row, and PocetJednani counts all rows. For example, rows ID 5
                ' (ID_Reseni 3, Je_Splneno 1) and ID 8 (ID_Reseni 4, Je_Splneno 0) give 4, 3, 5
                ' and 2, and with no rows the values are -1, -1, -1 and 0.
                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY_Pohledavky_Baliky SET ID_PosledniAkce= isnull((SELECT TOP 1 ID_Reseni from DOKLADY_Pohledavky_Reseni where ID_Pohledavka=" & ID & " ORDER BY ID Desc),-1) WHERE ID=" & ID & " UPDATE    DOKLADY_Pohledavky_Baliky SET ID_PosledniAkce_Provedena= isnull((SELECT TOP 1 ID_Reseni from DOKLADY_Pohledavky_Reseni where ID_Pohledavka=" & ID & " AND Je_Splneno=1 ORDER BY ID Desc),-1) WHERE ID=" & ID & " UPDATE    DOKLADY_Pohledavky_Baliky SET ID_PosledniReseni= isnull((SELECT TOP 1 ID from DOKLADY_Pohledavky_Reseni where ID_Pohledavka=" & ID & " AND Je_Splneno=1 ORDER BY ID Desc),-1) WHERE ID=" & ID & " UPDATE    DOKLADY_Pohledavky_Baliky SET PocetJednani = isnull((SELECT count(ID) from DOKLADY_Pohledavky_Reseni where ID_Pohledavka=" & ID & "),0) WHERE ID=" & ID & "  ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Recomputes the package's Castka_Celkova, PocetDokladu and Datum_Aktualizace from the
        ''' documents currently linked through ID_Pohledavka.
        ''' </summary>
        Public Shared Sub UpdateValue(ByVal ID As Integer)
            Try
                Dim SQLDataReader1 As SqlClient.SqlDataReader
                Dim SQLCommand As SqlClient.SqlCommand
                Dim Castka As Double = 0

                SQLCommand = New SqlClient.SqlCommand("SELECT ID from DOKLADY where ID_Pohledavka=" & ID, Database.Connection)
                SQLDataReader1 = SQLCommand.ExecuteReader

                Try
                    While SQLDataReader1.Read
                        ' The total comes from UniversalController.Castka for each document rather
                        ' than from a SQL SUM, and with no linked documents it stays 0.
                        Castka += Core.NETCore.Doklady.UniversalController.Castka(SQLDataReader1("ID")).Castka
                    End While
                Finally
                    ' The reader is closed before the UPDATE statements are sent on the same
                    ' Database.Connection.
                    Database.Close(SQLDataReader1, SQLCommand)
                End Try
                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY_Pohledavky_Baliky SET Castka_Celkova= " & Database.cSQLnum(Castka) & " WHERE ID=" & ID & "   ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

                ' The count is read separately in SQL with nolock rather than counted in the loop
                ' above, and it is 0 when no documents are linked.
                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY_Pohledavky_Baliky SET PocetDokladu = isnull((SELECT Count(ID) from DOKLADY with (nolock) where ID_Pohledavka=" & ID & " ),0) WHERE ID=" & ID & "   ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY_Pohledavky_Baliky SET Datum_Aktualizace = GetDate() WHERE ID=" & ID & "   ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub
        ''' <summary>
        ''' Sums Castka_Uhrazeno per document the same way UpdateValue sums Castka, but writes only
        ''' Castka_Uhrazeno. PocetDokladu and Datum_Aktualizace are left unchanged, so run
        ''' UpdateValue as well when those must change.
        ''' </summary>
        Public Shared Sub UpdateValuePayed(ByVal ID As Integer)
            Try
                Dim SQLDataReader1 As SqlClient.SqlDataReader
                Dim SQLCommand As SqlClient.SqlCommand
                Dim Castka As Double = 0

                SQLCommand = New SqlClient.SqlCommand("SELECT ID from DOKLADY where ID_Pohledavka=" & ID, Database.Connection)
                SQLDataReader1 = SQLCommand.ExecuteReader

                Try
                    While SQLDataReader1.Read
                        Castka += Core.NETCore.Doklady.UniversalController.Castka(SQLDataReader1("ID")).Castka_Uhrazeno
                    End While
                Finally
                    Database.Close(SQLDataReader1, SQLCommand)
                End Try

                SQLCommand = New SqlClient.SqlCommand("UPDATE    DOKLADY_Pohledavky_Baliky SET Castka_Uhrazeno= " & Database.cSQLnum(Castka) & " WHERE ID=" & ID & "   ", Database.Connection)
                SQLCommand.ExecuteNonQuery()
                Database.Close(SQLCommand)

            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub

        Public Shared Function GetFreePayments(ByVal IDPartner As Integer) As Double
        End Function
    End Class
End Namespace
