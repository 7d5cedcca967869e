' Shows the PBX phone lines from the NETCOM_PhoneLines table in the grid Grd and keeps them
' current. The constructor reads the PBX interface type and the user's visible extensions.
' PopulateLines then picks one of three queries by that type and fills the table "Tbl" of DS,
' which the grid is bound to once. Grid events hide lines outside the visible list, order and
' color the rest and set status icons, while a timer rewrites the elapsed-time column Cas on every
' tick. Global phone events from SystemEvents trigger a reload or a queue-count update, and
' toolbar clicks act on the selected row.
Imports System.Data.SqlClient

Imports Core.Phone.UI

Public Class ctlPhoneLines

#Region "Deklararce"
    ''' <summary>
    ''' Stays None unless the constructor runs with the system online. With None, PopulateLines
    ''' exits at once and QueueCallsCount only writes "0".
    ''' </summary>
    Private ipbxtype As hardware.PBX.PBXInterfaceType = hardware.PBX.PBXInterfaceType.None
    ''' <summary>
    ''' Raised with the ID_Kontakt, ID_Provozovna and ID_Osoba values of the selected grid row when
    ''' the SetZakaznik tool is clicked.
    ''' </summary>
    Public Event event_SelectKontakt(ByVal ID_Kontakt As Integer, ByVal ID_Provozovna As Integer, ByVal ID_Osoba As Integer)
    Public Event event_AddKontakt(ByVal Kontakt As String)

    ''' <summary>
    ''' Per-user filter of extensions, keyed by trimmed Line_Num. Grd_InitializeRow hides rows not
    ''' in it and takes each visible row's sort order from it. It is set in the constructor and
    ''' reloaded on NETPHONE_ExtensionVisibilityListChange; an empty list shows every line.
    ''' </summary>
    Private iPBXVisibleLines As Phone.PBX.VisibleExtensionItems

    ''' <summary>
    ''' Source of the global phone events handled below. It is disposed together with the control in
    ''' ThisDisposed.
    ''' </summary>
    Private WithEvents SystemEvents As NETCore.EventsPrivate.Service.FormPrivateEventsHandler = New NETCore.EventsPrivate.Service.FormPrivateEventsHandler()
    ''' <summary>
    ''' Holds the single table "Tbl" that each PopulateLines call clears and refills; the grid stays
    ''' bound to this same DataSet throughout.
    ''' </summary>
    Private DS As New DataSet

#End Region


    ''' <summary>
    ''' Stops the refresh timer and disposes the event source when the control itself is disposed.
    ''' </summary>
    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.SystemEvents.Dispose()
        If tmrCall IsNot Nothing Then tmrCall.Dispose()
    End Sub

    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled

        ' Ignores events once the control is disposed, so no handler touches the disposed grid or
        ' labels.
        If Me.IsDisposed Then
            Exit Sub
        End If

        Select Case IDEvent


            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_ExtensionVisibilityListChange
                ' The list is reloaded before PopulateLines because Grd_InitializeRow reads it for
                ' each row as the table is refilled.
                iPBXVisibleLines = Core.Settings.User.PBX.VisiblePhoneExtensions(Core.CurrentConnection.mdCurrent.User.ID)
                PopulateLines()


            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState
                ' A state change only needs the lines re-read; PopulateLines also recomputes Cas
                ' at once from the new start times.
                PopulateLines()

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeUser
                PopulateLines()
                Dim irn As Integer = Phone.UI.CurrentUserLine

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_QueueStatusChange
                ' Queue changes update only the queue label, not the line grid.
                QueueCallsCount()


        End Select
    End Sub

    ''' <summary>
    ''' Reloads the lines and replaces any timer with a new 500 ms one. PopulateLines may already
    ''' have created an 800 ms timer through CallTimerStart, so that one is disposed here. Setting
    ''' SynchronizingObject makes Elapsed run on the control's UI thread.
    ''' </summary>
    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        PopulateLines()
        If tmrCall IsNot Nothing Then tmrCall.Dispose()
        tmrCall = New System.Timers.Timer(500)
        tmrCall.SynchronizingObject = Me
        tmrCall.Start()
    End Sub

    ''' <summary>
    ''' Builds the queue summary only for ThreeCX, with one "Line_Name : WaitingCalls | " piece per
    ''' controlled queue line (ExtensionType 2) read through a SqlDataReader. Any other PBX type
    ''' just shows "0".
    ''' </summary>
    Private Sub QueueCallsCount()
        Dim cmd As SqlCommand = New SqlCommand
        Dim rdr As SqlDataReader = Nothing
        Dim queueText As String = ""

        Try

            Select Case (ipbxtype)

                Case hardware.PBX.PBXInterfaceType.ThreeCX


                    cmd.CommandText = "SELECT Line_Name, ISNULL(WaitingCalls,0) AS WaitingCalls FROM NETCOM_PhoneLines WITH (NOLOCK) " & _
                                      "WHERE ISNULL(PBXType,0)=" & CInt(ipbxtype) & " AND ISNULL(ExtensionType,0)=2 AND ISNULL(IS_Controled,0)=1 "


                    cmd.Connection = NETCore.Database.Connection
                    rdr = cmd.ExecuteReader

                    While rdr.Read
                        ' The & "" turns DBNull into text, and Val turns an empty or non-numeric
                        ' count into 0.
                        queueText = queueText & Trim(rdr.Item("Line_Name") & "") & " : " & Val(rdr.Item("WaitingCalls") & "") & " | "
                    End While

                    ' Drops the trailing separator. For example, rows Q1 with 2 and Q2 with 0 give
                    ' "Q1 : 2 | Q2 : 0 | ", which is trimmed to end in "|" and then cut by one
                    ' character to "Q1 : 2 | Q2 : 0 ". With no rows the length is -1, so Mid
                    ' throws and the empty Catch leaves the label as it was.
                    queueText = Mid(Trim(queueText), 1, Trim(queueText).Length - 1)

                    lblQueueCount.Text = queueText


                Case Else


                    lblQueueCount.Text = "0"

            End Select

        Catch
        Finally
            ' Runs on both success and failure, so the reader and command are closed even when the
            ' query or the label update throws.
            NETCore.Database.Close(rdr, cmd)
            queueText = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads all controlled lines of the current PBX type into DS. It then refreshes elapsed
    ''' times, makes sure the timer runs and sets the queue panel visibility. All three queries
    ''' return the same column names, several of them placeholders (Tools, Iko1, Iko2, Iko3,
    ''' Separator, Cas, SortIndicator) that the grid events and the timer fill later. The queries
    ''' differ only in the PBXType filter and the source of StavPrihlaseni.
    ''' </summary>
    Private Sub PopulateLines()

        Dim cmd As String
        Dim da As SqlDataAdapter
        Dim Guest As String

        Try
            Guest = ""

            cmd = ""

            Select Case (ipbxtype)


                Case hardware.PBX.PBXInterfaceType.None

                    ' With no PBX configured, nothing is loaded and the grid keeps whatever it
                    ' already shows.
                    Exit Sub

                Case hardware.PBX.PBXInterfaceType.OmegaXapi

                    ' The OmegaXapi query returns StavPrihlaseni as a constant 0 instead of
                    ' IsLoggedInGroup, so Grd_InitializeRow shows the offline icon in Iko1 for
                    ' every such line. It filters on PBXType 1.
                    cmd = "SELECT      NETCOM_PhoneLines.ID, " & _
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
                            "				0 as StavPrihlaseni, " & _
                            "				'' as Tools, " & _
                            "			'' as Iko1, " & _
                            "			'' as Iko2, " & _
                            "			'' as Iko3, " & _
                            "           '' as Separator , " & _
                            "					NETCOM_PhoneLines.Line_Num as Linka , " & _
                            "					NETCOM_PhoneLines_CIS_State.Text as Stav, " & _
                            "					isnull(v_KONTAKTY_Nazev.Nazev,'') as CallerName, " & _
                            "					isnull(v_UZIVATELE_Jmeno.Uzivatel,'" & Guest & "')  as Uzivatel , " & _
                            "					isnull(NETCOM_PhoneLines.Current_CallerID,'Neznámé číslo') as CallerID , " & _
                            "					'00:00:00' as Cas" & _
                            " FROM       NETCOM_PhoneLines with (nolock) " & _
                            "           LEFT JOIN NETCOM_PhoneLines_CIS_State with (nolock) ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " & _
                            "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " & _
                            "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " & _
                            "WHERE      Is_Controled=1 And isnull(PBXType,0)=" & 1 & _
                            "ORDER BY   SortIndex "

                Case hardware.PBX.PBXInterfaceType.NexSpan

                    ' Same columns as the OmegaXapi query, but StavPrihlaseni comes from
                    ' IsLoggedInGroup and lines are filtered on PBXType 2.
                    cmd = "SELECT      NETCOM_PhoneLines.ID, " & _
                            "           isnull(NETCOM_PhoneLines.Current_StateID,0) as ID_Stav, " & _
                            "           NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " & _
                            "           NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " & _
                            "           NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " & _
                            "           NETCOM_PhoneLines.Current_UserID as ID_Uzivatel , " & _
                            "           NETCOM_PhoneLines.Current_CallerID, " & _
                            "           NETCOM_PhoneLines.Typ , " & _
                            "           NETCOM_PhoneLines.Line_Num , " & _
                            "           0 as SortIndicator , " & _
                            "				'' as Tools, " & _
                            "           RingStart , " & _
                            "           DialStart , " & _
                            "           CdorvoNiat , " & _
                            "				isnull(NETCOM_PhoneLines.IsLoggedInGroup,0) as StavPrihlaseni, " & _
                            "			'' as Iko1, " & _
                            "			'' as Iko2, " & _
                            "			'' as Iko3, " & _
                            "           '' as Separator , " & _
                            "					NETCOM_PhoneLines.Line_Num as Linka , " & _
                            "					NETCOM_PhoneLines_CIS_State.Text as Stav, " & _
                            "					isnull(v_KONTAKTY_Nazev.Nazev,'') as CallerName, " & _
                            "					isnull(v_UZIVATELE_Jmeno.Uzivatel,'" & Guest & "')  as Uzivatel , " & _
                            "					isnull(NETCOM_PhoneLines.Current_CallerID,'Neznámé číslo') as CallerID , " & _
                            "					'00:00:00' as Cas" & _
                            " FROM       NETCOM_PhoneLines with (nolock) " & _
                            "           LEFT JOIN NETCOM_PhoneLines_CIS_State with (nolock) ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " & _
                            "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " & _
                            "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " & _
                            "WHERE      Is_Controled=1 And isnull(PBXType,0)=" & 2 & _
                            "ORDER BY   SortIndex "


                Case hardware.PBX.PBXInterfaceType.ThreeCX

                    ' Same as the NexSpan query except for the PBXType 3 filter.
                    cmd = "SELECT      NETCOM_PhoneLines.ID, " & _
                            "           isnull(NETCOM_PhoneLines.Current_StateID,0) as ID_Stav, " & _
                            "           NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " & _
                            "           NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " & _
                            "           NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " & _
                            "           NETCOM_PhoneLines.Current_UserID as ID_Uzivatel , " & _
                            "           NETCOM_PhoneLines.Current_CallerID, " & _
                            "           NETCOM_PhoneLines.Typ , " & _
                            "           NETCOM_PhoneLines.Line_Num , " & _
                            "           0 as SortIndicator , " & _
                            "				'' as Tools, " & _
                            "           RingStart , " & _
                            "           DialStart , " & _
                            "           CdorvoNiat , " & _
                            "           isnull(NETCOM_PhoneLines.IsLoggedInGroup,0) as StavPrihlaseni, " & _
                            "			'' as Iko1, " & _
                            "			'' as Iko2, " & _
                            "			'' as Iko3, " & _
                            "           '' as Separator , " & _
                            "					NETCOM_PhoneLines.Line_Num as Linka , " & _
                            "					NETCOM_PhoneLines_CIS_State.Text as Stav, " & _
                            "					isnull(v_KONTAKTY_Nazev.Nazev,'') as CallerName, " & _
                            "					isnull(v_UZIVATELE_Jmeno.Uzivatel,'" & Guest & "')  as Uzivatel , " & _
                            "					isnull(NETCOM_PhoneLines.Current_CallerID,'Neznámé číslo') as CallerID , " & _
                            "					'00:00:00' as Cas" & _
                            " FROM       NETCOM_PhoneLines with (nolock) " & _
                            "           LEFT JOIN NETCOM_PhoneLines_CIS_State with (nolock) ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " & _
                            "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " & _
                            "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " & _
                            "WHERE      Is_Controled=1 And isnull(PBXType,0)=" & 3 & _
                            "ORDER BY   SortIndex "

            End Select


            ' A PBX type without a Case above leaves cmd empty, so Fill throws and the Catch below
            ' reports the error.
            da = New SqlDataAdapter(cmd, NETCore.Database.Connection)

            ' Clearing first keeps one row per line. Fill into an existing table without a primary
            ' key would otherwise append a second copy of every line.
            If DS.Tables.Contains("Tbl") Then DS.Tables("Tbl").Clear()

            da.Fill(DS, "Tbl")
            NETCore.Database.Close(da)

            ' The grid is bound only once. Later calls refresh the bound table in place, so the
            ' grid keeps its layout and sorting.
            If IsNothing(Grd.DataSource) Then
                Grd.DataSource = DS
            End If

            ' Cas is recomputed right away, so new rows do not show the placeholder until the next
            ' tick.
            CallTimer()
            CallTimerStart()
            SetTlacitka()

        Catch ex As Exception

            ' Users on the events interface get the error as a private event entry; all other
            ' users get a message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, _
                                  "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs when the grid binds to DS. It hides the ID and timing columns that only code reads, and
    ''' it sorts on the hidden SortIndicator column, which Grd_InitializeRow fills from the
    ''' visible-extension order.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single

        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("ID_Stav").Hidden = True
        e.Layout.Bands(0).Columns("ID_Kontakt").Hidden = True
        e.Layout.Bands(0).Columns("ID_Provozovna").Hidden = True
        e.Layout.Bands(0).Columns("ID_Osoba").Hidden = True
        e.Layout.Bands(0).Columns("ID_Uzivatel").Hidden = True
        e.Layout.Bands(0).Columns("Current_CallerID").Hidden = True
        e.Layout.Bands(0).Columns("Typ").Hidden = True
        e.Layout.Bands(0).Columns("Line_Num").Hidden = True
        e.Layout.Bands(0).Columns("SortIndicator").Hidden = True
        e.Layout.Bands(0).Columns("RingStart").Hidden = True
        e.Layout.Bands(0).Columns("DialStart").Hidden = True
        e.Layout.Bands(0).Columns("CdorvoNiat").Hidden = True
        e.Layout.Bands(0).Columns("StavPrihlaseni").Hidden = True
        e.Layout.Bands(0).Columns("Tools").Hidden = True


        e.Layout.Bands(0).Columns("Iko3").Hidden = False
        e.Layout.Bands(0).Columns("Iko3").CellAppearance.Image = Nothing


        e.Layout.Bands(0).Columns("Separator").Hidden = False

        ' Sorting ascending on SortIndicator orders rows by each extension's ExtensionSortOrder;
        ' rows left at 0 come first.
        e.Layout.Bands(0).Columns("SortIndicator").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

        ' Transparent cells let the per-row gradients set in Grd_InitializeRow show through.
        e.Layout.Override.CellAppearance.BackColor = Color.Transparent
        e.Layout.Override.CellAppearance.BackColor2 = Color.Transparent

    End Sub

    ''' <summary>
    ''' Runs for each row as it is created or refreshed. It filters the row by the visible-extension
    ''' list, sets its sort key, colors it by ID_Stav and sets the Iko1 and Iko2 icons. Any
    ''' exception is passed to RaiseErr, including the one thrown when iPBXVisibleLines is Nothing
    ''' because the constructor skipped loading it.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

            ' An empty list means no filter: every row stays visible with SortIndicator 0.
            If iPBXVisibleLines.Count > 0 Then
                If Not iPBXVisibleLines.Contains(Trim(e.Row.Cells("Line_Num").Value & "")) Then

                    e.Row.Hidden = True
                Else
                    ' The extension's sort order becomes the row's sort key. For example,
                    ' ExtensionSortOrder "3" places the line after one with "1", and Val turns a
                    ' non-numeric order into 0.
                    e.Row.Cells("SortIndicator").Value = Val(iPBXVisibleLines.ItemByKey(Trim(e.Row.Cells("Line_Num").Value & "")).ExtensionSortOrder)
                End If
            End If



            e.Row.CellAppearance.BackColor = Color.Transparent
            e.Row.CellAppearance.BackColor2 = Color.Transparent
            ' ID_Stav selects the row color. State 0 is gray, states 1 and 2 are gold to orange,
            ' and state 3 is green-yellow to lime; any other value keeps the transparent default.
            Dim row_sel As Double = Val(e.Row.Cells("ID_Stav").Value & "")

            Dim val_call As Double

            If row_sel = 0 Then
                e.Row.Appearance.BackColor = Color.WhiteSmoke
                e.Row.Appearance.BackColor2 = Color.Gainsboro
                e.Row.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

                e.Row.Cells("Iko3").Appearance.Image = Nothing

            ElseIf row_sel = 1 Then
                e.Row.Appearance.BackColor = Color.Gold
                e.Row.Appearance.BackColor2 = Color.Orange
                e.Row.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

                ' Typ 1 and Typ 2 set the same gold gradient as the branch above, so call
                ' direction does not change how the row looks.
                val_call = Val(e.Row.Cells("typ").Value & "")

                Select Case val_call

                    Case 1 'incoming
                        e.Row.Appearance.BackColor = Color.Gold
                        e.Row.Appearance.BackColor2 = Color.Orange
                        e.Row.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

                    Case 2 'outgoing
                        e.Row.Appearance.BackColor = Color.Gold
                        e.Row.Appearance.BackColor2 = Color.Orange
                        e.Row.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                End Select


                e.Row.Cells("Iko3").Appearance.Image = Nothing



            ElseIf row_sel = 2 Then
                e.Row.Appearance.BackColor = Color.Gold
                e.Row.Appearance.BackColor2 = Color.Orange
                e.Row.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

                e.Row.Cells("Iko3").Appearance.Image = Nothing

            ElseIf row_sel = 3 Then
                'Call

                e.Row.Appearance.BackColor = Color.GreenYellow
                e.Row.Appearance.BackColor2 = Color.Lime
                e.Row.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

                e.Row.Cells("Iko3").Appearance.Image = Nothing

            Else

                e.Row.Cells("Iko3").Appearance.Image = Nothing

            End If

            e.Row.Cells("Separator").Appearance.BackColor = Color.LightGray
            e.Row.Cells("Separator").Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None


            ' StavPrihlaseni 1 shows Iko1 as online; 0 or any other value shows it as offline.
            Dim login_state As Double = Val(e.Row.Cells("StavPrihlaseni").Value & "")

            If login_state = 1 Then
                e.Row.Cells("Iko1").Appearance.Image = My.Resources.online_16
            Else
                e.Row.Cells("Iko1").Appearance.Image = My.Resources.offline_16

            End If

            ' Iko2 shows online when ID_Uzivatel is a positive number, meaning a user is on the
            ' line. A null value gives 0 and shows offline.
            If Val(e.Row.Cells("ID_Uzivatel").Value & "") > 0 Then
                e.Row.Cells("Iko2").Appearance.Image = My.Resources.online_16
            Else
                e.Row.Cells("Iko2").Appearance.Image = My.Resources.offline_16
            End If


        Catch

            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)

        End Try

    End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key, and Seting does nothing. SetZakaznik needs exactly
    ''' one selected row with a positive ID_Kontakt. The IDs pass through Val, so null IDs become 0.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Select Case e.Tool.Key

            Case "Refresh"
                PopulateLines()

            Case "Seting"

            Case "SetZakaznik"

                If Grd.Selected.Rows.Count = 1 Then
                    If Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & "") > 0 Then

                        RaiseEvent event_SelectKontakt(CInt(Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & "")), _
                                                       CInt(Val(Grd.Selected.Rows(0).Cells("ID_Provozovna").Value & "")), _
                                                       CInt(Val(Grd.Selected.Rows(0).Cells("ID_Osoba").Value & "")))
                    End If
                End If

            Case "AgentLogin"
                If Grd.Selected.Rows.Count > 0 Then
                    ' Passes the NETCOM_PhoneLines ID of the first selected row, together with the
                    ' requested agent status, to PBXExtensionAgentStatusChange.
                    PBXExtensionAgentStatusChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), AgentStatus.Login)
                End If

            Case "AgentLogout"
                If Grd.Selected.Rows.Count > 0 Then
                    PBXExtensionAgentStatusChange(CInt(Grd.Selected.Rows(0).Cells("ID").Value), AgentStatus.Logout)
                End If


        End Select

    End Sub

#Region "Timer"

    ''' <summary>
    ''' Drives CallTimer. CallTimerStart creates it at 800 ms only when none exists, while
    ''' eh_eStartHandling always replaces it with a 500 ms one.
    ''' </summary>
    Private WithEvents tmrCall As System.Timers.Timer

    ''' <summary>
    ''' Creates the timer only if none exists, so repeated PopulateLines calls do not stack timers.
    ''' </summary>
    Private Sub CallTimerStart()
        If tmrCall Is Nothing Then

            tmrCall = New System.Timers.Timer
            tmrCall.Interval = 800
            tmrCall.SynchronizingObject = Me
            tmrCall.Start()

        End If
    End Sub

    ''' <summary>
    ''' Elapsed is raised on the UI thread because SynchronizingObject is this control, so CallTimer
    ''' can write grid cells directly.
    ''' </summary>
    Private Sub tmrCall_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrCall.Elapsed
        CallTimer()
    End Sub

    ''' <summary>
    ''' Writes the time since the start of the current state into Cas. State 1 counts from
    ''' RingStart, 2 from DialStart and 3 from CdorvoNiat; any other state shows 00:00:00 in gray.
    ''' Only the Hours, Minutes and Seconds parts are used, so days drop out. For example, 1 h 2 min
    ''' 5 s gives "01:02:05", and 25 h gives "01:00:00". If a start time is null, CDate throws and
    ''' the empty Catch skips the remaining rows for this tick.
    ''' </summary>
    Private Sub CallTimer()
        Dim td As TimeSpan
        Dim td1 As TimeSpan
        Dim td2 As TimeSpan

        Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
        Try

            ' Layout is suspended while all rows are rewritten. The Finally block resumes it even
            ' if a row throws.
            Grd.SuspendLayout()

            ' Grd.Rows also contains the rows hidden by the visible-extension filter, so their Cas
            ' values are kept current as well.
            For Each rw In Grd.Rows

                If rw.Cells("ID_Stav").Value = 1 Then
                    td = New TimeSpan(Date.Now.Ticks - CDate(rw.Cells("RingStart").Value).Ticks)
                    rw.Cells("Cas").Value = td.Hours.ToString.PadLeft(2, "0"c) & ":" & td.Minutes.ToString.PadLeft(2, "0"c) & ":" & td.Seconds.ToString.PadLeft(2, "0"c)
                    rw.Cells("Cas").Appearance.ForeColor = Color.Black

                ElseIf rw.Cells("ID_Stav").Value = 2 Then
                    td1 = New TimeSpan(Date.Now.Ticks - CDate(rw.Cells("DialStart").Value).Ticks)
                    rw.Cells("Cas").Value = td1.Hours.ToString.PadLeft(2, "0"c) & ":" & td1.Minutes.ToString.PadLeft(2, "0"c) & ":" & td1.Seconds.ToString.PadLeft(2, "0"c)
                    rw.Cells("Cas").Appearance.ForeColor = Color.Black

                ElseIf rw.Cells("ID_Stav").Value = 3 Then
                    td2 = New TimeSpan(Date.Now.Ticks - CDate(rw.Cells("CdorvoNiat").Value).Ticks)
                    rw.Cells("Cas").Value = td2.Hours.ToString.PadLeft(2, "0"c) & ":" & td2.Minutes.ToString.PadLeft(2, "0"c) & ":" & td2.Seconds.ToString.PadLeft(2, "0"c)
                    rw.Cells("Cas").Appearance.ForeColor = Color.Black

                Else
                    rw.Cells("Cas").Value = "00:00:00"
                    rw.Cells("Cas").Appearance.ForeColor = Color.Gray
                End If

            Next

        Catch

        Finally
            Grd.ResumeLayout()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Shows the waiting-queues panel only for ThreeCX, the one type for which QueueCallsCount
    ''' reads queue data.
    ''' </summary>
    Private Sub SetTlacitka()
        Try


            If ipbxtype = hardware.PBX.PBXInterfaceType.ThreeCX Then
                pnlQuequesWaiting.Visible = True
            Else
                pnlQuequesWaiting.Visible = False
            End If

        Catch

        End Try
    End Sub

    Private Sub Synaptic_Phone_LineDetail1_event_SelectKontakt(ByVal ID_Kontakt As Integer, ByVal ID_Provozovna As Integer, ByVal ID_Osoba As Integer)
        RaiseEvent event_SelectKontakt(ID_Kontakt, ID_Provozovna, ID_Osoba)


    End Sub
    ''' <summary>
    ''' Opens the default interface for the selected row's contact. For example, ID_Kontakt 10 with
    ''' ID_Provozovna 25 opens (10, 25), while ID_Provozovna 0 or 10 opens (10, 10). Rows without a
    ''' positive ID_Kontakt do nothing. The handler needs a selected row, because Rows(0) throws
    ''' when none is selected.
    ''' </summary>
    Private Sub Grd_OnEdit() Handles Grd.OnEdit

        Dim id_kontakt As Integer = CInt(Val(Grd.Selected.Rows(0).Cells("ID_Kontakt").Value & ""))
        Dim id_provozovna As Integer = CInt(Val(Grd.Selected.Rows(0).Cells("ID_Provozovna").Value & ""))

        If id_kontakt > 0 Then
            If id_provozovna > 0 And id_provozovna <> id_kontakt Then

                NETCore.Manager.Manager.GetInterface.ShowDefaultInterface(id_kontakt, id_provozovna)
            Else

                NETCore.Manager.Manager.GetInterface.ShowDefaultInterface(id_kontakt, id_kontakt)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only the queue panel is refreshed; its visibility depends on the PBX type, not on the
    ''' selection.
    ''' </summary>
    Private Sub Grd_OnSelectionChange() Handles Grd.OnSelectionChange
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Loads the PBX type and visible extensions and fills the grid only at run time with the
    ''' system online. Otherwise ipbxtype stays None and iPBXVisibleLines stays Nothing.
    ''' </summary>
    Public Sub New()

        ' Toto volání je vyžadováno návrhářem komponent.
        InitializeComponent()

        If Not Me.DesignMode And Core.CoreProperties.CoreState.State = Core.Enums.SystemState.SystemOnline Then

            ipbxtype = Core.Setting.SettingForPBX.UsedPBXInterfaceType

            iPBXVisibleLines = Core.Settings.User.PBX.VisiblePhoneExtensions(Core.CurrentConnection.mdCurrent.User.ID)

            PopulateLines()

            ' The queue label shows "0" until a NETPHONE_QueueStatusChange event calls
            ' QueueCallsCount.
            lblQueueCount.Text = "0"
        End If

    End Sub

End Class
