' Builds a management report of goods and service turnover and margin, compared with plan, for the
' current year, month and day, and shows it in an Infragistics grid as nested groups. LoadReport2
' runs from the toolbar's refresh tool. It asks six CompanyBussinesInfo objects (year, month and
' day, each for goods and for services) for totals and for breakdowns by branch, employee, top
' customers and salesman, looks up the matching CompanyPlans figures, and writes one DataTable row
' per figure. Binding that table to IxleZaGrid1 brings in the layout handler that formats the
' columns, and the group-by handlers decide which groups start open and swap their arrow icons.
' LoadReport fills the lstReport list view with a similar year-only breakdown, using list groups
' instead of a table.
Imports Core.NETCore
Imports Core.NETCore.WorldRegions
Imports Core.NETCore.BI
Imports Core.NETCore.Strediska
Imports Core.NETCore.Partneri
Imports Core.NETCore.Exporting
Imports Core.NETCore.UserInterface


''' <summary>
''' Manager report form: IxleZaGrid1 shows the table built in LoadReport2 as nested groups, and the
''' toolbar refreshes or exports it.
''' </summary>
Public Class frmBIReport

    ''' <summary>
    ''' Receives private events for this form through PrivateEventHandled. WithEvents is what lets
    ''' the Handles clause below attach eh_NewPrivateEvent. The instance is created together with
    ''' the form, so the handler is live from construction on.
    ''' </summary>
    Private WithEvents eh As NETCore.EventsPrivate.Service.FormPrivateEventsHandler = New NETCore.EventsPrivate.Service.FormPrivateEventsHandler

    ''' <summary>
    ''' Reacts only to events of kind _textinfo and passes their text straight to a message box.
    ''' Every other event kind is received and dropped without any action.
    ''' </summary>
    Private Sub eh_NewPrivateEvent(ByVal IDEvent As NETCore.EventsPrivate.Enums.PrivateEvent, ByVal EventText As String) Handles eh.PrivateEventHandled
        If IDEvent = NETCore.EventsPrivate.Enums.PrivateEvent._textinfo Then
            MsgBox(EventText)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by the tool's Key string, so these strings must match the tool
    ''' keys exactly, including case and diacritics. A click on any other tool falls through the
    ''' Select Case and does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Aktualizovat"
                ' Refresh rebuilds the whole table from the current clock time, so a later click
                ' picks up new data and, after midnight, a new day, month or year.
                LoadReport2()
            Case "Export"
                ' The export writes out IxleZaGrid1, so it contains whatever the last refresh
                ' bound to the grid.
                DataExporter.ExportGrid(Me.IxleZaGrid1, "", Core.Enums.ExportVyber.Vse)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the lstReport list view with yearly goods and service figures, one list group per
    ''' breakdown. Each item carries Plan, Hodnota (the actual value), Plneni (actual as a percent
    ''' of plan) and PlneniPG, which is Plneni capped at 100. The yearly goods CompanyBussinesInfo
    ''' supplies the totals, the branch, employee and top-customer lists. Turnover and profit for
    ''' each breakdown go into two separate groups built from the same list.
    ''' </summary>
    Private Sub LoadReport()
        ' Formats are set on the column definitions before the items are cleared, so they survive
        ' the Clear calls and apply to every item added afterward. The pattern puts spaces between
        ' digit groups and shows no decimals, e.g. 1234567 appears as 1 234 567.
        Me.lstReport.SubItemColumns("Plan").Format = "# ### ##0"
        Me.lstReport.SubItemColumns("Hodnota").Format = "# ### ##0"
        ' Clearing items and groups first makes each call replace the previous report. It also
        ' keeps the fixed group keys and item keys added below from colliding with those of an
        ' earlier run.
        Me.lstReport.Items.Clear()
        Me.lstReport.Groups.Clear()
        ' BeginUpdate suspends repainting while many items are added. The matching EndUpdate sits
        ' in the Finally block, so the list repaints even when a lookup throws partway through.
        Me.lstReport.BeginUpdate()
        Try
            ' The currency code is read once and written into every item's Mena cell, so all
            ' amounts in the list are labelled with the same native currency.
            Dim MenaZkratka As String = Currency.Nativni.Zkratka
            Dim iYear As Integer = Now.Year
            Dim iMonth As Integer = Now.Month
            Dim iDay As Integer = Now.Day
            ' Count of customers requested from CustomerTurnover. It is also written into the
            ' customer group captions, so changing it keeps caption and request in step.
            Dim iCust_Top As Integer = 15

            ' infos 
            Dim GoodIndoBussinessInfo_Year As New CompanyBussinesInfo(iYear, CompanyBussinesInfo.TurnoverTypes.GoodsByIssue)
            ' Each CompanyBussinesInfo covers one period and one turnover type. The period is
            ' chosen by how many date parts its constructor gets: the year alone, year and month,
            ' or year, month and day.
            Dim ServiceIndoBussinessInfo_Year As New CompanyBussinesInfo(iYear, CompanyBussinesInfo.TurnoverTypes.Services)
            Dim GoodIndoBussinessInfo_Month As New CompanyBussinesInfo(iYear, iMonth, CompanyBussinesInfo.TurnoverTypes.GoodsByIssue)
            Dim ServiceIndoBussinessInfo_Month As New CompanyBussinesInfo(iYear, iMonth, CompanyBussinesInfo.TurnoverTypes.Services)
            Dim GoodIndoBussinessInfo_Day As New CompanyBussinesInfo(iYear, iMonth, iDay, CompanyBussinesInfo.TurnoverTypes.GoodsByIssue)
            Dim ServiceIndoBussinessInfo_Day As New CompanyBussinesInfo(iYear, iMonth, iDay, CompanyBussinesInfo.TurnoverTypes.Services)

            'Rok zabo    
            Me.lstReport.Groups.Add("YearGoods", "Rok " & iYear & " - tržby za zboží celkové")
            ' Yearly goods total. The Obrat item compares turnover with the company year plan, and
            ' the Marže item compares profit with that plan's profit figure.
            Dim TOver As CompanyBussinesInfo.TurnoverInfo = GoodIndoBussinessInfo_Year.TotalTurnover
            ' Item keys combine group and figure and must be unique within the list view. Group
            ' assignment uses the group key added just above, so the group must exist before its
            ' items.
            Dim lvi As Infragistics.Win.UltraWinListView.UltraListViewItem = Me.lstReport.Items.Add("YearGoodsTurnover")
            lvi.Group = Me.lstReport.Groups.Item("YearGoods")
            lvi.SubItems("Plan").Value = CompanyPlans.YearPlan(iYear).Turnover
            lvi.SubItems("Hodnota").Value = TOver.Turnover
            ' Plneni is the actual value as a percent of plan. A plan of 200000 and an actual of
            ' 150000 give 100 / 200000 * 150000 = 75. A plan of zero or less gives 0 instead of a
            ' division, so a missing plan reads as no fulfilment.
            lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
            ' PlneniPG clamps the percentage to at most 100. An actual of 250000 against the same
            ' plan gives Plneni 125 but PlneniPG 100. Values up to 100, including negative ones,
            ' pass through unchanged.
            lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
            lvi.Value = "Obrat "
            lvi.SubItems("Mena").Value = MenaZkratka
            ' Same yearly total, now for profit. It reuses lvi for a new item, so the earlier item
            ' is already complete in the list by this point.
            lvi = Me.lstReport.Items.Add("YearGoodsProfit")
            lvi.Group = Me.lstReport.Groups.Item("YearGoods")
            lvi.SubItems("Plan").Value = CompanyPlans.YearPlan(iYear).Profit
            lvi.SubItems("Hodnota").Value = TOver.Profit
            lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
            lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
            lvi.Value = "Marže "
            lvi.SubItems("Mena").Value = MenaZkratka

            'Rok služ
            Me.lstReport.Groups.Add("YearServices", "Rok " & iYear & " - tržby za služby celkové")
            ' Yearly services total, shown as turnover only. No Plneni or PlneniPG is computed for
            ' this item, so those cells stay empty for it.
            TOver = ServiceIndoBussinessInfo_Year.TotalTurnover
            lvi = Me.lstReport.Items.Add("YearServicesTurnover")
            lvi.Group = Me.lstReport.Groups.Item("YearServices")
            lvi.SubItems("Plan").Value = CompanyPlans.YearPlan(iYear).Turnover
            lvi.SubItems("Hodnota").Value = TOver.Turnover
            lvi.Value = "Obrat "
            lvi.SubItems("Mena").Value = MenaZkratka

            ' rok zabo pob
            Dim sList As SortedList(Of Integer, CompanyBussinesInfo.TurnoverInfo) = GoodIndoBussinessInfo_Year.BranchTurnover
            ' BranchTurnover returns a SortedList keyed by branch id, so branch items appear in
            ' ascending id order. The same list is walked twice, once for turnover here and once
            ' for profit below, so both groups list the branches in the same order.
            Me.lstReport.Groups.Add("YearGoodsByBranchTurnover", "Rok " & iYear & " - tržby za zboží podle poboček")
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                ' Appending the branch id keeps each item key unique, because SortedList keys
                ' cannot repeat.
                lvi = Me.lstReport.Items.Add("YearGoodsByBranchTurnover_" & nStrID.ToString())
                lvi.Group = Me.lstReport.Groups.Item("YearGoodsByBranchTurnover")
                ' The per-branch plan comes from the two-argument YearPlan call, unlike the
                ' company-wide plan used for the totals.
                lvi.SubItems("Plan").Value = CompanyPlans.YearPlan(iYear, nStrID).Turnover
                lvi.SubItems("Hodnota").Value = TOver.Turnover
                lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
                lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
                ' The visible label is the word for the measure followed by the branch name from
                ' Stredisko.Nazev. The id appears only in the key.
                lvi.Value = "Obrat " & Stredisko.Nazev(nStrID, True)
                lvi.SubItems("Mena").Value = MenaZkratka
            Next
            ' Profit counterpart of the branch group, reading Profit from both the plan and the
            ' actual figures.
            Me.lstReport.Groups.Add("YearGoodsByBranchProfit", "Rok " & iYear & " - marže podle poboček")
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                lvi = Me.lstReport.Items.Add("YearGoodsByBranchProfit_" & nStrID.ToString())
                lvi.Group = Me.lstReport.Groups.Item("YearGoodsByBranchProfit")
                lvi.SubItems("Plan").Value = CompanyPlans.YearPlan(iYear, nStrID).Profit
                lvi.SubItems("Hodnota").Value = TOver.Profit
                lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
                lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
                lvi.Value = "Marže za " & Stredisko.Nazev(nStrID, True)
                lvi.SubItems("Mena").Value = MenaZkratka
            Next

            ' rok zabo zam
            sList = GoodIndoBussinessInfo_Year.EmployeeTurnover
            ' Employee breakdown from EmployeeTurnover, keyed by user id. There is no employee
            ' plan here: Plan is set to 0, so the guard below always yields Plneni 0 and therefore
            ' PlneniPG 0 for each employee item.
            Me.lstReport.Groups.Add("YearGoodsByEmployeeTurnover", "Rok " & iYear & " - tržby za zboží podle zaměstnanců")
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                lvi = Me.lstReport.Items.Add("YearGoodsByEmployeeTurnover_" & nUserID.ToString())
                lvi.Group = Me.lstReport.Groups.Item("YearGoodsByEmployeeTurnover")
                lvi.SubItems("Plan").Value = 0
                lvi.SubItems("Hodnota").Value = TOver.Turnover
                lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
                lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
                lvi.Value = "Obrat " & Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "")
                lvi.SubItems("Mena").Value = MenaZkratka
            Next
            ' Profit counterpart of the employee group, walking the same SortedList so employees
            ' appear in the same id order.
            Me.lstReport.Groups.Add("YearGoodsByEmployeeProfit", "Rok " & iYear & " - marže podle zaměstnanců")
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                lvi = Me.lstReport.Items.Add("YearGoodsByEmployeeProfit_" & nUserID.ToString())
                lvi.Group = Me.lstReport.Groups.Item("YearGoodsByEmployeeProfit")
                lvi.SubItems("Plan").Value = 0
                lvi.SubItems("Hodnota").Value = TOver.Profit
                lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
                lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
                lvi.Value = "Marže za " & Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "")
                lvi.SubItems("Mena").Value = MenaZkratka
            Next

            'Rok zabo zák - nverše
            sList = GoodIndoBussinessInfo_Year.CustomerTurnover(iCust_Top)
            ' Customer breakdown from CustomerTurnover with iCust_Top. The result is still a
            ' SortedList keyed by partner id, so items are listed by id, not by size of turnover.
            Me.lstReport.Groups.Add("YearGoodsByCustomerTurnover", _
                                    "Rok " & iYear & " - tržby za zboží podle zákazníků (TOP " & iCust_Top & ")")
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                lvi = Me.lstReport.Items.Add("YearGoodsByCustomerTurnover_" & nPtrID.ToString())
                lvi.Group = Me.lstReport.Groups.Item("YearGoodsByCustomerTurnover")
                lvi.SubItems("Plan").Value = 0
                lvi.SubItems("Hodnota").Value = TOver.Turnover
                lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
                lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
                ' The label is the partner name from Partner.Nazev. As in the employee groups,
                ' Plan is 0, so Plneni and PlneniPG are always 0 here.
                lvi.Value = "Obrat " & Partner.Nazev(nPtrID)
                lvi.SubItems("Mena").Value = MenaZkratka
            Next
            ' Profit counterpart of the customer group, over the same list and in the same order.
            Me.lstReport.Groups.Add("YearGoodsByCustomerProfit", _
                                    "Rok " & iYear & " - marže podle zákazníků (TOP " & iCust_Top & ")")
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                lvi = Me.lstReport.Items.Add("YearGoodsByCustomerProfit_" & nPtrID.ToString())
                lvi.Group = Me.lstReport.Groups.Item("YearGoodsByCustomerProfit")
                lvi.SubItems("Plan").Value = 0
                lvi.SubItems("Hodnota").Value = TOver.Profit
                lvi.SubItems("Plneni").Value = IIf(lvi.SubItems("Plan").Value > 0, (100 / lvi.SubItems("Plan").Value) * lvi.SubItems("Hodnota").Value, 0)
                lvi.SubItems("PlneniPG").Value = IIf(lvi.SubItems("Plneni").Value <= 100, lvi.SubItems("Plneni").Value, 100)
                lvi.Value = "Marže za " & Partner.Nazev(nPtrID)
                lvi.SubItems("Mena").Value = MenaZkratka
            Next
        Catch ex As Exception
            ' Any failure stops the rest of the report and shows the current method's signature
            ' together with the exception message. Groups and items added before the failure stay
            ' in the list.
            MsgBox("Chyba v: " & Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
        Finally
            ' Always runs, so the list view leaves update mode whether the build finished or
            ' failed.
            Me.lstReport.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one flat DataTable covering the current year, month and day and binds it to
    ''' IxleZaGrid1. The grid groups the rows by period label, by breakdown and by goods or
    ''' services. Rows are appended in a fixed order, but the grid's group-by sort, not the order of
    ''' appending, decides what the user sees. Plan-based figures appear only where a positive plan
    ''' exists. Day rows carry no plans at all.
    ''' </summary>
    Private Sub LoadReport2()
        ' Puts up a progress notice while the figures are calculated. The TaskHide call in the
        ' Finally block takes it down after both success and failure.
        NETCore.UserInterface.UI.TaskShow(Me, "BI report", "Probíhá výpočet dat a zobrazení reportu...", "")

        ' A new table on every refresh. Binding it replaces the previous one, so no rows carry
        ' over between runs.
        Dim dt As New DataTable

        ' Columns added without a type hold strings, so the numeric year written to Obdobi is
        ' stored as text. Every column key here is referenced again by the sort calls and by
        ' InitializeLayout, so renaming one means renaming it there too.
        dt.Columns.Add("TypObdobi")
        dt.Columns.Add("Obdobi")
        dt.Columns.Add("DruhObratu")
        dt.Columns.Add("PodDruhObratu")
        dt.Columns.Add("Popis")
        ' Money and percentage columns are typed Decimal. That lets them take DBNull for empty
        ' cells, sort numerically, and use the grid's numeric Format strings.
        dt.Columns.Add("PlanObrat", GetType(Decimal))
        dt.Columns.Add("Obrat", GetType(Decimal))
        dt.Columns.Add("PlneniObrat", GetType(Decimal))
        dt.Columns.Add("PlanMarze", GetType(Decimal))
        dt.Columns.Add("Marze", GetType(Decimal))
        dt.Columns.Add("PlneniMarze", GetType(Decimal))
        dt.Columns.Add("Mena")

        ' BeginUpdate on lstReport is paired with EndUpdate in the Finally block, which keeps the
        ' list view's update state balanced even if building the table throws.
        Me.lstReport.BeginUpdate()

        Try
            Dim MenaZkratka As String = Currency.Nativni.Zkratka
            Dim iYear As Integer = Now.Year
            Dim iMonth As Integer = Now.Month
            Dim iDay As Integer = Now.Day
            ' Top-customer count. It is passed to CustomerTurnover and written into the DruhObratu
            ' label, so the customer rows of each period land in one group named with this number.
            Dim iCust_Top As Integer = 15

            ' infos 
            Dim GoodIndoBussinessInfo_Year As New CompanyBussinesInfo(iYear, CompanyBussinesInfo.TurnoverTypes.GoodsByIssue)
            Dim ServiceIndoBussinessInfo_Year As New CompanyBussinesInfo(iYear, CompanyBussinesInfo.TurnoverTypes.Services)
            Dim GoodIndoBussinessInfo_Month As New CompanyBussinesInfo(iYear, iMonth, CompanyBussinesInfo.TurnoverTypes.GoodsByIssue)
            Dim ServiceIndoBussinessInfo_Month As New CompanyBussinesInfo(iYear, iMonth, CompanyBussinesInfo.TurnoverTypes.Services)
            Dim GoodIndoBussinessInfo_Day As New CompanyBussinesInfo(iYear, iMonth, iDay, CompanyBussinesInfo.TurnoverTypes.GoodsByIssue)
            ' Six figure sources: year, month and day, each for goods (GoodsByIssue) and for
            ' services. The period is chosen by how many date parts the constructor receives.
            Dim ServiceIndoBussinessInfo_Day As New CompanyBussinesInfo(iYear, iMonth, iDay, CompanyBussinesInfo.TurnoverTypes.Services)

            '#Region "Rok"

            Dim sPeriod As String
            Dim sTypeSort_FirstLevel As String
            Dim sTypeSort_SecondLevel As String

            ' These three labels become TypObdobi, the outermost grouping level. The grid orders
            ' those groups by sorting the label text in ascending order, so renaming a label can
            ' change the order in which the periods appear.
            sPeriod = "Aktuální rok"
            sTypeSort_FirstLevel = "Aktuální měsíc"
            sTypeSort_SecondLevel = "Dnes"


            '####### ROK a Celkove
            Dim TOver As CompanyBussinesInfo.TurnoverInfo = GoodIndoBussinessInfo_Year.TotalTurnover
            ' The company year plan is read once for the goods total row. Plan figures of zero or
            ' less are treated as no plan throughout this method.
            Dim xPlan As CompanyPlans.CompanyPlanItem = CompanyPlans.YearPlan(iYear)
            Dim dr As DataRow = dt.Rows.Add()
            dr.Item("TypObdobi") = sPeriod
            dr.Item("Obdobi") = iYear
            dr.Item("DruhObratu") = "Celkové"
            dr.Item("PodDruhObratu") = "Zboží"
            dr.Item("Popis") = "Celkové tržby za zboží"
            ' A plan of zero or less is stored as DBNull, so the cell shows blank instead of 0.
            dr.Item("PlanObrat") = IIf(xPlan.Turnover > 0, xPlan.Turnover, DBNull.Value)
            dr.Item("Obrat") = TOver.Turnover
            dr.Item("PlanMarze") = IIf(xPlan.Profit > 0, xPlan.Profit, DBNull.Value)
            dr.Item("Marze") = TOver.Profit
            ' Fulfilment is 100 / plan * actual. A plan of 500000 and an actual of 400000 give 80.
            ' Without a positive plan the cell is DBNull rather than a percentage.
            dr.Item("PlneniObrat") = IIf(xPlan.Turnover > 0, (100 / xPlan.Turnover) * TOver.Turnover, DBNull.Value)
            dr.Item("PlneniMarze") = IIf(xPlan.Profit > 0, (100 / xPlan.Profit) * TOver.Profit, DBNull.Value)
            dr.Item("Mena") = MenaZkratka

            ' Services total row. The plan used is the separate TurnOverServices figure, and the
            ' margin columns are DBNull because only service turnover is reported here.
            TOver = ServiceIndoBussinessInfo_Year.TotalTurnover
            xPlan = CompanyPlans.YearPlan(iYear)
            dr = dt.Rows.Add()
            dr.Item("TypObdobi") = sPeriod
            dr.Item("Obdobi") = iYear
            dr.Item("DruhObratu") = "Celkové"
            dr.Item("PodDruhObratu") = "Služby"
            dr.Item("Popis") = "Celkové tržby za služby"
            dr.Item("PlanObrat") = IIf(xPlan.TurnOverServices > 0, xPlan.TurnOverServices, DBNull.Value)
            dr.Item("Obrat") = TOver.Turnover
            dr.Item("PlanMarze") = DBNull.Value
            dr.Item("Marze") = DBNull.Value
            dr.Item("PlneniObrat") = IIf(xPlan.TurnOverServices > 0, (100 / xPlan.TurnOverServices) * TOver.Turnover, DBNull.Value)
            dr.Item("PlneniMarze") = DBNull.Value
            dr.Item("Mena") = MenaZkratka

            '######### ROK a podle pobocek
            Dim sList As SortedList(Of Integer, CompanyBussinesInfo.TurnoverInfo) = GoodIndoBussinessInfo_Year.BranchTurnover
            ' One row per branch key from BranchTurnover, each with its own plan from the
            ' two-argument YearPlan. Popis holds the branch name, which is the visible label
            ' inside the group.
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                xPlan = CompanyPlans.YearPlan(iYear, nStrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle poboček"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Stredisko.Nazev(nStrID, True)
                dr.Item("PlanObrat") = IIf(xPlan.Turnover > 0, xPlan.Turnover, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = IIf(xPlan.Profit > 0, xPlan.Profit, DBNull.Value)
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = IIf(xPlan.Turnover > 0, (100 / xPlan.Turnover) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = IIf(xPlan.Profit > 0, (100 / xPlan.Profit) * TOver.Profit, DBNull.Value)
                dr.Item("Mena") = MenaZkratka
            Next

            ' Service branch rows use the same per-branch plan lookup but compare turnover with
            ' TurnOverServices, and they leave the margin columns empty.
            sList = ServiceIndoBussinessInfo_Year.BranchTurnover
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                xPlan = CompanyPlans.YearPlan(iYear, nStrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle poboček"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Stredisko.Nazev(nStrID, True)
                dr.Item("PlanObrat") = IIf(xPlan.TurnOverServices > 0, xPlan.TurnOverServices, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = DBNull.Value
                dr.Item("PlneniObrat") = IIf(xPlan.TurnOverServices > 0, (100 / xPlan.TurnOverServices) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '##### ROk a Podle zamestnanců
            sList = GoodIndoBussinessInfo_Year.EmployeeTurnover
            ' Employee rows carry actual turnover and margin only. All plan and fulfilment cells
            ' are DBNull because no employee plan is looked up.
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle zaměstnanců"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "(není)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            ' Service employee rows, unlike the service total and branch rows, do fill Marze with
            ' TOver.Profit.
            sList = ServiceIndoBussinessInfo_Year.EmployeeTurnover
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle zaměstnanců"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "(není)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '############# ROK a Podle zákazníků - nverše
            sList = GoodIndoBussinessInfo_Year.CustomerTurnover(iCust_Top)
            ' Customer rows come from CustomerTurnover with the top count. The DruhObratu text,
            ' including its double space, is repeated in all six customer loops and must stay
            ' identical in each, because the grid groups rows by exact value.
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle zákazníků  (TOP " & iCust_Top & ")"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Partner.Nazev(nPtrID)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next
            ' Service counterpart for the top customers. It shares the same DruhObratu text, so
            ' goods and services of one period meet under one customer group and split only at the
            ' PodDruhObratu level.
            sList = ServiceIndoBussinessInfo_Year.CustomerTurnover(iCust_Top)
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle zákazníků  (TOP " & iCust_Top & ")"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Partner.Nazev(nPtrID)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '################ ROK podle obchodníků
            sList = GoodIndoBussinessInfo_Year.SalesmanTurnover
            ' Salesman rows take per-salesman plans from YearPlanSalesman, keyed by the same id
            ' used for the name lookup. Plan and fulfilment follow the same positive-plan rule as
            ' the branch rows.
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                xPlan = CompanyPlans.YearPlanSalesman(iYear, nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle obchodníků"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nPtrID, "(ostatní)")
                dr.Item("PlanObrat") = IIf(xPlan.Turnover > 0, xPlan.Turnover, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = IIf(xPlan.Profit > 0, xPlan.Profit, DBNull.Value)
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = IIf(xPlan.Turnover > 0, (100 / xPlan.Turnover) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = IIf(xPlan.Profit > 0, (100 / xPlan.Profit) * TOver.Profit, DBNull.Value)
                dr.Item("Mena") = MenaZkratka
            Next

            ' Service salesman rows compare turnover with the salesman's TurnOverServices plan and
            ' leave the margin columns empty.
            sList = ServiceIndoBussinessInfo_Year.SalesmanTurnover
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                xPlan = CompanyPlans.YearPlanSalesman(iYear, nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sPeriod
                dr.Item("Obdobi") = iYear
                dr.Item("DruhObratu") = "Podle obchodníků"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nPtrID, "(ostatní)")
                dr.Item("PlanObrat") = IIf(xPlan.TurnOverServices > 0, xPlan.TurnOverServices, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = DBNull.Value
                dr.Item("PlneniObrat") = IIf(xPlan.TurnOverServices > 0, (100 / xPlan.TurnOverServices) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '#End Region

            '#Region "Mesic"
            ' prvni uroven


            ' Měsíc a Celkove
            TOver = GoodIndoBussinessInfo_Month.TotalTurnover
            ' Month rows repeat the year layout, using the MonthPlan calls for the company, branch
            ' and salesman plans. They are filed under the first-level label for the current
            ' month.
            xPlan = CompanyPlans.MonthPlan(iYear, iMonth)
            dr = dt.Rows.Add()
            dr.Item("TypObdobi") = sTypeSort_FirstLevel
            ' Format(iMonth, "#00") pads the month to two digits, so month 3 is written as 03
            ' after the year and a dot, while 11 stays 11.
            dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
            dr.Item("DruhObratu") = "Celkové"
            dr.Item("PodDruhObratu") = "Zboží"
            dr.Item("Popis") = "Celkové tržby za zboží"
            dr.Item("PlanObrat") = IIf(xPlan.Turnover > 0, xPlan.Turnover, DBNull.Value)
            dr.Item("Obrat") = TOver.Turnover
            dr.Item("PlanMarze") = IIf(xPlan.Profit > 0, xPlan.Profit, DBNull.Value)
            dr.Item("Marze") = TOver.Profit
            dr.Item("PlneniObrat") = IIf(xPlan.Turnover > 0, (100 / xPlan.Turnover) * TOver.Turnover, DBNull.Value)
            dr.Item("PlneniMarze") = IIf(xPlan.Profit > 0, (100 / xPlan.Profit) * TOver.Profit, DBNull.Value)
            dr.Item("Mena") = MenaZkratka

            TOver = ServiceIndoBussinessInfo_Month.TotalTurnover
            xPlan = CompanyPlans.MonthPlan(iYear, iMonth)
            dr = dt.Rows.Add()
            dr.Item("TypObdobi") = sTypeSort_FirstLevel
            dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
            dr.Item("DruhObratu") = "Celkové"
            dr.Item("PodDruhObratu") = "Služby"
            dr.Item("Popis") = "Celkové tržby za služby"
            dr.Item("PlanObrat") = IIf(xPlan.TurnOverServices > 0, xPlan.TurnOverServices, DBNull.Value)
            dr.Item("Obrat") = TOver.Turnover
            dr.Item("PlanMarze") = DBNull.Value
            dr.Item("Marze") = DBNull.Value
            dr.Item("PlneniObrat") = IIf(xPlan.TurnOverServices > 0, (100 / xPlan.TurnOverServices) * TOver.Turnover, DBNull.Value)
            dr.Item("PlneniMarze") = DBNull.Value
            dr.Item("Mena") = MenaZkratka

            'Mesic a pobocky
            sList = GoodIndoBussinessInfo_Month.BranchTurnover
            ' Monthly branch rows use the three-argument MonthPlan with the branch id, mirroring
            ' the yearly branch rows.
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                xPlan = CompanyPlans.MonthPlan(iYear, iMonth, nStrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle poboček"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Stredisko.Nazev(nStrID, True)
                dr.Item("PlanObrat") = IIf(xPlan.Turnover > 0, xPlan.Turnover, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = IIf(xPlan.Profit > 0, xPlan.Profit, DBNull.Value)
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = IIf(xPlan.Turnover > 0, (100 / xPlan.Turnover) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = IIf(xPlan.Profit > 0, (100 / xPlan.Profit) * TOver.Profit, DBNull.Value)
                dr.Item("Mena") = MenaZkratka
            Next

            sList = ServiceIndoBussinessInfo_Month.BranchTurnover
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                xPlan = CompanyPlans.MonthPlan(iYear, iMonth, nStrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle poboček"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Stredisko.Nazev(nStrID, True)
                dr.Item("PlanObrat") = IIf(xPlan.TurnOverServices > 0, xPlan.TurnOverServices, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = DBNull.Value
                dr.Item("PlneniObrat") = IIf(xPlan.TurnOverServices > 0, (100 / xPlan.TurnOverServices) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '##### Mesic a Podle zamestnanců
            sList = GoodIndoBussinessInfo_Month.EmployeeTurnover
            ' Monthly employee rows, like the yearly ones, carry actuals only, with every plan
            ' cell DBNull.
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle zaměstnanců"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "(není)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            sList = ServiceIndoBussinessInfo_Month.EmployeeTurnover
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle zaměstnanců"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "(není)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '############# Mesic a podle zakazniku - nverše
            sList = GoodIndoBussinessInfo_Month.CustomerTurnover(iCust_Top)
            ' Monthly customer rows reuse the same top count and the same DruhObratu text as the
            ' yearly ones.
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle zákazníků  (TOP " & iCust_Top & ")"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Partner.Nazev(nPtrID)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next
            sList = ServiceIndoBussinessInfo_Month.CustomerTurnover(iCust_Top)
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle zákazníků  (TOP " & iCust_Top & ")"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Partner.Nazev(nPtrID)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '################ Mesic podle obchodníků
            sList = GoodIndoBussinessInfo_Month.SalesmanTurnover
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                ' Monthly salesman plans come from MonthPlanSalesman with year, month and salesman
                ' id.
                xPlan = CompanyPlans.MonthPlanSalesman(iYear, iMonth, nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle obchodníků"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nPtrID, "(ostatní)")
                dr.Item("PlanObrat") = IIf(xPlan.Turnover > 0, xPlan.Turnover, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = IIf(xPlan.Profit > 0, xPlan.Profit, DBNull.Value)
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = IIf(xPlan.Turnover > 0, (100 / xPlan.Turnover) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = IIf(xPlan.Profit > 0, (100 / xPlan.Profit) * TOver.Profit, DBNull.Value)
                dr.Item("Mena") = MenaZkratka
            Next

            sList = ServiceIndoBussinessInfo_Month.SalesmanTurnover
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                xPlan = CompanyPlans.MonthPlanSalesman(iYear, iMonth, nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_FirstLevel
                dr.Item("Obdobi") = iYear & "." & Format(iMonth, "#00")
                dr.Item("DruhObratu") = "Podle obchodníků"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nPtrID, "(ostatní)")
                dr.Item("PlanObrat") = IIf(xPlan.TurnOverServices > 0, xPlan.TurnOverServices, DBNull.Value)
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = DBNull.Value
                dr.Item("PlneniObrat") = IIf(xPlan.TurnOverServices > 0, (100 / xPlan.TurnOverServices) * TOver.Turnover, DBNull.Value)
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '#End Region

            '#Region "Den"
            'druha uroven
            ' Den a Celkove
            TOver = GoodIndoBussinessInfo_Day.TotalTurnover
            ' Day rows carry no plan figures. Each plan and fulfilment cell in the day section is
            ' DBNull, so only actual turnover and margin are shown for today.
            xPlan = CompanyPlans.MonthPlan(iYear, iMonth)
            dr = dt.Rows.Add()
            dr.Item("TypObdobi") = sTypeSort_SecondLevel
            ' The day period text is day.month.year with a two-digit day and month, e.g. day 5 of
            ' month 3 becomes 05.03. followed by the year.
            dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
            dr.Item("DruhObratu") = "Celkové"
            dr.Item("PodDruhObratu") = "Zboží"
            dr.Item("Popis") = "Celkové tržby za zboží"
            dr.Item("PlanObrat") = DBNull.Value
            dr.Item("Obrat") = TOver.Turnover
            dr.Item("PlanMarze") = DBNull.Value
            dr.Item("Marze") = TOver.Profit
            dr.Item("PlneniObrat") = DBNull.Value
            dr.Item("PlneniMarze") = DBNull.Value
            dr.Item("Mena") = MenaZkratka

            TOver = ServiceIndoBussinessInfo_Day.TotalTurnover
            xPlan = CompanyPlans.MonthPlan(iYear, iMonth)
            dr = dt.Rows.Add()
            dr.Item("TypObdobi") = sTypeSort_SecondLevel
            dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
            dr.Item("DruhObratu") = "Celkové"
            dr.Item("PodDruhObratu") = "Služby"
            dr.Item("Popis") = "Celkové tržby za služby"
            dr.Item("PlanObrat") = DBNull.Value
            dr.Item("Obrat") = TOver.Turnover
            dr.Item("PlanMarze") = DBNull.Value
            dr.Item("Marze") = DBNull.Value
            dr.Item("PlneniObrat") = DBNull.Value
            dr.Item("PlneniMarze") = DBNull.Value
            dr.Item("Mena") = MenaZkratka

            'Den a pobocky
            sList = GoodIndoBussinessInfo_Day.BranchTurnover
            ' Today's branch rows show goods margin. The matching service branch rows below leave
            ' margin empty.
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                xPlan = CompanyPlans.MonthPlan(iYear, iMonth, nStrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle poboček"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Stredisko.Nazev(nStrID, True)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka

            Next
            sList = ServiceIndoBussinessInfo_Day.BranchTurnover
            For Each nStrID As Integer In sList.Keys
                TOver = sList.Item(nStrID)
                xPlan = CompanyPlans.MonthPlan(iYear, iMonth, nStrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle poboček"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Stredisko.Nazev(nStrID, True)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = DBNull.Value
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '##### Den a Podle zamestnanců
            sList = GoodIndoBussinessInfo_Day.EmployeeTurnover
            ' Today's employee rows, for goods and then services, both carry turnover and margin.
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle zaměstnanců"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "(není)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            sList = ServiceIndoBussinessInfo_Day.EmployeeTurnover
            For Each nUserID As Integer In sList.Keys
                TOver = sList.Item(nUserID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle zaměstnanců"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nUserID, "(není)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '############# Den a podle zakazniku - nverše
            sList = GoodIndoBussinessInfo_Day.CustomerTurnover(iCust_Top)
            ' Today's top customers use the same DruhObratu text as the other periods, so the
            ' grouping stays consistent across all three periods.
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle zákazníků  (TOP " & iCust_Top & ")"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Partner.Nazev(nPtrID)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next
            sList = ServiceIndoBussinessInfo_Day.CustomerTurnover(iCust_Top)
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle zákazníků  (TOP " & iCust_Top & ")"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Partner.Nazev(nPtrID)
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            '################ Den podle obchodníků
            sList = GoodIndoBussinessInfo_Day.SalesmanTurnover
            ' Today's salesman rows have no plan. Goods rows carry margin, while the service rows
            ' that follow leave Marze empty.
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle obchodníků"
                dr.Item("PodDruhObratu") = "Zboží"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nPtrID, "(ostatní)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = TOver.Profit
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            sList = ServiceIndoBussinessInfo_Day.SalesmanTurnover
            For Each nPtrID As Integer In sList.Keys
                TOver = sList.Item(nPtrID)
                dr = dt.Rows.Add()
                dr.Item("TypObdobi") = sTypeSort_SecondLevel
                dr.Item("Obdobi") = Format(iDay, "#00") & "." & Format(iMonth, "#00") & "." & iYear
                dr.Item("DruhObratu") = "Podle obchodníků"
                dr.Item("PodDruhObratu") = "Služby"
                dr.Item("Popis") = Uzivatele.Uzivatel.JmenoUzivatele(nPtrID, "(ostatní)")
                dr.Item("PlanObrat") = DBNull.Value
                dr.Item("Obrat") = TOver.Turnover
                dr.Item("PlanMarze") = DBNull.Value
                dr.Item("Marze") = DBNull.Value
                dr.Item("PlneniObrat") = DBNull.Value
                dr.Item("PlneniMarze") = DBNull.Value
                dr.Item("Mena") = MenaZkratka
            Next

            ' Binding the table makes the grid run InitializeLayout, which applies the captions,
            ' formats and widths set there. The grid then shows only the columns of this new
            ' table.
            Me.IxleZaGrid1.DataSource = dt

            ' OutlookGroupBy lets the columns added to SortedColumns with groupBy set become
            ' nested grouping levels instead of a flat sort.
            Me.IxleZaGrid1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy


            ' Three group-by levels, outermost first: the period label ascending, then the
            ' breakdown label ascending, then goods or services descending, so 'Zboží' comes
            ' before 'Služby'. The second argument of Add is the descending flag and the third is
            ' groupBy.
            Me.IxleZaGrid1.DisplayLayout.Bands(0).SortedColumns.Add("TypObdobi", False, True)
            Me.IxleZaGrid1.DisplayLayout.Bands(0).SortedColumns.Add("DruhObratu", False, True)
            Me.IxleZaGrid1.DisplayLayout.Bands(0).SortedColumns.Add("PodDruhObratu", True, True)

            '#End Region

        Catch ex As Exception
            ' A failure shows the method and the message. If it happens before DataSource is set,
            ' the grid keeps showing the previous table.
            MsgBox("Chyba v: " & Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
        Finally
            Me.lstReport.EndUpdate()
            ' Runs on every path, so the progress notice from TaskShow never stays on screen after
            ' the method ends.
            Core.NETCore.UserInterface.UI.TaskHide()
        End Try
    End Sub

    ''' <summary>
    ''' Only group rows get the icon change. The right arrow marks a collapsed group, and ordinary
    ''' data rows keep their appearance.
    ''' </summary>
    Private Sub IxleZaGrid1_AfterRowCollapsed(sender As Object, e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles IxleZaGrid1.AfterRowCollapsed
        If e.Row.IsGroupByRow Then
            e.Row.Appearance.Image = My.Resources.Resources.navigate_right_16
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of the collapse handler: an expanded group row shows the down arrow.
    ''' </summary>
    Private Sub IxleZaGrid1_AfterRowExpanded(sender As Object, e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles IxleZaGrid1.AfterRowExpanded
        If e.Row.IsGroupByRow Then
            e.Row.Appearance.Image = My.Resources.Resources.navigate_down_16
        End If
    End Sub

    ''' <summary>
    ''' Runs for each group row as the grid builds it. Rows without a parent are the outermost
    ''' period groups, which start expanded in black. Each deeper group (breakdown and goods or
    ''' services) starts collapsed on white with gray, non-bold text, overriding the bold set for
    ''' group rows in InitializeLayout.
    ''' </summary>
    Private Sub IxleZaGrid1_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles IxleZaGrid1.InitializeGroupByRow
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Row
        If row.ParentRow Is Nothing Then
            row.Expanded = True
            row.Appearance.ForeColor = Color.Black
        Else
            row.Expanded = False
            row.Appearance.BackColor = Color.White
            row.Appearance.ForeColor = Color.DimGray
            row.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False

        End If


    End Sub

    ''' <summary>
    ''' Applies the look of the grouped report whenever a data source is bound. It looks columns up
    ''' by key, so each key named here must exist in the table built by LoadReport2.
    ''' </summary>
    Private Sub IxleZaGrid1_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles IxleZaGrid1.InitializeLayout

        With e.Layout

            ' '[value]' shows only the grouped value in a group row, e.g. 'Dnes', without the
            ' column caption or the row count.
            .Override.GroupByRowDescriptionMask = "[value]"
            .Override.GroupByRowExpansionStyle = Infragistics.Win.UltraWinGrid.GroupByRowExpansionStyle.Default
            .Override.GroupByRowAppearance.BackColor = Color.WhiteSmoke
            .Override.GroupByRowAppearance.BackColor = Color.WhiteSmoke
            .Override.GroupByRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            .Override.GroupByRowAppearance.BorderColor = Color.White
            .Override.GroupByRowAppearance.FontData.SizeInPoints = 10
            .Override.GroupByRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Override.GroupByRowSpacingBefore = 0
            .Override.GroupByRowSpacingAfter = 0
            ' The default group-row icon is the right arrow. The expand and collapse handlers
            ' replace it row by row.
            .Override.GroupByRowAppearance.Image = My.Resources.Resources.navigate_right_16
            .Override.GroupByRowInitialExpansionState = Infragistics.Win.UltraWinGrid.GroupByRowInitialExpansionState.Expanded

            ' A compact group-by box with rounded buttons and a white-to-light-gray vertical
            ' gradient sits above the grid.
            .GroupByBox.Style = Infragistics.Win.UltraWinGrid.GroupByBoxStyle.Compact
            .GroupByBox.ButtonBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
            .GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            .GroupByBox.Appearance.BackColor = Color.White
            .GroupByBox.Appearance.BackColor2 = Color.WhiteSmoke
            .GroupByBox.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical


            ' Column headers stay fixed at the top instead of repeating inside each group.
            .Override.HeaderPlacement = Infragistics.Win.UltraWinGrid.HeaderPlacement.FixedOnTop
            ' Any summaries are shown inside the group rows rather than in separate footer rows.
            .Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.InGroupByRows

            ' All visible columns are resized to fill the width of the grid.
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            .Appearance.BackColor = Color.White

            With .Bands(0)
                .Override.CellAppearance.FontData.SizeInPoints = 12

                ' Each nested group level is indented 15 pixels, while data rows get no extra band
                ' indentation.
                .IndentationGroupByRow = 15
                .Indentation = 0

                ' Rows have no border but cells have solid light borders, giving a grid of thin
                ' lines without heavy row separators.
                .Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
                .Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid

                .Override.CellAppearance.BorderColor = Color.WhiteSmoke

                With .Columns("TypObdobi")
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                    .Header.Caption = "Období"
                End With
                With .Columns("Obdobi")
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                    ' Obdobi is hidden. The period is already named by the TypObdobi group, so the
                    ' exact year, month or date text stays in the data but is not displayed.
                    .Hidden = True
                End With
                With .Columns("DruhObratu")
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                    .Header.Caption = "Zborazení"
                End With
                With .Columns("PodDruhObratu")
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                    .Header.Caption = "Skupina"
                End With
                ' Popis is the row label, so it is bold and wider than the other text columns.
                With .Columns("Popis")
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                    .CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Width = 250
                    .Header.Caption = "Popis"
                End With
                With .Columns("PlanObrat")
                    ' Amounts are shown with spaces between thousands and no decimals, e.g.
                    ' 1234567 as 1 234 567. DBNull cells stay blank.
                    .Format = "# ### ##0"
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Header.Caption = "Obrat" & vbNewLine & "(plán)"
                End With
                With .Columns("Obrat")
                    .Format = "# ### ##0"
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    ' The actual turnover and margin columns are bold so that they stand out from
                    ' the plan columns beside them.
                    .Header.Caption = "Obrat" & vbNewLine & "(aktuálně)"
                    .CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                End With
                With .Columns("PlanMarze")
                    .Format = "# ### ##0"
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Header.Caption = "Marže" & vbNewLine & "(plán)"
                End With
                With .Columns("Marze")
                    .Format = "# ### ##0"
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Header.Caption = "Marže" & vbNewLine & "(aktuálně)"
                    .CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                End With
                With .Columns("PlneniObrat")
                    ' Fulfilment percentages keep two decimals, e.g. 80 appears as 80.00 with the
                    ' culture's decimal separator.
                    .Format = "#0.00"
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Header.Caption = "Plnění" & vbNewLine & "(Obrat)"
                End With
                With .Columns("PlneniMarze")
                    .Format = "#0.00"
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Header.Caption = "Plnění" & vbNewLine & "(marže)"
                End With
                With .Columns("Mena")
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                    .Header.Caption = "Měna"
                    ' Mena is narrow and gray because every row holds the same native currency
                    ' code taken from Currency.Nativni.
                    .Width = 45
                    .CellAppearance.ForeColor = Color.DarkGray
                End With


            End With


        End With

    End Sub
End Class
