''' <summary>
''' User control that shows and changes eight numbered lock levels of one DOKLADY row. Each level
''' has a panel, a caption label and a Podpis editor with Lock and Unlock buttons. Init stores the
''' row ID and loads the state: each editor gets its signer and time and its button states, and
''' OnLoadLockStates is raised for each level. A Lock click writes the clicked level together with
''' every lower level whose column is still 0 or null, raising OnLock before each write so the host
''' can cancel. An Unlock click raises OnUnlock and clears only the clicked level. Every click that
''' reaches the database ends by reloading the row, so the editors show its stored state.
''' </summary>
Public Class ctlLevelLock

#Region "Properties"
    ''' <summary>
    ''' Panel visibility lets the host show only the levels it uses. The getter returns the panel's
    ''' Visible, which in WinForms is False while the control or a parent is not shown, so a value
    ''' set to True may read back False before the form appears.
    ''' </summary>
    Public Property ViewLevel1 As Boolean
        Set(value As Boolean)
            pnLevel1.Visible = value
        End Set
        Get
            Return pnLevel1.Visible
        End Get
    End Property

    ''' <summary>
    ''' Levels 2 to 8 follow the same pattern. Hiding a panel does not change its lock state and
    ''' does not stop that level being written when a higher level is locked.
    ''' </summary>
    Public Property ViewLevel2 As Boolean
        Set(value As Boolean)
            pnLevel2.Visible = value
        End Set
        Get
            Return pnLevel2.Visible
        End Get
    End Property

    Public Property ViewLevel3 As Boolean
        Set(value As Boolean)
            pnLevel3.Visible = value
        End Set
        Get
            Return pnLevel3.Visible
        End Get
    End Property

    Public Property ViewLevel4 As Boolean
        Set(value As Boolean)
            pnLevel4.Visible = value
        End Set
        Get
            Return pnLevel4.Visible
        End Get
    End Property

    Public Property ViewLevel5 As Boolean
        Set(value As Boolean)
            pnLevel5.Visible = value
        End Set
        Get
            Return pnLevel5.Visible
        End Get
    End Property

    Public Property ViewLevel6 As Boolean
        Set(value As Boolean)
            pnLevel6.Visible = value
        End Set
        Get
            Return pnLevel6.Visible
        End Get
    End Property

    Public Property ViewLevel7 As Boolean
        Set(value As Boolean)
            pnLevel7.Visible = value
        End Set
        Get
            Return pnLevel7.Visible
        End Get
    End Property

    Public Property ViewLevel8 As Boolean
        Set(value As Boolean)
            pnLevel8.Visible = value
        End Set
        Get
            Return pnLevel8.Visible
        End Get
    End Property

    ''' <summary>
    ''' Caption shown for each level. It is display text only and no query or event in this control
    ''' uses it.
    ''' </summary>
    Public Property Level1Text As String
        Set(value As String)
            lblLevel1.Text = value
        End Set
        Get
            Return lblLevel1.Text
        End Get
    End Property
    Public Property Level2Text As String
        Set(value As String)
            lblLevel2.Text = value
        End Set
        Get
            Return lblLevel2.Text
        End Get
    End Property
    Public Property Level3Text As String
        Set(value As String)
            lblLevel3.Text = value
        End Set
        Get
            Return lblLevel3.Text
        End Get
    End Property
    Public Property Level4Text As String
        Set(value As String)
            lblLevel4.Text = value
        End Set
        Get
            Return lblLevel4.Text
        End Get
    End Property
    Public Property Level5Text As String
        Set(value As String)
            lblLevel5.Text = value
        End Set
        Get
            Return lblLevel5.Text
        End Get
    End Property
    Public Property Level6Text As String
        Set(value As String)
            lblLevel6.Text = value
        End Set
        Get
            Return lblLevel6.Text
        End Get
    End Property
    Public Property Level7Text As String
        Set(value As String)
            lblLevel7.Text = value
        End Set
        Get
            Return lblLevel7.Text
        End Get
    End Property
    Public Property Level8Text As String
        Set(value As String)
            lblLevel8.Text = value
        End Set
        Get
            Return lblLevel8.Text
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Raised by Lock with the level that was clicked, not the level about to be written, once
    ''' before each write. With nothing locked, a click on LEVEL3 raises it up to three times, each
    ''' time with LEVEL3. Setting Cancel to True stops before the next UPDATE, and levels already
    ''' written stay locked.
    ''' </summary>
    Public Event OnLock(Level As Core.NETCore.Doklady.LevelLock.LevelLockLevels, ByRef Cancel As Boolean)
    ''' <summary>
    ''' Raised once per Unlock click, before the UZIVATELE_PotvrzeniHeslem check, so handlers also
    ''' see clicks that this check later stops. Setting Cancel to True leaves the row and the
    ''' editors untouched.
    ''' </summary>
    Public Event OnUnlock(Level As Core.NETCore.Doklady.LevelLock.LevelLockLevels, ByRef Cancel As Boolean)

    ''' <summary>
    ''' Raised eight times per load that finds the row, LEVEL1 to LEVEL8 in order, each after that
    ''' level's editor is updated. Locked is True only where the level column reads as exactly 1.
    ''' Nothing is raised when no row is found or the query fails.
    ''' </summary>
    Public Event OnLoadLockStates(Level As Core.NETCore.Doklady.LevelLock.LevelLockLevels, Locked As Boolean)


    ''' <summary>
    ''' ID of the DOKLADY row that every query in this control targets. It stays -1 until Init is
    ''' called, and the queries are still built with that value.
    ''' </summary>
    Private iIDDoklad As Integer = -1
    ''' <summary>
    ''' Entry point for the host: stores the row ID and loads all eight levels. Calling it again
    ''' with another ID switches the control to that row and raises the load events again.
    ''' </summary>
    Public Sub Init(ByVal IDDoklad As Integer)
        Me.iIDDoklad = IDDoklad
        NacistStavZpracovani()
    End Sub

    ''' <summary>
    ''' Reads the row, sets each Podpis editor's text, buttons and image, and raises
    ''' OnLoadLockStates for each level. It is the only place the editors are updated, so Lock and
    ''' Unlock call it to show their result. Errors are caught and reported here, and editors
    ''' updated before the failing step keep their new state.
    ''' </summary>
    Private Sub NacistStavZpracovani()
        Try

            ' The ID is concatenated into the SQL text. WITH (NOLOCK) reads without waiting for
            ' other transactions' locks, so changes not yet committed may be shown. If
            ' ExecuteReader throws, the inner Finally is never entered and the outer Catch reports
            ' the error.
            Dim Prikaz As New SqlClient.SqlCommand("SELECT * FROM DOKLADY with (nolock) WHERE ID=" & iIDDoklad, NETCore.Database.Connection)
            Dim Tabulka As SqlClient.SqlDataReader = Prikaz.ExecuteReader
            Try

            ' Only the first row is read. If there is none, the editors keep their current
            ' contents and no event is raised.
            If Tabulka.Read Then


                'LEVEL1
                If Val(Tabulka("Podpis_LEVEL1") & "") = 1.0# Then 'zpracovano
                    ' In the test above, & "" turns a null column into "" and Val gives 0, so null
                    ' counts as unlocked. Only a value equal to 1 counts as locked; a 2 would also
                    ' show as unlocked. The text is the name from JmenoUzivatele followed directly
                    ' by the date in brackets, as day.month.year hour:minute, with no space before
                    ' the bracket.
                    Podpis1.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL1_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL1_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    ' Exactly one of the two buttons is enabled, matching the state, so this
                    ' editor offers Lock only on an open level and Unlock only on a locked one.
                    Podpis1.ButtonsRight("Lock").Enabled = False
                    Podpis1.ButtonsRight("Unlock").Enabled = True
                    ' Secure marks a locked level and Secure1 an open one; both come from the
                    ' project resources.
                    Podpis1.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1, True)
                Else
                    ' Clearing the text removes any signer shown by an earlier load of this
                    ' control.
                    Podpis1.Text = ""
                    Podpis1.ButtonsRight("Lock").Enabled = True
                    Podpis1.ButtonsRight("Unlock").Enabled = False
                    Podpis1.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1, False)
                End If

                'LEVEL2
                If Val(Tabulka("Podpis_LEVEL2") & "") = 1.0# Then 'zpracovano
                    ' Level 2 repeats the level 1 logic on the Podpis_LEVEL2 columns. Each level
                    ' is judged only from its own columns.
                    Podpis2.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL2_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL2_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis2.ButtonsRight("Lock").Enabled = False
                    Podpis2.ButtonsRight("Unlock").Enabled = True
                    Podpis2.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2, True)
                Else
                    Podpis2.Text = ""
                    Podpis2.ButtonsRight("Lock").Enabled = True
                    Podpis2.ButtonsRight("Unlock").Enabled = False
                    Podpis2.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2, False)
                End If

                'LEVEL3
                If Val(Tabulka("Podpis_LEVEL3") & "") = 1.0# Then 'zpracovano
                    Podpis3.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL3_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL3_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis3.ButtonsRight("Lock").Enabled = False
                    Podpis3.ButtonsRight("Unlock").Enabled = True
                    Podpis3.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3, True)
                Else
                    Podpis3.Text = ""
                    Podpis3.ButtonsRight("Lock").Enabled = True
                    Podpis3.ButtonsRight("Unlock").Enabled = False
                    Podpis3.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3, False)
                End If

                'LEVEL4
                If Val(Tabulka("Podpis_LEVEL4") & "") = 1.0# Then 'zpracovano
                    Podpis4.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL4_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL4_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis4.ButtonsRight("Lock").Enabled = False
                    Podpis4.ButtonsRight("Unlock").Enabled = True
                    Podpis4.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4, True)
                Else
                    Podpis4.Text = ""
                    Podpis4.ButtonsRight("Lock").Enabled = True
                    Podpis4.ButtonsRight("Unlock").Enabled = False
                    Podpis4.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4, False)
                End If

                'LEVEL5
                If Val(Tabulka("Podpis_LEVEL5") & "") = 1.0# Then 'zpracovano
                    ' Nothing here checks that levels are locked in order. If LEVEL5 is 1 while
                    ' LEVEL4 is 0, level 5 is shown locked and level 4 open.
                    Podpis5.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL5_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL5_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis5.ButtonsRight("Lock").Enabled = False
                    Podpis5.ButtonsRight("Unlock").Enabled = True
                    Podpis5.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5, True)
                Else
                    Podpis5.Text = ""
                    Podpis5.ButtonsRight("Lock").Enabled = True
                    Podpis5.ButtonsRight("Unlock").Enabled = False
                    Podpis5.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5, False)
                End If

                'LEVEL6
                If Val(Tabulka("Podpis_LEVEL6") & "") = 1.0# Then 'zpracovano
                    Podpis6.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL6_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL6_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis6.ButtonsRight("Lock").Enabled = False
                    Podpis6.ButtonsRight("Unlock").Enabled = True
                    Podpis6.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6, True)
                Else
                    Podpis6.Text = ""
                    Podpis6.ButtonsRight("Lock").Enabled = True
                    Podpis6.ButtonsRight("Unlock").Enabled = False
                    Podpis6.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6, False)
                End If

                'LEVEL7
                If Val(Tabulka("Podpis_LEVEL7") & "") = 1.0# Then 'zpracovano
                    Podpis7.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL7_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL7_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis7.ButtonsRight("Lock").Enabled = False
                    Podpis7.ButtonsRight("Unlock").Enabled = True
                    Podpis7.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7, True)
                Else
                    Podpis7.Text = ""
                    Podpis7.ButtonsRight("Lock").Enabled = True
                    Podpis7.ButtonsRight("Unlock").Enabled = False
                    Podpis7.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7, False)
                End If

                'LEVEL8
                If Val(Tabulka("Podpis_LEVEL8") & "") = 1.0# Then 'zpracovano
                    ' Level 8 is the last level read. After it the reader is closed in the
                    ' Finally.
                    Podpis8.Text = Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(Tabulka("Podpis_LEVEL8_IDUzivatel") & "")), "") & "(" & Format(DateTime.mdDateTime.DateTimeFromString(Tabulka("Podpis_LEVEL8_Datum") & ""), "dd.MM.yyyy HH:mm") & ")"
                    Podpis8.ButtonsRight("Lock").Enabled = False
                    Podpis8.ButtonsRight("Unlock").Enabled = True
                    Podpis8.Appearance.Image = My.Resources.Secure
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8, True)
                Else
                    Podpis8.Text = ""
                    Podpis8.ButtonsRight("Lock").Enabled = True
                    Podpis8.ButtonsRight("Unlock").Enabled = False
                    Podpis8.Appearance.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8, False)
                End If

            End If

            Finally
            ' The reader is closed also when reading the row fails.
            NETCore.Database.Close(Tabulka, Prikaz)
            End Try
        Catch ex As Exception
            ' In the Events interface type the error is logged as an event. In any other
            ' interface type it is shown to the user in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The message holds the method signature from reflection and the full exception
                ' text with its stack trace.
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Locks the clicked level and, below it, each level that is still open, going upward from
    ''' LEVEL1. A block runs only if LevelLock.LockState reports the clicked level as not locked and
    ''' the clicked level is at least that block's level. This relies on the enum values rising from
    ''' LEVEL1 to LEVEL8. Returns True when at least one UPDATE ran, but the button handlers ignore
    ''' the result.
    ''' </summary>
    Private Function Lock(Level As Core.NETCore.Doklady.LevelLock.LevelLockLevels) As Boolean
        ' When UZIVATELE_PotvrzeniHeslem is False, the function returns Nothing, which is False
        ' for a Boolean. This return comes before the Try, so the editors are not reloaded.
        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem Then Return Nothing

        Try

        ' With nothing locked and LEVEL3 clicked, this block writes LEVEL1, the next writes LEVEL2
        ' and the third writes LEVEL3; from LEVEL4 on, the Level >= test is False. If LockState
        ' reports the clicked level as locked, every block is skipped, even where lower levels are
        ' open. And does not short-circuit, so LockState is called in every block.
        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1 Then
            Dim Cancel As Boolean = False
            ' Level here is the clicked level, not LEVEL1, so handlers cannot tell from the
            ' arguments which level this block writes.
            RaiseEvent OnLock(Level, Cancel)
            ' Exiting here still runs the NacistStavZpracovani call at the end, so the editors
            ' show the levels already written in this click.
            If Cancel Then Exit Function

            ' Stores 1, the current user's ID and the SQL Server time from GetDate(). If another
            ' session set the level in the meantime, the isnull(...)=0 condition makes the UPDATE
            ' change nothing, so the first signer and time are kept.
            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL1=1, " &
                                                    "           Podpis_LEVEL1_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL1_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL1,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()
            NETCore.Database.Close(Prkaz)
            ' Set only after ExecuteNonQuery returns, so an exception leaves the earlier value. It
            ' is also set when the WHERE matched no row.
            Lock = True
        End If

        ' Same gate as the first block, with LockState asked again after the LEVEL1 write. OnLock
        ' fires again with the same clicked level.
        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function

            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL2=1, " &
                                                    "           Podpis_LEVEL2_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL2_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL2,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()
            NETCore.Database.Close(Prkaz)
            Lock = True
        End If

        ' For a LEVEL3 click the chain ends with this block, since the Level >= test of every
        ' later block is False.
        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function

            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL3=1, " &
                                                    "           Podpis_LEVEL3_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL3_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL3,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()

            NETCore.Database.Close(Prkaz)
            Lock = True
        End If

        ' Reached only for a click on LEVEL4 or higher. A cancel in any earlier block has already
        ' left the function.
        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function

            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL4=1, " &
                                                    "           Podpis_LEVEL4_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL4_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL4,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()
            NETCore.Database.Close(Prkaz)
            Lock = True
        End If

        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function
            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL5=1, " &
                                                    "           Podpis_LEVEL5_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL5_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL5,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()
            NETCore.Database.Close(Prkaz)
            Lock = True
        End If

        ' Each block has its own local Cancel and Prkaz, so only the database row and the return
        ' value carry over between blocks.
        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function

            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL6=1, " &
                                                    "           Podpis_LEVEL6_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL6_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL6,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()
            NETCore.Database.Close(Prkaz)
            Lock = True
        End If

        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function

            Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL7=1, " &
                                                    "           Podpis_LEVEL7_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL7_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL7,0)=0", Core.NETCore.Database.Connection)
            Prkaz.ExecuteNonQuery()
            NETCore.Database.Close(Prkaz)
            Lock = True
        End If

        ' This last block passes only when the clicked level is LEVEL8 or higher in the enum.
        If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Level) And Level >= Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8 Then
            Dim Cancel As Boolean = False
            RaiseEvent OnLock(Level, Cancel)
            If Cancel Then Exit Function


            ' LockState for LEVEL8 is asked again after OnLock. If a handler locked level 8 during
            ' the event, no UPDATE runs and the return value is not set here.
            If Not NETCore.Doklady.LevelLock.LockState(iIDDoklad, Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8) Then
                Dim Prkaz As New SqlClient.SqlCommand("UPDATE     DOKLADY " &
                                                    "SET        Podpis_LEVEL8=1, " &
                                                    "           Podpis_LEVEL8_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " &
                                                    "           Podpis_LEVEL8_Datum=GetDate() " &
                                                    "WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL8,0)=0", Core.NETCore.Database.Connection)
                Prkaz.ExecuteNonQuery()
                NETCore.Database.Close(Prkaz)
                Lock = True
            End If


        End If
        Finally
        ' Runs after a cancel, after a finished chain and after an exception. Lock has no Catch,
        ' so an exception from an UPDATE still leaves through the button handler once this reload
        ' is done.
        NacistStavZpracovani()
        End Try
    End Function

    ''' <summary>
    ''' Clears only the clicked level through an ADO recordset on CurrentConnection.mdCurrent.ADO,
    ''' and leaves every other level as it is. Unlike Lock it asks no LockState and does not
    ''' cascade, so unlocking LEVEL2 while LEVEL5 is locked leaves level 5 locked.
    ''' </summary>
    Private Sub Unlock(Level As Core.NETCore.Doklady.LevelLock.LevelLockLevels)
        Dim Cancel As Boolean = False
        ' The event comes before the UZIVATELE_PotvrzeniHeslem check, the reverse of the order in
        ' Lock.
        RaiseEvent OnUnlock(Level, Cancel)

        ' A cancel exits before any database access and without reloading the editors.
        If Cancel Then Exit Sub

        ' When this is False, nothing changes and the editors are not reloaded.
        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem Then Exit Sub


        Dim rsDoklady As New ADODB.Recordset
        ' This opens an optimistic ADO recordset, so the row is written only at Update. An ADO
        ' error is reported the same way as in the loader, and the recordset is closed.
        Try
        ' Opens the whole row by ID. If no row is found, EOF is True and nothing is written, but
        ' the editors are still reloaded below.
        rsDoklady.Open("SELECT * FROM DOKLADY WHERE ID=" & iIDDoklad,
                       CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsDoklady.EOF Then

            ' Only the branch for Level is edited. A level outside LEVEL1 to LEVEL8 edits no
            ' field, and Update is still called.
            Select Case Level
                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1
                    rsDoklady.Fields("Podpis_LEVEL1").Value = 0
                    ' An open level gets -1 as its user ID. The loader never shows it, because it
                    ' reads the ID only when the level column is 1.
                    rsDoklady.Fields("Podpis_LEVEL1_IDUzivatel").Value = -1
                    ' Nothing is assigned to the date field through ADO interop. The loader also
                    ' ignores this column for open levels.
                    rsDoklady.Fields("Podpis_LEVEL1_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2
                    rsDoklady.Fields("Podpis_LEVEL2").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL2_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL2_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3
                    rsDoklady.Fields("Podpis_LEVEL3").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL3_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL3_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4
                    rsDoklady.Fields("Podpis_LEVEL4").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL4_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL4_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5
                    rsDoklady.Fields("Podpis_LEVEL5").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL5_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL5_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6
                    rsDoklady.Fields("Podpis_LEVEL6").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL6_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL6_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7
                    rsDoklady.Fields("Podpis_LEVEL7").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL7_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL7_Datum").Value = Nothing

                Case Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8
                    rsDoklady.Fields("Podpis_LEVEL8").Value = 0
                    rsDoklady.Fields("Podpis_LEVEL8_IDUzivatel").Value = -1
                    rsDoklady.Fields("Podpis_LEVEL8_Datum").Value = Nothing
            End Select
            ' Writes the edited fields of the row. Under optimistic locking this can fail if the
            ' row changed after it was read, and the Catch reports that.
            rsDoklady.Update()
        End If
        Catch ex As Exception
            ' Discards the pending field changes so the Finally can close the recordset without
            ' writing them.
            If rsDoklady.State = ADODB.ObjectStateEnum.adStateOpen AndAlso rsDoklady.EditMode <> ADODB.EditModeEnum.adEditNone Then rsDoklady.CancelUpdate()
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Closed only when open, since closing a recordset that never opened would raise
            ' another error inside Finally.
            If rsDoklady.State = ADODB.ObjectStateEnum.adStateOpen Then rsDoklady.Close()
        End Try
        ' The reload below also runs after an error, so the editors show the row as stored.
        rsDoklady = Nothing

        NacistStavZpracovani()
    End Sub

    ''' <summary>
    ''' Each Podpis editor has one handler that maps its button key to its level. The keys "Lock"
    ''' and "Unlock" must match those the loader uses in ButtonsRight; any other key does nothing.
    ''' </summary>
    Private Sub Podpis1_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis1.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1)
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping for level 2, and so on for the handlers below.
    ''' </summary>
    Private Sub Podpis2_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis2.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2)
        End Select
    End Sub
    Private Sub Podpis3_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis3.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3)
        End Select
    End Sub
    Private Sub Podpis4_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis4.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4)
        End Select
    End Sub
    Private Sub Podpis5_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis5.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5)
        End Select
    End Sub
    Private Sub Podpis6_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis6.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6)
        End Select
    End Sub
    Private Sub Podpis7_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis7.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7)
        End Select
    End Sub
    ''' <summary>
    ''' Level 8 handler. The Boolean from Lock is discarded, and an exception from Lock leaves this
    ''' handler uncaught.
    ''' </summary>
    Private Sub Podpis8_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles Podpis8.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                Lock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8)
            Case "Unlock"
                Unlock(Core.NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the panels, labels and Podpis editors. No row is loaded until Init is called, so the
    ''' editors keep their designer state until then.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
