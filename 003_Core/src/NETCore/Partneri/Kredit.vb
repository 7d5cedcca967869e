' Computes a partner's credit and turnover figures directly from the document tables. Both
' StavKreditu overloads fill a PartnerCreditInfo by running three scalar queries in sequence on
' one reused SqlCommand. The queries give the open balance of type-2 documents due later than now,
' the same balance for those due earlier, and the priced value of the partner's DOKLADY_Prijemky
' rows of type 2. The two credit figures then come from Partner. The second overload runs the same
' queries but leaves out one given document and one given receipt row. StavObratu reads monthly
' sums and places each in one of twelve month slots of a PartnerSellInfo.
Namespace NETCore.Partneri


    Public Class Kredit

        ''' <summary>
        ''' Vrátí stav kredit partnera. Stav kreditu kterým disponuje.
        ''' </summary>
        ''' <param name="IDPartner">Z jakého partnera kredit zjistit.</param>
        Public Shared ReadOnly Property StavKreditu(ByVal IDPartner As Integer) As PartnerCreditInfo
            Get
                ' One command object serves all three queries, and only CommandText and Connection
                ' change. Database.Close is called after each query, and again in Finally so it
                ' also runs when a query throws.
                Dim cmd As New SqlClient.SqlCommand
                Try
                    Dim kr As New PartnerCreditInfo(True)



                    ' Selects this partner's documents with ID_TypDokladu=2, an accounting year no
                    ' earlier than the current year minus 4, and a due date later than now. Each
                    ' document's amount is paired with the total of its DOKLADY_Uhrady rows, or 0
                    ' when it has none. Only pairs that differ by more than 0.009 are kept, and
                    ' the query returns the sum of amounts minus the sum of payments. For example,
                    ' 1000 paid 400 and 200 paid 199.995 give 600, because the second pair differs
                    ' by only 0.005 and is dropped.
                    cmd.CommandText = " SELECT sum(cDoklady) - sum (cUhrady) as Zbyva FROM ( SELECT isnull(DOKLADY.Castka,0.0) as cDoklady, isnull(DOKLADY_Uhrady.Castka,0.0) as cUhrady FROM " & _
                                      "(SELECT ID FROM DOKLADY with (nolock) where ID_TypDokladu=2 AND ID_Kontakt=" & IDPartner & " AND UCT_Rok>= Year(GetDate()) - 4 AND Datum_Splatnost>GetDate()) C_DOKLADY " & _
                                      "LEFT JOIN (SELECT ID, Castka FROM DOKLADY with (nolock)) DOKLADY  " & _
                                      "                                                    ON C_DOKLADY.ID=DOKLADY.ID " & _
                                      "LEFT OUTER JOIN (SELECT ID_Doklad, SUM(Castka) as Castka,SUM(Castka_Cizi) as Castka_Cizi FROM (SELECT * FROM DOKLADY_Uhrady with (nolock)) DOKLADY_Uhrady GROUP BY ID_Doklad ) DOKLADY_Uhrady  " & _
                                      "ON C_DOKLADY.ID=DOKLADY_Uhrady.ID_Doklad " & _
                                      "where abs(isnull(DOKLADY.Castka,0.00) - isnull(DOKLADY_Uhrady.Castka,0.0)) > 0.009 " & _
                                      ") DTBL"
                    cmd.Connection = Database.Connection
                    ' SUM over no qualifying rows gives NULL, so ExecuteScalar returns DBNull.
                    ' Concatenating "" turns DBNull or Nothing into an empty string before
                    ' Database.cSysnum converts it.
                    kr.DebtsBefore = Database.cSysnum(cmd.ExecuteScalar & "")
                    Database.Close(cmd)


                    ' Same query with the due date earlier than now. A document whose
                    ' Datum_Splatnost equals GetDate() exactly falls into neither figure.
                    cmd.CommandText = " SELECT sum(cDoklady) - sum (cUhrady) as Zbyva FROM ( SELECT isnull(DOKLADY.Castka,0.0) as cDoklady, isnull(DOKLADY_Uhrady.Castka,0.0) as cUhrady FROM " & _
                                      "(SELECT ID FROM DOKLADY with (nolock) where ID_TypDokladu=2 AND ID_Kontakt=" & IDPartner & " AND UCT_Rok>= Year(GetDate()) - 4 AND Datum_Splatnost<GetDate()) C_DOKLADY " & _
                                      "LEFT JOIN (SELECT ID, Castka FROM DOKLADY with (nolock)) DOKLADY  " & _
                                      "                                                    ON C_DOKLADY.ID=DOKLADY.ID " & _
                                      "LEFT OUTER JOIN (SELECT ID_Doklad, SUM(Castka) as Castka,SUM(Castka_Cizi) as Castka_Cizi FROM (SELECT * FROM DOKLADY_Uhrady with (nolock)) DOKLADY_Uhrady GROUP BY ID_Doklad ) DOKLADY_Uhrady  " & _
                                      "ON C_DOKLADY.ID=DOKLADY_Uhrady.ID_Doklad " & _
                                      "where abs(isnull(DOKLADY.Castka,0.00) - isnull(DOKLADY_Uhrady.Castka,0.0)) > 0.009 " & _
                                      ") DTBL"
                    cmd.Connection = Database.Connection
                    kr.DebtsAfter = Database.cSysnum(cmd.ExecuteScalar & "")
                    Database.Close(cmd)

                    ' Sums Cena over this partner's DOKLADY_Prijemky rows (matched on
                    ' ID_Dodavatel) with ID_Doklad=-1, ID_Typ=2 and Je_Interni not 1. A NULL
                    ' Je_Interni fails the != test, so those rows are left out too. Each receipt
                    ' is joined to the total of its DOKLADY_Polozky items that also have
                    ' ID_Doklad=-1, where each item adds Cena_Celkem_PoSleve plus Cena_Celkem_DPH.
                    ' A receipt with no such items adds 0.
                    cmd.CommandText = " SELECT Sum (isnull(Cena,0.00)) as CEna FROM" & _
                                        " (SELECT ID FROM DOKLADY_Prijemky with (nolock) WHERE ID_Dodavatel=" & IDPartner & " AND ID_Doklad=-1 AND ID_Typ=2 AND Je_Interni !=1) Vydejky " & _
                                        "       Left Join " & _
                                        " (SELECT ID_Prijemka as ID_Vydejka, Sum (Cena_Celkem_PoSleve + Cena_Celkem_DPH) as Cena FROM DOKLADY_Polozky with (nolock)  WHERE ID_Doklad=-1 GROUP BY ID_Prijemka) Polozky ON Vydejky.ID=Polozky.ID_Vydejka  "
                    cmd.Connection = Database.Connection
                    kr.DebstWOInvoice = Database.cSysnum(cmd.ExecuteScalar & "")
                    Database.Close(cmd)

                    ' The credit figures are read last, from Partner, and are not compared with
                    ' the debts here. kr only carries the figures side by side.
                    kr.CreditBefore = Partner.KreditPredSplatnosti(IDPartner)
                    kr.CreditAfter = Partner.KreditPoSplatnosti(IDPartner)


                    Return kr


                Catch ex As Exception
                    Throw ex
                Finally
                    ' This also runs on the success path, so Database.Close is called a second
                    ' time for the last query.
                    Database.Close(cmd)
                End Try
            End Get
        End Property


        ''' <summary>
        ''' Vrátí stav kredit partnera. Stav kreditu kterým disponuje.
        ''' </summary>
        ''' <param name="IDPartner">Z jakého partnera kredit zjistit.</param>
        Public Shared ReadOnly Property StavKreditu(ByVal IDPartner As Integer, ByVal NezapocitavatIDFaktura As Integer, ByVal NezapocitavatIDVydejka As Integer) As PartnerCreditInfo
            Get
                ' Returns the same figures as the single-argument StavKreditu. The difference is
                ' that one document is left out of both balance queries and one receipt row is
                ' left out of the receipt query.
                Dim cmd As New SqlClient.SqlCommand
                Try
                    Dim kr As New PartnerCreditInfo(True)



                    ' ID <> NezapocitavatIDFaktura is the only change from the first overload's
                    ' query. Passing an ID that matches no row leaves nothing out.
                    cmd.CommandText = " SELECT sum(cDoklady) - sum (cUhrady) as Zbyva FROM ( SELECT isnull(DOKLADY.Castka,0.0) as cDoklady, isnull(DOKLADY_Uhrady.Castka,0.0) as cUhrady FROM " & _
                                      "(SELECT ID FROM DOKLADY with (nolock) where ID_TypDokladu=2 AND ID_Kontakt=" & IDPartner & " AND UCT_Rok>= Year(GetDate()) - 4 AND Datum_Splatnost>GetDate() AND ID <> " & NezapocitavatIDFaktura & ") C_DOKLADY " & _
                                      "LEFT JOIN (SELECT ID, Castka FROM DOKLADY with (nolock)) DOKLADY  " & _
                                      "                                                    ON C_DOKLADY.ID=DOKLADY.ID " & _
                                      "LEFT OUTER JOIN (SELECT ID_Doklad, SUM(Castka) as Castka,SUM(Castka_Cizi) as Castka_Cizi FROM (SELECT * FROM DOKLADY_Uhrady with (nolock)) DOKLADY_Uhrady GROUP BY ID_Doklad ) DOKLADY_Uhrady  " & _
                                      "ON C_DOKLADY.ID=DOKLADY_Uhrady.ID_Doklad " & _
                                      "where abs(isnull(DOKLADY.Castka,0.00) - isnull(DOKLADY_Uhrady.Castka,0.0)) > 0.009 " & _
                                      ") DTBL"
                    cmd.Connection = Database.Connection
                    kr.DebtsBefore = Database.cSysnum(cmd.ExecuteScalar & "")
                    Database.Close(cmd)


                    ' Due-date-passed balance, with the same document left out.
                    cmd.CommandText = " SELECT sum(cDoklady) - sum (cUhrady) as Zbyva FROM ( SELECT isnull(DOKLADY.Castka,0.0) as cDoklady, isnull(DOKLADY_Uhrady.Castka,0.0) as cUhrady FROM " & _
                                      "(SELECT ID FROM DOKLADY with (nolock) where ID_TypDokladu=2 AND ID_Kontakt=" & IDPartner & " AND UCT_Rok>= Year(GetDate()) - 4 AND Datum_Splatnost<GetDate() AND ID <> " & NezapocitavatIDFaktura & ") C_DOKLADY " & _
                                      "LEFT JOIN (SELECT ID, Castka FROM DOKLADY with (nolock)) DOKLADY  " & _
                                      "                                                    ON C_DOKLADY.ID=DOKLADY.ID " & _
                                      "LEFT OUTER JOIN (SELECT ID_Doklad, SUM(Castka) as Castka,SUM(Castka_Cizi) as Castka_Cizi FROM (SELECT * FROM DOKLADY_Uhrady with (nolock)) DOKLADY_Uhrady GROUP BY ID_Doklad ) DOKLADY_Uhrady  " & _
                                      "ON C_DOKLADY.ID=DOKLADY_Uhrady.ID_Doklad " & _
                                      "where abs(isnull(DOKLADY.Castka,0.00) - isnull(DOKLADY_Uhrady.Castka,0.0)) > 0.009 " & _
                                      ") DTBL"
                    cmd.Connection = Database.Connection
                    kr.DebtsAfter = Database.cSysnum(cmd.ExecuteScalar & "")
                    Database.Close(cmd)

                    ' Unlike the first overload, this query puts no ID_Doklad=-1 condition on
                    ' DOKLADY_Prijemky, so receipts with any ID_Doklad are selected. Only their
                    ' items with ID_Doklad=-1 are summed. Grouping by ID_Doklad as well as
                    ' ID_Prijemka yields one row per receipt, because the item filter leaves a
                    ' single ID_Doklad value.
                    cmd.CommandText = " SELECT Sum (isnull(Cena,0.00)) as CEna FROM" & _
                                        " (SELECT ID FROM DOKLADY_Prijemky with (nolock) WHERE ID_Dodavatel=" & IDPartner & "  AND ID_Typ=2 AND Je_Interni !=1 AND ID <>" & NezapocitavatIDVydejka & " ) Vydejky " & _
                                        "                       Left Join " & _
                                        " (SELECT ID_Prijemka as ID_Vydejka, Sum (Cena_Celkem_PoSleve + Cena_Celkem_DPH) as Cena FROM DOKLADY_Polozky with (nolock)  WHERE ID_Doklad=-1 GROUP BY ID_Prijemka, ID_Doklad) Polozky ON Vydejky.ID=Polozky.ID_Vydejka "
                    cmd.Connection = Database.Connection
                    kr.DebstWOInvoice = Database.cSysnum(cmd.ExecuteScalar & "")
                    Database.Close(cmd)

                    ' The credit figures are read as in the first overload, and the excluded IDs
                    ' do not reach these calls.
                    kr.CreditBefore = Partner.KreditPredSplatnosti(IDPartner)
                    kr.CreditAfter = Partner.KreditPoSplatnosti(IDPartner)


                    Return kr


                Catch ex As Exception
                    Throw ex
                Finally
                    Database.Close(cmd)
                End Try
            End Get
        End Property


        ''' <summary>
        ''' Vrátí stav obratu od partnera. Vypočitá za poslední rok.
        ''' </summary>
        ''' <param name="IDPartner">Z jakého partnera obrat chceme zjistit.</param>
        Public Shared ReadOnly Property StavObratu(ByVal IDPartner As Integer) As PartnerSellInfo
            Get
                ' Declared outside the Try so that Finally can pass it to Database.Close. It is
                ' still Nothing there if the command fails before ExecuteReader returns.
                Dim rs As SqlClient.SqlDataReader
                Dim cmd As New SqlClient.SqlCommand
                Try
                    Dim kr As New PartnerSellInfo(True)

                    ' Groups by year and month of Datum the totals of Cena_Celkem_PoSleve over
                    ' this partner's DOKLADY_Prijemky rows with ID_Typ=2, Je_Interni not 1 and
                    ' Datum within the last 13 months. Unlike the credit query, no DPH is added
                    ' and items are not filtered by ID_Doklad.
                    cmd.CommandText = " SELECT Sum (isnull(Cena,0.00)) as Cena, Rok, Mesic FROM" & _
                                        " (SELECT ID,Year(Datum) as Rok, Month(Datum) as Mesic FROM DOKLADY_Prijemky with (nolock) WHERE ID_Dodavatel=" & IDPartner & " AND  ID_Typ=2 AND Je_Interni !=1 AND Datum > dateadd(month,-13,GetDate()) ) Vydejky " & _
                                        "                       Left Join " & _
                                        " (SELECT ID_Prijemka as ID_Vydejka, Sum (Cena_Celkem_PoSleve) as Cena FROM DOKLADY_Polozky with (nolock) GROUP BY ID_Prijemka) Polozky ON Vydejky.ID=Polozky.ID_Vydejka GROUP BY  Rok,Mesic "
                    cmd.Connection = Database.Connection
                    rs = cmd.ExecuteReader

                    Do While rs.Read
                        With kr
                            ' The key joins year and month with an underscore, with the month
                            ' unpadded (month 3 of year Y gives "Y_3"). It is compared with the
                            ' same form built from Now shifted back 0 to 11 months, so M0 is the
                            ' current month and M11 is eleven months back. Rows outside these
                            ' twelve months, such as the oldest month the 13-month filter can
                            ' return, match no Case and are ignored. Months with no row keep the
                            ' value set by the constructor. "mesic" still finds the Mesic column,
                            ' because the reader falls back to a case-insensitive name match.
                            Select Case rs.Item("Rok") & "_" & rs.Item("mesic")
                                Case Now.AddMonths(0).Year & "_" & Now.AddMonths(0).Month
                                    .M0 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-1).Year & "_" & Now.AddMonths(-1).Month
                                    .M1 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-2).Year & "_" & Now.AddMonths(-2).Month
                                    .M2 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-3).Year & "_" & Now.AddMonths(-3).Month
                                    .M3 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-4).Year & "_" & Now.AddMonths(-4).Month
                                    .M4 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-5).Year & "_" & Now.AddMonths(-5).Month
                                    .M5 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-6).Year & "_" & Now.AddMonths(-6).Month
                                    .M6 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-7).Year & "_" & Now.AddMonths(-7).Month
                                    .M7 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-8).Year & "_" & Now.AddMonths(-8).Month
                                    .M8 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-9).Year & "_" & Now.AddMonths(-9).Month
                                    .M9 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-10).Year & "_" & Now.AddMonths(-10).Month
                                    .M10 = Database.cSysnum(rs.Item("Cena") & "")
                                Case Now.AddMonths(-11).Year & "_" & Now.AddMonths(-11).Month
                                    .M11 = Database.cSysnum(rs.Item("Cena") & "")
                            End Select
                        End With
                    Loop

                    Return kr


                Catch ex As Exception
                    Throw ex
                Finally
                    ' Database.Close receives both the reader and the command, whether the loop
                    ' finished or threw.
                    Database.Close(rs, cmd)
                End Try
            End Get
        End Property


    End Class


End Namespace
