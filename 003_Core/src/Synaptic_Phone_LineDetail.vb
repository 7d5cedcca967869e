' Shows the live state of one phone line: its name, caller number, state text, and the partner,
' branch and person tied to the current call. Global events from SystemEvents drive every reload.
' Start of handling and a user-line change call Nacist(ID), which stores the line ID, sets the
' line label and then runs Nacist(). A state change runs only Nacist(), which re-reads the stored
' line from the database and fills the other labels. The contact IDs read there are kept in fields
' so the button can pass them on through event_SelectKontakt.
Imports Infragistics.Win.Misc
Imports System.Windows.Forms
Imports System.Drawing
Imports Core.NETCore.EventsPrivate.Service
Imports Core.NETCore.EventsWatcher.Enums

Public Class Synaptic_Phone_LineDetail
    ''' <summary>
    ''' Source of the GlobalEventHandled and GlobalStartHandling events that trigger all reloads;
    ''' ThisDisposed releases it.
    ''' </summary>
    Private WithEvents SystemEvents As New FormPrivateEventsHandler

#Region "Deklarace"
    ''' <summary>
    ''' -1 means no line. Nacist() treats any value below 1 as no line, so 0 is cleared in the same
    ''' way.
    ''' </summary>
    Private iIDLine As Integer = -1
    ''' <summary>
    ''' Contact, branch and person IDs from the last loaded row, kept for BtnSetCustomer. They are
    ''' -1 when no line or row was found, and may be 0 when the row holds no ID.
    ''' </summary>
    Private iIDKontakt As Integer = -1
    Private iIDProvozovna As Integer = -1
    Private iIDOsoba As Integer = -1
#End Region

#Region "Init"
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs)
        SystemEvents.Dispose()
    End Sub
#End Region

#Region "Events System"
    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled
        ' Events can still arrive after the control is disposed, so touching the labels is
        ' skipped.
        If Me.IsDisposed Then Exit Sub

        Select Case IDEvent
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState
                Nacist()
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeUser
                Me.Nacist(Phone.UI.CurrentUserLine)
        End Select
    End Sub

    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        If Me.IsDisposed Then Exit Sub
        Me.Nacist(Phone.UI.CurrentUserLine)
    End Sub

#End Region

#Region "Funkce"
    ''' <summary>
    ''' The second Nacist() call sits outside the Try, so the detail labels refresh even when the
    ''' name lookup fails. For example, IDLine -1 shows the localized text, and Nacist() then clears
    ''' the rest. IDLine 0 passes the -1 test and is looked up by name, but it is still cleared as
    ''' no line.
    ''' </summary>
    Private Sub Nacist(ByVal IDLine As Integer)
        Try
            Me.iIDLine = IDLine

            If Me.iIDLine <> -1 Then
                Me.LblLinka.Text = Phone.UI.GetLineName(Me.iIDLine)
            Else
                Me.LblLinka.Text = Translator.LocalizedStringByKey("<LS:294#>")
            End If
        Catch
            MsgBox(Err.Description)
        End Try
        Me.Nacist()
    End Sub

    Private Sub Nacist()
        Try
            If Me.iIDLine < 1 Then
                Me.LblCislo.Text = ""
                LblStav.Text = ""

                Me.LblPartner.Text = ""
                Me.LblProvozovna.Text = ""
                Me.LblOsoba.Text = ""

                Me.iIDKontakt = -1
                Me.iIDProvozovna = -1
                Me.iIDOsoba = -1
            Else
                Dim sSQL As String
                Dim RSL As New ADODB.Recordset


                ' The line ID is an Integer concatenated into the text. LEFT JOINs keep the line
                ' row even without a known state or user, with the state text falling back to a
                ' fixed string.
                sSQL = "SELECT " _
                & "     NETCOM_PhoneLines.ID, " _
                & "     NETCOM_PhoneLines.Current_StateID as ID_Stav, " _
                & "     NETCOM_PhoneLines.Current_IDKontakt as ID_Kontakt, " _
                & "     NETCOM_PhoneLines.Current_IDProvozovna as ID_Provozovna, " _
                & "     NETCOM_PhoneLines.Current_IDOsoba as ID_Osoba, " _
                & "     NETCOM_PhoneLines.Current_UserID as ID_Uzivatel , " _
                & "     NETCOM_PhoneLines.Current_CallerID, " _
                & "     RingStart , " _
                & "     DialStart , " _
                & "     CdorvoNiat , " _
                & "     '' as Ikona , " _
                & "     '' as Text , " _
                & "     'Linka : ' + NETCOM_PhoneLines.Line_Name as Linka , " _
                & "     isnull(NETCOM_PhoneLines_CIS_State.Text,'Neznámý stav linky')  as Stav, " _
                & "     'Přihlášený uživatel : ' + isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel , " _
                & "     '00:00:00' as Cas " _
                & "FROM " _
                & "     NETCOM_PhoneLines " _
                & "     LEFT JOIN NETCOM_PhoneLines_CIS_State ON NETCOM_PhoneLines.Current_StateID=NETCOM_PhoneLines_CIS_State.ID " _
                & "     LEFT JOIN v_UZIVATELE_Jmeno ON NETCOM_PhoneLines.Current_UserID=v_UZIVATELE_Jmeno.ID " _
                & "     LEFT JOIN v_KONTAKTY_Nazev ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines.Current_IDKontakt " _
                & "WHERE " _
                & "     NETCOM_PhoneLines.ID=" & Me.iIDLine & " "

                Try
                ' In ADO, 2 and 1 are a dynamic cursor with read-only locking.
                RSL.Open(sSQL, CurrentConnection.mdCurrent.ADO, 2, 1)

                If Not RSL.EOF Then
                    ' Appending "" turns a database Null into an empty string, and Val then yields
                    ' 0. A null state therefore colours the label like state 0.
                    SetColor(Val(RSL.Fields("ID_Stav").Value & ""))

                    Me.LblCislo.Text = Trim(RSL.Fields("Current_CallerID").Value & "")
                    Me.LblStav.Text = Trim(RSL.Fields("Stav").Value & "")

                    ' This clearing only lasts when the contact ID is not positive; otherwise the
                    ' block below refills the labels.
                    If Val(RSL.Fields("ID_Stav").Value & "") = 0 Then
                        Me.LblPartner.Text = ""
                        Me.LblProvozovna.Text = ""
                        Me.LblOsoba.Text = ""
                    End If

                    Dim iKontakt As Integer = Val(RSL.Fields("ID_Kontakt").Value & "")
                    Dim iProvozovna As Integer = Val(RSL.Fields("ID_Provozovna").Value & "")
                    Dim iOsoba As Integer = Val(RSL.Fields("ID_Osoba").Value & "")

                    If iKontakt > 0 Then
                        Me.LblPartner.Text = NETCore.Partneri.Partner.Nazev(iKontakt)
                        ' A branch ID equal to the contact ID counts as no separate branch. For
                        ' example, contact 15 with branch 15 shows the localized text, while
                        ' branch 22 shows that branch's name.
                        If iProvozovna > 0 And iProvozovna <> iKontakt Then
                            Me.LblProvozovna.Text = NETCore.Partneri.Partner.NazevProvozovny(iProvozovna)
                        Else
                            Me.LblProvozovna.Text = Translator.LocalizedStringByKey("<LS:295#>")
                        End If

                        If iOsoba > 0 Then
                            Me.LblOsoba.Text = NETCore.Partneri.Osoby.DefaultInstance.JmenoOsoby(iOsoba)
                        Else
                            Me.LblOsoba.Text = ""
                        End If
                    Else
                        Me.LblPartner.Text = ""
                        Me.LblProvozovna.Text = ""
                        Me.LblOsoba.Text = ""
                    End If

                    ' Stored even when 0, so the button can raise 0 rather than -1.
                    Me.iIDKontakt = iKontakt
                    Me.iIDProvozovna = iProvozovna
                    Me.iIDOsoba = iOsoba
                Else
                    Me.LblCislo.Text = ""
                    LblStav.Text = ""

                    Me.LblPartner.Text = ""
                    Me.LblProvozovna.Text = ""
                    Me.LblOsoba.Text = ""

                    Me.iIDKontakt = -1
                    Me.iIDProvozovna = -1
                    Me.iIDOsoba = -1
                End If
                Finally
                    ' State 0 is closed in ADO; closing in Finally runs whether the fill succeeded
                    ' or threw.
                    If RSL.State <> 0 Then RSL.Close()
                End Try

            End If
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Only states 0 to 3 set an appearance; any other value leaves the previous colour in place.
    ''' </summary>
    Private Sub SetColor(ByVal IDStav As Integer)
        Select Case IDStav
            Case 0
                Me.LblLinka.Appearance.BackColor2 = Color.Transparent
                Me.LblLinka.Appearance.BackColor = Color.Transparent
                Me.LblLinka.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            Case 1
                Me.LblLinka.Appearance.BackColor2 = Color.Transparent
                Me.LblLinka.Appearance.BackColor = Color.Orange
                Me.LblLinka.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
            Case 2
                Me.LblLinka.Appearance.BackColor2 = Color.Transparent
                Me.LblLinka.Appearance.BackColor = Color.Pink
                Me.LblLinka.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
            Case 3
                Me.LblLinka.Appearance.BackColor2 = Color.Transparent
                Me.LblLinka.Appearance.BackColor = Color.PaleGreen
                Me.LblLinka.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        End Select
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Carries the stored IDs as they are, so handlers receive -1 or 0 when no contact is known.
    ''' </summary>
    Public Event event_SelectKontakt(ByVal ID_Kontakt As Integer, ByVal ID_Provozovna As Integer, ByVal ID_Osoba As Integer)

    Private Sub BtnSetCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetCustomer.Click
        RaiseEvent event_SelectKontakt(Me.iIDKontakt, Me.iIDProvozovna, Me.iIDOsoba)
    End Sub

#End Region

End Class
