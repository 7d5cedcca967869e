' Records an internal stock transfer between two warehouses as a header row in DOKLADY_Prevody
' with line rows in DOKLADY_Prevody_Polozky, and posts it to stock. Create writes the header.
' CreateItem writes a line priced at the source card's stock price and then calls OnePhaseMove,
' while CreateItemWithNoMove only writes the line. OnePhaseMove turns each line that has no
' receipt or issue link yet into an issue line in the source warehouse and a receipt line in the
' target warehouse, links both back to the line, reprices it and closes the header. Each statement
' runs as its own command on NETCore.Database.Connection with no enclosing transaction, so a
' failure partway keeps what was already written.
Imports Core.Sklad


Namespace Sklad
''' <summary>
''' All working members are Shared and build their SQL as text. The instance only carries an ADO
''' connection.
''' </summary>
Public Class Prevod

    ''' <summary>
    ''' Set only by the constructor. No Shared member below reads it.
    ''' </summary>
    Dim ADO As ADODB.Connection = Nothing


    Public Sub New(ByVal AdoCn As ADODB.Connection)
        Me.ADO = AdoCn
    End Sub


    ''' <summary>
    ''' Each read builds a new instance on the current session's ADO connection, so two reads never
    ''' return the same object.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As Prevod
        Get
            Return New Sklad.Prevod(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    ''' <summary>
    ''' Like DefaultInstance, but it wraps the given connection and is also new on every read.
    ''' </summary>
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Prevod
        Get
            Return New Sklad.Prevod(AdoCn)
        End Get
    End Property


    ''' <summary>
    ''' Returns the new header ID, or -1 after the error has been reported.
    ''' </summary>
    Public Shared Function Create(ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer, Optional ByVal Poznamka As String = "") As Integer
        Try

            Dim CMD As SqlClient.SqlCommand = Nothing

            Dim ID_Prevod As Integer
            ' The header is filled by an UPDATE on this ID rather than by an INSERT, so the fields
            ' are only set on a row that already exists under the ID NewID returns.
            ID_Prevod = NETCore.Database.NewID("DOKLADY_Prevody")

            '----------------------
            CMD = New SqlClient.SqlCommand("UPDATE     DOKLADY_Prevody SET " & _
                                            "                  ID_DruhVydeje=" & 203 & "," & _
                                            "            ID_SkladZdroj=" & IDSkladZdroj & "," & _
                                            "            ID_DruhPrijmu=" & 12 & "," & _
                                            "            ID_SkladCil=" & IDSkladCil & "," & _
                                            "            Popis='" & NETCore.Database.CorrectSQLString(Poznamka, 350) & "' ," & _
                                            "            Datum=GetDate()," & _
                                            "            ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                                            "            Cislo='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.InterniSkladovyPrevod) & "' ," & _
                                            "            ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & " " & _
                                            "WHERE      ID=" & ID_Prevod, NETCore.Database.Connection)
            ' Writes issue kind 203 and receipt kind 12, the same pair CreateItem later passes to
            ' OnePhaseMove. It also writes the note cut to 350 characters, the server date, the
            ' current user, the next number of the internal stock transfer series and the main
            ' trading currency.
            CMD.ExecuteNonQuery()
            NETCore.Database.Close(CMD)


            Return ID_Prevod

        Catch ex As Exception
            ' The Events interface logs the error as an event, and any other interface shows a
            ' message box. The caller gets -1 in both cases.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try

    End Function


    Public Shared Function CreateWithItem(ByVal IDSkladKartaZdroj As Integer, ByVal IDSkladKartaCil As Integer, ByVal Mnozstvi As Double, Optional ByVal Poznamka As String = "") As Integer

        ' Warehouses are taken from the two stock cards. If Create fails, -1 is returned and no
        ' line is written.
        Dim IDPrevod As Integer = Create(NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaZdroj), NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaCil), Poznamka)
        If IDPrevod = -1 Then Return -1

        ' With these five arguments the card-based overload is chosen, so IDSkladKartaCil is used
        ' as the target card directly and no card lookup happens.
        Return CreateItem(IDPrevod, IDSkladKartaZdroj, IDSkladKartaCil, Mnozstvi, Poznamka)

    End Function

    ''' <summary>
    ''' Warehouse-based variant: it resolves the target card for the source card's sub-product in
    ''' IDSkladCil, then hands off to the card-based overload, which also posts the line.
    ''' </summary>
    Public Shared Function CreateItem(ByVal IDPrevod As Integer, ByVal IDSkladKartaZdroj As Integer, ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer, ByVal Mnozstvi As Double, Optional ByVal Poznamka As String = "") As Integer

        ' Looks up the card of the source card's sub-product in the target warehouse. -1 means no
        ' card was returned.
        Dim IDSkladKartaCil As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(UI.DefaultInstance.IDPodproduktuKeSkladoveKarte(IDSkladKartaZdroj), IDSkladCil, True)

        If Not IDSkladKartaCil = -1 Then
            Return CreateItem(IDPrevod, IDSkladKartaZdroj, IDSkladKartaCil, Mnozstvi, Poznamka)
        End If

        ' No line is written when the target card could not be resolved.
        Return -1

    End Function

    ''' <summary>
    ''' Writes one line, posts it through OnePhaseMove and refreshes the header total. It returns
    ''' the line ID, or -1 on error or a failed move.
    ''' </summary>
    Public Shared Function CreateItem(ByVal IDPrevod As Integer, ByVal IDSkladKartaZdroj As Integer, ByVal IDSkladKartaCil As Integer, ByVal Mnozstvi As Double, Optional ByVal Poznamka As String = "") As Integer
        Try

            Dim SQLCmd As SqlClient.SqlCommand = Nothing

            ' As with the header, the line row is filled by an UPDATE on the ID from NewID.
            Dim ID_PrevodPolozka As Integer = NETCore.Database.NewID("DOKLADY_Prevody_Polozky")

            ' velmi podstatné kvůli převodu cen
            Dim CS As Double = NETCore.Sklad.SkladoveKarty.Karta.Cena_Skladova(IDSkladKartaZdroj)

            '----------------------
            SQLCmd = New SqlClient.SqlCommand("UPDATE     DOKLADY_Prevody_Polozky SET " & _
                                              "                  ID_Prevod=" & IDPrevod & " " & _
                                              ",            Z_ID_Podprodukt=" & NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaZdroj) & " " & _
                                              ",            C_ID_Podprodukt=" & NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaCil) & " " & _
                                              ",            Z_ID_Produkt=" & NETCore.Produkty.Produkt.IDSkupina(NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaZdroj)) & " " & _
                                              ",            C_ID_Produkt=" & NETCore.Produkty.Produkt.IDSkupina(NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaCil)) & " " & _
                                              ",            Z_ID_Sklad=" & NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaZdroj) & " " & _
                                              ",            C_ID_Sklad=" & NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaCil) & " " & _
                                              ",            Z_ID_SkladKarta=" & IDSkladKartaZdroj & " " & _
                                              ",            C_ID_SkladKarta=" & IDSkladKartaCil & " " & _
                                              ",            Mnozstvi=" & NETCore.Database.cSQLnum(Mnozstvi) & " " & _
                                              ",            ID_MJednotka=" & MdCore.df.PRODUKTY_GetIDMernaJednotka_Zakladni(NETCore.Produkty.Produkt.IDSkupina(NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaZdroj))) & " " & _
                                              ",            Cena_MJ=" & NETCore.Database.cSQLnum(CS) & " " & _
                                              ",            Cena_Celkem=" & NETCore.Database.cSQLnum(CS * Mnozstvi) & " " & _
                                              ",            Poznamka='" & NETCore.Database.CorrectSQLString(Poznamka, 80) & "' " & _
                                              " WHERE      ID=" & ID_PrevodPolozka, NETCore.Database.Connection)
            ' Z_ columns describe the source card and C_ columns the target card. The unit is the
            ' base unit of the source product, and the price is the source card's stock price. For
            ' example, CS 12.5 and quantity 4 give Cena_MJ 12.5 and Cena_Celkem 50.
            SQLCmd.ExecuteNonQuery()
            NETCore.Database.Close(SQLCmd)

            ' OnePhaseMove handles every line of this transfer still lacking receipt and issue
            ' links, not only the one just written. It also closes the header.
            Dim Presunuto As Boolean = OnePhaseMove(IDPrevod, 12, 203, NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaZdroj), NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaCil))

            '----update castka-------
            SQLCmd = New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody SET Castka=isnull((SELECT SUM(Cena_celkem) as Castka FROM DOKLADY_Prevody_Polozky WHERE ID_Prevod=" & IDPrevod & "),0) WHERE ID=" & IDPrevod, NETCore.Database.Connection)
            ' The total is recomputed after the move, so it picks up the prices UpdateItemPrice
            ' wrote. For example, lines of 50 and 30 give Castka 80. isnull gives 0 when the
            ' transfer has no lines.
            SQLCmd.ExecuteNonQuery()
            NETCore.Database.Close(SQLCmd)

            ' The line row and the header total are already written at this point, so -1 here does
            ' not mean nothing was stored.
            If Not Presunuto Then Return -1

            Return ID_PrevodPolozka

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try

    End Function


    ''' <summary>
    ''' Same lookup as the warehouse-based CreateItem, but it leads to the variant that does not
    ''' post the line.
    ''' </summary>
    Public Shared Function CreateItemWithNoMove(ByVal IDPrevod As Integer, ByVal IDSkladKartaZdroj As Integer, ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer, ByVal Mnozstvi As Double, Optional ByVal Poznamka As String = "") As Integer

        ' -1 from the lookup means no line is written.
        Dim IDSkladKartaCil As Integer = NETCore.Sklad.SkladoveKarty.Karta.GetID(UI.DefaultInstance.IDPodproduktuKeSkladoveKarte(IDSkladKartaZdroj), IDSkladCil, True)

        If Not IDSkladKartaCil = -1 Then
            Return CreateItemWithNoMove(IDPrevod, IDSkladKartaZdroj, IDSkladKartaCil, Mnozstvi, Poznamka)
        End If

        Return -1

    End Function

    ''' <summary>
    ''' Same as the card-based CreateItem without the OnePhaseMove call. It does not set ID_Prijemka
    ''' or ID_Vydejka, so while those columns are null or -1, a later OnePhaseMove on this transfer
    ''' selects the line.
    ''' </summary>
    Public Shared Function CreateItemWithNoMove(ByVal IDPrevod As Integer, ByVal IDSkladKartaZdroj As Integer, ByVal IDSkladKartaCil As Integer, ByVal Mnozstvi As Double, Optional ByVal Poznamka As String = "") As Integer
        Try

            Dim SQLCmd As SqlClient.SqlCommand = Nothing

            Dim ID_PrevodPolozka As Integer = NETCore.Database.NewID("DOKLADY_Prevody_Polozky")

            ' velmi podstatné kvůli převodu cen
            Dim CS As Double = NETCore.Sklad.SkladoveKarty.Karta.Cena_Skladova(IDSkladKartaZdroj)

            '----------------------
            SQLCmd = New SqlClient.SqlCommand("UPDATE     DOKLADY_Prevody_Polozky SET " & _
                                              "                  ID_Prevod=" & IDPrevod & " " & _
                                              ",            Z_ID_Podprodukt=" & NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaZdroj) & " " & _
                                              ",            C_ID_Podprodukt=" & NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaCil) & " " & _
                                              ",            Z_ID_Produkt=" & NETCore.Produkty.Produkt.IDSkupina(NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaZdroj)) & " " & _
                                              ",            C_ID_Produkt=" & NETCore.Produkty.Produkt.IDSkupina(NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaCil)) & " " & _
                                              ",            Z_ID_Sklad=" & NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaZdroj) & " " & _
                                              ",            C_ID_Sklad=" & NETCore.Sklad.SkladoveKarty.Karta.IDSklad(IDSkladKartaCil) & " " & _
                                              ",            Z_ID_SkladKarta=" & IDSkladKartaZdroj & " " & _
                                              ",            C_ID_SkladKarta=" & IDSkladKartaCil & " " & _
                                              ",            Mnozstvi=" & NETCore.Database.cSQLnum(Mnozstvi) & " " & _
                                              ",            ID_MJednotka=" & MdCore.df.PRODUKTY_GetIDMernaJednotka_Zakladni(NETCore.Produkty.Produkt.IDSkupina(NETCore.Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladKartaZdroj))) & " " & _
                                              ",            Cena_MJ=" & NETCore.Database.cSQLnum(CS) & " " & _
                                              ",            Cena_Celkem=" & NETCore.Database.cSQLnum(CS * Mnozstvi) & " " & _
                                              ",            Poznamka='" & NETCore.Database.CorrectSQLString(Poznamka, 80) & "' " & _
                                              " WHERE      ID=" & ID_PrevodPolozka, NETCore.Database.Connection)
            SQLCmd.ExecuteNonQuery()
            NETCore.Database.Close(SQLCmd)

            '----update castka-------
            SQLCmd = New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody SET Castka=isnull((SELECT SUM(Cena_celkem) as Castka FROM DOKLADY_Prevody_Polozky WHERE ID_Prevod=" & IDPrevod & "),0) WHERE ID=" & IDPrevod, NETCore.Database.Connection)
            ' The total here includes unposted lines at the source card's stock price, because
            ' OnePhaseMove has not repriced them.
            SQLCmd.ExecuteNonQuery()
            NETCore.Database.Close(SQLCmd)

            Return ID_PrevodPolozka

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try

    End Function


    ''' <summary>
    ''' provedu se v jednom kroku veskere operace viz postup
    ''' !Nelze upravit po provedeni!
    ''' </summary>
    ''' <param name="IDPrevod"></param>
    ''' <param name="IDDruhPrijmu"></param>
    ''' <param name="IDDruhVydeje"></param>
    ''' <param name="IDSkladZdroj"></param>
    ''' <param name="IDSkladCil"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function OnePhaseMove(ByVal IDPrevod As Integer, ByVal IDDruhPrijmu As Integer, ByVal IDDruhVydeje As Integer, ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer) As Boolean
        ' Declared outside Try so that Finally can close them on any path.
        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            ' Selects only lines with no receipt and no issue yet (null and -1 both count as
            ' none). It reads without taking shared locks.
            cmd = New SqlClient.SqlCommand("SELECT * FROM DOKLADY_Prevody_Polozky with (nolock) WHERE isnull(ID_Prijemka,-1)=-1 AND isnull(ID_Vydejka,-1)=-1 AND ID_Prevod=" & IDPrevod, NETCore.Database.Connection)
            dr = cmd.ExecuteReader
            ' One receipt in the target warehouse and one issue in the source warehouse are
            ' created once, before the loop, and every selected line goes into these two
            ' documents. With no rows, no documents are created.
            If dr.HasRows = True Then

                ' vytvor prijemku
                Dim IDPrijemka As Integer = Sklad.Prijem.Create(-1, IDDruhPrijmu, IDSkladCil, True)

                ' vytvor vydejku
                Dim IDVydejka As Integer = NETCore.Sklad.Vydejka.Create(-1, -1, IDDruhVydeje, IDSkladZdroj, True, -1)

                ' Each selected line becomes an issue line first, and then a receipt line that
                ' reuses the issue line's price.
                Do While dr.Read

                    ' vlozeni radek do vydejky
                    Dim IDVydejkaPolozka As Integer = -1


                    ' vlozeni radek do prijemky
                    Dim IDPrijemkaPolozka As Integer = -1


                    ' vsunout polozky
                    IDVydejkaPolozka = NETCore.Sklad.Vydejka.CreateItem(IDVydejka, Val(dr.Item("Z_ID_Podprodukt") & ""), Val(dr.Item("Z_ID_SkladKarta") & ""), Val(dr.Item("ID_MJednotka") & ""), NETCore.Database.cSysnum(dr.Item("Mnozstvi") & ""), "", NETCore.Database.cSysnum(dr.Item("Cena_MJ") & ""), NETCore.Database.cSysnum(dr.Item("Cena_MJ") & ""), NETCore.Database.cSysnum(dr.Item("Cena_MJ") & ""), 0, False, -1, True, -1, -1, -1, -1, -1, False, -1, -1, -1)

                    ' The purchase price per unit that the issue line records becomes the price of
                    ' the receipt line and of the transfer line. The target value therefore
                    ' follows the issue, not the Cena_MJ written when the line was created.
                    Dim MNJ_nakup As Double = NETCore.Sklad.Polozka.Castka(IDVydejkaPolozka).Castka_NakupMJ


                    ' A receipt line is only attempted when the issue line was created.
                    If Not IDVydejkaPolozka = -1 Then

                        IDPrijemkaPolozka = Sklad.Prijem.CreateItem(IDPrijemka, Val(dr.Item("C_ID_Podprodukt") & ""), Val(dr.Item("C_ID_SkladKarta") & ""), Val(dr.Item("ID_MJednotka") & ""), NETCore.Database.cSysnum(dr.Item("Mnozstvi") & ""), "", MNJ_nakup, MNJ_nakup, 0)

                        ' If the receipt line fails, the issue line is deleted and reset to -1.
                        ' Then no link is written, so the transfer line stays selectable by a
                        ' later OnePhaseMove.
                        If IDPrijemkaPolozka = -1 Then
                            ' smaz Polozku vydejka
                            DeletePolozka(IDVydejkaPolozka)
                            IDVydejkaPolozka = -1
                        End If
                    End If

                    ' zapis vazbu vydej/prijem
                    If IDPrijemkaPolozka > 0 Then
                        ' The received quantity recorded is the line's full quantity.
                        UpdateItemIn(dr.Item("ID"), IDPrijemka, IDPrijemkaPolozka, NETCore.Database.cSysnum(dr.Item("Mnozstvi") & ""))
                    End If


                    If IDVydejkaPolozka > 0 Then
                        ' Links the issue document and its line to the Z_ side of the transfer
                        ' line.
                        UpdateItemOut(dr.Item("ID"), IDVydejka, IDVydejkaPolozka)
                    End If


                    ' When either side is missing, the line is neither repriced nor marked valid,
                    ' and only this message is shown for it.
                    If IDVydejkaPolozka = -1 Or IDPrijemkaPolozka = -1 Then
                        MsgBox("Převod neproběhnul v pořádku.", MsgBoxStyle.Critical)
                    Else

                        ' Reprices the transfer line at the issue price. For example, MNJ_nakup
                        ' 11.8 and quantity 4 give Cena_MJ 11.8 and Cena_Celkem 47.2.
                        UpdateItemPrice(dr.Item("ID"), MNJ_nakup, NETCore.Database.cSysnum(dr.Item("Mnozstvi") & ""))
                        NETCore.Sklad.Polozka.UpdateCastka_Vydej(IDPrijemkaPolozka, MNJ_nakup, MNJ_nakup, 0)


                        ' Writes the issue and receipt IDs to the header, with -1 as the
                        ' correction receipt. It runs for each successful line with the same
                        ' values, so repeats write the same data.
                        UpdatePrevodSinglePhase(IDVydejka, IDPrijemka, -1, IDPrevod)
                        ' Valid=1 is set only here, that is, only for lines that got both an issue
                        ' line and a receipt line.
                        UpdateItemValid(dr.Item("ID"), True)

                    End If

                Loop


            Else
                ' Nothing was selected, so no documents are made. The header is still closed
                ' below.
                MsgBox("Převodka nemá žádné položky, které neprošly skladem.", MsgBoxStyle.Information)

            End If

            ' The reader is closed before the header update.
            NETCore.Database.Close(dr, cmd)

            ' The header is marked closed whenever no exception occurred, including when some
            ' lines failed or none were selected, and True is returned in those cases too.
            UpdatePrevodFinishd(IDPrevod)
            Return True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        Finally
            ' Closes the reader and the command's own connection also when a line throws.
            If cmd IsNot Nothing Then NETCore.Database.Close(dr, cmd)
        End Try

    End Function

    ''' <summary>
    ''' Stores the issue document and line on the transfer line's Z_ side.
    ''' </summary>
    Private Shared Sub UpdateItemOut(ByVal ItemID As Integer, ByVal IDVydejka As Integer, ByVal IDVydejkaPolozka As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody_Polozky SET ID_Vydejka=" & IDVydejka & ", Z_ID_Polozka=" & IDVydejkaPolozka & " WHERE ID=" & ItemID, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub
    ''' <summary>
    ''' Stores the receipt document, its line and the received quantity on the C_ side.
    ''' </summary>
    Private Shared Sub UpdateItemIn(ByVal ItemID As Integer, ByVal IDPrijemka As Integer, ByVal IDPrijemkaPolozka As Integer, ByVal MnozstviPrijem As Double)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody_Polozky SET ID_Prijemka=" & IDPrijemka & ", C_ID_Polozka=" & IDPrijemkaPolozka & ", Mnozstvi_Prijato=" & NETCore.Database.cSQLnum(MnozstviPrijem) & " WHERE ID=" & ItemID, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub

    ''' <summary>
    ''' Stores a correction receipt, its line and its card in the K_ columns.
    ''' </summary>
    Private Shared Sub UpdateItemCorrection(ByVal ItemID As Integer, ByVal IDPrijemkaKorekce As Integer, ByVal IDPrijemkaKorekcePolozka As Integer, ByVal IDSkladKarta As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody_Polozky SET ID_Prijemka_Korekce=" & IDPrijemkaKorekce & ", K_ID_Polozka=" & IDPrijemkaKorekcePolozka & ", K_ID_SkladKarta=" & IDSkladKarta & " WHERE ID=" & ItemID, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub
    ''' <summary>
    ''' The flag is written as 1 or 0.
    ''' </summary>
    Private Shared Sub UpdateItemValid(ByVal ItemID As Integer, ByVal Valid As Boolean)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody_Polozky SET Valid=" & IIf(Valid, 1, 0) & " WHERE ID=" & ItemID, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub

    ''' <summary>
    ''' Writes all three header links in order. A correction ID of -1 is written as -1, not skipped.
    ''' </summary>
    Private Shared Sub UpdatePrevodSinglePhase(ByVal IDVydejka As Integer, ByVal IDPrijemka As Integer, ByVal IDPrijemkaKorekce As Integer, ByVal IDPrevod As Integer)
        UpdatePrevodPhase1(IDVydejka, IDPrevod)
        UpdatePrevodPhase2(IDPrijemka, IDPrevod)
        UpdatePrevodPhase3(IDPrijemkaKorekce, IDPrevod)
    End Sub
    Private Shared Sub UpdatePrevodPhase1(ByVal IDVydejka As Integer, ByVal IDPrevod As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody SET ID_Vydejka=" & IDVydejka & " WHERE ID=" & IDPrevod, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub
    Private Shared Sub UpdatePrevodPhase2(ByVal IDPrijemka As Integer, ByVal IDPrevod As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody SET ID_Prijemka=" & IDPrijemka & " WHERE ID=" & IDPrevod, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub
    Private Shared Sub UpdatePrevodPhase3(ByVal IDPrijemkaKorekce As Integer, ByVal IDPrevod As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody SET ID_Prijemka_Korekce=" & IDPrijemkaKorekce & " WHERE ID=" & IDPrevod, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub
    ''' <summary>
    ''' Sets Uzavreno=1 on the header.
    ''' </summary>
    Private Shared Sub UpdatePrevodFinishd(ByVal IDPrevod As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody SET Uzavreno=1 WHERE ID=" & IDPrevod, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub

    ''' <summary>
    ''' Cena_Celkem is price times quantity, computed on the client before the statement is sent.
    ''' </summary>
    Private Shared Sub UpdateItemPrice(ByVal ItemID As Integer, ByVal CenaSkladova As Double, ByVal Mnozstvi As Double)
        '----------------------
        Dim cmd As New SqlClient.SqlCommand("UPDATE     DOKLADY_Prevody_Polozky SET " & _
                                            "       Cena_MJ=" & NETCore.Database.cSQLnum(CenaSkladova) & "," & _
                                            "            Cena_Celkem=" & NETCore.Database.cSQLnum(CenaSkladova * Mnozstvi) & " " & _
                                            "WHERE      ID=" & ItemID, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub
    ''' <summary>
    ''' Deletes from the shared document line table DOKLADY_Polozky, not from the transfer lines.
    ''' OnePhaseMove passes it the issue line ID returned by Vydejka.CreateItem.
    ''' </summary>
    Private Shared Sub DeletePolozka(ByVal IDPolozka As Integer)
        Dim cmd As New SqlClient.SqlCommand("DELETE DOKLADY_Polozky WHERE ID=" & IDPolozka, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub

    ''' <summary>
    ''' Sets both document links and Valid=1 in one statement, without the line IDs or the received
    ''' quantity.
    ''' </summary>
    Private Shared Sub UpdateItem(ByVal ID As Integer, ByVal IDPrijemka As Integer, ByVal IDVydejka As Integer)
        Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Prevody_Polozky SET ID_Prijemka=" & IDPrijemka & ", ID_Vydejka=" & IDVydejka & ", Valid=1 WHERE ID=" & ID, NETCore.Database.Connection)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
    End Sub


End Class
End Namespace
