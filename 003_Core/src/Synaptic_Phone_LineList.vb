' Shows the PBX phone lines from NETCOM_PhoneLines in an Infragistics grid as a Windows Forms user
' control, with a ticking call time, a state icon and colour per line, group login counters and,
' for ThreeCX, a queue summary. The PBX interface type is read once in the constructor into
' ipbxtype, and it picks the SQL query, the visible toolbar tools and the colouring rules.
' PopulateLines is the central refresh: it rebinds the grid, which fires InitializeLayout and
' InitializeRow, and then calls CallTimer, Status and SetTlacitka. Core events, toolbar clicks and
' setting changes lead back into PopulateLines and into NacistDostupneLinky, which rebuilds the
' line-selection tools. A 500 ms timer keeps the Cas column current, and iPBXVisibleLines filters
' both the grid rows and the line combo.
Imports Core.NETCore.UserInterface
Imports Core.NETCore.EventsWatcher


''' <summary>
''' All SQL run here is SELECT; lines change only through Phone.UI calls, and the host reacts
''' through event_SelectKontakt and event_AddKontakt.
''' </summary>
Public Class Synaptic_Phone_LineList
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fixed at construction and None by default, so at design time or while the system is offline
    ''' PopulateLines returns without binding.
    ''' </summary>
    Private ipbxtype As hardware.PBX.PBXInterfaceType = hardware.PBX.PBXInterfaceType.None

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If Not Me.DesignMode And CoreProperties.CoreState.State = Enums.SystemState.SystemOnline Then
            ipbxtype = Setting.SettingForPBX.UsedPBXInterfaceType

            ' Loaded for the signed-in user's ID before PopulateLines and NacistDostupneLinky run,
            ' because Grd_InitializeRow and NacistNexSpanCboLinky both filter by it.
            iPBXVisibleLines = Settings.User.PBX.VisiblePhoneExtensions(CurrentConnection.mdCurrent.User.ID)

            PopulateLines()

            NacistDostupneLinky()

            ' The queue label starts at 0 and is refreshed only by a NETPHONE_QueueStatusChange
            ' event through QueueCallsCount.
            lblQueueCount.Text = "0"
        End If


    End Sub

#End Region

#Region "Deklarace"

    ''' <summary>
    ''' Carries the row's ID_Kontakt, ID_Provozovna and ID_Osoba values. It is raised by a
    ''' double-click or the SetZakaznik tool when ID_Kontakt is above 0, and it is also forwarded
    ''' from the embedded line detail control.
    ''' </summary>
    Public Event event_SelectKontakt(ByVal ID_Kontakt As Integer, ByVal ID_Provozovna As Integer, ByVal ID_Osoba As Integer)
    ''' <summary>
    ''' Carries the selected row's trimmed Current_CallerID, and is raised only when that text is
    ''' longer than five characters.
    ''' </summary>
    Public Event event_AddKontakt(ByVal Kontakt As String)

#End Region

#Region "UI"

    ' Handeling EventHandler of core
    Private WithEvents SystemEvents As New Core.NETCore.EventsPrivate.Service.FormPrivateEventsHandler

    ' Dispose Event Handler

    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' tmrCall is Nothing until GlobalStartHandling has run, hence the check; stopping it first
        ' keeps Elapsed from posting more CallTimer calls to a control that is being disposed.
        If tmrCall IsNot Nothing Then
            tmrCall.Stop()
            tmrCall.Dispose()
        End If
        SystemEvents.Dispose()
    End Sub

    ''' <summary>
    ''' The per-user set of visible extensions, keyed by trimmed Line_Num text. An empty set means
    ''' no filtering, so every line appears in both the grid and the combo.
    ''' </summary>
    Private iPBXVisibleLines As Phone.PBX.VisibleExtensionItems

    ''' <summary>
    ''' Dispatches the core's global events, and each case reloads only what that event affects. The
    ''' IsDisposed guard drops events that arrive after the control is gone.
    ''' </summary>
    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled

        If Me.IsDisposed Then
            Exit Sub
        End If

        Select Case IDEvent
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_ExtensionVisibilityListChange
                ' A visibility change needs the fresh list before both reloads, because the row
                ' filter and the combo filter read iPBXVisibleLines.
                iPBXVisibleLines = Settings.User.PBX.VisiblePhoneExtensions(CurrentConnection.mdCurrent.User.ID)
                NacistDostupneLinky()
                PopulateLines()

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState
                ' A state change only needs the grid rebound; the line-selection tools stay as
                ' they are.
                PopulateLines()

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeUser
                ' A user change can move who holds which line, so the line-selection tools are
                ' rebuilt as well as the grid.
                NacistDostupneLinky()
                PopulateLines()
                Dim CurrentUserline As Integer = Phone.UI.CurrentUserLine
                ' The detail pane shows only when the user holds a line and the
                ' HidePhoneLineDetail setting is off. CurrentUserLine above 0 means a line is
                ' held; -1 is set on logout.
                If CurrentUserline > 0 And Not Settings.User.PBX.HidePhoneLineDetail(CurrentConnection.mdCurrent.User.ID) Then
                    Synaptic_Phone_LineDetail1.Visible = True
                Else
                    Synaptic_Phone_LineDetail1.Visible = False
                End If

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_QueueStatusChange
                ' QueueCallsCount fills the label only for ThreeCX; for every other type it writes
                ' 0.
                QueueCallsCount()
        End Select

    End Sub

    ''' <summary>
    ''' Runs when core event handling starts: it loads the tools and the grid, shows the detail pane
    ''' if the user holds a line, and starts the tick. The HidePhoneLineDetail setting is not
    ''' consulted on this path.
    ''' </summary>
    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        NacistDostupneLinky()
        PopulateLines()

        Dim CurrentUserline As Integer = Phone.UI.CurrentUserLine
        If CurrentUserline > 0 Then
            Synaptic_Phone_LineDetail1.Visible = True
        Else
            Synaptic_Phone_LineDetail1.Visible = False
        End If

        ' Any previous timer is stopped and disposed, so repeated start notifications leave only
        ' one timer ticking. Because tmrCall is WithEvents, assigning the new instance moves the
        ' Elapsed handler to it.
        If tmrCall IsNot Nothing Then
            tmrCall.Stop()
            tmrCall.Dispose()
        End If
        ' A System.Timers.Timer repeats by default, so CallTimer runs about twice a second.
        tmrCall = New System.Timers.Timer(500)
        tmrCall.Start()

    End Sub

    ''' <summary>
    ''' For ThreeCX, builds one summary string of waiting calls per controlled line with
    ''' ExtensionType 2 and shows it in lblQueueCount; every other PBX type shows 0.
    ''' </summary>
    Private Sub QueueCallsCount()

        Dim cm As New SqlClient.SqlCommand
        Dim ds As SqlClient.SqlDataReader = Nothing
        Dim WaitingCalls As String = ""

        Try

            Select Case ipbxtype
                Case hardware.PBX.PBXInterfaceType.ThreeCX
                    cm.CommandText = "SELECT Line_Name, ISNULL(WaitingCalls,0) AS WaitingCalls FROM NETCOM_PhoneLines WITH (NOLOCK) WHERE ISNULL(PBXType,0)=" & CInt(ipbxtype) & " AND ISNULL(ExtensionType,0)=2 AND ISNULL(IS_Controled,0)=1 "
                    cm.Connection = NETCore.Database.Connection
                    ds = cm.ExecuteReader
                    Do While ds.Read

                        ' Each row appends "name : count | ", and ISNULL plus Val turn a missing
                        ' count into 0. For rows A with 3 and B with 0 this builds "A : 3 | B : 0
                        ' | ".
                        WaitingCalls = WaitingCalls & Trim(ds.Item("Line_Name") & "") & " : " & Val(ds.Item("WaitingCalls") & "") & " | "

                    Loop

                    ' Trim drops the last space and Mid drops the last "|", so the example becomes
                    ' "A : 3 | B : 0 ". With no queue rows the label shows "0".
                    If Trim(WaitingCalls).Length > 0 Then
                        WaitingCalls = Mid(Trim(WaitingCalls), 1, Trim(WaitingCalls).Length - 1)
                    Else
                        WaitingCalls = "0"
                    End If


                    lblQueueCount.Text = WaitingCalls
                Case Else
                    lblQueueCount.Text = "0"
            End Select



        Catch ex As Exception
        Finally
            ' The reader and command are closed even when the query fails. The failure itself is
            ' swallowed, so in that case the label keeps its previous text.
            NETCore.Database.Close(ds, cm)
            WaitingCalls = Nothing
        End Try

    End Sub

#End Region


#Region "Funkce"

    ' Populate Lines

    Private Sub PopulateLines()

        ' Rebinds the grid from a fresh query for the current PBX type, then refreshes everything
        ' derived from the rows: timers, group counters and tool states. A failure is reported by
        ' the user's interface type rather than passed to the caller.
        Try

            Dim SQLPrikaz As String = ""

            Select Case ipbxtype
                Case hardware.PBX.PBXInterfaceType.None
                    ' With no PBX the method returns before binding, which also skips CallTimer,
                    ' Status and SetTlacitka.
                    Exit Sub
                ' OmegaXapi rows have no StavPrihlaseni column, which is why Grd_InitializeLayout
                ' and the non-ThreeCX branch of Grd_InitializeRow test for it with Columns.Exists.
                Case hardware.PBX.PBXInterfaceType.OmegaXapi
                    ' Every query must return the column names the code reads. These are the
                    ' designer band columns plus RingStart, DialStart, CdorvoNiat,
                    ' Current_CallerID, ID_Provozovna, ID_Osoba, Typ, Line_Num and SortIndicator.
                    ' Columns("name") throws for a missing key.
                    SQLPrikaz = "SELECT      NETCOM_PhoneLines.ID, " & _
                                "           isnull(NETCOM_PhoneLines.Current_StateID,0) as ID_Stav, " & _
                                "           NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " & _
                                "           NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " & _
                                "           NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " & _
                                "           NETCOM_PhoneLines.Current_UserID as ID_Uzivatel , " & _
                                "           NETCOM_PhoneLines.Current_CallerID, " & _
                                "           NETCOM_PhoneLines.Typ , " & _
                                "           NETCOM_PhoneLines.Line_Num , " & _
                                "           0 as SortIndicator , " & _
                                "           RingStart , " & _
                                "           DialStart , " & _
                                "           CdorvoNiat , " & _
                                "           '' as Ikona , " & _
                                "           '' as Text , " & _
                                "           'Linka : ' + NETCOM_PhoneLines.Line_Name as Linka , " & _
                                "           'Stav linky : ' + isnull(NETCOM_PhoneLines_CIS_State.Text,'Neznámý stav linky') + ' ' + isnull(NETCOM_PhoneLines.Current_CallerID,'Neznámé číslo') + ' ' + isnull(v_KONTAKTY_Nazev.Nazev,'') as Stav, " & _
                                "           'Přihlášený uživatel : ' + isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel , " & _
                                "           '00:00:00' as Cas " & _
                                "FROM       NETCOM_PhoneLines with (nolock) " & _
                                "           LEFT JOIN NETCOM_PhoneLines_CIS_State with (nolock) ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " & _
                                "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " & _
                                "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " & _
                                "WHERE      Is_Controled=1 And isnull(PBXType,0)=" & CInt(hardware.PBX.PBXInterfaceType.OmegaXapi) & _
                                "ORDER BY   SortIndex "
                ' NexSpan and ThreeCX add StavPrihlaseni (IsLoggedInGroup, default 0) and a
                ' Typ-dependent word in Stav for Typ 1 and 2. The isnull fallbacks are needed
                ' because concatenating a NULL in SQL Server yields NULL, which would blank the
                ' whole Stav or Uzivatel text.
                Case hardware.PBX.PBXInterfaceType.NexSpan
                    SQLPrikaz = "SELECT      NETCOM_PhoneLines.ID, " & _
                                "           isnull(NETCOM_PhoneLines.Current_StateID,0) as ID_Stav, " & _
                                "           NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " & _
                                "           NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " & _
                                "           NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " & _
                                "           NETCOM_PhoneLines.Current_UserID as ID_Uzivatel , " & _
                                "           NETCOM_PhoneLines.Current_CallerID, " & _
                                "           NETCOM_PhoneLines.Typ , " & _
                                "           NETCOM_PhoneLines.Line_Num , " & _
                                "           0 as SortIndicator , " & _
                                "           RingStart , " & _
                                "           DialStart , " & _
                                "           CdorvoNiat , " & _
                                "           '' as Ikona , " & _
                                "           '' as Text , " & _
                                "           'Linka : ' + NETCOM_PhoneLines.Line_Name as Linka , " & _
                                "           'Stav linky : ' + isnull(NETCOM_PhoneLines_CIS_State.Text,'Neznámý stav linky') + ' ' + CASE WHEN Typ = 1 THEN 'příchozí ' ELSE '' END + CASE WHEN Typ = 2 THEN 'odchozí ' ELSE '' END + isnull(NETCOM_PhoneLines.Current_CallerID,'Neznámé číslo') + ' ' + isnull(v_KONTAKTY_Nazev.Nazev,'') as Stav, " & _
                                "           'Přihlášený uživatel : ' + isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel , " & _
                                "           '00:00:00' as Cas, " & _
                                "           isnull(NETCOM_PhoneLines.IsLoggedInGroup,0) as StavPrihlaseni " & _
                                "FROM       NETCOM_PhoneLines with (nolock) " & _
                                "           LEFT JOIN NETCOM_PhoneLines_CIS_State with (nolock) ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " & _
                                "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " & _
                                "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " & _
                                "WHERE      Is_Controled=1 And isnull(PBXType,0)=" & CInt(hardware.PBX.PBXInterfaceType.NexSpan) & _
                                "ORDER BY   SortIndex "
                ' Identical to the NexSpan query apart from the PBXType value, so a column change
                ' has to be made in all three queries.
                Case hardware.PBX.PBXInterfaceType.ThreeCX
                    SQLPrikaz = "SELECT      NETCOM_PhoneLines.ID, " & _
                                "           isnull(NETCOM_PhoneLines.Current_StateID,0) as ID_Stav, " & _
                                "           NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " & _
                                "           NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " & _
                                "           NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " & _
                                "           NETCOM_PhoneLines.Current_UserID as ID_Uzivatel , " & _
                                "           NETCOM_PhoneLines.Current_CallerID, " & _
                                "           NETCOM_PhoneLines.Typ , " & _
                                "           NETCOM_PhoneLines.Line_Num , " & _
                                "           0 as SortIndicator , " & _
                                "           RingStart , " & _
                                "           DialStart , " & _
                                "           CdorvoNiat , " & _
                                "           '' as Ikona , " & _
                                "           '' as Text , " & _
                                "           'Linka : ' + NETCOM_PhoneLines.Line_Name as Linka , " & _
                                "           'Stav linky : ' + isnull(NETCOM_PhoneLines_CIS_State.Text,'Neznámý stav linky') + ' ' + CASE WHEN Typ = 1 THEN 'příchozí ' ELSE '' END + CASE WHEN Typ = 2 THEN 'odchozí ' ELSE '' END + isnull(NETCOM_PhoneLines.Current_CallerID,'Neznámé číslo') + ' ' + isnull(v_KONTAKTY_Nazev.Nazev,'') as Stav, " & _
                                "           'Přihlášený uživatel : ' + isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel , " & _
                                "           '00:00:00' as Cas, " & _
                                "           isnull(NETCOM_PhoneLines.IsLoggedInGroup,0) as StavPrihlaseni " & _
                                "FROM       NETCOM_PhoneLines with (nolock) " & _
                                "           LEFT JOIN NETCOM_PhoneLines_CIS_State with (nolock) ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " & _
                                "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " & _
                                "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " & _
                                "WHERE      Is_Controled=1 And isnull(PBXType,0)=" & CInt(hardware.PBX.PBXInterfaceType.ThreeCX) & _
                                "ORDER BY   SortIndex "
            End Select

            Dim SQLAdapter As System.Data.SqlClient.SqlDataAdapter
            ' A new DataSet on each call replaces the previous binding instead of merging into it,
            ' so lines that are no longer controlled drop out of the grid.
            Dim DataSetX As New System.Data.DataSet()
            ' The LEFT JOINs keep lines that have no state, user or contact. The Ikona and Cas
            ' placeholder columns are filled later by Grd_InitializeRow and CallTimer.
            SQLAdapter = New System.Data.SqlClient.SqlDataAdapter(SQLPrikaz, NETCore.Database.Connection)
            ' The result table is named Tbl, which SetDataBinding uses as the data member.
            SQLAdapter.Fill(DataSetX, "Tbl")

            ' Binding fires Grd_InitializeLayout, which hides the helper columns and sets the
            ' sort, and fires Grd_InitializeRow for each row.
            Grd.SetDataBinding(DataSetX, "Tbl")
            ' The adapter is handed to NETCore.Database.Close once the rows are in the DataSet,
            ' since the binding does not use it.
            NETCore.Database.Close(SQLAdapter)

            ' Obnovit grid - bez toho sem tam zapadne nejaký offfsetek v grid

            Grd.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)

            ' Called at once so Cas shows real durations rather than the query's '00:00:00' until
            ' the next tick.
            CallTimer()
            ' Status runs its own counting query and does not depend on the grid rows.
            Status()

            ' Rebinding can change the selection, so the tool states are recomputed.
            SetTlacitka()
        Catch ex As Exception
            ' Users on the Events interface get the error in the private event list.
            ' Everyone else gets a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Counts logged-in and total group members for IDGroupMember 1 and 2 with PBXType 2. It
    ''' compares each logged-in count with a threshold read from Z_SYSTEM_GLOBAL_SETTING and shows
    ''' the result on the autoelektrika and mechanika toolbar labels.
    ''' </summary>
    Private Sub Status()
        Dim CM As New SqlClient.SqlCommand
        Dim DS As SqlClient.SqlDataReader = Nothing
        Try
            Dim SQLPrikaz As String

            Dim CelkemElektrika As Integer
            Dim AktualElektrika As Integer
            Dim CelkemMechanika As Integer
            Dim AktualMechanika As Integer
            Dim WarningElektrika As Integer
            Dim WarningMechanika As Integer

            Dim Elektrika As Infragistics.Win.UltraWinToolbars.LabelTool
            Dim Mechanika As Infragistics.Win.UltraWinToolbars.LabelTool

            Try

                ' Zeros are the fallback if the query returns no row.
                AktualElektrika = 0
                CelkemElektrika = 0
                AktualMechanika = 0
                CelkemMechanika = 0
                WarningElektrika = 0
                WarningMechanika = 0


                ' The query returns one row of scalar subqueries. A missing setting row makes its
                ' subquery NULL, which ends up as 0 after Val.
                SQLPrikaz = "SELECT (SELECT COUNT(ID)  FROM NETCOM_PhoneLines WHERE IDGroupMember = 1 and PBXType = 2 AND IsLoggedInGroup = 1) as AktualElektrika, " &
                                "(SELECT COUNT(ID)  FROM NETCOM_PhoneLines WHERE IDGroupMember = 2 and PBXType = 2 AND IsLoggedInGroup = 1) as AktualMechanika, " & _
                                    "(SELECT COUNT(ID)  FROM NETCOM_PhoneLines WHERE IDGroupMember = 1 and PBXType = 2  ) as CelkemElektrika, " & _
                                    "(SELECT COUNT(ID) as CelkemMechanika FROM NETCOM_PhoneLines WHERE IDGroupMember = 2 and PBXType = 2 )as CelkemMechanika, " & _
                                    "(SELECT SET_VALUE FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID = 30000014) as WarningElektrika, " & _
                                    "(SELECT SET_VALUE FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID = 30000015)as WarningMechanika "
                CM.CommandText = SQLPrikaz
                CM.Connection = NETCore.Database.Connection

                DS = CM.ExecuteReader
                If DS.Read Then
                    ' Appending "" turns a DBNull cell into an empty string, so Val yields 0
                    ' instead of throwing.
                    AktualElektrika = Val(DS.Item("AktualElektrika") & "")
                    CelkemElektrika = Val(DS.Item("CelkemElektrika") & "")
                    AktualMechanika = Val(DS.Item("AktualMechanika") & "")
                    CelkemMechanika = Val(DS.Item("CelkemMechanika") & "")
                    WarningElektrika = Val(DS.Item("WarningElektrika") & "")
                    WarningMechanika = Val(DS.Item("WarningMechanika") & "")
                End If

                ' The keys autoelektrika and mechanika must exist in the toolbar manager; a
                ' missing key sends control to the Catch below.
                Elektrika = Me.UltraToolbarsManager1.Tools("autoelektrika")
                Mechanika = Me.UltraToolbarsManager1.Tools("mechanika")

                ' Example: 2 of 5 members logged in gives the caption "Sk.100 ( 2/5 )".
                Elektrika.SharedProps.Caption = "Sk.100 ( " & AktualElektrika & "/" & CelkemElektrika & " )"
                Mechanika.SharedProps.Caption = "Sk.300 ( " & AktualMechanika & "/" & CelkemMechanika & " )"

                ' With a threshold of 3, the example above turns red. A threshold of 0, including
                ' a missing setting, can never be undercut, so the label stays black.
                If AktualElektrika < WarningElektrika Then
                    Elektrika.SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Red
                Else
                    Elektrika.SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                End If

                If AktualMechanika < WarningMechanika Then
                    Mechanika.SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Red
                Else
                    Mechanika.SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                End If

            Catch
                ' On any failure, the query included, both labels are blanked and reset to black.
                ' If this block fails as well, the exception goes on to PopulateLines' handler.
                Elektrika = Me.UltraToolbarsManager1.Tools("autoelektrika")
                Mechanika = Me.UltraToolbarsManager1.Tools("mechanika")

                Elektrika.SharedProps.Caption = ""
                Mechanika.SharedProps.Caption = ""

                Elektrika.SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black
                Mechanika.SharedProps.AppearancesSmall.Appearance.ForeColor = Color.Black

            End Try
        Finally
            ' Runs whether or not the inner block failed, so the reader and command are handed
            ' back on every path.
            NETCore.Database.Close(DS, CM)
        End Try
    End Sub

    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        ' The selection decides which toolbar actions are enabled.
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Raises event_SelectKontakt for a double-click that lands on a row; clicks on headers or
    ''' empty grid space return early.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim mGrd As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        ' Odvoláme se na element v místě kliknutí

        Dim eUI As Infragistics.Win.UIElement = mGrd.DisplayLayout.UIElement.LastElementEntered
        Dim mRow As Infragistics.Win.UltraWinGrid.RowUIElement

        ' Overime ,zda je prvek radkem
        If TypeOf eUI Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            mRow = CType(eUI, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            ' A click on a cell enters a child element, so the row is found as its ancestor;
            ' Nothing means the click was outside any row.
            mRow = CType(eUI.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If mRow Is Nothing Then Exit Sub
        End If

        ' Acts only when exactly one row is selected and its ID_Kontakt is above 0, the same test
        ' SetTlacitka uses to enable SetZakaznik.
        If Grd.Selected.Rows.Count = 1 Then
            If Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & "") > 0 Then
                RaiseEvent event_SelectKontakt(Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & ""), Val(Grd.Selected.Rows(0).Cells("ID_Provozovna").Value & ""), Val(Grd.Selected.Rows(0).Cells("ID_Osoba").Value & ""))
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs when the grid binds. It hides the raw timestamps, IDs and helper columns, which other
    ''' methods still read by key.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.HeaderClickAction = (Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle)
        e.Layout.Bands(0).Columns("RingStart").Hidden = True
        e.Layout.Bands(0).Columns("DialStart").Hidden = True
        e.Layout.Bands(0).Columns("CdorvoNiat").Hidden = True
        e.Layout.Bands(0).Columns("Current_CallerID").Hidden = True

        e.Layout.Bands(0).Columns("ID_Kontakt").Hidden = True
        e.Layout.Bands(0).Columns("ID_Provozovna").Hidden = True
        e.Layout.Bands(0).Columns("ID_Osoba").Hidden = True
        e.Layout.Bands(0).Columns("Typ").Hidden = True
        ' StavPrihlaseni exists only in the NexSpan and ThreeCX queries.
        If e.Layout.Bands(0).Columns.Exists("StavPrihlaseni") Then
            e.Layout.Bands(0).Columns("StavPrihlaseni").Hidden = True
        End If
        e.Layout.Bands(0).Columns("Line_Num").Hidden = True
        e.Layout.Bands(0).Columns("SortIndicator").Hidden = True

        ' Sets the default icon for every Ikona cell; Grd_InitializeRow replaces it per row
        ' according to state.
        e.Layout.Bands(0).Columns("Ikona").CellAppearance.Image = ImgPhone.Image
        ' Sorting on the hidden SortIndicator column orders the rows by the ExtensionSortOrder
        ' values that Grd_InitializeRow writes.
        e.Layout.Bands(0).Columns("SortIndicator").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

    End Sub


    ''' <summary>
    ''' Runs for each row on binding and on the FireInitializeRow refresh. It hides lines that are
    ''' not in the visible list, stores their sort order, and picks the icon and Stav colours from
    ''' ID_Stav, Typ and the group login flag.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' With an empty list, every row stays visible and keeps SortIndicator 0 from the
            ' query.
            If iPBXVisibleLines.Count > 0 Then
                ' Example: with visible extensions 101 and 102, a row with Line_Num "103" is
                ' hidden, while "101" gets that extension's ExtensionSortOrder in SortIndicator.
                If Not iPBXVisibleLines.Contains(Trim(e.Row.Cells("Line_Num").Value & "")) Then
                    e.Row.Hidden = True
                Else
                    e.Row.Cells("SortIndicator").Value = Val(iPBXVisibleLines.ItemByKey(Trim(e.Row.Cells("Line_Num").Value & "")).ExtensionSortOrder)
                End If
            End If

            ' Never assigned, so it stays Color.Empty; assigning it resets a custom back colour to
            ' the default.
            Dim _ColorClear As Color

            Dim StavPrihlaseniDoSkupiny As Double
            Dim LineStateID As Double
            Dim LineStateTypeID As Double

            ' ThreeCX has its own rules, and OmegaXapi and NexSpan share the Case Else rules; None
            ' never reaches here because PopulateLines exits before binding.
            Select Case ipbxtype
                Case hardware.PBX.PBXInterfaceType.ThreeCX
                    ' ThreeCX rows always carry StavPrihlaseni, so no Exists check is made here.
                    StavPrihlaseniDoSkupiny = Val(e.Row.Cells("StavPrihlaseni").Value & "")

                    ' A value of 1 selects the group images (the _skupina and _Skupina resources);
                    ' any other value uses the plain images.
                    If StavPrihlaseniDoSkupiny = 1 Then

                        LineStateID = Val(e.Row.Cells("ID_Stav").Value & "")
                        ' State 0 clears the Stav colours. State 1 depends on Typ (1 OrangeRed, 2
                        ' LightCyan). State 2 is LightCyan with a circular gradient and state 3 is
                        ' PaleGreen. Any other state leaves the cell's appearance untouched.
                        Select Case LineStateID
                            Case 0
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.vklidu_skupina
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                            Case 1
                                LineStateTypeID = Val(e.Row.Cells("typ").Value & "")
                                Select Case LineStateTypeID
                                    Case 1
                                        e.Row.Cells("Ikona").Appearance.Image = My.Resources.Zvoni_Skupina
                                        e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                        e.Row.Cells("Stav").Appearance.BackColor = Color.OrangeRed
                                        e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                                    Case 2
                                        e.Row.Cells("Ikona").Appearance.Image = My.Resources.Vytaci_Skupina
                                        e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                        e.Row.Cells("Stav").Appearance.BackColor = Color.LightCyan
                                        e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                                End Select
                            ' In the group set, state 2 uses the plain Vytaci image.
                            Case 2
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Vytaci
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.LightCyan
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                            Case 3
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.spojeno_skupina
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.PaleGreen
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                        End Select

                    Else
                        ' Uses the same colours and gradients as the group branch, with the plain
                        ' images.
                        LineStateID = Val(e.Row.Cells("ID_Stav").Value & "")
                        If LineStateID = 0 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.vklidu
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

                        ElseIf LineStateID = 1 Then
                            LineStateTypeID = Val(e.Row.Cells("typ").Value & "")
                            If LineStateTypeID = 1 Then
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Zvoni
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.OrangeRed
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                            ElseIf LineStateTypeID = 2 Then
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Vytaci
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.LightCyan
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                            End If

                        ElseIf LineStateID = 2 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.Vytaci
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = Color.LightCyan
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular

                        ElseIf LineStateID = 3 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.spojeno
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = Color.PaleGreen
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                        End If

                    End If
                ' Other PBX types use circular gradients for every coloured non-zero state, and
                ' the group set adds state 4 in pink with ImgPink.
                Case Else
                    Dim LineStateConferenceGroupLogin As Double
                    ' Without the column, as for OmegaXapi, the value stays 0 and the non-group
                    ' rules apply.
                    If e.Row.Band.Columns.Exists("StavPrihlaseni") Then LineStateConferenceGroupLogin = Val(e.Row.Cells("StavPrihlaseni").Value & "")
                    If LineStateConferenceGroupLogin = 1 Then
                        Dim LineState As Double
                        LineState = Val(e.Row.Cells("ID_Stav").Value & "")
                        If LineState = 0 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.vklidu_skupina
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                        ElseIf LineState = 1 Then
                            Dim LineState_Type As Double
                            LineState_Type = Val(e.Row.Cells("typ").Value & "")
                            If LineState_Type = 1 Then
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Zvoni_Skupina
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.OrangeRed
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                            ElseIf LineState_Type = 2 Then
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Vytaci_Skupina
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.LightCyan
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                            End If
                        ElseIf LineState = 4 Then
                            e.Row.Cells("Ikona").Appearance.Image = ImgPink.Image
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = Color.Pink
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                        ElseIf LineState = 3 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.spojeno_skupina
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = Color.PaleGreen
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                        End If
                    Else
                        Dim LineState As Double
                        LineState = Val(e.Row.Cells("ID_Stav").Value & "")
                        If LineState = 0 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.vklidu
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                        ElseIf LineState = 1 Then
                            Dim LineState_Type As Double
                            LineState_Type = Val(e.Row.Cells("typ").Value & "")
                            If LineState_Type = 1 Then
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Zvoni
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.OrangeRed
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                            ElseIf LineState_Type = 2 Then
                                e.Row.Cells("Ikona").Appearance.Image = My.Resources.Vytaci
                                e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                                e.Row.Cells("Stav").Appearance.BackColor = Color.LightCyan
                                e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                            End If
                        ElseIf LineState = 2 Then
                        ElseIf LineState = 3 Then
                            e.Row.Cells("Ikona").Appearance.Image = My.Resources.spojeno
                            e.Row.Cells("Stav").Appearance.BackColor2 = _ColorClear
                            e.Row.Cells("Stav").Appearance.BackColor = Color.PaleGreen
                            e.Row.Cells("Stav").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
                        End If
                    End If
            End Select
        Catch
            ' A per-row failure, such as a missing cell key, goes to RaiseErr with False; the
            ' handler runs again for each following row.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Handles the data actions. The same clicks also reach UltraToolbarsManager1_ToolClick2, which
    ''' handles line choice, login and "Seting", so "Seting" is ignored here.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Refresh"
                ' A manual refresh rebuilds the line-selection tools as well as the grid.
                NacistDostupneLinky()
                PopulateLines()
            Case "Seting"
                Exit Sub
            Case "SetZakaznik"
                ' Uses the same conditions SetTlacitka uses to enable SetZakaznik, so the check
                ' here and the tool's enabled state agree.
                If Grd.Selected.Rows.Count = 1 Then
                    If Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & "") > 0 Then
                        RaiseEvent event_SelectKontakt(Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & ""), Val(Grd.Selected.Rows(0).Cells("ID_Provozovna").Value & ""), Val(Grd.Selected.Rows(0).Cells("ID_Osoba").Value & ""))
                    End If
                End If
            Case "AddKontakt"
                If Grd.Selected.Rows.Count = 1 Then
                    Dim Kontakt As String
                    Kontakt = Trim(Grd.Selected.Rows(0).Cells("Current_CallerID").Value & "")
                    ' Matches the length test in SetTlacitka: caller IDs of five characters or
                    ' fewer are not offered as new contacts.
                    If Len(Kontakt) > 5 Then
                        RaiseEvent event_AddKontakt(Kontakt)
                    End If
                End If

            Case "AgentLogin"
                ' With several rows selected, only the first row's ID is sent.
                If Grd.Selected.Rows.Count > 0 Then
                    Phone.UI.PBXExtensionAgentStatusChange(Grd.Selected.Rows(0).Cells("ID").Value, Phone.UI.AgentStatus.Login)
                End If

            Case "AgentLogout"
                If Grd.Selected.Rows.Count > 0 Then
                    ' Logout uses the same first-selected-row ID as AgentLogin.
                    Phone.UI.PBXExtensionAgentStatusChange(Grd.Selected.Rows(0).Cells("ID").Value, Phone.UI.AgentStatus.Logout)
                End If


        End Select
    End Sub

#End Region

#Region "Timer"

    ''' <summary>
    ''' Through WithEvents, tmrCall_Elapsed is tied to whichever instance is assigned here; the
    ''' field stays Nothing until GlobalStartHandling runs.
    ''' </summary>
    Private WithEvents tmrCall As System.Timers.Timer

    ''' <summary>
    ''' Elapsed runs on a thread-pool thread, so the grid update is posted to the UI thread. A tick
    ''' that arrives after disposal stops its own timer.
    ''' </summary>
    Private Sub tmrCall_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrCall.Elapsed
        If Me.IsDisposed Then
            DirectCast(sender, System.Timers.Timer).Stop()
            Exit Sub
        End If
        If Me.InvokeRequired Then
            ' BeginInvoke does not wait, so the timer thread is not held while the grid updates.
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf CallTimer))
        Else
            CallTimer()
        End If
    End Sub

    ' Timer role

    Private Sub CallTimer()
        ' Each row's state picks its start column: 1 uses RingStart, 2 uses DialStart and 3 uses
        ' CdorvoNiat. Any other state shows "00:00:00" with the grey clock. The loop covers hidden
        ' rows too.
        Grd.SuspendLayout()
        Dim mRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        Dim dtCalltimer As System.DateTime
        Dim CalltimerSpan As System.TimeSpan
        Dim DialtimerSpan As System.TimeSpan
        Dim RingtimerSpan As System.TimeSpan


        ' Walks the rows of the bound band; the SuspendLayout and ResumeLayout calls bracket all
        ' the per-cell changes.
        Dim RowEnum As Infragistics.Win.UltraWinGrid.RowEnumerator = Grd.Rows.GetEnumerator
        While RowEnum.MoveNext

            ' Uloziste aktualni radky
            mRow = RowEnum.Current

            ' Prvne zjistime o jaký stav jde a podle toho vybereme kterou proměnou (začátek zvonění, vytaceni nebo pokracujeme)

            If mRow.Cells("ID_Stav").Value = 1 Then

                ' Example: RingStart 10:00:00 and Now 10:01:05 differ by 650,000,000 ticks, which
                ' formats as "00:01:05".
                dtCalltimer = Now()

                ' A nyni jsme získali dve casove proměné, ziskame jejich rozdil 
                RingtimerSpan = New TimeSpan(dtCalltimer.Ticks - CType(mRow.Cells("RingStart").Value, System.DateTime).Ticks)

                ' Hours, minutes and seconds are each padded to two digits.
                mRow.Cells("Cas").Value = RingtimerSpan.Hours.ToString.PadLeft(2, "0"c) & ":" & RingtimerSpan.Minutes.ToString.PadLeft(2, "0"c) & ":" & RingtimerSpan.Seconds.ToString.PadLeft(2, "0"c)
                mRow.Cells("Cas").Appearance.ForeColor = Color.Black
                mRow.Cells("Cas").Appearance.Image = ImgTiming.Image

            ElseIf mRow.Cells("ID_Stav").Value = 2 Then
                dtCalltimer = Now()


                ' Uses the same arithmetic as the ring case, measured from DialStart.
                DialtimerSpan = New TimeSpan(dtCalltimer.Ticks - CType(mRow.Cells("DialStart").Value, System.DateTime).Ticks)


                mRow.Cells("Cas").Value = DialtimerSpan.Hours.ToString.PadLeft(2, "0"c) & ":" & DialtimerSpan.Minutes.ToString.PadLeft(2, "0"c) & ":" & DialtimerSpan.Seconds.ToString.PadLeft(2, "0"c)

                mRow.Cells("Cas").Appearance.ForeColor = Color.Black
                mRow.Cells("Cas").Appearance.Image = ImgTiming.Image

            ElseIf mRow.Cells("ID_Stav").Value = 3 Then
                dtCalltimer = Now()


                ' State 3 measures from CdorvoNiat.
                CalltimerSpan = New TimeSpan(dtCalltimer.Ticks - CType(mRow.Cells("CdorvoNiat").Value, System.DateTime).Ticks)

                mRow.Cells("Cas").Value = CalltimerSpan.Hours.ToString.PadLeft(2, "0"c) & ":" & CalltimerSpan.Minutes.ToString.PadLeft(2, "0"c) & ":" & CalltimerSpan.Seconds.ToString.PadLeft(2, "0"c)

                mRow.Cells("Cas").Appearance.ForeColor = Color.Black
                mRow.Cells("Cas").Appearance.Image = ImgTiming.Image

            Else
                ' Resets both the text and the icon, so a row that leaves states 1 to 3 stops
                ' showing its old duration.
                mRow.Cells("Cas").Value = "00:00:00"
                mRow.Cells("Cas").Appearance.Image = ImgNoTiminig.Image
            End If

        End While

        Grd.ResumeLayout()
    End Sub

#End Region

#Region "Tlacitka"

    ''' <summary>
    ''' Recomputes the queue panel and which toolbar actions the current selection allows. The empty
    ''' Catch keeps a missing tool or cell key from reaching callers such as PopulateLines.
    ''' </summary>
    Private Sub SetTlacitka()
        Try

            ' The queue panel is shown only for ThreeCX, the only type for which QueueCallsCount
            ' fills the label.
            If ipbxtype = hardware.PBX.PBXInterfaceType.ThreeCX Then
                pnlQuequesWaiting.Visible = True
            Else
                pnlQuequesWaiting.Visible = False
            End If

            ' AddKontakt needs exactly one row whose trimmed Current_CallerID is longer than five
            ' characters. For example, "12345" leaves it disabled and "123456" enables it.
            If Grd.Selected.Rows.Count = 1 Then
                If Len(Trim(Grd.Selected.Rows(0).Cells("Current_CallerID").Value & "")) > 5 Then
                    UltraToolbarsManager1.Tools("AddKontakt").SharedProps.Enabled = True
                Else
                    UltraToolbarsManager1.Tools("AddKontakt").SharedProps.Enabled = False
                End If
            Else
                UltraToolbarsManager1.Tools("AddKontakt").SharedProps.Enabled = False
            End If

            ' SetZakaznik needs exactly one selected row with ID_Kontakt above 0.
            If Grd.Selected.Rows.Count = 1 Then
                If Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & "") > 0 Then
                    UltraToolbarsManager1.Tools("SetZakaznik").SharedProps.Enabled = True
                Else
                    UltraToolbarsManager1.Tools("SetZakaznik").SharedProps.Enabled = False
                End If
            Else
                UltraToolbarsManager1.Tools("SetZakaznik").SharedProps.Enabled = False
            End If

            ' PickupCall is enabled only when the user holds a line and the single selected row is
            ' in state 1 with Typ 1. Typ 2 disables it and uses the localized caption, and a
            ' state-1 row with any other Typ leaves the tool as it was.
            If Grd.Selected.Rows.Count = 1 Then
                If Val(Phone.UI.CurrentUserLine) > 0 Then
                    If Val(Grd.Selected.Rows(0).Cells("ID_Stav").Value & "") = 1 Then
                        Select Case Val(Grd.Selected.Rows(0).Cells("Typ").Value & "")
                            Case 1
                                UltraToolbarsManager1.Tools("PickupCall").SharedProps.Enabled = True
                                UltraToolbarsManager1.Tools("PickupCall").SharedProps.Caption = "Převzít hovor"
                            Case 2
                                UltraToolbarsManager1.Tools("PickupCall").SharedProps.Enabled = False
                                UltraToolbarsManager1.Tools("PickupCall").SharedProps.Caption = Translator.LocalizedString(4179)
                        End Select
                    Else
                        UltraToolbarsManager1.Tools("PickupCall").SharedProps.Enabled = False
                        UltraToolbarsManager1.Tools("PickupCall").SharedProps.Caption = "Převzít hovor"
                    End If

                Else
                    UltraToolbarsManager1.Tools("PickupCall").SharedProps.Enabled = False
                    UltraToolbarsManager1.Tools("PickupCall").SharedProps.Caption = Translator.LocalizedString(4179)
                End If
            Else
                UltraToolbarsManager1.Tools("PickupCall").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("PickupCall").SharedProps.Caption = "Převzít hovor"
            End If
        Catch

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Forwards the embedded detail control's selection, so a host needs to subscribe only to this
    ''' control's event.
    ''' </summary>
    Private Sub Synaptic_Phone_LineDetail1_event_SelectKontakt(ByVal ID_Kontakt As Integer, ByVal ID_Provozovna As Integer, ByVal ID_Osoba As Integer) Handles Synaptic_Phone_LineDetail1.event_SelectKontakt
        RaiseEvent event_SelectKontakt(ID_Kontakt, ID_Provozovna, ID_Osoba)
    End Sub

    ''' <summary>
    ''' Shows the line-selection tools that suit the PBX type and fills them. OmegaXapi gets a popup
    ''' menu of available lines; NexSpan and ThreeCX get the line combo plus the NexSpanLog login
    ''' and logout button.
    ''' </summary>
    Private Sub NacistDostupneLinky()
        Select Case ipbxtype
            Case hardware.PBX.PBXInterfaceType.OmegaXapi
                ' OmegaXapi uses the mnPhoneLine popup in place of the combo and the NexSpanLog
                ' button.
                UltraToolbarsManager1.Tools("mnPhoneLine").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("NexSpanLine").SharedProps.Visible = False
                ' While Paused is True, ToolClick2 ignores _PLN and NexSpanLog clicks. It is reset
                ' after the outer Try, also when that Try failed.
                Paused = True
                Try

                    Dim PopUpMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool
                    Dim cm As SqlClient.SqlCommand
                    Dim dr As SqlClient.SqlDataReader = Nothing
                    Dim LinkaSelecetd As Integer

                    PopUpMenu = UltraToolbarsManager1.Tools("mnPhoneLine")

                    ' Only the popup's entries are cleared; the tools themselves stay in the
                    ' manager and are reused by key.
                    PopUpMenu.Tools.Clear()

                    LinkaSelecetd = -1

                    ' -1_PLN is always the first entry, and Val of its key is -1, the value used
                    ' for "no line".
                    Dim toolID As String = "-1_PLN"

                    ' Tool keys must be unique in the manager, so each button is created once and
                    ' later rebuilds only add it to the popup again.
                    If Not UltraToolbarsManager1.Tools.Exists(toolID) Then
                        'Checking if it already not exist

                        Dim tool As New Infragistics.Win.UltraWinToolbars.ButtonTool(toolID)
                        tool.SharedProps.Caption = Translator.LocalizedStringByKey("<LS:305#>") & Translator.LocalizedStringByKey("<LS:306#>")
                        UltraToolbarsManager1.Tools.Add(tool)

                    End If

                    PopUpMenu.Tools.AddTool(toolID)

                    cm = New SqlClient.SqlCommand
                    Try


                        ' Lists OmegaXapi lines flagged Is_Available, ordered by name, and each
                        ' row becomes one menu entry.
                        cm.CommandText = "SELECT * from NETCOM_PhoneLines where Is_Available=1 AND PbxType=" & CInt(hardware.PBX.PBXInterfaceType.OmegaXapi) & " order by Line_Name"
                        cm.Connection = NETCore.Database.Connection
                        dr = cm.ExecuteReader

                        Do While dr.Read

                            ' The key is built from the row ID, and its numeric prefix is what
                            ' ToolClick2 and the bolding loop read back with Val.
                            toolID = CStr(dr("ID")) & "_PLN"

                            If Not UltraToolbarsManager1.Tools.Exists(toolID) Then
                                'Checking if it already not exist

                                Dim tool As New Infragistics.Win.UltraWinToolbars.ButtonTool(toolID)
                                tool.SharedProps.Caption = Translator.LocalizedStringByKey("<LS:305#>") & Trim(dr("Line_Name") & "")
                                UltraToolbarsManager1.Tools.Add(tool)
                            End If
                            PopUpMenu.Tools.AddTool(CStr(dr("ID")) & "_PLN")

                            ' Marks the line whose Current_UserID is the signed-in user; if
                            ' several rows match, the last one read wins.
                            If Val(dr("Current_UserID") & "") = CurrentConnection.mdCurrent.User.ID Then
                                LinkaSelecetd = dr("ID")
                            End If

                        Loop
                    Catch ex As Exception
                        If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                        Else
                            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                        End If
                    Finally
                        ' Closes the reader even when the read fails; in that case the menu keeps
                        ' the entries added so far.
                        NETCore.Database.Close(dr, cm)
                    End Try


                    For i As Integer = 0 To PopUpMenu.Tools.Count - 1
                        PopUpMenu.Tools(i).SharedProps.AppearancesSmall.HotTrackAppearance.Image = My.Resources.arrow_right
                        If Val(PopUpMenu.Tools(i).Key) = LinkaSelecetd Then
                            PopUpMenu.Tools(i).SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                            PopUpMenu.Tools(i).SharedProps.AppearancesSmall.Appearance.Image = My.Resources.arrow_right

                            UltraToolbarsManager1.Tools("mnPhoneLine").SharedProps.Caption = PopUpMenu.Tools(i).SharedProps.Caption
                        Else
                            PopUpMenu.Tools(i).SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                            PopUpMenu.Tools(i).SharedProps.AppearancesSmall.Appearance.Image = Nothing
                        End If

                    Next

                Catch
                    NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
                End Try
                Paused = False


            Case hardware.PBX.PBXInterfaceType.NexSpan
                Try
                    UltraToolbarsManager1.Tools("mnPhoneLine").SharedProps.Visible = False
                    UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Visible = True
                    UltraToolbarsManager1.Tools("NexSpanLine").SharedProps.Visible = True
                    ' With a line held, the combo shows it disabled and NexSpanLog gets the
                    ' caption for ToolClick2's logout path. Otherwise the combo is enabled with
                    ' this computer's line preselected, and the caption is the one for the login
                    ' path.
                    If Phone.UI.CurrentUserLine > 0 Then
                        NacistNexSpanCboLinky(Phone.UI.CurrentUserLine, False)
                        UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Caption = "Odhlásit "
                    Else
                        NacistNexSpanCboLinky(Phone.UI.GetLineIDByComputerName(My.Computer.Name), True)
                        UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Caption = "Přihlásit "
                    End If


                Catch
                    NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
                End Try
                Paused = False

            ' With no PBX, only NexSpanLog stays visible, with a localized caption; failures here
            ' are ignored.
            Case hardware.PBX.PBXInterfaceType.None
                Try
                    UltraToolbarsManager1.Tools("mnPhoneLine").SharedProps.Visible = False
                    UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Caption = Translator.LocalizedStringByKey("<LS:307#>")
                    UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Visible = True
                    UltraToolbarsManager1.Tools("NexSpanLine").SharedProps.Visible = False
                Catch ex As Exception

                End Try

            ' Follows the same steps as NexSpan, but errors go to RaiseErr with the exception
            ' message.
            Case hardware.PBX.PBXInterfaceType.ThreeCX
                Try
                    UltraToolbarsManager1.Tools("mnPhoneLine").SharedProps.Visible = False
                    UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Visible = True
                    UltraToolbarsManager1.Tools("NexSpanLine").SharedProps.Visible = True
                    If Phone.UI.CurrentUserLine > 0 Then
                        NacistNexSpanCboLinky(Phone.UI.CurrentUserLine, False)
                        UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Caption = "Odhlásit "
                    Else
                        NacistNexSpanCboLinky(Phone.UI.GetLineIDByComputerName(My.Computer.Name), True)
                        UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Caption = "Přihlásit "
                    End If


                Catch ex As Exception
                    NETCore.UserInterface.UI.RaiseErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod, True)
                End Try

        End Select
    End Sub

    ''' <summary>
    ''' Fills cboNexSpanLines with a -1 placeholder and the controlled lines for the configured PBX
    ''' type, filtered by iPBXVisibleLines, then selects SelectedLine. Enabled decides whether the
    ''' user may change that choice.
    ''' </summary>
    Private Sub NacistNexSpanCboLinky(ByVal SelectedLine As Integer, ByVal Enabled As Boolean)
        cboNexSpanLines.Items.Clear()
        cboNexSpanLines.Enabled = Enabled
        cboNexSpanLines.Items.Add(-1, "Vyberte klapku")
        Dim SQL_Query As String = ""
        Dim cmcbo As SqlClient.SqlCommand
        Dim dataCbo As SqlClient.SqlDataReader
        ' The PBX type is read from the setting directly rather than from ipbxtype.
        Select Case Setting.SettingForPBX.UsedPBXInterfaceType

            Case hardware.PBX.PBXInterfaceType.NexSpan
                ' NexSpan also requires Is_Active=1 and ExtensionType=1, while ThreeCX takes every
                ' controlled line.
                SQL_Query = "Select ID, Line_Name,Line_Num from NETCOM_PhoneLines WHERE Is_Controled=1 AND Is_Active=1 AND  ExtensionType=1 AND PBXType=" & CInt(hardware.PBX.PBXInterfaceType.NexSpan)
            Case hardware.PBX.PBXInterfaceType.ThreeCX

                SQL_Query = "Select ID, Line_Name,Line_Num from NETCOM_PhoneLines WHERE Is_Controled=1 AND PBXType=" & CInt(hardware.PBX.PBXInterfaceType.ThreeCX)

        End Select

        cmcbo = New SqlClient.SqlCommand(SQL_Query, NETCore.Database.Connection)
        dataCbo = cmcbo.ExecuteReader

        Do While dataCbo.Read
            ' Applies the same visibility rule as the grid: with a non-empty list, only listed
            ' Line_Num values are added.
            If iPBXVisibleLines.Count > 0 Then
                If iPBXVisibleLines.Contains(Trim(dataCbo("Line_Num") & "")) Then
                    cboNexSpanLines.Items.Add(Val(dataCbo("id") & ""), Trim(dataCbo("Line_Name") & ""))
                End If
            Else
                cboNexSpanLines.Items.Add(Val(dataCbo("id") & ""), Trim(dataCbo("Line_Name") & ""))
            End If
        Loop
        NETCore.Database.Close(dataCbo, cmcbo)
        Dim i As Integer = 0
        ' Selects the requested line if the combo holds it.
        For i = 0 To cboNexSpanLines.Items.Count - 1
            If cboNexSpanLines.Items(i).DataValue = SelectedLine Then
                cboNexSpanLines.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' Reached when the line is not listed, for example a hidden or inactive line: the combo is
        ' reloaded and the placeholder is selected. The placeholder is always at index 0 with
        ' value -1, so this recursion goes only one level deep.
        NacistNexSpanCboLinky(-1, Enabled)
    End Sub

    ''' <summary>
    ''' Set by NacistDostupneLinky during the OmegaXapi rebuild, and read by ToolClick2.
    ''' </summary>
    Private Paused As Boolean = False

    ''' <summary>
    ''' The second ToolClick handler, covering line choice, login and logout, and settings; every
    ''' tool click reaches both handlers.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick2(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim str As String = e.Tool.Key

        ' Pokud zmáčknem naší klapku, spustí se tato akce.
        If str Like "*_PLN" Then
            If Not Paused Then
                Phone.UI.CurrentUserLine = Val(e.Tool.Key)
            End If
        ElseIf e.Tool.Key = "NexSpanLog" Then
            If Not Paused Then
                ' -1 means no line is held, so this logs in with the combo's line; otherwise it
                ' logs out and resets to -1. Either way a NETPHONE_LineChangeState event is
                ' posted, which eh_eEventHandled answers by rebinding the grid.
                If Phone.UI.CurrentUserLine = -1 Then
                    ' The combo must hold a real line; cboNexSpanLines_ValueChanged keeps
                    ' NexSpanLog disabled while the placeholder is selected.
                    Phone.UI.CurrentUserLine() = Val(cboNexSpanLines.SelectedItem.DataValue)
                    Phone.UI.PBXExtensionAgentStatusChange(Phone.UI.CurrentUserLine(), Phone.UI.AgentStatus.Login)
                    Core.NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState)
                Else
                    Phone.UI.PBXExtensionAgentStatusChange(Phone.UI.CurrentUserLine, Phone.UI.AgentStatus.Logout)
                    Phone.UI.CurrentUserLine() = -1
                    Core.NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState)
                End If

            End If

        ElseIf e.Tool.Key = "Seting" Then
            ' Opens the PBX settings only when OveritOpravneni(331) passes, and then rebuilds the
            ' line-selection tools and the grid.
            If Uzivatele.Opravneni.OveritOpravneni(331) Then
                Setting.UI.ShowSetting(Setting.Enums.SectionList.HW_PBX, True)
                NacistDostupneLinky()
                PopulateLines()
            Else
                Exit Sub
            End If
        End If

    End Sub

    Private Sub cboNexSpanLines_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNexSpanLines.ValueChanged
        ' NexSpanLog is enabled only when a real line is selected (DataValue above -1). AndAlso
        ' also covers a Nothing selection after Items.Clear.
        If cboNexSpanLines.SelectedItem IsNot Nothing AndAlso cboNexSpanLines.SelectedItem.DataValue > -1 Then
            UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("NexSpanLog").SharedProps.Enabled = False
        End If

    End Sub

End Class
