' Computes reference purchase prices for products from configurable rules, and fills combo editors
' used to pick those rules. A rule is loaded by Rule from SKLAD_Produkty_Cena_RCRules and holds a
' mode, a percentage markup and an XML list of items. Each item names either a best-price slot
' (the lowest, second or third lowest child price, optionally limited to rows with stock) or a
' supplier ID. UpdateRefferencePrices walks the group hierarchy down from a chosen level, and at
' each node that resolves to a rule it calls SaveRefferencePricesPricesOnGroups, which builds one
' UPDATE that writes Cena_Nakupni for the matching level-1 products. GetRCPrice instead resolves a
' rule through GetRuleID and lets GetRefferencePrice build the same expression as a SELECT for one
' product, all on the shared Connection.
Imports System.Data.SqlClient
Imports Core.NETCore.EventsPrivate.UI

Namespace NETCore.Ceny.Nakupni
    ''' <summary>
    ''' Declares only shared members and no fields, so callers use it without an instance and every
    ''' call depends only on its arguments, the database and the shared Connection.
    ''' </summary>
    Public Class Skupinove

        ''' <summary>
        ''' Refills a combo editor with every rule from SKLAD_Produkty_Cena_RCRules, sorted by
        ''' RuleName, and sets each item's DataValue to the rule ID. A "-" item with value -1 stands
        ''' for no rule. It comes first unless HideNoRuleInfo is set, and with HideNoRuleInfo it is
        ''' still added when the table is empty, so the list always ends up with at least one item.
        ''' The default SelectedItem of -1 therefore selects the "-" item whenever that item is
        ''' present.
        ''' </summary>
        Public Shared Sub GetList_RCRules(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectedItem As Integer = -1, Optional ByVal HideNoRuleInfo As Boolean = False)
            ' Clearing first means repeated calls replace the list instead of appending a second
            ' copy of the rules.
            cBox.Items.Clear()
            If Not HideNoRuleInfo Then
                Dim li As New Infragistics.Win.ValueListItem
                li.DisplayText = "-"
                li.DataValue = -1
                cBox.Items.Add(li)
            End If

            Dim comm As New SqlCommand("SELECT ID, RuleName from SKLAD_Produkty_Cena_RCRules with (nolock) ORDER BY RuleName ", Connection)
            Dim drd As SqlDataReader = comm.ExecuteReader
            Do While drd.Read
                Dim lin As New Infragistics.Win.ValueListItem
                ' Appending "" turns a DBNull column into an empty string before Trim and Val run,
                ' so a null name shows as blank and a null ID becomes 0.
                lin.DisplayText = Trim(drd("RuleName") & "")
                lin.DataValue = Val(drd("ID") & "")
                cBox.Items.Add(lin)
            Loop : Close(drd, comm)
            ' Reached with an empty list only when HideNoRuleInfo is set, because otherwise the
            ' "-" item was added before the query; it keeps the combo from being empty when no
            ' rule rows exist.
            If HideNoRuleInfo And cBox.Items.Count = 0 Then
                Dim li As New Infragistics.Win.ValueListItem
                li.DisplayText = "-"
                li.DataValue = -1
                cBox.Items.Add(li)
            End If

            ' DataValue is an Object compared late-bound with the integer, so a rule ID that Val
            ' returned as a Double still matches, for example 7.0 against SelectedItem 7. The
            ' first match wins and ends the method.
            For x As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(x).DataValue = SelectedItem Then
                    cBox.SelectedIndex = x : Exit Sub
                End If
            Next
            ' Reached when no item matches SelectedItem, for example a rule ID that no longer
            ' exists in the table; the first item is selected instead.
            If cBox.Items.Count > 0 Then
                cBox.SelectedIndex = 0
            Else : cBox.Enabled = False
            End If
        End Sub

        ''' <summary>
        ''' Chooses which price column feeds an on-stock best-price slot. PriceList uses the
        ''' price-list Cena_Nakupni and Stock uses FIFO_Cena from SKLAD_Karty. The two mixed options
        ''' use one column and, through isnull, fall back to the other when the first is null. These
        ''' numeric values are what the rule XML stores in its PriceType attribute.
        ''' </summary>
        Public Enum RefPriceCondtionOptions
            PriceList_Stock = 0
            Stock_PriceList = 1
            PriceList = 2
            Stock = 3
        End Enum

        ''' <summary>
        ''' Fills a combo editor with the four RefPriceCondtionOptions choices in a fixed display
        ''' order: PriceList_Stock, Stock_PriceList, Stock, then PriceList. The list position
        ''' therefore does not equal the enum value; Stock, with value 3, sits at index 2.
        ''' SelectedItem is matched against DataValue as in GetList_RCRules, and the default 0
        ''' selects PriceList_Stock.
        ''' </summary>
        Public Shared Sub GetList_VariablePriceOptions(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectedItem As Integer = 0)
            cBox.Items.Clear()
            Dim li As New Infragistics.Win.ValueListItem
            ' Each display text names the order in which the price-list and stock prices are
            ' tried, the same order that the matching option's isnull expression uses in the SQL.
            li.DisplayText = "1.Ceníková cena, 2.Skladová cena"
            li.DataValue = RefPriceCondtionOptions.PriceList_Stock
            cBox.Items.Add(li)
            li = New Infragistics.Win.ValueListItem
            li.DisplayText = "1.Skladová cena, 2.Ceníková cena"
            li.DataValue = RefPriceCondtionOptions.Stock_PriceList
            cBox.Items.Add(li)
            li = New Infragistics.Win.ValueListItem
            li.DisplayText = "Jen skladová cena"
            li.DataValue = RefPriceCondtionOptions.Stock
            cBox.Items.Add(li)
            li = New Infragistics.Win.ValueListItem
            li.DisplayText = "Jen ceníková cena"
            li.DataValue = RefPriceCondtionOptions.PriceList
            cBox.Items.Add(li)
            For x As Integer = 0 To cBox.Items.Count - 1
                If cBox.Items(x).DataValue = SelectedItem Then
                    cBox.SelectedIndex = x : Exit Sub
                End If
            Next
            If cBox.Items.Count > 0 Then
                cBox.SelectedIndex = 0
            Else : cBox.Enabled = False
            End If

        End Sub
        ''' <summary>
        ''' Nákupní cena dle skupiny
        ''' </summary>
        Public Shared Property NakupniCena(ByVal IDSkupina As Integer) As String
            Get
                ' Reads or writes Cena_Nakupni of the single SKLAD_Produkty row whose ID is
                ' IDSkupina. The getter appends "" to the scalar, so a missing row or a null price
                ' reaches Database.cSysnum as an empty string. The setter formats the value with
                ' Database.cSQLnum and embeds it in the UPDATE, which changes no row when no row
                ' has that ID.
                Dim cmm As New SqlClient.SqlCommand("SELECT Cena_Nakupni FROM SKLAD_Produkty with (nolock) where ID=" & IDSkupina, Connection)
                NakupniCena = Database.cSysnum(cmm.ExecuteScalar & "") : Close(cmm)
            End Get
            Set(ByVal value As String)
                Dim cmm As New SqlClient.SqlCommand("UPDATE SKLAD_Produkty SET Cena_Nakupni=" & Database.cSQLnum(value) & " where ID=" & IDSkupina, Connection)
                cmm.ExecuteNonQuery() : Close(cmm)
            End Set
        End Property

        ''' <summary>
        ''' Loads one rule row by ID and turns it into a RefferencePriceRule. RuleMode goes through
        ''' Val and becomes a Modes value, RulePercent goes through Database.cSysnum, and
        ''' RuleContent is parsed as the rule XML. A missing row and any exception both return the
        ''' parameterless instance, whose Valid is False, so callers test Valid instead of catching
        ''' errors.
        ''' </summary>
        Public Shared ReadOnly Property Rule(ByVal ID As Integer) As RefferencePriceRule
            Get
                Dim comm As New SqlClient.SqlCommand
                Dim dr As SqlClient.SqlDataReader = Nothing
                Try
                    ' SELECT * is read by column name below, so only RuleName, RuleMode,
                    ' RulePercent and RuleContent must exist and other columns are ignored.
                    comm.CommandText = "SELECT * FROM SKLAD_Produkty_Cena_RCRules WHERE ID=" & ID
                    comm.Connection = Connection
                    dr = comm.ExecuteReader
                    If dr.Read Then
                        ' The columns are read while the Return expression is evaluated, before
                        ' Finally closes the reader, so the constructed rule already holds its
                        ' strings and numbers.
                        Return New RefferencePriceRule(dr("RuleName") & "", Val(dr("RuleMode") & ""), Database.cSysnum(dr("RulePercent") & ""), dr("RuleContent") & "")
                    End If
                    Return New RefferencePriceRule

                Catch ex As Exception
                    ' How the error is shown depends on the current user's interface type: the
                    ' Events interface sends it to the private event log, and any other interface
                    ' gets a modal message box.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
                    End If
                    Return New RefferencePriceRule
                Finally
                    ' Runs on every path, including the Returns inside Try. If ExecuteReader
                    ' threw, dr is still Nothing and Database.Close receives Nothing for it.
                    Database.Close(dr, comm)
                End Try
            End Get
        End Property


        ''' <summary>
        ''' Finds the rule that applies to an item by walking up its classification and taking the
        ''' first level that has a rule. The order is the item's own Skupina.IDRCRule, then its
        ''' sortiment, subgroup and group, and finally the global setting
        ''' PravidloReferencniCenySkupiny. Only -1 counts as not set here; any other value,
        ''' including 0, stops the walk and is returned. For example, an own rule of -1, a sortiment
        ''' rule of -1 and a subgroup rule of 7 give 7 without reading the group or the setting.
        ''' </summary>
        Public Shared Function GetRuleID(ByVal IDSkupina As Integer) As Integer
            Dim Setted As Integer = -1
            Setted = NETCore.Produkty.Skupina.IDRCRule(IDSkupina)
            If Setted = -1 Then 'skupina
                ' Zarazeni supplies the sortiment, subgroup and group IDs the item belongs to, and
                ' it is read only when the item has no rule of its own.
                Dim zarSkupiny As NETCore.Produkty.Skupina.ZarazeniSkupiny = NETCore.Produkty.Skupina.Zarazeni(IDSkupina)
                Setted = NETCore.Produkty.Struktura.RCRule_Sortiment(zarSkupiny.IDSortiment)
                If Setted = -1 Then 'sortiment
                    Setted = NETCore.Produkty.Struktura.RCRule_Podskupina(zarSkupiny.IDPPodskupina)
                    If Setted = -1 Then 'podskupina
                        Setted = NETCore.Produkty.Struktura.RCRule_Skupina(zarSkupiny.IDPSkupina)
                        If Setted = -1 Then 'skupina
                            ' Last fallback; the setting is returned as it stands, so the result
                            ' can still be -1 when the setting is -1.
                            Setted = Setting.SettingForSkladProdukty.PravidloReferencniCenySkupiny
                        End If
                    End If
                End If
            End If
            Return Setted
        End Function


        ''' <summary>
        ''' Entry point for recalculating stored reference prices from IDGroup downwards.
        ''' IDGroupLevel picks the starting level: _unknown starts from the global rule and all
        ''' products, and the group, subgroup and sortiment levels start at that node. Any other
        ''' level matches no Case, so nothing is recalculated, although the start and end events are
        ''' still logged. AlternativniPravidlo is the rule used wherever a node has no rule of its
        ''' own, and failures anywhere in the recursion are rethrown up to here.
        ''' </summary>
        Public Shared Sub UpdateRefferencePrices(ByVal IDGroup As Integer, ByVal IDGroupLevel As NETCore.Produkty.Enums.UrovenSkladu, ByVal AlternativniPravidlo As Integer, ByVal GenerateEvents As Boolean)
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Zahájení výpočtu referenčních cen.")
            Try
                Select Case IDGroupLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu._unknown
                        UpdateRefPrice_Globalni(AlternativniPravidlo)
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        UpdateRefPrice_Skupiny(IDGroup, AlternativniPravidlo)
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        UpdateRefPrice_Podskupiny(IDGroup, AlternativniPravidlo)
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        UpdateRefPrice_Sortimenty(IDGroup, AlternativniPravidlo)
                End Select
            Catch ex As Exception
                ' With GenerateEvents, only the message goes to the event log. Otherwise the full
                ' exception is logged under Events or shown in a message box.
                If GenerateEvents Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, ex.Message.ToString)
                Else
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
                    End If
                End If
            Finally
                ' In Finally, so the completion event follows the start event even when the
                ' recalculation failed or matched no level.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Dokončení výpočtu referenčních cen.")
            End Try
        End Sub

        ''' <summary>
        ''' Recalculates all level-1 products with the global rule, then gives each top-level group
        ''' that has its own rule a second pass. The order matters: the broad update runs first, and
        ''' each group pass then overwrites its own products, so a group rule wins over the global
        ''' rule for that group. When neither the setting nor AlternativniPravidlo is above zero,
        ''' the global pass is skipped but the group passes still run.
        ''' </summary>
        Public Shared Sub UpdateRefPrice_Globalni(ByVal AlternativniPravidlo As Integer)
            Dim cmm As New SqlClient.SqlCommand
            cmm.Connection = Connection
            Dim drd As SqlClient.SqlDataReader
            Try
                Dim AktualniPravidlo As Integer = Setting.SettingForSkladProdukty.PravidloReferencniCenySkupiny
                ' A setting below 1 counts as no rule, so 0 and -1 both fall back to
                ' AlternativniPravidlo; for example, a setting of 0 with an alternative of 4
                ' applies rule 4.
                If AktualniPravidlo < 1 Then
                    AktualniPravidlo = AlternativniPravidlo
                End If
                If AktualniPravidlo > 0 Then
                    ' At the _unknown level SaveRefferencePricesPricesOnGroups adds no group
                    ' filter, so the -1 never reaches the SQL and every level-1 product is
                    ' updated.
                    SaveRefferencePricesPricesOnGroups(-1, NETCore.Produkty.Enums.UrovenSkladu._unknown, AktualniPravidlo)
                End If
                ' Only groups at ID_Level 1 with a positive IDRCRule are visited, and descent
                ' continues only through nodes that have a rule of their own.
                cmm.CommandText = "SELECT" & _
                                  "			ID,  " & _
                                  "						IDRCRule" & _
                                  " FROM				SKLAD_CIS_ProduktoveSkupiny " & _
                                  " WHERE			ID_Level=1 AND IDRCRule>0 "

                drd = cmm.ExecuteReader
                ' Each nested call runs further commands on Connection while this reader is still
                ' open, which SqlClient allows only when the connection has multiple active result
                ' sets enabled. AlternativniPravidlo is passed down unchanged, so the fallback at
                ' every depth is the caller's alternative and not this level's rule.
                Do While drd.Read
                    UpdateRefPrice_Skupiny(drd("ID"), AlternativniPravidlo)
                Loop
            Catch ex As Exception
                Throw ex
            Finally
                Close(drd, cmm)
            End Try
        End Sub

        ''' <summary>
        ''' Updates the products of one group with the group's rule, or with AlternativniPravidlo
        ''' when the group has none above zero. It then recurses into the subgroups that have their
        ''' own rule, so their results replace the group's for their products. When neither rule is
        ''' above zero, the group's products keep their current prices, but the subgroups are still
        ''' visited.
        ''' </summary>
        Public Shared Sub UpdateRefPrice_Skupiny(ByVal IDSkupina As Integer, ByVal AlternativniPravidlo As Integer)
            Dim cmm As New SqlClient.SqlCommand
            cmm.Connection = Connection
            Dim drd As SqlClient.SqlDataReader
            Try
                Dim AktualniPravidlo As Integer = NETCore.Produkty.Struktura.RCRule_Skupina(IDSkupina)
                If AktualniPravidlo < 1 Then
                    AktualniPravidlo = AlternativniPravidlo
                End If
                If AktualniPravidlo > 0 Then
                    SaveRefferencePricesPricesOnGroups(IDSkupina, NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina, AktualniPravidlo)
                End If

                ' Subgroups are the ID_Level 2 rows of the same table whose ID_Parent is this
                ' group. Because of the IDRCRule>0 filter, a subgroup without its own rule keeps
                ' what this pass wrote.
                cmm.CommandText = "SELECT " & vbCrLf & _
                                  "			ID,  " & vbCrLf & _
                                  "						IDRCRule" & vbCrLf & _
                                  "FROM				SKLAD_CIS_ProduktoveSkupiny " & vbCrLf & _
                                  " WHERE 			ID_Level=2 AND IDRCRule>0 AND ID_Parent=" & IDSkupina

                drd = cmm.ExecuteReader
                Do While drd.Read
                    UpdateRefPrice_Podskupiny(drd("ID"), AlternativniPravidlo)
                Loop
            Catch ex As Exception
                Throw ex
            Finally
                Close(drd, cmm)
            End Try
        End Sub

        ''' <summary>
        ''' Follows the group pattern one level lower. It applies the subgroup's rule, or
        ''' AlternativniPravidlo, to the subgroup's products, then re-applies each sortiment that
        ''' has a positive IDRCRule, read from SKLAD_CIS_Sortimenty by ID_Skupina, so the sortiment
        ''' rule wins for its products.
        ''' </summary>
        Public Shared Sub UpdateRefPrice_Podskupiny(ByVal IDPodskupina As Integer, ByVal AlternativniPravidlo As Integer)
            Dim cmm As New SqlClient.SqlCommand
            cmm.Connection = Connection
            Dim drd As SqlClient.SqlDataReader
            Try
                Dim AktualniPravidlo As Integer = NETCore.Produkty.Struktura.RCRule_Podskupina(IDPodskupina)
                If AktualniPravidlo < 1 Then
                    AktualniPravidlo = AlternativniPravidlo
                End If
                If AktualniPravidlo > 0 Then
                    SaveRefferencePricesPricesOnGroups(IDPodskupina, NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina, AktualniPravidlo)
                End If
                cmm.CommandText = "SELECT " & vbCrLf & _
                                  "			ID,  " & vbCrLf & _
                                  "						IDRCRule" & vbCrLf & _
                                  "FROM				SKLAD_CIS_Sortimenty " & vbCrLf & _
                                  " WHERE 			IDRCRule>0 AND ID_Skupina=" & IDPodskupina

                drd = cmm.ExecuteReader
                Do While drd.Read
                    UpdateRefPrice_Sortimenty(drd("ID"), AlternativniPravidlo)
                Loop
            Catch ex As Exception
                Throw ex
            Finally
                Close(drd, cmm)
            End Try
        End Sub


        ''' <summary>
        ''' Leaf of the recursion. It applies the sortiment's rule, or AlternativniPravidlo when
        ''' that rule is below 1, to the products whose ID_Sortiment matches; when neither is above
        ''' zero, nothing is written.
        ''' </summary>
        Public Shared Sub UpdateRefPrice_Sortimenty(ByVal IDSortiment As Integer, ByVal AlternativniPravidlo As Integer)
            Try

                Dim AktualniPravidlo As Integer = NETCore.Produkty.Struktura.RCRule_Sortiment(IDSortiment)
                If AktualniPravidlo < 1 Then
                    AktualniPravidlo = AlternativniPravidlo
                End If
                If AktualniPravidlo > 0 Then
                    SaveRefferencePricesPricesOnGroups(IDSortiment, NETCore.Produkty.Enums.UrovenSkladu.Sortiment, AktualniPravidlo)
                End If
            Catch ex As Exception
                Throw ex
            End Try
        End Sub


        ''' <summary>
        ''' Resolves the rule through the classification walk with no alternative rule. When
        ''' GetRuleID yields -1, the call goes on with rule ID -1, and unless a rule row has that
        ''' ID, Rule returns an invalid rule and the price is 0.
        ''' </summary>
        Public Shared Function GetRCPrice(ByVal IDSkupina As Integer, ByVal IDSklad As Integer) As Double
            Return GetRCPrice(IDSkupina, IDSklad, -1, False)
        End Function
        ''' <summary>
        ''' Zjistí referenční cenu
        ''' </summary>
        ''' <param name="IDSkupina">ID Skupiny zboží</param>
        ''' <param name="IDSklad">ID Skladu</param>
        ''' <returns>Double</returns>
        Public Shared Function GetRCPrice(ByVal IDSkupina As Integer, ByVal IDSklad As Integer, ByVal ElseIDRule As Integer, ByVal ElseRuleEver As Boolean) As Double
            ' Computes a reference price for one item without storing it. With ElseRuleEver False,
            ' the rule comes from GetRuleID and ElseIDRule is used only when that returns -1; for
            ' example, GetRuleID 3 with ElseIDRule 9 uses rule 3, while GetRuleID -1 uses rule 9.
            ' With ElseRuleEver True, the classification is ignored and ElseIDRule is always used,
            ' and 0 is returned at once when it is below 1.
            If Not ElseRuleEver Then
                Dim SettedID As Integer = GetRuleID(IDSkupina)
                If SettedID = -1 Then
                    SettedID = ElseIDRule
                End If
                Return GetRefferencePrice(IDSkupina, SettedID, IDSklad)
            Else
                If ElseIDRule < 1 Then
                    Return 0
                Else : Return GetRefferencePrice(IDSkupina, ElseIDRule, IDSklad)
                End If
            End If
        End Function

        ''' <summary>
        ''' Vypočte a uloží referenční ceny pro zadanou skupinu zboží
        ''' </summary>
        ''' <param name="IDGroup">ID zmiňované skupiny/sortimentu/podskupiny </param>
        ''' <param name="IDGroupLevel">ID úroveně skladu ve zmiňované skupině </param>
        Private Shared Sub SaveRefferencePricesPricesOnGroups(ByVal IDGroup As Integer, ByVal IDGroupLevel As NETCore.Produkty.Enums.UrovenSkladu, ByVal IDPravidlo As Integer)
            ' Builds and runs one UPDATE that sets Cena_Nakupni of each level-1 product in the
            ' chosen group from the prices of the SKLAD_Produkty rows whose ID_Parent is that
            ' product. The first step collects per-slot supplier exclusions and on-stock price
            ' columns from the rule items. The second builds the value expression for the rule's
            ' mode. The third appends the derived tables and supplier joins that the expression
            ' names, then the group filter.
            Dim comm As New SqlClient.SqlCommand
            comm.Connection = Connection
            Try
                ' Every caller passes a rule ID above zero; the rule's items, Mode and Percent
                ' drive all of the SQL built below.
                Dim priceRule As RefferencePriceRule = Rule(IDPravidlo)
                Dim sqlCommand As String = ""
                ' Slots 1 to 4 line up with the P1 to P4 derived tables below. sql_ukN holds the
                ' supplier exclusions for the general candidates, sql_ukN_stock holds those for
                ' the on-stock candidates, and sqlvN_opts holds the price expression of the
                ' on-stock candidates. No rule variable maps to slot 4, so its three strings keep
                ' these initial values.
                Dim sql_uk1 As String = "" : Dim sql_uk1_stock As String = "" : Dim sqlv1_opts As String = "Cena_Nakupni"
                Dim sql_uk2 As String = "" : Dim sql_uk2_stock As String = "" : Dim sqlv2_opts As String = "Cena_Nakupni"
                Dim sql_uk3 As String = "" : Dim sql_uk3_stock As String = "" : Dim sqlv3_opts As String = "Cena_Nakupni"
                Dim sql_uk4 As String = "" : Dim sql_uk4_stock As String = "" : Dim sqlv4_opts As String = "Cena_Nakupni"
                For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                    With RuleItem
                        Select Case .RuleID
                            Case RefferencePriceRule.Variables.BestPrice_1
                                ' Each excluded supplier adds one inequality joined with AND, so
                                ' DisallowSuppliers 5 and 8 yield " ID_Dodavatel != 5  AND
                                ' ID_Dodavatel != 8 ". When two rule items use the same slot,
                                ' their lists are appended into one condition.
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk1.Length = 0 Then
                                        sql_uk1 &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk1 &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                            Case RefferencePriceRule.Variables.BestPrice_1_OnStock
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk1_stock.Length = 0 Then
                                        sql_uk1_stock &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk1_stock &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                                ' PriceType sets the price column of this slot's on-stock
                                ' candidates, and when several items target the same slot, the
                                ' last one processed decides. The alias keeps the name
                                ' Cena_Nakupni, so the join conditions and min() calls below work
                                ' unchanged.
                                Select Case .PriceType
                                    Case RefPriceCondtionOptions.PriceList
                                        sqlv1_opts = "Cena_Nakupni as Cena_Nakupni"
                                    Case RefPriceCondtionOptions.PriceList_Stock
                                        sqlv1_opts = " isnull(Cena_Nakupni,FIFO_Cena)  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock
                                        sqlv1_opts = " FIFO_Cena  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock_PriceList
                                        sqlv1_opts = " isnull(FIFO_Cena,Cena_Nakupni)  as Cena_Nakupni"
                                    Case Else
                                End Select
                            Case RefferencePriceRule.Variables.BestPrice_2
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk2.Length = 0 Then
                                        sql_uk2 &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk2 &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                            Case RefferencePriceRule.Variables.BestPrice_2_OnStock
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk2_stock.Length = 0 Then
                                        sql_uk2_stock &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk2_stock &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                                Select Case .PriceType
                                    Case RefPriceCondtionOptions.PriceList
                                        sqlv2_opts = "Cena_Nakupni as Cena_Nakupni"
                                    Case RefPriceCondtionOptions.PriceList_Stock
                                        sqlv2_opts = " isnull(Cena_Nakupni,FIFO_Cena)  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock
                                        sqlv2_opts = " FIFO_Cena  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock_PriceList
                                        sqlv2_opts = " isnull(FIFO_Cena,Cena_Nakupni)  as Cena_Nakupni"
                                    Case Else
                                End Select
                            Case RefferencePriceRule.Variables.BestPrice_3
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk3.Length = 0 Then
                                        sql_uk3 &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk3 &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                            Case RefferencePriceRule.Variables.BestPrice_3_OnStock
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk3_stock.Length = 0 Then
                                        sql_uk3_stock &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk3_stock &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                                Select Case .PriceType
                                    Case RefPriceCondtionOptions.PriceList
                                        sqlv3_opts = "Cena_Nakupni as Cena_Nakupni"
                                    Case RefPriceCondtionOptions.PriceList_Stock
                                        sqlv3_opts = " isnull(Cena_Nakupni,FIFO_Cena)  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock
                                        sqlv3_opts = " FIFO_Cena  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock_PriceList
                                        sqlv3_opts = " isnull(FIFO_Cena,Cena_Nakupni)  as Cena_Nakupni"
                                    Case Else
                                End Select
                        End Select
                    End With
                Next
                ' Mode decides how the item values are combined into the single value written to
                ' the column.
                sqlCommand = "UPDATE SKLAD_Produkty SET SKLAD_Produkty.Cena_Nakupni= "
                ' FirstValue nests one isnull per rule item in list order, so the first item that
                ' gives a non-null value wins and 0.00 is the final default. Items other than the
                ' six slot variables are read as Dod_<RuleID>, the supplier's lowest price, which
                ' is joined further below.
                If priceRule.Mode = RefferencePriceRule.Modes.FirstValue Then

                    Dim sUPDATEU1 As String = ""
                    Dim sUPDATEU3 As String = ""

                    For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                        With RuleItem
                            Select Case .RuleID
                                Case RefferencePriceRule.Variables.BestPrice_1
                                    sUPDATEU1 &= " isnull(CMPrice.NC1, "
                                Case RefferencePriceRule.Variables.BestPrice_1_OnStock
                                    sUPDATEU1 &= " isnull(CMPriceOnStock.NC1, "
                                Case RefferencePriceRule.Variables.BestPrice_2
                                    sUPDATEU1 &= " isnull(CMPrice.NC2, "
                                Case RefferencePriceRule.Variables.BestPrice_2_OnStock
                                    sUPDATEU1 &= " isnull(CMPriceOnStock.NC2, "
                                Case RefferencePriceRule.Variables.BestPrice_3
                                    sUPDATEU1 &= " isnull(CMPrice.NC3, "
                                Case RefferencePriceRule.Variables.BestPrice_3_OnStock
                                    sUPDATEU1 &= " isnull(CMPriceOnStock.NC3, "
                                Case Else
                                    sUPDATEU1 &= " isnull(Dod_" & .RuleID & ".Cena_Nakupni, "
                            End Select
                            ' One closing bracket per item keeps the nesting balanced with the
                            ' isnull calls opened above.
                            sUPDATEU3 &= ") "
                        End With
                    Next
                    ' The combined value is scaled by 1 + Percent/100. Items BestPrice_1 then
                    ' supplier 42 with Percent 10 give isnull(CMPrice.NC1,
                    ' isnull(Dod_42.Cena_Nakupni, 0.00)) times 1.1, and a rule with no items gives
                    ' 0.00 times the factor.
                    sUPDATEU1 = sUPDATEU1 & "0.00" & sUPDATEU3 & "  * " & cSQLnum(1 + (priceRule.Percent / 100)) & "  "
                    sqlCommand &= sUPDATEU1
                ElseIf priceRule.Mode = RefferencePriceRule.Modes.Average Then
                    ' Average sums every item's value with nulls as 0.00 and counts only the
                    ' values above zero, so a missing or zero price neither lowers the average nor
                    ' adds to the divisor.
                    Dim sUPDATEU1 As String = "0.00 "
                    Dim sUPDATEU2 As String = " 0 "
                    For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                        With RuleItem
                            Select Case .RuleID
                                Case RefferencePriceRule.Variables.BestPrice_1
                                    sUPDATEU1 &= " + isnull(CMPrice.NC1,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPrice.NC1,0.00) > 0  THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_1_OnStock
                                    sUPDATEU1 &= " + isnull(CMPriceOnStock.NC1,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPriceOnStock.NC1,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_2
                                    sUPDATEU1 &= " + isnull(CMPrice.NC2,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPrice.NC2,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_2_OnStock
                                    sUPDATEU1 &= " + isnull(CMPriceOnStock.NC2,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPriceOnStock.NC2,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_3
                                    sUPDATEU1 &= " + isnull(CMPrice.NC3,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPrice.NC3,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_3_OnStock
                                    sUPDATEU1 &= " + isnull(CMPriceOnStock.NC3,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPriceOnStock.NC3,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case Else
                                    sUPDATEU1 &= " + isnull(Dod_" & .RuleID & ".Cena_Nakupni,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(Dod_" & .RuleID & ".Cena_Nakupni,0.00) > 0 THEN 1 ELSE 0 END) "
                            End Select
                        End With
                    Next
                    ' The CASE guards the division and gives 0.00 when no value is positive. For
                    ' NC1 100, a missing Dod_42 and NC2 120, the sum is 220 and the count 2, so
                    ' the price is 110, which Percent 10 raises to 121.
                    sUPDATEU1 = "CASE WHEN " & sUPDATEU2 & " >0 THEN (" & sUPDATEU1 & ") / (" & sUPDATEU2 & ")  ELSE 0.00 END  * " & cSQLnum(1 + (priceRule.Percent / 100)) & " "
                    sqlCommand &= sUPDATEU1
                End If
                ' CMPrice ranks, per parent, the positive prices of the candidate rows. P2 keeps
                ' rows priced above a P1 row, and P3 keeps rows priced above a P2 row, so with
                ' equal exclusions NC1 to NC3 are the lowest, second and third lowest distinct
                ' prices. Each NC falls back to the rank below, so prices 100, 100 and 120 give
                ' NC1 100, NC2 120 and NC3 120. CMPriceOnStock repeats this over rows with
                ' MJ_Skladem above zero; because that test sits in WHERE, rows without a stock row
                ' drop out, and FIFO_Cena comes from the SKLAD_Karty rows with ID_Sklad=1.
                sqlCommand &= "FROM		SKLAD_Produkty Produkty " &
            "				LEFT JOIN " &
            "				(select P1.ID_Parent,  " &
            "				isnull(min(P1.Cena_Nakupni),0.0) as NC1, " &
            "				isnull(min(P2.Cena_Nakupni),min(P1.Cena_Nakupni)) as NC2, " &
            "				isnull(isnull(min(P3.Cena_Nakupni),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC3, " &
            "				isnull(isnull(isnull(min(P4.Cena_Nakupni),min(P3.Cena_Nakupni)),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC4 " &
            "FROM		(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk1.Length > 0, " WHERE " & sql_uk1, "") & ") P1   " &
            "				LEFT JOIN  " &
            "				(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk2.Length > 0, " WHERE " & sql_uk2, "") & ") P2  ON P1.ID_Parent = P2.ID_Parent AND P1.Cena_Nakupni<P2.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk3.Length > 0, " WHERE " & sql_uk3, "") & ") P3  ON P2.ID_Parent = P3.ID_Parent AND P2.Cena_Nakupni<P3.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk4.Length > 0, " WHERE " & sql_uk4, "") & ") P4  ON P3.ID_Parent = P4.ID_Parent AND P3.Cena_Nakupni<P4.Cena_Nakupni  " &
            "WHERE	P1.Cena_Nakupni > 0 GROUP BY P1.ID_Parent) CMPrice  " &
            "				ON CMPrice.ID_Parent = Produkty.ID  " &
            "				" &
            "				LEFT JOIN " &
            "				(select P1.ID_Parent,  " &
            "				isnull(min(P1.Cena_Nakupni),0.0) as NC1, " &
            "				isnull(min(P2.Cena_Nakupni),min(P1.Cena_Nakupni)) as NC2, " &
            "				isnull(isnull(min(P3.Cena_Nakupni),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC3, " &
            "				isnull(isnull(isnull(min(P4.Cena_Nakupni),min(P3.Cena_Nakupni)),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC4 " &
            "FROM		(SELECT ID_Parent, " & sqlv1_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=1) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk1_stock.Length > 0, " AND " & sql_uk1_stock, "") & ") P1  " &
            "				LEFT JOIN  " &
            "				(SELECT ID_Parent, " & sqlv2_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=1) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk2_stock.Length > 0, " AND " & sql_uk2_stock, "") & ") P2  ON P1.ID_Parent = P2.ID_Parent AND P1.Cena_Nakupni<P2.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID_Parent, " & sqlv3_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=1) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk3_stock.Length > 0, " AND " & sql_uk3_stock, "") & ") P3  ON P2.ID_Parent = P3.ID_Parent AND P2.Cena_Nakupni<P3.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID_Parent, " & sqlv4_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=1) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk4_stock.Length > 0, " AND " & sql_uk4_stock, "") & ") P4  ON P3.ID_Parent = P4.ID_Parent AND P3.Cena_Nakupni<P4.Cena_Nakupni  " &
            "		WHERE	P1.Cena_Nakupni > 0 GROUP BY P1.ID_Parent) CMPriceOnStock  " &
            "		ON CMPriceOnStock.ID_Parent = Produkty.ID  "
                ' Each item with a positive RuleID is a supplier ID and gets two per-parent
                ' minimum prices for that supplier: Dod_<ID> over all of its rows and
                ' DodSkladem_<ID> over its rows with stock above zero. The value expressions above
                ' refer to Dod_<ID>, and the negative slot codes add no join here.
                For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                    With RuleItem
                        If .RuleID > 0 Then 'napraveno s dodavateli.
                            sqlCommand &=
            "		LEFT JOIN " &
            "		(SELECT SKLAD_Produkty.ID_Parent , min(Cena_Nakupni) as Cena_Nakupni FROM SKLAD_Produkty " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON " &
            " SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SKLAD_Produkty.ID_Dodavatel =" & .RuleID &
            " AND SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 GROUP BY SKLAD_Produkty.ID_Parent) DodSkladem_" & .RuleID & " " &
            "		ON DodSkladem_" & .RuleID & ".ID_Parent = Produkty.ID   " &
            "		LEFT JOIN " &
            "		(SELECT SKLAD_Produkty.ID_Parent , min(Cena_Nakupni) as Cena_Nakupni FROM SKLAD_Produkty " &
            "WHERE SKLAD_Produkty.ID_Dodavatel =" & .RuleID & " GROUP BY SKLAD_Produkty.ID_Parent) Dod_" & .RuleID & " " &
            "		ON Dod_" & .RuleID & ".ID_Parent = Produkty.ID  "
                        End If
                    End With
                Next
                ' Only level-1 products are written; these are the rows that CMPrice,
                ' CMPriceOnStock and the supplier tables are keyed to through ID_Parent.
                sqlCommand &= "WHERE Produkty.ID_Level =1 "
                ' The group filter matches the level the recursion is at. _unknown adds no filter,
                ' so the global pass writes every level-1 product and IDGroup is not used.
                Select Case IDGroupLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        sqlCommand &= " AND ID_Skupina=" & IDGroup
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        sqlCommand &= " AND ID_Podskupina=" & IDGroup
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        sqlCommand &= " AND ID_Sortiment=" & IDGroup
                End Select
                comm.CommandText = sqlCommand
                ' SqlCommand counts CommandTimeout in seconds, and this single UPDATE covers every
                ' matching product at once.
                comm.CommandTimeout = 600000
                comm.ExecuteNonQuery()

            Catch ex As Exception
                Throw ex
            Finally
                Close(comm)
                ' Both steps run in Finally, so the command is closed and the completion event is
                ' logged even when ExecuteNonQuery threw; the exception still propagates
                ' afterwards.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Procedura přepočtu dokončena: OK")
            End Try
        End Sub

        ''' <summary>
        ''' Vypočte a vrátí referenční cenu pro zadanou skupinu zboží podle nastavého pravidla
        ''' </summary>
        Private Shared Function GetRefferencePrice(ByVal IDSkupina As Integer, ByVal IDPravidlo As Integer, ByVal IDSklad As Integer) As Double
            ' Builds the same price expression as SaveRefferencePricesPricesOnGroups, but as a
            ' SELECT for the single SKLAD_Produkty row IDSkupina, and returns the value instead of
            ' writing it. Unlike the save path, it checks Valid first and returns 0 for a missing
            ' rule. It also reports its own errors and returns 0 instead of rethrowing. The
            ' on-stock candidates read FIFO_Cena from the SKLAD_Karty rows whose ID_Sklad equals
            ' the @IDSklad parameter.
            Dim comm As New SqlClient.SqlCommand
            comm.Connection = Connection
            Dim sqlCommand As String = ""
            Try

                Dim priceRule As RefferencePriceRule = Rule(IDPravidlo)
                If Not priceRule.Valid Then Return 0
                ' The slot strings are filled exactly as in the save path. A change to one builder
                ' has to be made in the other as well, or stored prices and GetRCPrice results
                ' will differ.
                Dim sql_uk1 As String = "" : Dim sql_uk1_stock As String = "" : Dim sqlv1_opts As String = "Cena_Nakupni"
                Dim sql_uk2 As String = "" : Dim sql_uk2_stock As String = "" : Dim sqlv2_opts As String = "Cena_Nakupni"
                Dim sql_uk3 As String = "" : Dim sql_uk3_stock As String = "" : Dim sqlv3_opts As String = "Cena_Nakupni"
                Dim sql_uk4 As String = "" : Dim sql_uk4_stock As String = "" : Dim sqlv4_opts As String = "Cena_Nakupni"
                For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                    With RuleItem
                        Select Case .RuleID
                            Case RefferencePriceRule.Variables.BestPrice_1
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk1.Length = 0 Then
                                        sql_uk1 &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk1 &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                            Case RefferencePriceRule.Variables.BestPrice_1_OnStock
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk1_stock.Length = 0 Then
                                        sql_uk1_stock &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk1_stock &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                                Select Case .PriceType
                                    Case RefPriceCondtionOptions.PriceList
                                        sqlv1_opts = "Cena_Nakupni as Cena_Nakupni"
                                    Case RefPriceCondtionOptions.PriceList_Stock
                                        sqlv1_opts = " isnull(Cena_Nakupni,FIFO_Cena)  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock
                                        sqlv1_opts = " FIFO_Cena  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock_PriceList
                                        sqlv1_opts = " isnull(FIFO_Cena,Cena_Nakupni)  as Cena_Nakupni"
                                    Case Else
                                End Select
                            Case RefferencePriceRule.Variables.BestPrice_2
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk2.Length = 0 Then
                                        sql_uk2 &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk2 &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                            Case RefferencePriceRule.Variables.BestPrice_2_OnStock
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk2_stock.Length = 0 Then
                                        sql_uk2_stock &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk2_stock &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                                Select Case .PriceType
                                    Case RefPriceCondtionOptions.PriceList
                                        sqlv2_opts = "Cena_Nakupni as Cena_Nakupni"
                                    Case RefPriceCondtionOptions.PriceList_Stock
                                        sqlv2_opts = " isnull(Cena_Nakupni,FIFO_Cena)  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock
                                        sqlv2_opts = " FIFO_Cena  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock_PriceList
                                        sqlv2_opts = " isnull(FIFO_Cena,Cena_Nakupni)  as Cena_Nakupni"
                                    Case Else
                                End Select
                            Case RefferencePriceRule.Variables.BestPrice_3
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk3.Length = 0 Then
                                        sql_uk3 &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk3 &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                            Case RefferencePriceRule.Variables.BestPrice_3_OnStock
                                For Each ExceptID As Integer In .DisallowSuppliers
                                    If sql_uk3_stock.Length = 0 Then
                                        sql_uk3_stock &= " ID_Dodavatel != " & ExceptID & " "
                                    Else : sql_uk3_stock &= " AND ID_Dodavatel != " & ExceptID & " "
                                    End If
                                Next
                                Select Case .PriceType
                                    Case RefPriceCondtionOptions.PriceList
                                        sqlv3_opts = "Cena_Nakupni as Cena_Nakupni"
                                    Case RefPriceCondtionOptions.PriceList_Stock
                                        sqlv3_opts = " isnull(Cena_Nakupni,FIFO_Cena)  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock
                                        sqlv3_opts = " FIFO_Cena  as Cena_Nakupni "
                                    Case RefPriceCondtionOptions.Stock_PriceList
                                        sqlv3_opts = " isnull(FIFO_Cena,Cena_Nakupni)  as Cena_Nakupni"
                                    Case Else
                                End Select
                        End Select
                    End With
                Next
                ' The expression is aliased FinalPrice, and ExecuteScalar reads the first column
                ' of the first row, so it must stay the first selected column.
                sqlCommand = "SELECT "
                ' Nests isnull per item in list order, as the UPDATE does; for example, items
                ' supplier 42 then BestPrice_2 read isnull(Dod_42.Cena_Nakupni,
                ' isnull(CMPrice.NC2, 0.00)).
                If priceRule.Mode = RefferencePriceRule.Modes.FirstValue Then
                    Dim sUPDATEU3 As String = ""
                    Dim sUPDATEU1 = ""
                    For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                        With RuleItem
                            Select Case .RuleID
                                Case RefferencePriceRule.Variables.BestPrice_1
                                    sUPDATEU1 &= " isnull(CMPrice.NC1, "
                                Case RefferencePriceRule.Variables.BestPrice_1_OnStock
                                    sUPDATEU1 &= " isnull(CMPriceOnStock.NC1, "
                                Case RefferencePriceRule.Variables.BestPrice_2
                                    sUPDATEU1 &= " isnull(CMPrice.NC2, "
                                Case RefferencePriceRule.Variables.BestPrice_2_OnStock
                                    sUPDATEU1 &= " isnull(CMPriceOnStock.NC2, "
                                Case RefferencePriceRule.Variables.BestPrice_3
                                    sUPDATEU1 &= " isnull(CMPrice.NC3, "
                                Case RefferencePriceRule.Variables.BestPrice_3_OnStock
                                    sUPDATEU1 &= " isnull(CMPriceOnStock.NC3, "
                                Case Else
                                    sUPDATEU1 &= " isnull(Dod_" & .RuleID & ".Cena_Nakupni, "
                            End Select

                            sUPDATEU3 &= ") "

                        End With
                    Next
                    sUPDATEU1 &= "0.00" & sUPDATEU3 & " * " & cSQLnum(1 + (priceRule.Percent / 100)) & " as FinalPrice "
                    sqlCommand &= sUPDATEU1
                ElseIf priceRule.Mode = RefferencePriceRule.Modes.Average Then
                    Dim sUPDATEU1 As String = "0.00 "
                    Dim sUPDATEU2 As String = " 0 "
                    For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                        With RuleItem
                            Select Case .RuleID
                                Case RefferencePriceRule.Variables.BestPrice_1
                                    sUPDATEU1 &= " + isnull(CMPrice.NC1,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPrice.NC1,0.00) > 0  THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_1_OnStock
                                    sUPDATEU1 &= " + isnull(CMPriceOnStock.NC1,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPriceOnStock.NC1,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_2
                                    sUPDATEU1 &= " + isnull(CMPrice.NC2,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPrice.NC2,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_2_OnStock
                                    sUPDATEU1 &= " + isnull(CMPriceOnStock.NC2,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPriceOnStock.NC2,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_3
                                    sUPDATEU1 &= " + isnull(CMPrice.NC3,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPrice.NC3,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case RefferencePriceRule.Variables.BestPrice_3_OnStock
                                    sUPDATEU1 &= " + isnull(CMPriceOnStock.NC3,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(CMPriceOnStock.NC3,0.00) > 0 THEN 1 ELSE 0 END) "
                                Case Else
                                    sUPDATEU1 &= " + isnull(Dod_" & .RuleID & ".Cena_Nakupni,0.00) "
                                    sUPDATEU2 &= " + (CASE WHEN isnull(Dod_" & .RuleID & ".Cena_Nakupni,0.00) > 0 THEN 1 ELSE 0 END) "
                            End Select
                        End With
                    Next
                    ' Gives the mean of the positive item values, or 0.00 when none is positive,
                    ' times 1 + Percent/100; values 80 and 0 give a sum of 80 over a count of 1,
                    ' so 80 before the markup.
                    sUPDATEU1 = "CASE WHEN " & sUPDATEU2 & " >0 THEN (" & sUPDATEU1 & ") / (" & sUPDATEU2 & ")  ELSE 0.00 END  * " & cSQLnum(1 + (priceRule.Percent / 100)) & " as FinalPrice "
                    sqlCommand &= sUPDATEU1
                End If
                ' Uses the same derived tables and rank logic as the save path, with the stock
                ' cards filtered by @IDSklad instead of a fixed ID_Sklad value.
                sqlCommand &= "FROM		SKLAD_Produkty Produkty " &
            "				LEFT JOIN " &
            "				(select P1.ID_Parent,  " &
            "				isnull(min(P1.Cena_Nakupni),0.0) as NC1, " &
            "				isnull(min(P2.Cena_Nakupni),min(P1.Cena_Nakupni)) as NC2, " &
            "				isnull(isnull(min(P3.Cena_Nakupni),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC3, " &
            "				isnull(isnull(isnull(min(P4.Cena_Nakupni),min(P3.Cena_Nakupni)),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC4 " &
            "FROM		(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk1.Length > 0, " WHERE " & sql_uk1, "") & ") P1   " &
            "				LEFT JOIN  " &
            "				(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk2.Length > 0, " WHERE " & sql_uk2, "") & ") P2  ON P1.ID_Parent = P2.ID_Parent AND P1.Cena_Nakupni<P2.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk3.Length > 0, " WHERE " & sql_uk3, "") & ") P3  ON P2.ID_Parent = P3.ID_Parent AND P2.Cena_Nakupni<P3.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID,ID_Parent,Cena_Nakupni FROM SKLAD_Produkty with (nolock)  " & IIf(sql_uk4.Length > 0, " WHERE " & sql_uk4, "") & ") P4  ON P3.ID_Parent = P4.ID_Parent AND P3.Cena_Nakupni<P4.Cena_Nakupni  " &
            "WHERE	P1.Cena_Nakupni > 0 GROUP BY P1.ID_Parent) CMPrice  " &
            "				ON CMPrice.ID_Parent = Produkty.ID  " &
            "				" &
            "				LEFT JOIN " &
            "				(select P1.ID_Parent,  " &
            "				isnull(min(P1.Cena_Nakupni),0.0) as NC1, " &
            "				isnull(min(P2.Cena_Nakupni),min(P1.Cena_Nakupni)) as NC2, " &
            "				isnull(isnull(min(P3.Cena_Nakupni),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC3, " &
            "				isnull(isnull(isnull(min(P4.Cena_Nakupni),min(P3.Cena_Nakupni)),min(P2.Cena_Nakupni)),min(P1.Cena_Nakupni)) as NC4 " &
            "FROM		(SELECT ID_Parent, " & sqlv1_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=@IDSklad) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk1_stock.Length > 0, " AND " & sql_uk1_stock, "") & ") P1  " &
            "				LEFT JOIN  " &
            "				(SELECT ID_Parent, " & sqlv2_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=@IDSklad) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk2_stock.Length > 0, " AND " & sql_uk2_stock, "") & ") P2  ON P1.ID_Parent = P2.ID_Parent AND P1.Cena_Nakupni<P2.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID_Parent, " & sqlv3_opts & " FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=@IDSklad) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk3_stock.Length > 0, " AND " & sql_uk3_stock, "") & ") P3  ON P2.ID_Parent = P3.ID_Parent AND P2.Cena_Nakupni<P3.Cena_Nakupni  " &
            "				LEFT JOIN  " &
            "				(SELECT ID_Parent, Cena_Nakupni FROM SKLAD_Produkty with (nolock) " &
            "LEFT JOIN (SELECT ID_Produkt, FIFO_Cena FROM SKLAD_Karty with (nolock) WHERE ID_Sklad=@IDSklad) SKLAD_Karty ON SKLAD_Karty.ID_Produkt = SKLAD_Produkty.ID " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON  SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 " & IIf(sql_uk4_stock.Length > 0, " AND " & sql_uk4_stock, "") & ") P4  ON P3.ID_Parent = P4.ID_Parent AND P3.Cena_Nakupni<P4.Cena_Nakupni  " &
            "		WHERE	P1.Cena_Nakupni > 0 GROUP BY P1.ID_Parent) CMPriceOnStock  " &
            "		ON CMPriceOnStock.ID_Parent = Produkty.ID  "
                ' Adds the Dod_ and DodSkladem_ joins for each item with a positive RuleID, as the
                ' save path does, so every Dod_<ID> alias that the expression names is defined.
                For Each RuleItem As RefferencePriceRule.RefferencePriceRuleItem In priceRule.Rules
                    With RuleItem
                        If .RuleID > 0 Then 'napraveno s dodavateli.
                            sqlCommand &=
            "		LEFT JOIN " &
            "		(SELECT SKLAD_Produkty.ID_Parent , min(Cena_Nakupni) as Cena_Nakupni FROM SKLAD_Produkty " &
            "LEFT JOIN SYSTEM_Kontakty_Dodavatele_StavSkladu ON " &
            " SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Partner = SKLAD_Produkty.ID_Dodavatel " &
            "AND SYSTEM_Kontakty_Dodavatele_StavSkladu.ID_Produkt  = SKLAD_Produkty.ID " &
            "WHERE SKLAD_Produkty.ID_Dodavatel =" & .RuleID &
            " AND SYSTEM_Kontakty_Dodavatele_StavSkladu.MJ_Skladem > 0.0 GROUP BY SKLAD_Produkty.ID_Parent) DodSkladem_" & .RuleID & " " &
            "		ON DodSkladem_" & .RuleID & ".ID_Parent = Produkty.ID   " &
            "		LEFT JOIN " &
            "		(SELECT SKLAD_Produkty.ID_Parent , min(Cena_Nakupni) as Cena_Nakupni FROM SKLAD_Produkty " &
            "WHERE SKLAD_Produkty.ID_Dodavatel =" & .RuleID & " GROUP BY SKLAD_Produkty.ID_Parent) Dod_" & .RuleID & " " &
            "		ON Dod_" & .RuleID & ".ID_Parent = Produkty.ID  "
                        End If
                    End With
                Next
                ' Restricting to one product ID limits the result to at most one row; no ID_Level
                ' filter applies here.
                sqlCommand = sqlCommand & _
            "WHERE Produkty.ID=" & IDSkupina

                comm.CommandText = sqlCommand
                ' @IDSklad appears in all four on-stock subqueries, and this one parameter serves
                ' all of them.
                comm.Parameters.AddWithValue("@IDSklad", IDSklad)
                comm.CommandTimeout = 600000
                ' When no product row matches, ExecuteScalar returns Nothing, and the appended ""
                ' turns it into an empty string before cSysnum produces the Double result.
                Return cSysnum(comm.ExecuteScalar & "")
            Catch ex As Exception
                ' Errors are reported as in Rule and the price becomes 0, so a failed query and a
                ' computed zero both return 0.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
                End If
                Return 0
            Finally
                Close(comm)
            End Try
        End Function

        ''' <summary>
        ''' Holds one reference-price rule: its name, how item values are combined (Mode), the
        ''' percentage markup and the ordered list of items in Rules. Instances come from Rule,
        ''' which uses the full constructor for a found row and the parameterless one otherwise, and
        ''' Valid tells the two apart. XMLRules and RulesFomXML convert the item list to and from
        ''' the XML format read from RuleContent.
        ''' </summary>
        Public Class RefferencePriceRule
            ''' <summary>
            ''' Režimy vyhodnocení pravidel
            ''' </summary>
            Public Enum Modes
                ''' <summary>
                ''' _NA is the mode of the parameterless instance; the price builders handle only
                ''' FirstValue and Average.
                ''' </summary>
                _NA = -1
                ''' <summary>
                ''' Rozhodující je pravidlo s nejnižší cenou
                ''' </summary>
                FirstValue = 1
                ''' <summary>
                ''' Rozhodující je cena průměrem ( od více dodavatelů )
                ''' </summary>
                Average = 2
            End Enum
            ''' <summary>
            ''' Proměnné
            ''' </summary>
            Public Enum Variables
                ''' <summary>
                ''' Slot codes are negative, while the builders treat any positive RuleID as a
                ''' supplier ID, so the two kinds of item stay apart. BestPrice_N reads the
                ''' Nth-ranked price over all candidate rows, and BestPrice_N_OnStock reads the same
                ''' over rows with stock, priced by the item's PriceType.
                ''' </summary>
                _NA = -1
                BestPrice_1 = -10
                BestPrice_2 = -11
                BestPrice_3 = -12
                BestPrice_1_OnStock = -210
                BestPrice_2_OnStock = -211
                BestPrice_3_OnStock = -212
            End Enum
            ''' <summary>
            ''' These fields are set only in the constructors and are exposed through the read-only
            ''' properties below, while Rules is a settable list whose reference callers receive
            ''' directly.
            ''' </summary>
            Private iName As String = ""
            ''' <summary>
            ''' rozsah pravidel a jejich nastavení ceníkových podmínek
            ''' </summary>
            Public Property Rules As List(Of RefferencePriceRuleItem) = New List(Of RefferencePriceRuleItem)
            Private iMode As Modes = Modes._NA
            Private iPercent As Double = 0.0
            Private iValid As Boolean = False
            ''' <summary>
            ''' Marks the rule valid before parsing, so a malformed XMLRules is reported by
            ''' RulesFomXML but still leaves a valid rule with whatever items were parsed before the
            ''' error.
            ''' </summary>
            Public Sub New(Name As String, Mode As Modes, Percent As Double, XMLRules As String)
                iName = Name
                iMode = Mode
                iPercent = Percent
                iValid = True
                Me.RulesFomXML(XMLRules)
            End Sub

            ''' <summary>
            ''' Represents no rule: Valid False, Mode _NA, Percent 0 and an empty Rules list.
            ''' </summary>
            Public Sub New()
                iValid = False
            End Sub
            Public ReadOnly Property Valid As Boolean
                Get
                    Return iValid
                End Get
            End Property
            Public ReadOnly Property Name As String
                Get
                    Return iName
                End Get
            End Property
            Public ReadOnly Property Mode As Modes
                Get
                    Return iMode
                End Get
            End Property
            Public ReadOnly Property Percent As Double
                Get
                    Return iPercent
                End Get
            End Property

            ''' <summary>
            ''' Serialises Rules into the layout RulesFomXML reads: Configuration, then RuleItems,
            ''' then one RuleItem per item with RuleID, RuleIndex and PriceType attributes. Each
            ''' RuleItem holds a DisallowSuppliers element with one DisallowSupplier per excluded
            ''' ID. Items are written in list order, which is the order FirstValue evaluates them.
            ''' </summary>
            Public ReadOnly Property XMLRules As String
                Get
                    Dim newAttr As Xml.XmlAttribute, AttrName As String = "" : Dim xmlDoc As New Xml.XmlDocument
                    Dim xmlDeclaration As Xml.XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "WINDOWS-1250", Nothing)
                    xmlDoc.AppendChild(xmlDeclaration)
                    Dim xmlRoot As Xml.XmlElement = xmlDoc.CreateElement("Configuration") : xmlDoc.AppendChild(xmlRoot)
                    Dim xmlRuleItems As Xml.XmlElement = xmlDoc.CreateElement("RuleItems") : xmlRoot.AppendChild(xmlRuleItems)
                    For Each RefferenceRule As RefferencePriceRuleItem In Me.Rules
                        Dim xmlRuleItem As Xml.XmlElement = xmlDoc.CreateElement("RuleItem") : xmlRuleItems.AppendChild(xmlRuleItem)
                        ' Attribute values are assigned from numbers through implicit conversion,
                        ' so PriceType is written as its numeric enum value, for example 3 for
                        ' Stock, and RulesFomXML converts it back.
                        AttrName = "RuleID" : newAttr = xmlDoc.CreateAttribute(AttrName) : newAttr.Value = RefferenceRule.RuleID : xmlRuleItem.Attributes.Append(newAttr)
                        AttrName = "RuleIndex" : newAttr = xmlDoc.CreateAttribute(AttrName) : newAttr.Value = RefferenceRule.RuleIndex : xmlRuleItem.Attributes.Append(newAttr)
                        AttrName = "PriceType" : newAttr = xmlDoc.CreateAttribute(AttrName) : newAttr.Value = RefferenceRule.PriceType : xmlRuleItem.Attributes.Append(newAttr)
                        Dim xmlDisAllowSuppliers As Xml.XmlElement = xmlDoc.CreateElement("DisallowSuppliers") : xmlRuleItem.AppendChild(xmlDisAllowSuppliers)
                        For Each item As Integer In RefferenceRule.DisallowSuppliers
                            Dim xmlDisallowSupplier As Xml.XmlElement = xmlDoc.CreateElement("DisallowSupplier") : xmlDisAllowSuppliers.AppendChild(xmlDisallowSupplier)
                            AttrName = "IDSupplier" : newAttr = xmlDoc.CreateAttribute(AttrName) : newAttr.Value = item : xmlDisallowSupplier.Attributes.Append(newAttr)
                        Next
                    Next
                    ' The document's InnerXml includes the XML declaration, so the returned string
                    ' starts with it.
                    Return xmlDoc.InnerXml
                End Get
            End Property
            ''' <summary>
            ''' Appends items parsed from XML to Rules in document order, and an empty string leaves
            ''' Rules empty. Attribute strings are converted to the item's Integer and enum types
            ''' implicitly. A missing element or attribute raises an exception that is reported
            ''' rather than rethrown, and items appended before it stay in the list.
            ''' </summary>
            Private Sub RulesFomXML(XML As String)
                Try
                    If XML.Length > 0 Then
                        ' With XmlResolver set to Nothing, loading the document does not fetch any
                        ' external resource it references.
                        Dim xmlDoc As New Xml.XmlDocument : xmlDoc.XmlResolver = Nothing : xmlDoc.InnerXml = XML
                        For Each ruleItem As Xml.XmlNode In xmlDoc.SelectSingleNode("Configuration").SelectSingleNode("RuleItems").ChildNodes
                            ' Arguments are passed in the constructor's order of RuleID,
                            ' PriceType, RuleIndex, which differs from the attribute order that
                            ' XMLRules writes.
                            Dim newRule As New RefferencePriceRuleItem(ruleItem.Attributes("RuleID").Value, _
                                                                       ruleItem.Attributes("PriceType").Value, _
                                                                       ruleItem.Attributes("RuleIndex").Value)

                            ' Every RuleItem needs a DisallowSuppliers element, even an empty one,
                            ' because SelectSingleNode otherwise returns Nothing and this loop
                            ' raises an error; XMLRules always writes the element.
                            For Each subruleItem As Xml.XmlNode In ruleItem.SelectSingleNode("DisallowSuppliers").ChildNodes
                                Dim DisallowSupplierRuleID As Integer = subruleItem.Attributes("IDSupplier").Value
                                newRule.DisallowSuppliers.Add(DisallowSupplierRuleID)
                            Next
                            Me.Rules.Add(newRule)
                        Next
                    End If
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
                    End If
                End Try
            End Sub
            ''' <summary>
            ''' One entry of a rule. RuleID is either a Variables slot code or a positive supplier
            ''' ID, PriceType matters only for the on-stock slots, and DisallowSuppliers lists the
            ''' supplier IDs excluded from that item's slot. RuleIndex is stored and written to XML,
            ''' but the price builders follow list order.
            ''' </summary>
            Public Class RefferencePriceRuleItem
                Public Property RuleID As Integer = -1
                Public Property RuleIndex As Integer = -1
                Public Property PriceType As RefPriceCondtionOptions = RefPriceCondtionOptions.PriceList
                Public Property DisallowSuppliers As List(Of Integer) = New List(Of Integer)
                ''' <summary>
                ''' The argument order is RuleID, PriceType, RuleIndex; RulesFomXML relies on this
                ''' order when it passes the three attribute strings.
                ''' </summary>
                Public Sub New(iRuleID As Integer, iPriceType As RefPriceCondtionOptions, RuleIndex As Integer)
                    Me.RuleID = iRuleID
                    Me.PriceType = iPriceType
                    Me.RuleIndex = RuleIndex
                End Sub

                ''' <summary>
                ''' Copies RuleID, PriceType and RuleIndex only, so the copy starts with its own
                ''' empty DisallowSuppliers list from the property initialiser.
                ''' </summary>
                Public Sub New(Rule As RefferencePriceRuleItem)
                    Me.RuleID = Rule.RuleID
                    Me.PriceType = Rule.PriceType
                    Me.RuleIndex = Rule.RuleIndex
                End Sub
            End Class
        End Class
    End Class
End Namespace
