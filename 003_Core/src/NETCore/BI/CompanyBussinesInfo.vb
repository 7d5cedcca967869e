' Computes sales turnover, purchase cost and margin from the document item tables for one period
' and one kind of turnover. It returns these either as a single total or grouped by branch,
' employee, customer or contact owner. The constructor fixes the period and kind, and
' SQLGetCondition turns them into the WHERE clause that each query property appends after the same
' joins of items to receipts, issue kinds and documents. Every property access runs a new query on
' Database.Connection and wraps each summed row in a nested TurnoverInfo. Errors are reported to
' the user and replaced by an invalid TurnoverInfo or an empty list rather than thrown.
Namespace NETCore.BI

    ''' <summary>
    ''' Instances cannot change after construction. A -1 in Year, Month or Day means that part of
    ''' the date is not filtered.
    ''' </summary>
    Public Class CompanyBussinesInfo
        ''' <summary>
        ''' Picks which rows SQLGetCondition selects and which date column the period is matched
        ''' against. The value is stored as given, and only 1, 2 and 10 produce a WHERE clause.
        ''' </summary>
        Public Enum TurnoverTypes As Integer
            GoodsByIssue = 1 ' Zbozi prodejky podle vydejek
            ''' <summary>
            ''' Uses the same row conditions as GoodsByIssue, but matches the period against the
            ''' document date in DOKLADY instead of the receipt date.
            ''' </summary>
            GoodsBySale = 2
            ''' <summary>
            ''' Selects items by item type and document type only, without the receipt and
            ''' issue-kind conditions used for goods.
            ''' </summary>
            Services = 10
        End Enum
        ''' <summary>
        ''' -1 marks no filter for this part. SQLGetCondition tests for a value above zero, so zero
        ''' or any negative value also leaves that date condition out.
        ''' </summary>
        Private iY As Integer = -1
        Public ReadOnly Property Year() As Integer
            Get
                Return iY
            End Get
        End Property
        Private iM As Integer = -1
        Public ReadOnly Property Month() As Integer
            Get
                Return iM
            End Get
        End Property
        Private iD As Integer = -1
        Public ReadOnly Property Day() As Integer
            Get
                Return iD
            End Get
        End Property

        Private iType As TurnoverTypes = TurnoverTypes.GoodsByIssue
        Public ReadOnly Property Type() As TurnoverTypes
            Get
                Return iType
            End Get
        End Property
        ''' <summary>
        ''' Filters on a single day, e.g. New(Y, 3, 15, Services) adds year, month and day
        ''' conditions. Passing 0 or -1 for one part drops just that condition.
        ''' </summary>
        Sub New(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Type As TurnoverTypes)
            iY = Year
            iM = Month
            iD = Day
            iType = Type
        End Sub
        ''' <summary>
        ''' Month-level period: Day is forced to -1, so every day of the month is included.
        ''' </summary>
        Sub New(ByVal Year As Integer, ByVal Month As Integer, ByVal Type As TurnoverTypes)
            iY = Year
            iM = Month
            iD = -1
            iType = Type
        End Sub
        ''' <summary>
        ''' Year-level period: Month and Day are -1, so only the year condition is added.
        ''' </summary>
        Sub New(ByVal Year As Integer, ByVal Type As TurnoverTypes)
            iY = Year
            iM = -1
            iD = -1
            iType = Type
        End Sub
        ''' <summary>
        ''' Result of one aggregate row. As filled by the query properties, Turnover is the summed
        ''' price after discount and TurnoverInSellPrice is the summed purchase price times issued
        ''' quantity, which makes Profit the margin.
        ''' </summary>
        Public Class TurnoverInfo
            Private iTurnover As Double = 0
            Private iTurnoverInSellPrice As Double = 0
            ''' <summary>
            ''' Only the parameterless constructor leaves this False. The query properties use that
            ''' constructor on an error or when a requested key is missing, so a genuine zero total
            ''' is still Valid.
            ''' </summary>
            Private iValid As Boolean = False

            ''' <summary>
            ''' Nested breakdown keyed by string. Nothing in this class fills it or sets
            ''' DetailsSupported, so it stays Nothing unless a caller assigns it.
            ''' </summary>
            Public Property Details() As SortedList(Of String, TurnoverInfo)

            Public Property DetailsSupported As Boolean = False
            Public ReadOnly Property Turnover() As Double
                Get
                    Return iTurnover
                End Get
            End Property
            Public ReadOnly Property TurnoverInSellPrice() As Double
                Get
                    Return iTurnoverInSellPrice
                End Get
            End Property
            ''' <summary>
            ''' Worked example: items sold for 1000 in total that cost 700 to buy give Profit 300.
            ''' </summary>
            Public ReadOnly Property Profit() As Double
                Get
                    Return iTurnover - iTurnoverInSellPrice
                End Get
            End Property
            Public ReadOnly Property Valid() As Boolean
                Get
                    Return iValid
                End Get
            End Property
            Public Sub New()
                iValid = False
            End Sub
            Public Sub New(ByVal Turnover As Double, ByVal TurnoverInSellPrice As Double)
                iTurnover = Turnover
                iTurnoverInSellPrice = TurnoverInSellPrice
                iValid = True
            End Sub
        End Class

        ''' <summary>
        ''' Builds the WHERE clause shared by all queries. Date parts are added only when greater
        ''' than zero, so a Year-only instance yields one date condition. For a type value outside
        ''' the three cases, it returns an empty string and the query gets no WHERE clause.
        ''' </summary>
        Private Function SQLGetCondition() As String
            Dim SQL As String = ""

            Select Case iType
                Case TurnoverTypes.GoodsByIssue
                    SQL &= "WHERE					DOKLADY_Prijemky.Je_Interni !=1 "
                    SQL &= "					and		DOKLADY_Prijemky.ID_Typ = " & 2 & " "
                    SQL &= "					and		DOKLADY_CIS_Druh_Vydeje.Statistiky = 1 "
                    SQL &= "					and		DOKLADY_Polozky.ID_Typ = " & 1 & " "

                    If iY > 0 Then SQL &= "				and		Year(DOKLADY_Prijemky.Datum) = " & Year & " "
                    If iM > 0 Then SQL &= "				and		Month(DOKLADY_Prijemky.Datum) = " & Month & " "
                    If iD > 0 Then SQL &= "				and		Day(DOKLADY_Prijemky.Datum) = " & Day & " "

                Case TurnoverTypes.GoodsBySale
                    SQL &= "WHERE					DOKLADY_Prijemky.Je_Interni !=1 "
                    SQL &= "					and		DOKLADY_Prijemky.ID_Typ = " & 2 & " "
                    SQL &= "					and		DOKLADY_CIS_Druh_Vydeje.Statistiky = 1 "
                    SQL &= "					and		DOKLADY_Polozky.ID_Typ = " & 1 & " "

                    If iY > 0 Then SQL &= "				and		Year(DOKLADY.Datum) = " & Year & " "
                    If iM > 0 Then SQL &= "				and		Month(DOKLADY.Datum) = " & Month & " "
                    If iD > 0 Then SQL &= "				and		Day(DOKLADY.Datum) = " & Day & " "

                Case TurnoverTypes.Services
                    SQL &= "WHERE					DOKLADY_Polozky.ID_Typ != " & 1 & " "
                    SQL &= "					and		DOKLADY_Polozky.ID_Typ != " & 999 & " "
                    SQL &= "					and		DOKLADY.ID_TypDokladu = " & 2 & " "

                    If iY > 0 Then SQL &= "				and		Year(DOKLADY.Datum) = " & Year & " "
                    If iM > 0 Then SQL &= "				and		Month(DOKLADY.Datum) = " & Month & " "
                    If iD > 0 Then SQL &= "				and		Day(DOKLADY.Datum) = " & Day & " "

            End Select

            Return SQL
        End Function
        ''' <summary>
        ''' Sums without GROUP BY, so the reader returns one row with the totals for the whole
        ''' period. If no items match, the sums come back as NULL and reach cSysnum as empty strings
        ''' through the &amp; "" concatenation.
        ''' </summary>
        Public ReadOnly Property TotalTurnover() As TurnoverInfo
            Get

                Dim SqlCmd As New SqlClient.SqlCommand
                Dim SQL As String = ""
                Dim Dt As SqlClient.SqlDataReader = Nothing
                SqlCmd.Connection = Database.Connection

                Try
                    SQL &= "SELECT		SUM(cena_celkem_posleve) as CastkaProdej, "
                    SQL &= "					SUM(cena_celkem_posleve) - SUM(cena_mj_nakupni * mnozstvi_vydej) as Marze , "
                    SQL &= "					SUM(cena_mj_nakupni * mnozstvi_vydej) as CastkaNakup "
                    SQL &= "FROM			DOKLADY_Polozky with (nolock) "
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_Prijemky  with (nolock) ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_CIS_Druh_Vydeje  with (nolock) ON DOKLADY_Prijemky.ID_DruhVydeje=DOKLADY_CIS_Druh_Vydeje.ID"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY  with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad "
                    SQL &= SQLGetCondition()

                    SqlCmd.CommandText = SQL
                    Dt = SqlCmd.ExecuteReader
                    If Dt.Read Then
                        ' CastkaProdej becomes Turnover and CastkaNakup becomes
                        ' TurnoverInSellPrice. Marze is computed in SQL but not read here, because
                        ' Profit derives the same figure.
                        Return New TurnoverInfo(Database.cSysnum(Dt("CastkaProdej") & ""), Database.cSysnum(Dt("CastkaNakup") & ""))
                    Else
                        ' Reached only if the reader yields no row. The result is still Valid,
                        ' with zero amounts.
                        Return New TurnoverInfo(0, 0)
                    End If
                Catch ex As Exception
                    ' Errors are shown rather than rethrown. The Events interface gets an event, and
                    ' any other interface gets a message box.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    ' The parameterless constructor marks the result invalid, so callers can tell
                    ' a failure from a zero total.
                    Return New TurnoverInfo
                Finally
                    ' Runs after either Return, so the reader and command are closed on success
                    ' and on failure alike.
                    Database.Close(Dt, SqlCmd)
                End Try

            End Get
        End Property
        ''' <summary>
        ''' Default property, so info(branchId) works. It runs the whole BranchTurnover query and
        ''' scans its keys, and a branch with no matching items returns an invalid TurnoverInfo.
        ''' Passing -1 returns the group of items with no branch on either receipt or document.
        ''' </summary>
        Default Public ReadOnly Property BranchTurnoverSpecific(ByVal BranchID As Integer) As TurnoverInfo
            Get
                Dim List As SortedList(Of Integer, TurnoverInfo) = BranchTurnover
                For Each Key As Integer In List.Keys
                    If (Key = BranchID) Then
                        Return List(Key)
                    End If
                Next
                Return New TurnoverInfo
            End Get
        End Property
        ''' <summary>
        ''' Looks up one employee in the unfiltered EmployeeTurnover result, which spans all
        ''' branches. An employee with no items gets an invalid TurnoverInfo.
        ''' </summary>
        Public ReadOnly Property EmployeeTurnoverSpecific(ByVal EmployeeID As Integer) As TurnoverInfo
            Get
                Dim List As SortedList(Of Integer, TurnoverInfo) = EmployeeTurnover
                For Each Key As Integer In List.Keys
                    If (Key = EmployeeID) Then
                        Return List(Key)
                    End If
                Next
                Return New TurnoverInfo
            End Get
        End Property
        ''' <summary>
        ''' One entry per branch. The branch comes from the receipt, else from the document, else
        ''' -1, so each item lands in exactly one group and keys never repeat during Add. Keys come
        ''' back in ascending order, so -1 is first when present.
        ''' </summary>
        Public ReadOnly Property BranchTurnover() As SortedList(Of Integer, TurnoverInfo)
            Get
                Dim SqlCmd As New SqlClient.SqlCommand
                Dim SQL As String = ""
                Dim Dt As SqlClient.SqlDataReader = Nothing
                SqlCmd.Connection = Database.Connection
                Dim List As New SortedList(Of Integer, TurnoverInfo)
                Try
                    SQL &= "SELECT		SUM(cena_celkem_posleve) as CastkaProdej, "
                    SQL &= "					SUM(cena_celkem_posleve) - SUM(cena_mj_nakupni * mnozstvi_vydej) as Marze , "
                    SQL &= "					SUM(cena_mj_nakupni * mnozstvi_vydej) as CastkaNakup, "
                    'Pri zmene provest taky v uzivetelke CompayBussinesInfoFrmOver
                    SQL &= "					Isnull(DOKLADY_Prijemky.ID_Stredisko,Isnull(DOKLADY.ID_Stredisko,-1)) as IDStredisko "
                    SQL &= "FROM			DOKLADY_Polozky with (nolock) "
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_Prijemky  with (nolock) ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_CIS_Druh_Vydeje  with (nolock) ON DOKLADY_Prijemky.ID_DruhVydeje=DOKLADY_CIS_Druh_Vydeje.ID"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY  with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad "
                    SQL &= SQLGetCondition()
                    ' Repeats the IDStredisko expression exactly, because SQL Server rejects a
                    ' non-aggregated SELECT column that does not match a GROUP BY expression.
                    SQL &= "GROUP BY	Isnull(DOKLADY_Prijemky.ID_Stredisko,Isnull(DOKLADY.ID_Stredisko,-1))  "
                    SqlCmd.CommandText = SQL
                    Dt = SqlCmd.ExecuteReader
                    While Dt.Read
                        ' Dt("IDStredisko") is an Object and is converted to the Integer key on
                        ' Add.
                        List.Add(Dt("IDStredisko"), New TurnoverInfo(Database.cSysnum(Dt("CastkaProdej") & ""), Database.cSysnum(Dt("CastkaNakup") & "")))
                    End While
                    Return List
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    ' An error yields an empty list, which callers see the same way as a period
                    ' without matching items.
                    Return New SortedList(Of Integer, TurnoverInfo)
                Finally
                    Database.Close(Dt, SqlCmd)
                End Try
            End Get
        End Property
        ''' <summary>
        ''' All employees across all branches, because -1 disables the branch filter.
        ''' </summary>
        Public ReadOnly Property EmployeeTurnover() As SortedList(Of Integer, TurnoverInfo)
            Get
                Return EmployeeTurnover(-1)
            End Get
        End Property
        ''' <summary>
        ''' Groups by the salesperson on the item line, with -1 for items that have none. A BranchID
        ''' above zero keeps only items whose branch (receipt branch, else document branch) equals
        ''' it; 0 or -1 keeps all branches.
        ''' </summary>
        Public ReadOnly Property EmployeeTurnover(ByVal BranchID As Integer) As SortedList(Of Integer, TurnoverInfo)

            Get
                Dim SqlCmd As New SqlClient.SqlCommand
                Dim SQL As String = ""
                Dim Dt As SqlClient.SqlDataReader = Nothing
                SqlCmd.Connection = Database.Connection
                Dim List As New SortedList(Of Integer, TurnoverInfo)
                Try
                    SQL &= "SELECT		SUM(cena_celkem_posleve) as CastkaProdej, "
                    SQL &= "					SUM(cena_celkem_posleve) - SUM(cena_mj_nakupni * mnozstvi_vydej) as Marze , "
                    SQL &= "					SUM(cena_mj_nakupni * mnozstvi_vydej) as CastkaNakup, "
                    'Pri zmene provest taky v uzivetelke CompayBussinesInfoFrmOver
                    SQL &= "					Isnull(DOKLADY_Polozky.ID_Prodejce,-1) as IDProdejce "
                    SQL &= "FROM			DOKLADY_Polozky with (nolock) "
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_Prijemky  with (nolock) ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_CIS_Druh_Vydeje  with (nolock) ON DOKLADY_Prijemky.ID_DruhVydeje=DOKLADY_CIS_Druh_Vydeje.ID"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY  with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad "
                    SQL &= SQLGetCondition()
                    If BranchID > 0 Then SQL &= " AND Isnull(DOKLADY_Prijemky.ID_Stredisko,Isnull(DOKLADY.ID_Stredisko,-1)) = " & BranchID
                    SQL &= "GROUP BY	Isnull(DOKLADY_Polozky.ID_Prodejce,-1)  "
                    SqlCmd.CommandText = SQL
                    Dt = SqlCmd.ExecuteReader
                    While Dt.Read
                        List.Add(Dt("IDProdejce"), New TurnoverInfo(Database.cSysnum(Dt("CastkaProdej") & ""), Database.cSysnum(Dt("CastkaNakup") & "")))
                    End While
                    Return List
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return New SortedList(Of Integer, TurnoverInfo)
                Finally
                    Database.Close(Dt, SqlCmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Top customers across all branches.
        ''' </summary>
        Public ReadOnly Property CustomerTurnover(ByVal Top As Integer) As SortedList(Of Integer, TurnoverInfo)
            Get
                Return CustomerTurnover(Top, -1)
            End Get
        End Property
        ''' <summary>
        ''' Groups by business partner. A Top above zero keeps only the Top partners with the
        ''' highest sale amount, e.g. Top 10 keeps the ten largest, and 0 or less returns every
        ''' partner. BranchID works as in EmployeeTurnover.
        ''' </summary>
        Public ReadOnly Property CustomerTurnover(ByVal Top As Integer, ByVal BranchID As Integer) As SortedList(Of Integer, TurnoverInfo)
            Get
                Dim SqlCmd As New SqlClient.SqlCommand
                Dim SQL As String = ""
                Dim Dt As SqlClient.SqlDataReader = Nothing
                SqlCmd.Connection = Database.Connection
                Dim List As New SortedList(Of Integer, TurnoverInfo)
                Try
                    SQL &= "SELECT		SUM(cena_celkem_posleve) as CastkaProdej, "
                    SQL &= "					SUM(cena_celkem_posleve) - SUM(cena_mj_nakupni * mnozstvi_vydej) as Marze , "
                    SQL &= "					SUM(cena_mj_nakupni * mnozstvi_vydej) as CastkaNakup, "
                    'S-1-2012: Oprava kodu odkazujici na DOKLADY_Prijemky.ID_Dodavatel
                    If def.FlagCCSP = True Then
                        ' def.FlagCCSP chooses the partner column: the payer contact on the
                        ' receipt, or otherwise the receipt supplier falling back to the document
                        ' contact.
                        SQL &= "					Isnull(DOKLADY_Prijemky.ID_KontaktPlatce,-1) as IDPartner "
                    Else
                        SQL &= "					Isnull(DOKLADY_Prijemky.ID_Dodavatel,Isnull(DOKLADY.ID_Kontakt,-1)) as IDPartner "
                    End If
                    SQL &= "FROM			DOKLADY_Polozky with (nolock) "
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_Prijemky  with (nolock) ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_CIS_Druh_Vydeje  with (nolock) ON DOKLADY_Prijemky.ID_DruhVydeje=DOKLADY_CIS_Druh_Vydeje.ID"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY  with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad "
                    SQL &= SQLGetCondition()
                    If BranchID > 0 Then SQL &= " AND Isnull(DOKLADY_Prijemky.ID_Stredisko,Isnull(DOKLADY.ID_Stredisko,-1)) = " & BranchID


                    'S-1-2012: Oprava kodu odkazujici na DOKLADY_Prijemky.ID_Dodavatel
                    If def.FlagCCSP = True Then
                        ' Uses the same expression as the IDPartner column chosen above, so both
                        ' are switched by the same flag.
                        SQL &= "GROUP BY	Isnull(DOKLADY_Prijemky.ID_KontaktPlatce,-1)  "
                    Else
                        SQL &= "GROUP BY	Isnull(DOKLADY_Prijemky.ID_Dodavatel,Isnull(DOKLADY.ID_Kontakt,-1))  "
                    End If

                    If Top > 0 Then
                        ' Wraps the grouped query as derived table DTBL, so TOP applies to partner
                        ' totals and not to item rows. The ORDER BY only decides which partners
                        ' are kept, because the SortedList below orders them by partner ID.
                        SQL = "SELECT TOP " & Top & " * FROM (" & SQL & ") DTBL Order by CastkaProdej Desc "
                    End If

                    SqlCmd.CommandText = SQL
                    Dt = SqlCmd.ExecuteReader
                    While Dt.Read
                        Dim TI As TurnoverInfo = New TurnoverInfo(Database.cSysnum(Dt("CastkaProdej") & ""), Database.cSysnum(Dt("CastkaNakup") & ""))
                        List.Add(Dt("IDPartner"), TI)
                    End While
                    Return List

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return New SortedList(Of Integer, TurnoverInfo)
                Finally
                    Database.Close(Dt, SqlCmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Totals for every contact owner, without a SalesmanID filter.
        ''' </summary>
        Public ReadOnly Property SalesmanTurnover() As SortedList(Of Integer, TurnoverInfo)
            Get
                Return SalesmanTurnover(-1)
            End Get
        End Property
        ''' <summary>
        ''' Groups by the owner of the document's contact, joined through SYSTEM_Kontakty on
        ''' DOKLADY.ID_Kontakt, with -1 when there is no contact or the contact has no owner. A
        ''' SalesmanID above zero narrows the result to that owner's entry, so the list has at most
        ''' one item.
        ''' </summary>
        Public ReadOnly Property SalesmanTurnover(ByVal SalesmanID As Integer) As SortedList(Of Integer, TurnoverInfo)
            Get
                Dim SqlCmd As New SqlClient.SqlCommand
                Dim SQL As String = ""
                Dim Dt As SqlClient.SqlDataReader = Nothing
                SqlCmd.Connection = Database.Connection
                Dim List As New SortedList(Of Integer, TurnoverInfo)
                Try
                    SQL &= "SELECT		SUM(cena_celkem_posleve) as CastkaProdej, "
                    SQL &= "					SUM(cena_celkem_posleve) - SUM(cena_mj_nakupni * mnozstvi_vydej) as Marze , "
                    SQL &= "					SUM(cena_mj_nakupni * mnozstvi_vydej) as CastkaNakup, "
                    'Pri zmene provest taky v uzivetelke CompayBussinesInfoFrmOver
                    SQL &= "					Isnull(SYSTEM_Kontakty.ID_Vlastnik,-1) as IDVlastnik "
                    SQL &= "FROM			DOKLADY_Polozky with (nolock) "
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_Prijemky  with (nolock) ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY_CIS_Druh_Vydeje  with (nolock) ON DOKLADY_Prijemky.ID_DruhVydeje=DOKLADY_CIS_Druh_Vydeje.ID"
                    SQL &= "					Left Join "
                    SQL &= "					DOKLADY  with (nolock) ON DOKLADY.ID=DOKLADY_Polozky.ID_Doklad "
                    SQL &= "					Left Join "
                    SQL &= "					SYSTEM_Kontakty  with (nolock) ON DOKLADY.ID_Kontakt=SYSTEM_Kontakty.ID "
                    SQL &= SQLGetCondition()
                    If SalesmanID > 0 Then SQL &= " AND Isnull(SYSTEM_Kontakty.ID_Vlastnik,-1) = " & SalesmanID
                    SQL &= "GROUP BY	Isnull(SYSTEM_Kontakty.ID_Vlastnik,-1) "
                    SqlCmd.CommandText = SQL
                    Dt = SqlCmd.ExecuteReader
                    While Dt.Read
                        List.Add(Dt("IDVlastnik"), New TurnoverInfo(Database.cSysnum(Dt("CastkaProdej") & ""), Database.cSysnum(Dt("CastkaNakup") & "")))
                    End While
                    Return List
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return New SortedList(Of Integer, TurnoverInfo)
                Finally
                    Database.Close(Dt, SqlCmd)
                End Try
            End Get
        End Property
    End Class

End Namespace
