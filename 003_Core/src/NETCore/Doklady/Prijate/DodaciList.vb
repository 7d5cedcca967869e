' Reads and changes DOKLADY documents filtered by ID_TypDokladu=1 and ID_DruhDokladu=15, and their
' item rows in DOKLADY_Polozky, through shared members. Each member builds a command on
' Database.Connection, runs one query and hands the command to Database.Close. DodaciList finds a
' document by number and partner, reads its date, links it to an invoice, lists the ID_Prijemka
' values of its items and deletes it. Delete first checks permission, approval level, stock state
' and locked period in that order, then removes everything in one transaction. Polozka reads or
' writes single item columns by item ID, and most getters map a missing or zero value to -1.
Imports System.Data.SqlClient

Namespace NETCore.Doklady.Prijate

    Public Class DodaciList

        ''' <summary>
        ''' Returns the ID of the first matching row for the partner, or -1 when Number is blank or
        ''' only spaces or nothing matches. Number is compared with LIKE, so % or _ inside it act as
        ''' wildcards: "DL%" would match "DL001".
        ''' </summary>
        Public Shared Function GetIDbyNumber(ByVal Number As String, ByVal IDPartner As Integer) As Integer
            If Trim(Number).Length = 0 Then
                Return -1
            End If

            Dim CMD As New SqlClient.SqlCommand("SELECT ID FROM DOKLADY WHERE Cislo_Dokladu Like @Cislo AND ID_TypDokladu=1 AND ID_DruhDokladu=15 AND ID_Kontakt=" & IDPartner, Database.Connection)
            CMD.Parameters.AddWithValue("@Cislo", Number)
            ' When no row matches, ExecuteScalar returns Nothing, and Nothing & "" gives "". Val
            ' reads that as 0, which the next check turns into -1.
            Dim ID As Integer = Val(CMD.ExecuteScalar & "")
            Database.Close(CMD)

            If ID = 0 Then Return -1
            Return ID
        End Function

        ''' <summary>
        ''' Reads Datum from any DOKLADY row by ID, not only rows of this document kind. NOLOCK lets
        ''' SQL Server return uncommitted data, and CDate throws if Datum is NULL.
        ''' </summary>
        Public Shared ReadOnly Property DatumZavedeni(ByVal ID As Integer) As Date
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT Datum FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)

                DatumZavedeni = CDate(Cmd.ExecuteScalar)
                Database.Close(Cmd)
            End Get
        End Property

        ''' <summary>
        ''' Fills the link row whose ID comes from Database.NewID, then moves every item of the
        ''' delivery note onto the invoice. The two updates run without a transaction, and an
        ''' exception from either one propagates to the caller. Otherwise the result is always True.
        ''' </summary>
        Public Shared Function ConnectToInvoice(IDDodaciList As Integer, IDDoklad As Integer) As Boolean
            Dim Cmd As New SqlCommand("UPDATE     DOKLADY_VAZBY_DodaciListy " & _
                                      "SET        ID_Doklad=" & IDDoklad & _
                                      ",            ID_DodaciList=" & IDDodaciList & _
                                      ",            Datum=GetDate() " & _
                                      ",            Poznamka='' " & _
                                      "WHERE      ID=" & Database.NewID("DOKLADY_VAZBY_DodaciListy"), Database.Connection)
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)

            ' Items are matched by ID_DodaciList, so only the items' ID_Doklad changes and their
            ' link to the delivery note stays.
            Cmd = New SqlCommand("UPDATE DOKLADY_Polozky SET ID_Doklad=" & IDDoklad & " WHERE ID_DodaciList=" & IDDodaciList, Database.Connection)
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)
            Return True
        End Function

        ''' <summary>
        ''' Returns a 1-based VB Collection holding each distinct ID_Prijemka of the note's items
        ''' once, because of GROUP BY. Rows with -1 are skipped, and the collection is empty when
        ''' nothing matches.
        ''' </summary>
        Public Shared Function GetListPrijemky(IDDodaciList As Integer) As Collection
            GetListPrijemky = New Collection

            Dim Cmd As New SqlCommand("SELECT ID_Prijemka FROM DOKLADY_Polozky WHERE ID_DodaciList=" & IDDodaciList & " AND ID_Prijemka<>-1 GROUP BY ID_Prijemka ", Database.Connection)
            Dim r As SqlDataReader = Cmd.ExecuteReader
            While r.Read
                GetListPrijemky.Add(r("ID_Prijemka"))
            End While
            Database.Close(r, Cmd)
        End Function

        Public Shared Function Delete(ID As Integer) As Boolean
            ' Deletes without asking the user for confirmation.
            Return Delete(ID, False)
        End Function

        ''' <summary>
        ''' Returns True only after the commit. Every check that fails leaves through Exit Function
        ''' or Return False, so the result is then False.
        ''' </summary>
        Public Shared Function Delete(ID As Integer, ShowQuestion As Boolean) As Boolean
            If Not Core.Uzivatele.Opravneni.OveritOpravneni(88) Then
                Return False
            End If

            ' Blocks the delete when the document's approval level is higher than the current
            ' user's.
            If Doklad.IDApproving(ID) > CurrentConnection.mdCurrent.User.IDApproving Then
                MsgBox(Translator.LocalizedStringByKey("<LS:2458#>"), MsgBoxStyle.Information)
                Exit Function
            End If

            ' IsDeletable shows its own message before returning False.
            If IsDeletable(ID) = False Then Exit Function

            If ShowQuestion = True Then
                If MsgBox(Translator.LocalizedStringByKey("<LS:2464#>"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Function
            End If

            Dim CMD As SqlClient.SqlCommand

            Dim Spojeni As SqlConnection = Database.Connection()
            ' Every statement runs on Spojeni under T, so an error part way through rolls back all
            ' of the deletes.
            Dim T As SqlTransaction = Spojeni.BeginTransaction

            Try
                ' The Prejimka rows are deleted first because they are found through a join on
                ' DOKLADY_Polozky and would become unreachable once the items are gone. The links
                ' and the serial-number rows (keyed by ID_Doklad_In) follow, and the document row
                ' goes last.
                CMD = New SqlClient.SqlCommand( _
                    "DELETE     DOKLADY_Prejimka " & _
                    "FROM DOKLADY_Prejimka " & _
                    "JOIN  DOKLADY_Polozky ON DOKLADY_Polozky.ID=DOKLADY_Prejimka.ID_Polozka " & _
                    "WHERE DOKLADY_Polozky.ID_DodaciList=" & ID & " " & _
                    "DELETE     DOKLADY_Polozky " & _
                    "WHERE  ID_DodaciList=" & ID & " " & _
                    "DELETE     DOKLADY_VAZBY_DodaciListy " & _
                    "WHERE  ID_DodaciList=" & ID & " " & _
                    "DELETE     DOKLADY_Polozky_Sernum " & _
                    "WHERE  ID_Doklad_In=" & ID & " " & _
                    "DELETE     DOKLADY " & _
                    "WHERE ID=" & ID, Spojeni, T)

                CMD.ExecuteNonQuery()

                T.Commit()
                Delete = True

            Catch ex As Exception
                ' Undoes all five deletes, then shows the localized messages followed by the
                ' exception text.
                T.Rollback()
                MsgBox(Translator.LocalizedStringByKey("<LS:2465#>") & vbNewLine & vbNewLine & Translator.LocalizedStringByKey("<LS:2461#>") & ex.Message, MsgBoxStyle.Exclamation)
                Delete = False
            Finally
                Database.Close(CMD)
            End Try
        End Function

        ''' <summary>
        ''' The second argument to StavObsahu is True only when UniversalController.Druh reports the
        ''' document as Druhy.DodaciList. A fully or partially stocked document is refused with a
        ''' fixed Czech message.
        ''' </summary>
        Private Shared Function IsDeletable(ID As Integer) As Boolean
            Dim stav As Core.Doklady.Enums.StavyObsahu = Core.Doklady.Doklad.StavObsahu(ID, IIf(Doklady.UniversalController.Druh(ID) = Core.Doklady.Enums.Druhy.DodaciList, True, False))
            If stav = Core.Doklady.Enums.StavyObsahu.Naskladneno Then
                MsgBox("Položky dokladu jsou již zapsány na sklad. Pokuste se nejdříve odstranit tyto položky dokladu a poté odstranit doklad.", MsgBoxStyle.Information)
                Return False
            ElseIf stav = Core.Doklady.Enums.StavyObsahu.NaskladnenoCastecne Then
                MsgBox("Některé položky dokladu jsou již zapsány na sklad. Pokuste se nejdříve odstranit tyto položky dokladu a poté odstranit doklad.", MsgBoxStyle.Information)
                Return False
            Else
                ' The locked-period check is reached only when the stock state does not already
                ' block the delete.
                If Doklad.IsInLockedPeriod(ID) Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2462#>"), MsgBoxStyle.Information)
                    Return False
                End If
            End If
            Return True
        End Function

    End Class

    ''' <summary>
    ''' RoundDigits is a constant 4, and nothing is read from the database to get it.
    ''' </summary>
    Public Class UI

        Public Shared ReadOnly Property RoundDigits As Integer
            Get
                Return 4
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Each getter reads one column of a DOKLADY_Polozky row by item ID and maps a NULL, zero or
    ''' missing row to -1. Setters catch their own errors instead of throwing.
    ''' </summary>
    Public Class Polozka

        Public Shared Property IDDoklad(ID As Integer) As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT   ID_Doklad " & _
                                                    "FROM        DOKLADY_Polozky " & _
                                                    "WHERE       ID = " & ID, Database.Connection)
                ' Nothing or DBNull appended to "" becomes "", and Val turns that into 0.
                Dim ID_Doklad As Integer = Val(Cmd.ExecuteScalar & "")
                Database.Close(Cmd)

                If ID_Doklad = 0 Then Return -1
                Return ID_Doklad
            End Get
            Set(value As Integer)
                Dim Cmd As New SqlClient.SqlCommand

                Try
                    ' Updates only the one item row, so ID_Doklad on the other rows is left as it
                    ' is.
                    Cmd.CommandText = "UPDATE DOKLADY_Polozky SET ID_Doklad=" & value & " WHERE ID=" & ID
                    Cmd.Connection = Database.Connection
                    Cmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' The caller gets no sign of failure; the exception is only shown to the user.
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(Cmd)
                End Try
            End Set
        End Property

        Public Shared Property IDDodaciList(ID As Integer) As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT   ID_DodaciList " & _
                                                    "FROM        DOKLADY_Polozky " & _
                                                    "WHERE       ID = " & ID, Database.Connection)
                Dim ID_DodaciList As Integer = Val(Cmd.ExecuteScalar & "")
                Database.Close(Cmd)

                If ID_DodaciList = 0 Then Return -1
                Return ID_DodaciList
            End Get
            Set(value As Integer)
                Dim Cmd As New SqlClient.SqlCommand

                Try
                    ' Moves a single item to another delivery note. DeleteLinks and
                    ' GetListPrijemky find items through this column.
                    Cmd.CommandText = "UPDATE DOKLADY_Polozky SET ID_DodaciList=" & value & " WHERE ID=" & ID
                    Cmd.Connection = Database.Connection
                    Cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
                Finally
                    Database.Close(Cmd)
                End Try
            End Set
        End Property

        Public Shared ReadOnly Property IDPrijemka(ID As Integer) As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT   ID_Prijemka " & _
                                                       "FROM        DOKLADY_Polozky " & _
                                                       "WHERE       ID = " & ID, Database.Connection)
                Dim ID_Prijemka As Integer = Val(Cmd.ExecuteScalar & "")
                Database.Close(Cmd)

                If ID_Prijemka = 0 Then Return -1
                Return ID_Prijemka
            End Get
        End Property

        Public Shared ReadOnly Property IDProdukt(ID As Integer) As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT   ID_Produkt " & _
                                                       "FROM        DOKLADY_Polozky " & _
                                                       "WHERE       ID = " & ID, Database.Connection)
                Dim ID_Produkt As Integer = Val(Cmd.ExecuteScalar & "")
                Database.Close(Cmd)

                If ID_Produkt = 0 Then Return -1
                Return ID_Produkt
            End Get
        End Property

        Public Shared ReadOnly Property IDSkupina(ID As Integer) As Integer
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT   ID_Skupina " & _
                                                       "FROM        DOKLADY_Polozky " & _
                                                       "WHERE       ID = " & ID, Database.Connection)
                Dim ID_Skupina As Integer = Val(Cmd.ExecuteScalar & "")
                Database.Close(Cmd)

                If ID_Skupina = 0 Then Return -1
                Return ID_Skupina
            End Get
        End Property

        Public Shared ReadOnly Property Mnozstvi(ID As Integer) As Double
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT   Mnozstvi_Prijem " & _
                                                  "FROM        DOKLADY_Polozky " & _
                                                  "WHERE       ID = " & ID, Database.Connection)

                ' Unlike the ID getters, this one does not map a missing value to -1. The result
                ' is whatever Database.cSysnum returns for the text.
                Dim x As Double = Database.cSysnum(Cmd.ExecuteScalar & "")

                Database.Close(Cmd)
                Return x
            End Get
        End Property

    End Class

End Namespace
