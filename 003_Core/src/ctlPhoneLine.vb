' Shows the telephone line the current user is logged on to, the state and caller number of the
' call on it, and the partner, branch and person linked to that call, and lets the user log on to
' or off a line. Which line is shown comes from the shared CurrentUserLine, held locally in
' iIDLine. Refreshing runs as a fixed chain: LoadActiveLineInfo writes the line number, then
' ShowLineState reads the line row from NETCOM_PhoneLines and stores the contact IDs, then
' SetTlacitka enables buttons from those IDs and the caller number. Global events from
' FormPrivateEventsHandler trigger these refreshes. PBX-specific behaviour (button text, queue
' summary, the extra panel) follows the interface type read once in the constructor. Contacts
' leave the control only through the OnSelectKontakt and OnAddKontakt events.
Imports Core.CurrentConnection

Imports Core.NETCore.Database

Imports Core.Phone.UI
Imports Core.Enums.Phone
Imports Core.hardware

Public Class ctlPhoneLine
    ''' <summary>
    ''' ID of the displayed line, -1 meaning none. LoadActiveLineInfo tests for exactly -1, while
    ''' ShowLineState treats any value below 1 as no line and clears the call fields.
    ''' </summary>
    Dim iIDLine As Integer = -1
    ''' <summary>
    ''' Stays None unless the constructor runs outside the designer with the system online. With
    ''' None, NacistDostupneLinky changes nothing and QueueCallsCount shows 0.
    ''' </summary>
    Dim ipbxtype As PBX.PBXInterfaceType = PBX.PBXInterfaceType.None

    ''' <summary>
    ''' Raised with the current contact IDs from BtnSetCustomer_Click and from the forwarding method
    ''' below.
    ''' </summary>
    Public Event OnSelectKontakt(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer, ByVal IDOsoba As Integer)
    ''' <summary>
    ''' Carries the trimmed caller number, and is raised only when that number is not blank.
    ''' </summary>
    Public Event OnAddKontakt(ByVal Kontakt As String)

    ''' <summary>
    ''' Eventy v aplikaci
    ''' </summary>
    Private WithEvents SystemEvents As New NETCore.EventsPrivate.Service.FormPrivateEventsHandler

    ''' <summary>
    ''' While True, the log-on button and the line label double-click do nothing.
    ''' NacistDostupneLinky resets it to False for NexSpan and ThreeCX.
    ''' </summary>
    Private Paused As Boolean = False

    Sub New()
        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()
        ' In the designer, or when the system is not online, nothing is loaded: the labels keep
        ' their designer values and the PBX type stays None.
        If Not Me.DesignMode And CoreProperties.CoreState.State = Enums.SystemState.SystemOnline Then
            ipbxtype = Core.Setting.SettingForPBX.UsedPBXInterfaceType

            ' The PBX type must be read before this call because NacistDostupneLinky and
            ' QueueCallsCount branch on it. iIDLine is still -1 here, so LoadActiveLineInfo shows
            ' no line until a start or line event arrives.
            NacistDostupneLinky()
            lblQueueCount.Text = "0"
            LoadActiveLineInfo()

        End If
    End Sub

#Region "Events"
    ''' <summary>
    ''' Disposing SystemEvents stops the global event callbacks that would otherwise reach a
    ''' destroyed control.
    ''' </summary>
    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As EventArgs)
        ''Zrušení zachytávaní událostí společných pro aplikaci
        Me.SystemEvents.Dispose()

    End Sub

    ' Událost, která vznikla v jiném místě programu, a zachytávám ji z důvodu aktualizace seznamu žadatelů.
    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled
        ' Events can still arrive after disposal, and touching the labels then would fail.
        If Me.IsDisposed Then Exit Sub

        Select Case IDEvent
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_ExtensionVisibilityListChange
                NacistDostupneLinky()

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState
                NacistDostupneLinky()
                LoadActiveLineInfo()

            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeUser
                NacistDostupneLinky()
                ' This event, GlobalStartHandling and the log-on and log-off clicks copy
                ' CurrentUserLine into iIDLine. LineChangeState refreshes the shown line without
                ' changing which line it is.
                iIDLine = CurrentUserLine
                LoadActiveLineInfo()

            ' The queue summary is refreshed only here. Between events the label keeps its last
            ' text, starting from the 0 set in the constructor.
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_QueueStatusChange
                QueueCallsCount()

        End Select

    End Sub


    ' Událost, která vznikla v jiném místě programu, a zachytávám ji z důvodu aktualizace seznamu žadatelů.
    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling

        NacistDostupneLinky()
        iIDLine = CurrentUserLine
        LoadActiveLineInfo()


    End Sub

#End Region

#Region "PRIVATE FUNCTION"

    Private Sub QueueCallsCount()
        Dim SQL_command As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing
        Dim sLineText As String = ""
        Try

            Select Case ipbxtype
                Case PBX.PBXInterfaceType.ThreeCX


                    ' Selects each line for the current PBX type with ExtensionType 2 and
                    ' IS_Controled 1, treating NULL columns as 0. The type is appended as its
                    ' integer value.
                    SQL_command.CommandText = "SELECT Line_Name, ISNULL(WaitingCalls,0) AS WaitingCalls " +
                                                "FROM NETCOM_PhoneLines WITH (NOLOCK) " +
                                                "WHERE ISNULL(PBXType,0)=" + CInt(ipbxtype).ToString + " " +
                                                "AND ISNULL(ExtensionType,0)=2 " +
                                                "AND ISNULL(IS_Controled,0)=1 "

                    SQL_command.Connection = NETCore.Database.Connection
                    dr = SQL_command.ExecuteReader

                    ' Appends "name : count | " for each row. Val turns a NULL or non-numeric
                    ' count into 0.
                    Do Until dr.Read = False
                        sLineText = sLineText & Trim(dr("Line_Name") & "") & " : " & CStr(Val(dr("WaitingCalls") & "")) & " | "
                    Loop
                    ' Trim removes the trailing space and Mid drops the last "|". For rows A with
                    ' 2 and B with 0, "A : 2 | B : 0 | " becomes "A : 2 | B : 0 ". With no rows
                    ' the length argument is -1, Mid throws, and the empty Catch leaves the label
                    ' unchanged.
                    sLineText = Mid(Trim(sLineText), 1, Trim(sLineText).Length - 1)
                    lblQueueCount.Text = sLineText
                Case Else
                    lblQueueCount.Text = "0"
            End Select
        Catch

        Finally
            ' Reader and command are closed on every path, including after an exception.
            NETCore.Database.Close(dr, SQL_command)
            sLineText = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads iIDKontakt and LblCislo as ShowLineState left them, so it has to run after that
    ''' method; it is called from that method's Finally block.
    ''' </summary>
    Private Sub SetTlacitka()
        Try

            'ThreeCX povolí nahrávání čísla
            If ipbxtype = PBX.PBXInterfaceType.ThreeCX Then
                Panel2.Visible = True
            Else
                Panel2.Visible = False
            End If


            ' With a linked contact, only choosing that contact is allowed. Without one, adding a
            ' contact needs a caller number on the line.
            If iIDKontakt > 0 Then
                BtnSetCustomer.Enabled = True
                btnAddKontakt.Enabled = False
            Else
                BtnSetCustomer.Enabled = False
                'Pokud mám aktivní linku je možné zadávat kontaktu
                If LblCislo.Text.Length > 0 Then
                    btnAddKontakt.Enabled = True
                Else
                    btnAddKontakt.Enabled = False
                End If
            End If

        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Passes a contact selection on unchanged as OnSelectKontakt.
    ''' </summary>
    Private Sub Synaptic_Phone_LineDetail1_event_SelectKontakt(ByVal ID_Kontakt As Integer, ByVal ID_Provozovna As Integer, ByVal ID_Osoba As Integer)
        RaiseEvent OnSelectKontakt(ID_Kontakt, ID_Provozovna, ID_Osoba)
    End Sub


    ''' <summary>
    ''' Sets up btnConnect only. It is hidden for OmegaXapi, labelled log off or log on for NexSpan
    ''' and ThreeCX depending on whether CurrentUserLine is above 0, and left untouched for None.
    ''' </summary>
    Private Sub NacistDostupneLinky()
        Select Case ipbxtype
            Case PBX.PBXInterfaceType.OmegaXapi

                btnConnect.Visible = False

            Case PBX.PBXInterfaceType.NexSpan, PBX.PBXInterfaceType.ThreeCX
                Try
                    If CurrentUserLine > 0 Then
                        btnConnect.Text = "Odhlásit "
                    Else
                        btnConnect.Text = "Přihlásit "
                    End If
                Catch ex As Exception
                    ' Events-interface users get the error as a private event instead of a message box.
                    If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                End Try
                ' Reached even after an error, so the pause flag is cleared whenever NexSpan or
                ' ThreeCX is in use.
                Paused = False
            Case PBX.PBXInterfaceType.None
                'Nenacitam linku
        End Select


    End Sub


    ''' <summary>
    ''' A blank or whitespace-only number raises nothing.
    ''' </summary>
    Private Sub btnAddKontakt_Click(sender As Object, e As EventArgs) Handles btnAddKontakt.Click
        If Trim(LblCislo.Text).Length > 0 Then
            RaiseEvent OnAddKontakt(Trim(LblCislo.Text))
        End If

    End Sub

    ''' <summary>
    ''' Shows the line number for iIDLine, or "(není)" when it is -1. The Finally block then
    ''' refreshes the call details through ShowLineState, even if the lookup throws.
    ''' </summary>
    Private Sub LoadActiveLineInfo()
        'pokud mam linku, zobrazim jeji stav
        Try
            If iIDLine <> -1 Then
                'NACTENI INFORMACI O OBSAZENI TELEFONNI LINKY

                LblLinka.Text = GetLineNumByLineID(iIDLine)

            Else
                LblLinka.Text = "(není)"
            End If
        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ShowLineState()
        End Try

    End Sub

    ''' <summary>
    ''' Contact, branch and person of the current call, -1 when none. Only ShowLineState writes
    ''' them; SetTlacitka and BtnSetCustomer_Click read them.
    ''' </summary>
    Dim iIDKontakt As Integer = -1
    Dim iIDProvozovna As Integer = -1
    Dim iIDOsoba As Integer = -1
    ''' <summary>
    ''' Loads the NETCOM_PhoneLines row for iIDLine, with state text, user name and current contact
    ''' IDs. It fills the labels and stores the IDs in the fields. Without a line or a row,
    ''' everything is cleared and the IDs are reset to -1.
    ''' </summary>
    Private Sub ShowLineState()
        Dim rsData As ADODB.Recordset = Nothing
        Dim sSQLString As String
        Try

            If iIDLine < 1 Then
                LblCislo.Text = ""
                LblStav.Text = ""
                LblPartner.Text = ""
                LblProvozovna.Text = ""
                LblOsoba.Text = ""
                iIDKontakt = -1
                iIDProvozovna = -1
                iIDOsoba = -1
            Else
                rsData = New ADODB.Recordset
                'nejprve načtu data hovoru, pokud prišel
                sSQLString = "SELECT" +
         "   NETCOM_PhoneLines.ID, " +
         "   NETCOM_PhoneLines.Current_StateID as ID_Stav, " +
         "   NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " +
         "   NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " +
         "   NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " +
         "   NETCOM_PhoneLines.Current_UserID as ID_Uzivatel ," +
         "   NETCOM_PhoneLines.Current_CallerID," +
         "   RingStart ," +
         "   DialStart ," +
         "   CdorvoNiat ," +
         "   '' as Ikona ," +
         "   '' as Text ," +
         "   'Linka : ' + NETCOM_PhoneLines.Line_Name as Linka ," +
         "   isnull(NETCOM_PhoneLines_CIS_State.Text,'Neznámý stav linky')  as Stav," +
         "   'Přihlášený uživatel : ' + isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel ," +
         "   '00:00:00' as Cas" +
         " FROM" +
         "   NETCOM_PhoneLines " +
         "   LEFT JOIN NETCOM_PhoneLines_CIS_State ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " +
         "   LEFT JOIN v_UZIVATELE_Jmeno ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " +
         "   LEFT JOIN v_KONTAKTY_Nazev ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt" +
         " WHERE" +
         "   NETCOM_PhoneLines.ID=" & iIDLine & " "


                ' iIDLine is an Integer, so concatenating it keeps the WHERE clause numeric. The
                ' recordset is read-only and is closed in Finally.
                rsData.Open(sSQLString, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

                If rsData.EOF = False Then
                    'Máme načtena data hovoru                    
                    SetColor(Val(rsData.Fields("ID_Stav").Value & ""))
                    LblCislo.Text = Trim(rsData.Fields("Current_CallerID").Value & "")
                    LblStav.Text = Trim(rsData.Fields("Stav").Value & "")
                    If Val(rsData.Fields("ID_Stav").Value & "") = 0 Then
                        'Pokud nemá hovor přiřazené číslo, tak se i s pobočkou vyresetuje obrazovka z důvodů starých údajů
                        LblPartner.Text = ""
                        LblProvozovna.Text = ""
                        LblOsoba.Text = ""

                    End If
                    ' Inside this block these locals shadow the fields of the same names. The
                    ' fields change only at the Me assignments below, after the labels are filled.
                    Dim iIDKontakt As Integer = Val(rsData.Fields("ID_Kontakt").Value & "")
                    Dim iIDProvozovna As Integer = Val(rsData.Fields("ID_Provozovna").Value & "")
                    Dim iIDOsoba As Integer = Val(rsData.Fields("ID_Osoba").Value & "")


                    If iIDKontakt > 0 Then
                        LblPartner.Text = NETCore.Partneri.Partner.Nazev(iIDKontakt)
                        ' A branch ID equal to the contact ID is treated like no branch and gets
                        ' the text for the translator key.
                        If iIDProvozovna > 0 And iIDProvozovna <> iIDKontakt Then
                            LblProvozovna.Text = NETCore.Partneri.Partner.NazevProvozovny(iIDProvozovna)
                        Else
                            LblProvozovna.Text = Translator.LocalizedStringByKey("<LS:295#>")
                        End If
                        If iIDOsoba > 0 Then
                            LblOsoba.Text = NETCore.Partneri.Osoby.DefaultInstance.JmenoOsoby(iIDOsoba)
                        Else
                            LblOsoba.Text = ""
                        End If
                    Else
                        LblPartner.Text = ""
                        LblProvozovna.Text = ""
                        LblOsoba.Text = ""
                    End If
                    ' Copying only here means that a failure in the name lookups above leaves the
                    ' previous IDs in place, while SetTlacitka still runs.
                    Me.iIDKontakt = iIDKontakt
                    Me.iIDProvozovna = iIDProvozovna
                    Me.iIDOsoba = iIDOsoba

                Else
                    'Nemam data hovoru
                    LblCislo.Text = ""
                    LblStav.Text = ""

                    LblPartner.Text = ""
                    LblProvozovna.Text = ""
                    LblOsoba.Text = ""
                    ' Outside the If block the names refer to the fields again, so these resets do
                    ' change the stored IDs.
                    iIDKontakt = -1
                    iIDProvozovna = -1
                    iIDOsoba = -1
                End If


            End If

        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Closes only an opened recordset, because Open may have failed before the state
            ' changed.
            If rsData IsNot Nothing AndAlso rsData.State = ADODB.ObjectStateEnum.adStateOpen Then rsData.Close()
            'Enabled proměnnách tlačítka ovlivňuje aktivita linek, a zároveň pokud je selectnuti kontakt povoluji odebrání - pokud je kontakt prázdný povoluji si vložit nový
            SetTlacitka()

        End Try


    End Sub


    ''' <summary>
    ''' State 0 is grey, 1 and 2 are orange, and 3 is green. Any other ID leaves the previous
    ''' colours.
    ''' </summary>
    Private Sub SetColor(ByVal IDStav As Integer)
        Select Case IDStav
            Case 0 'Idle
                pnCurrentLineHeader.Appearance.BackColor = Color.WhiteSmoke
                pnCurrentLineHeader.Appearance.BackColor2 = Color.Gainsboro

            Case 1
                pnCurrentLineHeader.Appearance.BackColor = Color.Gold
                pnCurrentLineHeader.Appearance.BackColor2 = Color.Orange

            Case 2 ' 2 = linka obsazena protože vyzvánení 
                pnCurrentLineHeader.Appearance.BackColor = Color.Gold
                pnCurrentLineHeader.Appearance.BackColor2 = Color.Orange
            Case 3 ' 3 = linka obsazena skutečným hovorem 
                pnCurrentLineHeader.Appearance.BackColor = Color.GreenYellow
                pnCurrentLineHeader.Appearance.BackColor2 = Color.Lime


        End Select
    End Sub

#End Region


    ''' <summary>
    ''' Enabled only while iIDKontakt is above 0, as set by SetTlacitka.
    ''' </summary>
    Private Sub BtnSetCustomer_Click(sender As Object, e As EventArgs) Handles BtnSetCustomer.Click
        RaiseEvent OnSelectKontakt(iIDKontakt, iIDProvozovna, iIDOsoba)
    End Sub
    ''' <summary>
    ''' Any CurrentUserLine other than -1 counts as logged on here. Logging on stores the chosen
    ''' line in the shared CurrentUserLine before sending the agent login for it. Logging off sends
    ''' the logout for the old line before resetting it. Both raise LineChangeState, whose handler
    ''' refreshes the button text and the shown line.
    ''' </summary>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        If Paused Then
        Else
            If CurrentUserLine = -1 Then
                Dim frm As New frmSlectPhoneLine
                If frm.ShowDialog = DialogResult.OK Then
                    Phone.UI.CurrentUserLine = frm.IDLine
                    PBXExtensionAgentStatusChange(CurrentUserLine, Phone.UI.AgentStatus.Login)
                    iIDLine = CurrentUserLine
                    NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState)
                End If
            Else
                PBXExtensionAgentStatusChange(CurrentUserLine, Phone.UI.AgentStatus.Logout)
                CurrentUserLine = -1
                iIDLine = CurrentUserLine
                NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState)

            End If

        End If
    End Sub


    ''' <summary>
    ''' Performs the same log-on or log-off as btnConnect_Click, so a change to one has to be made
    ''' in both.
    ''' </summary>
    Private Sub LblLinka_DoubleClick(sender As Object, e As EventArgs) Handles LblLinka.DoubleClick

        If Paused Then

        Else
            If CurrentUserLine = -1 Then
                Dim frm As New frmSlectPhoneLine
                If frm.ShowDialog = DialogResult.OK Then
                    CurrentUserLine = frm.IDLine
                    PBXExtensionAgentStatusChange(CurrentUserLine, Phone.UI.AgentStatus.Login)
                    iIDLine = CurrentUserLine
                    NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState)
                End If
            Else
                PBXExtensionAgentStatusChange(CurrentUserLine, Phone.UI.AgentStatus.Logout)
                CurrentUserLine = -1
                iIDLine = CurrentUserLine
                NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState)
            End If
        End If
        
    End Sub

End Class
