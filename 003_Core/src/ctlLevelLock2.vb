' A user control shows and changes eight per-level lock flags stored on one DOKLADY row,
' identified by the ID passed to Init. NacistStavZpracovani reads the row and updates each level's
' labels, icon and button Tag. It raises OnLoadLockStates for each level and then calls
' ShowTotalState, which sums up the visible levels in lblInfo. A button click reads its Tag and
' calls Lock or Unlock. Lock cascades upward from level 1 through SQL updates, Unlock clears a
' single level through an ADO recordset, and both raise cancellable events and end by reloading
' the row. The button Tag values (1 locked, 0 not) are the shared state that ties loading,
' clicking and the summary together.
Imports Core.NETCore.Doklady.LevelLock
Imports Core.Uzivatele
Public Class ctlLevelLock2
    ''' <summary>
    ''' Captions placed into lblUser_1..lblUser_8 on every reload; changing one takes effect only at
    ''' the next NacistStavZpracovani.
    ''' </summary>
    Dim iLevel1Text As String = ""
    Dim iLevel2Text As String = ""
    Dim iLevel3Text As String = ""
    Dim iLevel4Text As String = ""
    Dim iLevel5Text As String = ""
    Dim iLevel6Text As String = ""
    Dim iLevel7Text As String = ""
    Dim iLevel8Text As String = ""
    ''' <summary>
    ''' Remembered visibility of panels pn1..pn8; ShowTotalState reads these through the ViewLevel
    ''' properties to decide which levels count toward the summary.
    ''' </summary>
    Dim bViewLevel1 As Boolean
    Dim bViewLevel2 As Boolean
    Dim bViewLevel3 As Boolean
    Dim bViewLevel4 As Boolean
    Dim bViewLevel5 As Boolean
    Dim bViewLevel6 As Boolean
    Dim bViewLevel7 As Boolean
    Dim bViewLevel8 As Boolean
    ''' <summary>
    ''' Row ID of the DOKLADY record used by every query and update here; Init must set it before
    ''' the buttons are used, since Lock, Unlock and the reload all build their SQL from it.
    ''' </summary>
    Dim iIDDoklad As Integer = -1

    ''' <summary>
    ''' Raised once per level that Lock is about to write, lowest first; a handler sets Cancel to
    ''' True to stop that level and every higher one in the same call.
    ''' </summary>
    Public Delegate Sub OnLockEventHandler(ByVal Level As LevelLockLevels, ByRef Cancel As Boolean)
    Public Event OnLock As OnLockEventHandler
    ''' <summary>
    ''' Raised before Unlock touches the database; setting Cancel to True makes Unlock return at
    ''' once, without writing or reloading.
    ''' </summary>
    Public Delegate Sub OnUnlockEventHandler(ByVal Level As LevelLockLevels, ByRef Cancel As Boolean)
    Public Event OnUnlock As OnUnlockEventHandler
    ''' <summary>
    ''' Raised for each of the eight levels, in order 1 to 8, on every reload that finds the row;
    ''' Locked mirrors the flag just read, so handlers can track the state without querying.
    ''' </summary>
    Public Delegate Sub OnLoadLockStatesEventHandler(ByVal Level As LevelLockLevels, ByVal Locked As Boolean)
    Public Event OnLoadLockStates As OnLoadLockStatesEventHandler

    ''' <summary>
    ''' Setting the property both stores the flag and shows or hides the panel, so the summary in
    ''' ShowTotalState and the visible layout stay in step; the same pattern repeats for levels 2 to
    ''' 8.
    ''' </summary>
    Public Property ViewLevel1() As Boolean
        Get
            ' The stored setting is returned, so a level set visible counts even while this control
            ' or any parent is not shown yet.
            Return bViewLevel1
        End Get
        Set(ByVal value As Boolean)
            ' The field is stored before Visible is changed, so the stored value holds even while
            ' the panel's own Visible getter would report False because a parent is hidden.
            bViewLevel1 = value
            pn1.Visible = value
        End Set
    End Property
    Public Property ViewLevel2() As Boolean
        Get
            Return bViewLevel2
        End Get
        Set(ByVal value As Boolean)
            bViewLevel2 = value
            pn2.Visible = value
        End Set
    End Property
    Public Property ViewLevel3() As Boolean
        Get
            Return bViewLevel3
        End Get
        Set(ByVal value As Boolean)
            bViewLevel3 = value
            pn3.Visible = value
        End Set
    End Property
    Public Property ViewLevel4() As Boolean
        Get
            Return bViewLevel4
        End Get
        Set(ByVal value As Boolean)
            bViewLevel4 = value
            pn4.Visible = value
        End Set
    End Property
    Public Property ViewLevel5() As Boolean
        Get
            Return bViewLevel5
        End Get
        Set(ByVal value As Boolean)
            bViewLevel5 = value
            pn5.Visible = value
        End Set
    End Property
    Public Property ViewLevel6() As Boolean
        Get
            Return bViewLevel6
        End Get
        Set(ByVal value As Boolean)
            bViewLevel6 = value
            pn6.Visible = value
        End Set
    End Property
    Public Property ViewLevel7() As Boolean
        Get
            Return bViewLevel7
        End Get
        Set(ByVal value As Boolean)
            bViewLevel7 = value
            pn7.Visible = value
        End Set
    End Property
    Public Property ViewLevel8() As Boolean
        Get
            Return bViewLevel8
        End Get
        Set(ByVal value As Boolean)
            bViewLevel8 = value
            pn8.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Plain stored text with no side effect; it reaches the screen only when NacistStavZpracovani
    ''' copies it into lblUser_1.
    ''' </summary>
    Public Property Level1Text() As String
        Get
            Return iLevel1Text
        End Get
        Set(ByVal value As String)
            iLevel1Text = value
        End Set
    End Property
    Public Property Level2Text() As String
        Get
            Return iLevel2Text
        End Get
        Set(ByVal value As String)
            iLevel2Text = value
        End Set
    End Property
    Public Property Level3Text() As String
        Get
            Return iLevel3Text
        End Get
        Set(ByVal value As String)
            iLevel3Text = value
        End Set
    End Property
    Public Property Level4Text() As String
        Get
            Return iLevel4Text
        End Get
        Set(ByVal value As String)
            iLevel4Text = value
        End Set
    End Property
    Public Property Level5Text() As String
        Get
            Return iLevel5Text
        End Get
        Set(ByVal value As String)
            iLevel5Text = value
        End Set
    End Property
    Public Property Level6Text() As String
        Get
            Return iLevel6Text
        End Get
        Set(ByVal value As String)
            iLevel6Text = value
        End Set
    End Property
    Public Property Level7Text() As String
        Get
            Return iLevel7Text
        End Get
        Set(ByVal value As String)
            iLevel7Text = value
        End Set
    End Property
    Public Property Level8Text() As String
        Get
            Return iLevel8Text
        End Get
        Set(ByVal value As String)
            iLevel8Text = value
        End Set
    End Property
    ''' <summary>
    ''' Entry point after construction: it stores the row ID, then loads and displays all lock
    ''' states.
    ''' </summary>
    Public Sub Init(ByVal IDDoklad As Integer)
        Me.iIDDoklad = IDDoklad

        ' The load must run after the ID is set, because it queries by iIDDoklad.
        NacistStavZpracovani()

        ' The load already calls ShowTotalState in its Finally, so this second call repeats the
        ' same summary from the same Tags.
        ShowTotalState()
    End Sub

    ''' <summary>
    ''' Loads the DOKLADY row and sets each level's controls from its flag column. If no row is
    ''' found, the controls keep their previous state and no OnLoadLockStates is raised. An
    ''' exception partway through leaves the levels not yet reached unchanged; the error is reported
    ''' and the summary is still refreshed.
    ''' </summary>
    Private Sub NacistStavZpracovani()
        Try

            Dim SQL As String
            ' The ID is an Integer converted with CStr, so the text is always a plain number; the
            ' nolock hint reads the row without waiting on other writers' locks.
            SQL = "SELECT * FROM DOKLADY with (nolock) WHERE ID=" & CStr(iIDDoklad)

            Dim oCommand As New SqlClient.SqlCommand(SQL, NETCore.Database.Connection)
            Dim oReader As SqlClient.SqlDataReader

            oReader = oCommand.ExecuteReader
            Try
            ' At most one row is read; the eight blocks below run only when it exists.
            If oReader.Read Then
                ' Appending "" turns a DBNull column into an empty string, and Val of "" is 0, so
                ' a null flag is treated as unlocked; only a flag equal to 1 counts as locked, so
                ' a value such as 2 also falls to the else branch.
                If Val(oReader("Podpis_LEVEL1") & "") = 1 Then

                    lblUser_1.Text = iLevel1Text
                    ' The date label joins the signer's name from Uzivatel.JmenoUzivatele, a
                    ' hyphen, and the timestamp in day.month.year hour:minute format; a null user
                    ' ID becomes 0 through Val before the name lookup.
                    lblDate_1.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL1_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL1_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn1.Text = "Otevřít"
                    ' Tag 1 marks the level as locked; the click handler reads it to choose
                    ' Unlock, and ShowTotalState reads it to count the level as closed.
                    btn1.Tag = 1
                    UltraPictureBox1.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL1, True)
                Else
                    lblUser_1.Text = iLevel1Text
                    ' An unlocked level shows "---" instead of a signer and date, so stale signer
                    ' text from an earlier load does not remain.
                    lblDate_1.Text = "---"
                    btn1.Text = "Uzavřít"
                    ' Tag 0 makes the next click on this button call Lock and makes ShowTotalState
                    ' treat the document as not closed while this level is visible.
                    btn1.Tag = 0
                    UltraPictureBox1.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL1, False)
                End If

                If Val(oReader("Podpis_LEVEL2") & "") = 1 Then

                    lblUser_2.Text = iLevel2Text
                    lblDate_2.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL2_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL2_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn2.Text = "Otevřít"
                    btn2.Tag = 1
                    UltraPictureBox2.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL2, True)
                Else
                    lblUser_2.Text = iLevel2Text
                    lblDate_2.Text = "---"
                    btn2.Text = "Uzavřít"
                    btn2.Tag = 0
                    UltraPictureBox2.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL2, False)
                End If

                If Val(oReader("Podpis_LEVEL3") & "") = 1 Then

                    lblUser_3.Text = iLevel3Text
                    lblDate_3.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL3_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL3_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn3.Text = "Otevřít"
                    btn3.Tag = 1
                    UltraPictureBox3.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL3, True)
                Else
                    lblUser_3.Text = iLevel3Text
                    lblDate_3.Text = "---"
                    btn3.Text = "Uzavřít"
                    btn3.Tag = 0
                    UltraPictureBox3.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL3, False)
                End If

                If Val(oReader("Podpis_LEVEL4") & "") = 1 Then

                    lblUser_4.Text = iLevel4Text
                    lblDate_4.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL4_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL4_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn4.Text = "Otevřít"
                    btn4.Tag = 1
                    UltraPictureBox4.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL4, True)
                Else
                    lblUser_4.Text = iLevel4Text
                    lblDate_4.Text = "---"
                    btn4.Text = "Uzavřít"
                    btn4.Tag = 0
                    UltraPictureBox4.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL4, False)
                End If

                If Val(oReader("Podpis_LEVEL5") & "") = 1 Then

                    lblUser_5.Text = iLevel5Text
                    lblDate_5.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL5_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL5_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn5.Text = "Otevřít"
                    btn5.Tag = 1
                    UltraPictureBox5.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL5, True)
                Else
                    lblUser_5.Text = iLevel5Text
                    lblDate_5.Text = "---"
                    btn5.Text = "Uzavřít"
                    btn5.Tag = 0
                    UltraPictureBox5.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL5, False)
                End If

                If Val(oReader("Podpis_LEVEL6") & "") = 1 Then

                    lblUser_6.Text = iLevel6Text
                    lblDate_6.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL6_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL6_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn6.Text = "Otevřít"
                    btn6.Tag = 1
                    UltraPictureBox6.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL6, True)
                Else
                    lblUser_6.Text = iLevel6Text
                    lblDate_6.Text = "---"
                    btn6.Text = "Uzavřít"
                    btn6.Tag = 0
                    UltraPictureBox6.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL6, False)
                End If

                If Val(oReader("Podpis_LEVEL7") & "") = 1 Then

                    lblUser_7.Text = iLevel7Text
                    lblDate_7.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL7_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL7_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn7.Text = "Otevřít"
                    btn7.Tag = 1
                    UltraPictureBox7.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL7, True)
                Else
                    lblUser_7.Text = iLevel7Text
                    lblDate_7.Text = "---"
                    btn7.Text = "Uzavřít"
                    btn7.Tag = 0
                    UltraPictureBox7.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL7, False)
                End If

                ' The last level follows the same rule as levels 1 to 7, so after a full load
                ' every button Tag is either 0 or 1.
                If Val(oReader("Podpis_LEVEL8") & "") = 1 Then

                    lblUser_8.Text = iLevel8Text
                    lblDate_8.Text = Uzivatel.JmenoUzivatele(Val(oReader("Podpis_LEVEL8_IDUzivatel") & ""), "") & "-" & Format(DateTime.mdDateTime.DateTimeFromString(oReader("Podpis_LEVEL8_Datum") & ""), "dd.MM.yyyy HH:mm")
                    btn8.Text = "Otevřít"
                    btn8.Tag = 1
                    UltraPictureBox8.Image = My.Resources.Secure1
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL8, True)
                Else
                    lblUser_8.Text = iLevel8Text
                    lblDate_8.Text = "---"
                    btn8.Text = "Uzavřít"
                    btn8.Tag = 0
                    UltraPictureBox8.Image = My.Resources.opened_16
                    RaiseEvent OnLoadLockStates(LevelLockLevels.LEVEL8, False)
                End If

            End If

            Finally
            ' Closes the reader and command on the shared connection, also when reading a row fails.
            NETCore.Database.Close(oReader, oCommand)
            End Try

        Catch ex As Exception
            ' For the Events interface the error goes to the private event list instead of a blocking
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ShowTotalState()
        End Try

    End Sub
    ''' <summary>
    ''' Locks every unlocked level from LEVEL1 up to the requested Level, lowest first, raising
    ''' OnLock before writing each one. Example: Level = LEVEL3 with level 1 already locked skips
    ''' level 1, then raises and writes level 2 and then level 3. If the handler cancels level 3,
    ''' level 2 stays written, the state is reloaded and True is returned. The result is True when
    ''' at least one UPDATE ran.
    ''' </summary>
    Private Function Lock(ByVal Level As NETCore.Doklady.LevelLock.LevelLockLevels) As Boolean
        Dim bok As Boolean = False

        ' VB's And does not short-circuit, so LockState is called for this level even when Level
        ' is below it; the comparison uses the enum's underlying values, so the cascade follows
        ' the numeric order of LevelLockLevels.
        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL1) And Level >= LevelLockLevels.LEVEL1 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL1, bCancel)
            ' A cancel returns what was written so far and still reloads, so the buttons reflect
            ' any lower levels that were already locked in this call.
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            ' The isnull guard makes the UPDATE change nothing if the level became locked after
            ' LockState was checked, so an existing signer and date are kept; the signer is the
            ' current user's ID and the time is the server's GetDate.
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL1=1,           Podpis_LEVEL1_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL1_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL1,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            ' bok is set once the command has run, whatever number of rows it changed.
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL2) And Level >= LevelLockLevels.LEVEL2 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL2, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL2=1,           Podpis_LEVEL2_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL2_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL2,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL3) And Level >= LevelLockLevels.LEVEL3 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL3, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL3=1,           Podpis_LEVEL3_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL3_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL3,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL4) And Level >= LevelLockLevels.LEVEL4 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL4, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL4=1,           Podpis_LEVEL4_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL4_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL4,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL5) And Level >= LevelLockLevels.LEVEL5 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL5, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL5=1,           Podpis_LEVEL5_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL5_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL5,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL6) And Level >= LevelLockLevels.LEVEL6 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL6, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL6=1,           Podpis_LEVEL6_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL6_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL6,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL7) And Level >= LevelLockLevels.LEVEL7 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL7, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL7=1,           Podpis_LEVEL7_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL7_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL7,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        If Not LockState(iIDDoklad, LevelLockLevels.LEVEL8) And Level >= LevelLockLevels.LEVEL8 Then
            Dim bCancel As Boolean = False
            RaiseEvent OnLock(LevelLockLevels.LEVEL8, bCancel)
            If bCancel Then
                NacistStavZpracovani()
                Return bok
            End If
            Dim oCommand As New SqlClient.SqlCommand("UPDATE     DOKLADY SET        Podpis_LEVEL8=1,           Podpis_LEVEL8_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & ",            Podpis_LEVEL8_Datum=GetDate() WHERE ID=" & iIDDoklad & " AND isnull(Podpis_LEVEL8,0)=0", NETCore.Database.Connection)
            oCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oCommand)
            bok = True
        End If

        ' The reload refreshes the Tags, labels and summary after the writes, so the next click
        ' chooses between Lock and Unlock from the stored state.
        NacistStavZpracovani()
        Return bok
    End Function

    ''' <summary>
    ''' Clears only the given level; higher levels stay locked, so reopening level 2 while level 3
    ''' is locked leaves level 3 untouched. The change goes through an ADO recordset on
    ''' CurrentConnection.mdCurrent.ADO, not through the SqlClient connection that Lock uses.
    ''' </summary>
    Private Sub Unlock(ByVal Level As NETCore.Doklady.LevelLock.LevelLockLevels)
        Dim bCancel As Boolean = False
        ' The handler receives the level that is being reopened.
        RaiseEvent OnUnlock(Level, bCancel)
        ' A cancelled unlock skips both the write and the reload, so the displayed state is left
        ' as it was.
        If bCancel Then Exit Sub

        Dim rsInserter As New ADODB.Recordset
        Try
        ' A dynamic cursor with optimistic locking allows the row to be edited through Fields and
        ' written back with Update.
        rsInserter.Open("SELECT * FROM DOKLADY WHERE ID=" & iIDDoklad, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsInserter.EOF Then
            ' Exactly one branch runs for the passed level; a value outside LEVEL1..LEVEL8 changes
            ' no field, and the following Update then writes nothing new.
            Select Case Level
                Case LevelLockLevels.LEVEL1
                    rsInserter.Fields("Podpis_LEVEL1").Value = 0
                    ' The user column is reset to -1, and Val then gives -1, not 0, if the row is
                    ' read again before it is locked.
                    rsInserter.Fields("Podpis_LEVEL1_IDUzivatel").Value = -1
                    ' Assigning Nothing is meant to empty the date column so that no stale
                    ' timestamp remains for the reopened level.
                    rsInserter.Fields("Podpis_LEVEL1_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL2
                    rsInserter.Fields("Podpis_LEVEL2").Value = 0
                    rsInserter.Fields("Podpis_LEVEL2_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL2_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL3
                    rsInserter.Fields("Podpis_LEVEL3").Value = 0
                    rsInserter.Fields("Podpis_LEVEL3_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL3_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL4
                    rsInserter.Fields("Podpis_LEVEL4").Value = 0
                    rsInserter.Fields("Podpis_LEVEL4_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL4_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL5
                    rsInserter.Fields("Podpis_LEVEL5").Value = 0
                    rsInserter.Fields("Podpis_LEVEL5_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL5_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL6
                    rsInserter.Fields("Podpis_LEVEL6").Value = 0
                    rsInserter.Fields("Podpis_LEVEL6_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL6_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL7
                    rsInserter.Fields("Podpis_LEVEL7").Value = 0
                    rsInserter.Fields("Podpis_LEVEL7_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL7_Datum").Value = Nothing
                Case LevelLockLevels.LEVEL8
                    rsInserter.Fields("Podpis_LEVEL8").Value = 0
                    rsInserter.Fields("Podpis_LEVEL8_IDUzivatel").Value = -1
                    rsInserter.Fields("Podpis_LEVEL8_Datum").Value = Nothing
            End Select
            ' This writes the pending field changes back to the DOKLADY row under optimistic
            ' locking.
            rsInserter.Update()
        End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
        ' Cleanup runs only if Open succeeded; if Update threw, the recordset is still in edit
        ' mode, so the pending edit is cancelled before Close to allow the close to go through.
        If (rsInserter.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
            If rsInserter.EditMode <> ADODB.EditModeEnum.adEditNone Then rsInserter.CancelUpdate()
            rsInserter.Close()
        End If
        rsInserter = Nothing
        End Try
        ' The reload sits outside the Try, so it runs after both success and a reported error and
        ' shows whatever the row now holds.
        NacistStavZpracovani()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bViewLevel1 = pn1.Visible
        ' These fields start from the designer's panel visibility, so ViewLevel getters and
        ' ShowTotalState match the layout until a setter changes it.
        bViewLevel2 = pn2.Visible
        bViewLevel3 = pn3.Visible
        bViewLevel4 = pn4.Visible
        bViewLevel5 = pn5.Visible
        bViewLevel6 = pn6.Visible
        bViewLevel7 = pn7.Visible
        bViewLevel8 = pn8.Visible

    End Sub
    ''' <summary>
    ''' Before Init has loaded any state, the Tag is Nothing, and Val of Nothing &amp; "" gives 0,
    ''' so the first click on an unloaded control calls Lock.
    ''' </summary>
    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        ' The Tag written by NacistStavZpracovani picks the action: 0 locks up to this level and
        ' anything else unlocks only this level.
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL1)
        End If
    End Sub
    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL2)
        End If
    End Sub
    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL3)
        End If
    End Sub
    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL4)
        End If
    End Sub
    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL5)
        End If
    End Sub
    Private Sub btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL6)
        End If
    End Sub
    Private Sub btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL7)
        End If
    End Sub
    ''' <summary>
    ''' Same as the other handlers: the highest level's Lock can raise OnLock up to eight times,
    ''' once for each unlocked level from 1 to 8.
    ''' </summary>
    Private Sub btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        If Val(DirectCast(sender, Infragistics.Win.Misc.UltraButton).Tag & "") = 0 Then
            Lock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8)
        Else
            Unlock(NETCore.Doklady.LevelLock.LevelLockLevels.LEVEL8)
        End If
    End Sub
    ''' <summary>
    ''' Shows the document as closed only when every visible level's button Tag is nonzero; hidden
    ''' levels are ignored. Example: levels 1 and 2 visible with Tags 1 and 0 give "Doklad není
    ''' uzavřen." on BlanchedAlmond. With every level hidden, bok stays True and the closed text is
    ''' shown.
    ''' </summary>
    Private Sub ShowTotalState()
        Dim bok As Boolean = True
        ' Reading the Tag through Val means a Tag not yet set counts as 0, so a visible level that
        ' has not been loaded keeps the document marked as not closed.
        If ViewLevel1 And Val(btn1.Tag & "") = 0 Then bok = False
        If ViewLevel2 And Val(btn2.Tag & "") = 0 Then bok = False
        If ViewLevel3 And Val(btn3.Tag & "") = 0 Then bok = False
        If ViewLevel4 And Val(btn4.Tag & "") = 0 Then bok = False
        If ViewLevel5 And Val(btn5.Tag & "") = 0 Then bok = False
        If ViewLevel6 And Val(btn6.Tag & "") = 0 Then bok = False
        If ViewLevel7 And Val(btn7.Tag & "") = 0 Then bok = False
        If ViewLevel8 And Val(btn8.Tag & "") = 0 Then bok = False

        ' Both branches clear the label image and set the text and back color together, so the
        ' label never keeps the look of the previous state.
        If bok Then
            lblInfo.Appearance.Image = Nothing
            lblInfo.Appearance.BackColor = Color.WhiteSmoke
            lblInfo.Text = "Doklad je uzavřen."
        Else
            lblInfo.Appearance.Image = Nothing
            lblInfo.Text = "Doklad není uzavřen."
            lblInfo.Appearance.BackColor = Color.BlanchedAlmond
        End If
    End Sub
End Class
