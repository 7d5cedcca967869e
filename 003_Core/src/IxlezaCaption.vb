Public Class IxlezaCaption

#Region "Definice proměnné"
    Dim sForm As Form = Nothing ' Pro návrat na původní dialog se seznamem
    Dim iAutoSearch As Boolean = False ' Automatické vyhlášení OnSearchEventu při zadání nového textu do textboxu
    Dim iStartDateRange As StartDateRanges = StartDateRanges.LastDay ' Datumový rozsah pro počáteční datový filtr
    ''' <summary>
    ''' Možnosti počátečního rozsahu vyhledávání
    ''' </summary>
    ''' <remarks></remarks>
    Enum StartDateRanges
        LastDay = 1
        LastWeek = 2
        LastMonth = 3
        LastQuarter = 4
        LastSixMonths = 5
        LastYear = 6
        'Konec kompletních
        LastCompleteWeek = 10
        LastCompleteMonth = 11
        LastCompleteQuarter = 12
        LastCompleteSixMonths = 13
        LastCompleteYear = 14
    End Enum
#End Region

#Region "Vzhled gridu"
    ''' <summary>
    ''' Control pro nastavení vzhledu gridu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GridLayout() As ctlVzhled
        Get
            Return CtlVzhled1
        End Get
        Set(ByVal value As ctlVzhled)
            CtlVzhled1 = value
        End Set
    End Property
#End Region

#Region "Rodičovské okno"
    ''' <summary>
    ''' Inicializace controlu
    ''' </summary>
    ''' <param name="Src"></param>
    ''' <remarks></remarks>
    Public Sub Init(ByVal Src As Object)
        If Not Src Is Nothing Then
            If TypeOf (Src) Is Form Then
                sForm = Src
            Else
                sForm = Src.ParentForm
            End If
        End If
    End Sub

    ''' <summary>
    ''' Návrat na rodičovské okno, které zavolalo tento dialog.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        ' Návrat na původní dialog
        If Not sForm Is Nothing Then
            sForm.Activate()
            sForm.BringToFront()
            sForm.Show()

            Me.ParentForm.Close()
        End If
    End Sub
#End Region

#Region "Hlavní panel"
    ''' <summary>
    ''' Aktivace formuláře při vstupu na control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub IxlezaCaption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetStartDateRange()

        Try
            If Me.ParentForm IsNot Nothing Then
                If Me.ParentForm.MdiParent IsNot Nothing Then
                    btnFly.Enabled = True
                    btnLock.Enabled = False

                Else
                    btnFly.Enabled = False
                    btnLock.Enabled = True
                End If
            End If
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Datum začátku intervalu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateFrom() As Date
        Get
            Return dtFrom.Value
        End Get
        Set(ByVal Value As Date)
            dtFrom.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Datum konce intervalu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateTo() As Date
        Get
            Return dtTo.Value
        End Get
        Set(ByVal Value As Date)
            dtTo.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Nastavení počátečního nastavení datumového filtru
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetStartDateRange()
        Select Case iStartDateRange
            Case Is = StartDateRanges.LastDay
                Me.dtFrom.Value = Now
                Me.dtTo.Value = Now
            Case Is = StartDateRanges.LastWeek
                Me.dtFrom.Value = Now.AddDays(-7)
                Me.dtTo.Value = Now
            Case Is = StartDateRanges.LastMonth
                Me.dtFrom.Value = Now.AddMonths(-1)
                Me.dtTo.Value = Now
            Case Is = StartDateRanges.LastQuarter
                Me.dtFrom.Value = Now.AddMonths(-3)
                Me.dtTo.Value = Now
            Case Is = StartDateRanges.LastSixMonths
                Me.dtFrom.Value = Now.AddMonths(-6)
                Me.dtTo.Value = Now
            Case Is = StartDateRanges.LastYear
                Me.dtFrom.Value = Now.AddYears(-1)
                Me.dtTo.Value = Now

            Case Is = StartDateRanges.LastCompleteWeek
                Me.dtFrom.Value = Now.AddDays(-Weekday(Now, FirstDayOfWeek.Monday) - 6)
                Me.dtTo.Value = Now.AddDays(-Weekday(Now, FirstDayOfWeek.Monday))

            Case Is = StartDateRanges.LastCompleteMonth
                Me.dtFrom.Value = DateSerial(Now.Year, Now.Month - 1, 1)
                Me.dtTo.Value = DateSerial(Now.Year, Now.Month, 0)

            Case Is = StartDateRanges.LastCompleteQuarter
            Case Is = StartDateRanges.LastCompleteSixMonths
            Case Is = StartDateRanges.LastCompleteYear
        End Select
    End Sub

    ''' <summary>
    ''' Nastavení vzhledu buttonů Vyjmout a Ukotvit 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub IxlezaCaption_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Height = 48

        Try
            If Me.ParentForm IsNot Nothing Then
                If Me.ParentForm.MdiParent IsNot Nothing Then
                    btnFly.Enabled = True
                    btnLock.Enabled = False
                Else
                    btnFly.Enabled = False
                    btnLock.Enabled = True
                End If
            End If
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Caption - klíčové slovo, které se zobrazuje v panelu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Caption() As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal value As String)
            lblCaption.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Description - Popis aktuálního dialogu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Description() As String
        Get
            Return lblDesc.Text
        End Get
        Set(ByVal value As String)
            lblDesc.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Zobrazování tlačítko zpět
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewBackButtonControl() As Boolean
        Get
            Return Nothing
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Zobrazování tlačítko pro vzhled
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewGridLayout() As Boolean
        Get
            Return pnVzhled.Visible
        End Get
        Set(ByVal value As Boolean)
            pnVzhled.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Zobrazování buttonu pro TOPového filtru
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewTopSelect() As Boolean
        Get
            Return btnTopSelect.Visible
        End Get
        Set(ByVal value As Boolean)
            btnTopSelect.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Zobrazování buttonu pro obnovení
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewRefreshButton() As Boolean
        Get
            Return btnRefresh.Visible
        End Get
        Set(ByVal value As Boolean)
            btnRefresh.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Zobrazování názvu a popisu panelu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewCaption() As Boolean
        Get
            Return lblCaption.Visible
        End Get
        Set(ByVal value As Boolean)
            lblCaption.Visible = value
            lblDesc.Visible = value
        End Set
    End Property
#End Region

#Region "Vyhledávání"
    ''' <summary>
    ''' Přidání sloupce do seznamu polí ve vyhledavaci nabídce
    ''' </summary>
    ''' <param name="ColumnName"></param>
    ''' <remarks></remarks>
    Public Sub AddSearchColumn(ByVal ColumnName As String, ByVal ColumnKey As String)
        Me.AddSearchColumn(ColumnName, ColumnKey, True)
    End Sub

    ''' <summary>
    ''' Přidání sloupce do seznamu polí ve vyhledavaci nabídce
    ''' </summary>
    ''' <param name="ColumnName"></param>
    ''' <param name="ColumnKey">Klíč daného sloupce</param>
    ''' <param name="Checked"></param>
    ''' <remarks></remarks>
    Public Sub AddSearchColumn(ByVal ColumnName As String, ByVal ColumnKey As String, ByVal Checked As Boolean)
        Dim li As New Infragistics.Win.UltraWinListView.UltraListViewItem(ColumnKey)
        li.Value = ColumnName
        li.CheckState = IIf(Checked, CheckState.Checked, CheckState.Unchecked)
        lstColumns.ViewSettingsDetails.ImageSize = Size.Empty
        lstColumns.Items.Add(li)
    End Sub

    ''' <summary>
    ''' Přidání sloupce datumu do seznamu polí ve vyhledavaci nabídce
    ''' </summary>
    ''' <param name="ColumnName"></param>
    ''' <remarks></remarks>
    Public Sub AddDateColumn(ByVal ColumnName As String, ByVal ColumnKey As String)
        Me.AddDateColumn(ColumnName, ColumnKey, True)
    End Sub

    ''' <summary>
    ''' Přidání sloupce datumu do seznamu polí ve vyhledavaci nabídce
    ''' </summary>
    ''' <param name="ColumnName"></param>
    ''' <param name="Checked"></param>
    ''' <remarks></remarks>
    Public Sub AddDateColumn(ByVal ColumnName As String, ByVal ColumnKey As String, ByVal Checked As Boolean)
        Dim li As New Infragistics.Win.UltraWinListView.UltraListViewItem(ColumnKey)
        li.Value = ColumnName
        li.CheckState = IIf(Checked, CheckState.Checked, CheckState.Unchecked)
        lstColumnsDate.ViewSettingsDetails.ImageSize = Size.Empty
        lstColumnsDate.Items.Add(li)
    End Sub

    ''' <summary>
    ''' Zobrazit vyhledavací okno
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewSearch() As Boolean
        Get
            Return pn_search.Visible
        End Get
        Set(ByVal Value As Boolean)
            pn_search.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Zobrazit pokročilé možnosti vyhledávání
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewSearchOptions() As Boolean
        Get
            Return btnSearchOptions.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnSearchOptions.Visible = Value
            btnSearchOptions_Separator.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Aktuální vyhledávaný text
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SearchText() As String
        Get
            Return txtSearch.Text
        End Get
        Set(ByVal Value As String)
            txtSearch.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Při změně textu ve vyhledávací textboxu se automaticky vyvolá OnSearchEvent
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AutoSearch() As Boolean
        Get
            Return iAutoSearch
        End Get
        Set(ByVal Value As Boolean)
            iAutoSearch = Value
        End Set
    End Property

#Region "Datumový filtr"

    ''' <summary>
    ''' Zobrazovat datum?
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewDate() As Boolean
        Get
            Return pnDatum.Visible
        End Get
        Set(ByVal Value As Boolean)
            pnDatum.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Zobrazovat zaškrtávací pole datumů?
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ViewDateCheck() As Boolean
        Get
            Return pnDatesCheckHolder.Visible
        End Get
        Set(ByVal Value As Boolean)
            pnDatesCheckHolder.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Datumový filtr **Od** je aktivní?
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateFromChecked() As Boolean
        Get
            Return chkDateFrom.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkDateFrom.Checked = Value
        End Set
    End Property

    ''' <summary>
    ''' Datumový filtr **Do** je aktivní?
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateToChecked() As Boolean
        Get
            Return chkDateTo.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkDateTo.Checked = Value
        End Set
    End Property

    ''' <summary>
    ''' Nastaveni a vraceni pocatecniho ucelu vyhledavani
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property StartDateRange() As StartDateRanges
        Get
            Return iStartDateRange
        End Get
        Set(ByVal Value As StartDateRanges)
            iStartDateRange = Value
            SetStartDateRange()
        End Set
    End Property
#End Region

#Region "Vyhledávací events"
    ''' <summary>
    ''' Událost vyvolaná při kliknutí na tlačítko hledat ve vyhledávacím nebo filtračním poli nebo v průběhu
    ''' psaní textu, pokud je zapnuté AutoSearch
    ''' </summary>
    ''' <remarks></remarks>
    Public Event OnSearch()

    ''' <summary>
    ''' Click na Hledej nebo Vycisti
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtSearch_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtSearch.EditorButtonClick
        If e.Button.Key = "find" And txtSearch.Text.Length > 0 Then
            RaiseEvent OnSearch()
        ElseIf e.Button.Key = "clear" Then
            txtSearch.Text = ""
            RaiseEvent OnSearch()
        End If
    End Sub
#End Region

#Region "Grid navigace"
    Private iNavigatedGrid As Infragistics.Win.UltraWinGrid.UltraGrid = Nothing
    ''' <summary>
    ''' Grid, který se ovládá z vyhledávacího pole - šipky dolů - prochází se v gridu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NavigatedGrid() As Infragistics.Win.UltraWinGrid.UltraGrid
        Get
            Return iNavigatedGrid
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinGrid.UltraGrid)
            iNavigatedGrid = Value
        End Set
    End Property

    ''' <summary>
    ''' Jdi na první řádek v gridu
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub IxlezaCaption_GoFirst() Handles Me.GoFirst
        ' Pokud není definován grid, tak se nechá nic nedělat
        If iNavigatedGrid Is Nothing Then Exit Sub

        ' Aktivace záznamu
        ' Hlavní grid
        If iNavigatedGrid.Rows.Count > 0 Then iNavigatedGrid.Rows(0).Selected = True
        ' Podgrid
        If iNavigatedGrid.Selected.Rows.Count > 0 Then iNavigatedGrid.Selected.Rows(0).Activate()
    End Sub

    ''' <summary>
    ''' Jdi Na poslední řádek v gridu
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub IxlezaCaption_GoLast() Handles Me.GoLast
        ' Pokud není definován grid, tak se nechá nic nedělat
        If iNavigatedGrid Is Nothing Then Exit Sub

        ' Výběr záznamu
        ' Hlavní grid
        If iNavigatedGrid.Rows.Count > 0 Then iNavigatedGrid.Rows(iNavigatedGrid.Rows.Count - 1).Selected = True
        ' Podgrid
        If iNavigatedGrid.Selected.Rows.Count > 0 Then iNavigatedGrid.Selected.Rows(0).Activate()

    End Sub

    ''' <summary>
    ''' Jdi na další řádek v gridu
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub IxlezaCaption_GoNext() Handles Me.GoNext
        ' Pokud není definován grid, tak se nechá nic nedělat
        If iNavigatedGrid Is Nothing Then Exit Sub

        ' Výběr záznamu
        ' Hlavní grid
        If iNavigatedGrid.Selected.Rows.Count = 0 And iNavigatedGrid.Rows.Count > 0 Then
            iNavigatedGrid.Rows(0).Selected = True
        ElseIf iNavigatedGrid.Selected.Rows.Count > 0 And iNavigatedGrid.Rows.Count > 0 Then
            If iNavigatedGrid.Selected.Rows(0).Index = iNavigatedGrid.Rows.Count - 1 Then
                iNavigatedGrid.Rows(0).Selected = True
            Else
                iNavigatedGrid.Rows(iNavigatedGrid.Selected.Rows(0).Index + 1).Selected = True
            End If
        End If

        ' Podgrid
        If iNavigatedGrid.Selected.Rows.Count > 0 Then iNavigatedGrid.Selected.Rows(0).Activate()

    End Sub

    ''' <summary>
    ''' Jdi na předchozí řádek v gridu
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub IxlezaCaption_GoPrev() Handles Me.GoPrev
        ' Pokud není definován grid, tak se nechá nic nedělat
        If iNavigatedGrid Is Nothing Then Exit Sub

        ' Výběr záznamu
        ' Hlavní grid
        If iNavigatedGrid.Selected.Rows.Count = 0 And iNavigatedGrid.Rows.Count > 0 Then
            iNavigatedGrid.Rows(0).Selected = True
        ElseIf iNavigatedGrid.Selected.Rows.Count > 0 And iNavigatedGrid.Rows.Count > 0 Then
            If iNavigatedGrid.Selected.Rows(0).Index = 0 Then
                iNavigatedGrid.Rows(iNavigatedGrid.Rows.Count - 1).Selected = True
            Else
                iNavigatedGrid.Rows(iNavigatedGrid.Selected.Rows(0).Index - 1).Selected = True
            End If
        End If

        ' Podgrid
        If iNavigatedGrid.Selected.Rows.Count > 0 Then iNavigatedGrid.Selected.Rows(0).Activate()

    End Sub

    ''' <summary>
    ''' Delegate pro události potřebné pro práci s gridem
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub GoNextEventHandler()
    Public Event GoNext As GoNextEventHandler

    Public Delegate Sub GoPrevEventHandler()
    Public Event GoPrev As GoPrevEventHandler

    Public Delegate Sub GoFirstEventHandler()
    Public Event GoFirst As GoFirstEventHandler

    Public Delegate Sub GoLastEventHandler()
    Public Event GoLast As GoLastEventHandler

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            RaiseEvent GoNext()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            RaiseEvent GoPrev()
        ElseIf e.KeyCode = Keys.Home Then
            e.SuppressKeyPress = True
            RaiseEvent GoFirst()
        ElseIf e.KeyCode = Keys.End Then
            e.SuppressKeyPress = True
            RaiseEvent GoLast()
        End If
    End Sub

    ''' <summary>
    ''' Stisknutím ENTER se vyvolá funkce hledej
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then RaiseEvent OnSearch()
    End Sub
#End Region

#Region "Podrobný zápis vyhledávacího textu"
    ''' <summary>
    ''' Defaultní metoda vyhledávání při uživatelském zadání hledaného textu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DefaultSearchMode() As Core.Enums.MetodaHledani
        Get
            Select Case UltraOptionSet1.CheckedItem.DataValue
                Case Is = 1
                    Return Core.Enums.MetodaHledani.ZacatekPole
                Case Is = 2
                    Return Core.Enums.MetodaHledani.Kdekoli
                Case Is = 3
                    Return Core.Enums.MetodaHledani.KonecPole
                Case Is = 4
                    Return Core.Enums.MetodaHledani.PresnaHodnota
            End Select
        End Get
        Set(ByVal Value As Core.Enums.MetodaHledani)
            Select Case Value
                Case Is = Core.Enums.MetodaHledani.ZacatekPole
                    UltraOptionSet1.CheckedIndex = 0
                Case Is = Core.Enums.MetodaHledani.Kdekoli
                    UltraOptionSet1.CheckedIndex = 1
                Case Is = Core.Enums.MetodaHledani.KonecPole
                    UltraOptionSet1.CheckedIndex = 2
                Case Is = Core.Enums.MetodaHledani.PresnaHodnota
                    UltraOptionSet1.CheckedIndex = 3
            End Select
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Úprava SQL Dotazu dle vyhledávacího textu. Je nutné doplnit již definovanou SQL vlastností
    ''' tabulky data a tato funkce je provede/doplní o další val W
    ''' </summary>
    ''' <param name="OrigQry">Původní SQL Statement, který se má modifikovat</param>
    ''' <returns>Modifikovaný SQL Stmt</returns>
    ''' <remarks></remarks>
    Public Function SQL_GetTextQry(ByVal OrigQry As String) As String
        If lstColumns.Items.Count < 1 Then Return OrigQry
        If lstColumns.CheckedItems.Count < 1 Then Return OrigQry
        If txtSearch.Text = "" Then Return OrigQry
        Dim Cnt As Integer
        Dim SearchText As String = ""
        Dim SearchString As String = ""
        Dim Content As String = ""
        ' Apostrofy v hledaném textu se zdvojí, aby nemohly ukončit řetězec v SQL
        Dim SafeText As String = Replace(Replace(Replace(Replace(txtSearch.Text, "'", "''"), "[", "[[]"), "%", "[%]"), "_", "[_]")

        ' Vytvoření pattern pro vyhledávaný text
        Select Case UltraOptionSet1.CheckedItem.DataValue
            Case Is = 1
                SearchString = SafeText & "%"
            Case Is = 2
                SearchString = "%" & SafeText & "%"
            Case Is = 3
                SearchString = "%" & SafeText
            Case Is = 4
                SearchString = SafeText
        End Select

        Dim it As Infragistics.Win.UltraWinListView.UltraListViewItem
        For Cnt = 0 To lstColumns.CheckedItems.Count - 1
            it = lstColumns.CheckedItems(Cnt)
            If Cnt = 0 Then
                SearchText = SearchText & " [" & lstColumns.CheckedItems(Cnt).Key & "] like '" & SearchString & "'   "
            Else
                SearchText = SearchText & " OR [" & lstColumns.CheckedItems(Cnt).Key & "] like '" & SearchString & "'   "
            End If

        Next

        Content = "SELECT * FROM (" & OrigQry & ") DTBL WHERE  " & SearchText
        Return Content
    End Function

    ''' <summary>
    ''' Pokročilá vyhledávací funkce s modifikováním zadávaného SQL dotazu. Musí se aktivovat vlasnost ViewDateOptions,
    ''' nadefinovat požadované datlimity (vyjimečně) a nadefinovat data ve vyhledávacím seznamu
    ''' </summary>
    ''' <param name="OrigQry">Ostatní SQL dotaz</param>
    ''' <returns>Modifikovaný SQL</returns>
    ''' <remarks></remarks>
    Public Function SQL_GetDateQry(ByVal OrigQry As String) As String
        If lstColumnsDate.Items.Count < 1 Then Return OrigQry
        If lstColumnsDate.CheckedItems.Count < 1 Then Return OrigQry
        If Not chkDateFrom.Checked And Not chkDateTo.Checked Then Return OrigQry

        Dim Cnt As Integer
        Dim SearchText As String = ""
        Dim Content As String = ""
        Dim it As Infragistics.Win.UltraWinListView.UltraListViewItem


        For Cnt = 0 To lstColumnsDate.CheckedItems.Count - 1
            it = lstColumnsDate.CheckedItems(Cnt)
            If Cnt = 0 Then
                If chkDateFrom.Checked And chkDateTo.Checked Then
                    SearchText = SearchText & " ([" & lstColumnsDate.CheckedItems(Cnt).Key & "] >= '" & Format(dtFrom.Value, "dd.MM.yyyy") & " 00:00:00'   AND [" & lstColumnsDate.CheckedItems(Cnt).Key & "] <= '" & Format(dtTo.Value, "dd.MM.yyyy") & " 23:59:59') "
                ElseIf chkDateFrom.Checked And Not chkDateTo.Checked Then
                    SearchText = SearchText & " ([" & lstColumnsDate.CheckedItems(Cnt).Key & "] >= '" & Format(dtFrom.Value, "dd.MM.yyyy") & " 00:00:00' ) "
                ElseIf Not chkDateFrom.Checked And chkDateTo.Checked Then
                    SearchText = SearchText & " ([" & lstColumnsDate.CheckedItems(Cnt).Key & "] <= '" & Format(dtTo.Value, "dd.MM.yyyy") & " 23:59:59') "
                End If

            Else
                If chkDateFrom.Checked And chkDateTo.Checked Then
                    SearchText = SearchText & " OR ([" & lstColumnsDate.CheckedItems(Cnt).Key & "] >= '" & Format(dtFrom.Value, "dd.MM.yyyy") & " 00:00:00'   AND [" & lstColumnsDate.CheckedItems(Cnt).Key & "] <= '" & Format(dtTo.Value, "dd.MM.yyyy") & " 23:59:59') "
                ElseIf chkDateFrom.Checked And Not chkDateTo.Checked Then
                    SearchText = SearchText & " OR ([" & lstColumnsDate.CheckedItems(Cnt).Key & "] >= '" & Format(dtFrom.Value, "dd.MM.yyyy") & " 00:00:00' ) "
                ElseIf Not chkDateFrom.Checked And chkDateTo.Checked Then
                    SearchText = SearchText & " OR ([" & lstColumnsDate.CheckedItems(Cnt).Key & "] <= '" & Format(dtTo.Value, "dd.MM.yyyy") & " 23:59:59') "
                End If
            End If

        Next
        Content = "SELECT * FROM (" & OrigQry & ") DTBL WHERE  " & SearchText
        Return Content
    End Function

    Public Property ViewImage() As Boolean
        Get
            Return imgImage.Visible
        End Get
        Set(ByVal Value As Boolean)
            imgImage.Visible = Value
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return imgImage.Image
        End Get
        Set(ByVal Value As Image)
            imgImage.Image = Value
        End Set
    End Property

#End Region

#Region "Vyhledávací pole"
    ''' <summary>
    ''' Při každé změně textu se nastaví tlačítka hledat, smazat
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtSearch_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.ValueChanged
        If txtSearch.Text.Length > 0 Then
            If iAutoSearch = False Then
                txtSearch.ButtonsRight("find").Visible = True
            Else
                txtSearch.ButtonsRight("find").Visible = False
            End If
            txtSearch.ButtonsRight("clear").Visible = True
        Else
            txtSearch.ButtonsRight("clear").Visible = False
            txtSearch.ButtonsRight("find").Visible = False
        End If

        If iAutoSearch = True Then RaiseEvent OnSearch()
    End Sub
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        SetLayout()

    End Sub


    Private Sub dtFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.GotFocus
        dtFrom.SelectAll()
    End Sub

    Private Sub dtTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.GotFocus
        dtTo.SelectAll()
    End Sub

    Private Sub chkDateFrom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateFrom.CheckedChanged
        SetLayout()
    End Sub

    Private Sub chkDateTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateTo.CheckedChanged
        SetLayout()
    End Sub


    ''' <summary>
    ''' Povolení datumových polí a tlačítka hledání podle zaškrtnutých datumů
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetLayout()

        If chkDateFrom.Checked Then
            dtFrom.Enabled = True
        Else
            dtFrom.Enabled = False
        End If

        If chkDateTo.Checked Then
            dtTo.Enabled = True
        Else
            dtTo.Enabled = False
        End If

        If Not chkDateFrom.Checked And Not chkDateTo.Checked Then
            btnDateSearch.Enabled = False
        Else
            btnDateSearch.Enabled = True
        End If
  End Sub

    Private Sub btnDateSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateSearch.Click
        RaiseEvent OnSearch()
    End Sub

   Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case Is = "LastDay"
            StartDateRange = StartDateRanges.LastDay
        Case Is = "LastWeek"
            StartDateRange = StartDateRanges.LastWeek
        Case Is = "LastMonth"
                StartDateRange = StartDateRanges.LastMonth
        Case Is = "LastQuarter"
                StartDateRange = StartDateRanges.LastQuarter
        Case Is = "LastSixMonths"
                StartDateRange = StartDateRanges.LastSixMonths
        Case Is = "LastYear"
                StartDateRange = StartDateRanges.LastYear
            Case Is = "FromMonthStart"
                StartDateRange = StartDateRanges.LastDay
                dtFrom.Value = DateSerial(Now.Year, Now.Month, 1)
            Case Is = "FromYearStart"
                StartDateRange = StartDateRanges.LastDay
                dtFrom.Value = DateSerial(Now.Year, 1, 1)
        End Select
        RaiseEvent OnSearch()
    End Sub

    Private Sub btnFly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFly.Click
        If Not Me.ParentForm Is Nothing Then
            If Not Me.ParentForm.MdiParent Is Nothing Then Me.ParentForm.MdiParent = Nothing
        End If
    End Sub

    Private Sub btnLock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLock.Click
        Try
            If Me.ParentForm IsNot Nothing Then NETCore.UserInterface.MainForm.GetNew.AddForm(Me.ParentForm)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Public Property ViewFormControlButtons() As Boolean
        Get
            Return pnFormButtons.Visible
        End Get
        Set(ByVal Value As Boolean)
            pnFormButtons.Visible = Value
        End Set
    End Property

    Private Sub lstColumnsDate_ItemCheckStateChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangingEventArgs) Handles lstColumnsDate.ItemCheckStateChanging
        If lstColumnsDate.CheckedItems.Count = 1 AndAlso e.NewValue = CheckState.Unchecked Then
            e.Cancel = True
            MsgBox("Nejméně jeden sloupec musí být vybrán.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub lstColumns_ItemCheckStateChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangingEventArgs) Handles lstColumns.ItemCheckStateChanging
        If lstColumns.CheckedItems.Count = 1 AndAlso e.NewValue = CheckState.Unchecked Then
            e.Cancel = True
            MsgBox("Nejméně jeden sloupec musí být vybrán.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        RaiseEvent OnSearch()
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ParentForm IsNot Nothing Then
            ' U modalních oken tlačítka pro kotvení rámem, popř web. menu zobrazuje, ale po uchopení a
            ' použití musí zůstat modální okno, proto je zde následující.
            If Me.ParentForm.Modal = True Then
                Me.ParentForm.Hide()
                Me.ParentForm.Show()
            End If
        End If
    End Sub

#Region "TOPový filtr"
    Public Enum TopSelectEnum
        v100 = 100
        v1000 = 1000
        v5000 = 5000
        v10000 = 10000
        v30000 = 30000
        v50000 = 50000
        v100000 = 100000
        v200000 = 200000
        v500000 = 500000
        vAll = -1
    End Enum

    Private iTOPSelect As TopSelectEnum = TopSelectEnum.v5000
   
    Public Function SQL_GetTOPQry(ByVal OrigQry As String) As String
        ' Vrátí očištovaný dotaz pro výpočet podle TOPů
        If iTOPSelect <> TopSelectEnum.vAll Then
            Return "SELECT TOP " & iTOPSelect & " * FROM (" & OrigQry & ") DTBL "
        Else
            Return "SELECT * FROM (" & OrigQry & ") DTBL "
        End If
    End Function

    Private Sub ToolDesigner_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles umVzhled.ToolClick
        If Not CoreProperties.CoreState.State = Enums.SystemState.SystemOnline Then Exit Sub
        ' Převzetí návrhu
        Select Case e.Tool.Key
            Case Is = "v100"
                iTOPSelect = TopSelectEnum.v100
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v1000"
                iTOPSelect = TopSelectEnum.v1000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v5000"
                iTOPSelect = TopSelectEnum.v5000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v10000"
                iTOPSelect = TopSelectEnum.v10000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v30000"
                iTOPSelect = TopSelectEnum.v30000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v50000"
                iTOPSelect = TopSelectEnum.v50000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v100000"
                iTOPSelect = TopSelectEnum.v100000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v200000"
                iTOPSelect = TopSelectEnum.v200000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v500000"
                iTOPSelect = TopSelectEnum.v500000
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
            Case Is = "v_-1"
                iTOPSelect = TopSelectEnum.vAll
                SetTOPButtonLayout()
                RaiseEvent OnSearch()
        End Select
    End Sub

    Public Property TOPValue() As TopSelectEnum
        Get
            Return iTOPSelect
        End Get
        Set(ByVal Value As TopSelectEnum)
            iTOPSelect = Value
            Dim toolKey As String = If(Value = TopSelectEnum.vAll, "v_-1", Value.ToString)
            If (umVzhled.Tools.Exists(toolKey)) Then
                CType(umVzhled.Tools(toolKey), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True
            End If
            SetTOPButtonLayout()
        End Set
    End Property


    ''' <summary>
    ''' Nastavuje ikonu v buttonu na základě hodnoty TOPového filtru.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetTOPButtonLayout()
        If TOPValue = TopSelectEnum.vAll Then
            btnTopSelect.Appearance.Image = My.Resources.Resources.offline_16
        Else
            btnTopSelect.Appearance.Image = My.Resources.Resources.online_16
        End If
    End Sub
#End Region


   
End Class
