' Used by its caller (CoreOld.System.vb TASK_Run "VYPOBRATIDENT"): the rest of class
' NETCore.Produkty.Skupina (Skupina.vb): the turnover identifier of the product groups.
' A group (SKLAD_Produkty, ID_Level=1) carries three identifiers, IdentifA/B/C (Skupina.IdentA/B/C,
' matched by the return-slip rules in ZpetneListy.ZpetnyList.GetAutoSolution). The central catalogue
' sync (IxlezaSyncManager) merges the central identifiers into one slot (slot 1 by default), so the
' turnover identifier computed here is kept in the last slot, IdentifC.
' Turnover (obrátkovost) is how often a group leaves the stock: the number of stock-issue lines
' (DOKLADY_Polozky with Mnozstvi_Vydej > 0 on a not cancelled issue, DOKLADY_Prijemky.ID_Typ =
' Sklad.Enums.DruhPohybu.Vydej) of the group's products, or of the group card itself, over the last
' 12 months. The groups are ranked by it (ABC analysis): the groups making the first 80 % of all
' issue lines get "A", the next 15 % "B", the rest that moved "C", and a group with no issue in the
' period "N". Archived groups keep their identifier.
Imports System.Data.SqlClient

Namespace NETCore.Produkty
    Partial Public Class Skupina

        ''' <summary>Share of all issue lines (cumulative, in %) covered by class A, and by A and B together.</summary>
        Private Const ObratkovostHraniceA As Double = 80
        Private Const ObratkovostHraniceB As Double = 95

        ''' <summary>
        ''' Computes the turnover identifier of every active group and stores it in IdentifC (see the
        ''' file's header). GenerateEvents: the start, the end and a failure go to the event log (the
        ''' scheduled task); otherwise a failure is shown (or logged under the Events interface), as in
        ''' Ceny.Nakupni.Skupinove.UpdateRefferencePrices. Returns the number of groups classified,
        ''' -1 on failure.
        ''' </summary>
        Public Shared Function VypocetIndetifikatoruObratkovosti(ByVal GenerateEvents As Boolean) As Integer
            If GenerateEvents Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Zahájení výpočtu identifikátorů obrátkovosti.")
            Dim Skupiny As New List(Of KeyValuePair(Of Integer, Integer))
            Dim cmd As New SqlCommand("SELECT G.ID, isnull(V.Pocet,0) as Pocet " &
                                      "FROM SKLAD_Produkty G with (nolock) " &
                                      "LEFT JOIN (SELECT IDSkupina, count(*) as Pocet FROM " &
                                      "  (SELECT CASE WHEN P.ID_Level=2 THEN P.ID_Parent ELSE P.ID END as IDSkupina " &
                                      "   FROM DOKLADY_Polozky I with (nolock) " &
                                      "   JOIN DOKLADY_Prijemky H with (nolock) ON H.ID=I.ID_Prijemka " &
                                      "   JOIN SKLAD_Produkty P with (nolock) ON P.ID=I.ID_Produkt " &
                                      "   WHERE H.ID_Typ=@Vydej AND isnull(H.Je_Storno,0)=0 AND H.Datum>=DateAdd(month,-12,GetDate()) AND isnull(I.Mnozstvi_Vydej,0)>0) Pohyby " &
                                      "  GROUP BY IDSkupina) V ON V.IDSkupina=G.ID " &
                                      "WHERE G.ID_Level=1 AND isnull(G.Archivace,0)=0 " &
                                      "ORDER BY isnull(V.Pocet,0) DESC, G.ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Vydej", CInt(Global.Core.Sklad.Enums.DruhPohybu.Vydej))
            cmd.CommandTimeout = 600000
            Dim rd As SqlDataReader = Nothing
            Try
                Try
                    rd = cmd.ExecuteReader
                    While rd.Read
                        Skupiny.Add(New KeyValuePair(Of Integer, Integer)(CInt(rd("ID")), CInt(Val(rd("Pocet") & ""))))
                    End While
                Finally
                    Global.Core.NETCore.Database.Close(rd, cmd)
                End Try

                Dim Celkem As Double = 0
                For Each s As KeyValuePair(Of Integer, Integer) In Skupiny
                    Celkem += s.Value
                Next

                ' the share of the lines before a group decides its class, so the busiest group is always A
                Dim Tridy As New Dictionary(Of String, List(Of Integer))
                For Each t As String In New String() {"A", "B", "C", "N"}
                    Tridy.Add(t, New List(Of Integer))
                Next
                Dim Kumulace As Double = 0
                For Each s As KeyValuePair(Of Integer, Integer) In Skupiny
                    If s.Value <= 0 Then
                        Tridy("N").Add(s.Key)
                    Else
                        Dim Podil As Double = Kumulace / Celkem * 100
                        If Podil < ObratkovostHraniceA Then
                            Tridy("A").Add(s.Key)
                        ElseIf Podil < ObratkovostHraniceB Then
                            Tridy("B").Add(s.Key)
                        Else
                            Tridy("C").Add(s.Key)
                        End If
                        Kumulace += s.Value
                    End If
                Next

                For Each t As KeyValuePair(Of String, List(Of Integer)) In Tridy
                    ZapsatIdentifikatorObratkovosti(t.Key, t.Value)
                Next

                If GenerateEvents Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Dokončení výpočtu identifikátorů obrátkovosti (" & Skupiny.Count & " skupin: A " & Tridy("A").Count & ", B " & Tridy("B").Count & ", C " & Tridy("C").Count & ", N " & Tridy("N").Count & ").")
                Return Skupiny.Count
            Catch ex As Exception
                If GenerateEvents Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Výpočet identifikátorů obrátkovosti selhal: " & ex.Message)
                ElseIf CurrentConnection.mdCurrent.User IsNot Nothing AndAlso CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Writes one class into IdentifC of the given groups, 500 at a time (parameters), leaving
        ''' the rows that already hold it.
        ''' </summary>
        Private Shared Sub ZapsatIdentifikatorObratkovosti(ByVal Trida As String, ByVal IDs As List(Of Integer))
            Dim Od As Integer = 0
            While Od < IDs.Count
                Dim Pocet As Integer = Math.Min(500, IDs.Count - Od)
                Dim cmd As New SqlCommand With {.Connection = Global.Core.NETCore.Database.Connection, .CommandTimeout = 600000}
                Dim Jmena As New List(Of String)
                For i As Integer = 0 To Pocet - 1
                    Jmena.Add("@ID" & i)
                    cmd.Parameters.AddWithValue("@ID" & i, IDs(Od + i))
                Next
                cmd.Parameters.AddWithValue("@Trida", Trida)
                cmd.CommandText = "UPDATE SKLAD_Produkty SET IdentifC=@Trida WHERE ID IN (" & String.Join(",", Jmena.ToArray) & ") AND isnull(IdentifC,'')<>@Trida"
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    Global.Core.NETCore.Database.Close(cmd)
                End Try
                Od += Pocet
            End While
        End Sub

    End Class
End Namespace
