' Stores per-user preferences in the database: a dock-manager layout saved as XML bytes, and a set
' of Boolean flags held as 0/1 values keyed by setting ID and user ID. The two layout methods
' share one flow. They make sure the user's layout row exists, look up its ID, then read or write
' the bytes. Each flag property takes the user ID as a parameter and reads with one scalar query.
' It writes with an UPDATE preceded by Setting.Service.VerifySetID, and hands each command to
' NETCore.Database.Close after use.
Namespace Settings.User
''' <summary>
''' Several flags here are stored inverted, so the meaning of 0 and 1 differs per property and must
''' be checked in both the getter and the setter.
''' </summary>
Public Class UserInterface
    ''' <summary>
    '''  nahraje nastaveni uzivatelem upraveny pro vzhled formulare
    ''' </summary>
    Public Shared Sub Load_MainFormDockmanager(ByRef e As Infragistics.Win.UltraWinDock.UltraDockManager)
        ' The same command object is reused for all three queries, only its CommandText changing
        ' between steps. Any exception is shown in a message box with the method name and is not
        ' rethrown, so the caller never sees a failure.
        Dim cm As New SqlClient.SqlCommand
        Dim DataStream As Global.System.IO.MemoryStream
        cm.Connection = NETCore.Database.Connection
        Try
            Dim B() As Byte
            Dim ID As Integer = -1

            ' Creates the user's layout row on first use. The new ID is one above the largest ID
            ' in the table, or 1 for an empty table, because isnull turns the MAX of no rows into
            ' 0.
            cm.CommandText = _
            "  IF NOT EXISTS (SELECT * FROM GLOBAL_Seting_User WHERE GUID='FORM_DOCK_MANAGER' AND ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ") " & _
            "BEGIN " & _
            "INSERT INTO GLOBAL_Seting_User (ID, GUID,ID_Uzivatel) " & _
            "SELECT isnull((SELECT MAX(ID) FROM GLOBAL_Seting_User),0)+1, 'FORM_DOCK_MANAGER', " & CurrentConnection.mdCurrent.User.ID & " " & _
            "END " & _
            ""
            cm.ExecuteNonQuery()

            cm.CommandText = "SELECT ID FROM GLOBAL_Seting_User WHERE GUID='FORM_DOCK_MANAGER' AND ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID
            ' Appending an empty string turns a Nothing scalar into text and Val reads its leading
            ' number, so a missing row yields ID 0 instead of an exception.
            ID = Val(cm.ExecuteScalar & "")

            cm.CommandText = "SELECT isnull(Nastaveni,'') from GLOBAL_Seting_User WHERE ID=" & ID
            ' The scalar is cast straight to a byte array, and only a non-empty array is handed to
            ' the dock manager below.
            B = CType(cm.ExecuteScalar, Byte())

            ' Closing here releases the command before the XML is parsed; the Finally block also
            ' calls Close, so a failed query still releases it.
            NETCore.Database.Close(cm)

            If B.Length > 0 Then
                DataStream = New Global.System.IO.MemoryStream(B)
                ' LoadFromXML reads the bytes as Save_MainFormDockmanager wrote them, so both
                ' methods must keep the same GUID and column.
                e.LoadFromXML(DataStream)
            End If

        Catch ex As Exception
            MsgBox("Chyba v: " & Global.System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
        Finally
            NETCore.Database.Close(cm)
            If Not DataStream Is Nothing Then
                DataStream.Close()
                DataStream.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Ulozuje nastaveni uzivatelem upraveny pro vzhled formulare
    ''' </summary>
    Public Shared Sub Save_MainFormDockmanager(ByRef e As Infragistics.Win.UltraWinDock.UltraDockManager)
        ' Serializes the dock manager's current layout into the user's row. Errors are shown and
        ' swallowed as in the load method, so a failed save leaves the previous bytes in the
        ' table.
        Dim cm As New SqlClient.SqlCommand
        Dim DataStream As New Global.System.IO.MemoryStream
        cm.Connection = NETCore.Database.Connection
        Try
            Dim ID As Integer = -1

            ' Same guard as in the load method. The UPDATE below only changes an existing row, so
            ' without this step nothing would be saved on first use.
            cm.CommandText = _
                "  IF NOT EXISTS (SELECT * FROM GLOBAL_Seting_User WHERE GUID='FORM_DOCK_MANAGER' AND ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ") " & _
                "BEGIN " & _
                "INSERT INTO GLOBAL_Seting_User (ID, GUID,ID_Uzivatel) " & _
                "SELECT isnull((SELECT MAX(ID) FROM GLOBAL_Seting_User),0)+1, 'FORM_DOCK_MANAGER', " & CurrentConnection.mdCurrent.User.ID & " " & _
                "END " & _
                ""
            cm.ExecuteNonQuery()

            cm.CommandText = "SELECT ID FROM GLOBAL_Seting_User WHERE GUID='FORM_DOCK_MANAGER' AND ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID
            ID = Val(cm.ExecuteScalar & "")

            ' ToArray copies the whole stream content regardless of its position, so no rewind is
            ' needed after SaveAsXML.
            e.SaveAsXML(DataStream)
            ' The layout bytes are bound as a parameter, referenced as @Data in the UPDATE below.
            Dim s As New SqlClient.SqlParameter("Data", DataStream.ToArray)
            cm.Parameters.Add(s)

            cm.CommandText = "UPDATE     GLOBAL_Seting_User " & _
                            "SET            Nastaveni=@Data " & _
                            "WHERE      ID=" & ID
            cm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Chyba v: " & Global.System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
        Finally
            NETCore.Database.Close(cm)
            If Not DataStream Is Nothing Then
                DataStream.Close()
                DataStream.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The getter returns True for any nonzero number. A missing row makes ExecuteScalar return
    ''' Nothing, which Val reads as 0, so terminal mode defaults to off.
    ''' </summary>
    Public Shared Property TerminalModeON(ByVal IDUzivatel As Integer) As Boolean
        Get
            ' with (nolock) lets the read proceed without waiting on locks, at the cost of
            ' possibly seeing uncommitted values.
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Vzhled_FormTerminalMode & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            ' VerifySetID runs before the UPDATE because an UPDATE with no matching row changes
            ' nothing; every setter keeps this order.
            Setting.Service.VerifySetID(Setting_User.SET_ID.Vzhled_FormTerminalMode, IDUzivatel, 0)
            ' IIf yields 1 or 0, which is written into the quoted value, e.g. True gives
            ' SET_VALUE='1'.
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.Vzhled_FormTerminalMode & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Stored inverted: 0 means True and 1 means False, so a user with no row, read as 0, gets
    ''' True. The setter writes 0 for True to match.
    ''' </summary>
    Public Shared Property DotazPredUkoncenim(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Vzhled_DotazPredUkoncenim & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, True, False)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Vzhled_DotazPredUkoncenim, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 0, 1) & "' where SET_ID=" & Setting_User.SET_ID.Vzhled_DotazPredUkoncenim & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Same encoding as TerminalModeON: nonzero reads as True, a missing row as False.
    ''' </summary>
    Public Shared Property AskBeforeCashPayment(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Problikova_Zobrazit_Potvrzeni_Platby_Kesou & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Problikova_Zobrazit_Potvrzeni_Platby_Kesou, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.Problikova_Zobrazit_Potvrzeni_Platby_Kesou & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' The SELECT is wrapped in isnull(...,1), so a missing row or a NULL value makes this default
    ''' to True; only a stored 0 gives False.
    ''' </summary>
    Public Shared Property CashDialog(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT isnull((SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Problikova_Zobrazit_Dialog_Platby & " AND SET_IDUser=" & IDUzivatel & "),1) ", NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Problikova_Zobrazit_Dialog_Platby, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.Problikova_Zobrazit_Dialog_Platby & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' isnull(...,0) makes the default explicit: no row or NULL gives 0 and so False, while a
    ''' stored 1 gives True.
    ''' </summary>
    Public Shared Property AllwaysChosePayment(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT isnull((SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Problikova_Prideno_Vdy_Zvolit_Platbu & " AND SET_IDUser=" & IDUzivatel & "),0) ", NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Problikova_Prideno_Vdy_Zvolit_Platbu, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.Problikova_Prideno_Vdy_Zvolit_Platbu & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Same isnull(...,0) default as AllwaysChosePayment, so this stays off until the user turns it
    ''' on.
    ''' </summary>
    Public Shared Property ShowAddServiceDialog(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT isnull((SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Zobrazit_Dialog_Pro_Zadani_Sluzby & " AND SET_IDUser=" & IDUzivatel & "),0) ", NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Zobrazit_Dialog_Pro_Zadani_Sluzby, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.Zobrazit_Dialog_Pro_Zadani_Sluzby & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property
End Class

''' <summary>
''' Welcome-page and related flags, kept in the same table and written the same way as in
''' UserInterface.
''' </summary>
Public Class WelcomePage
    ''' <summary>
    ''' This getter compares with 1, not 0, so only exactly 1 counts as True. Example: SET_VALUE '1'
    ''' gives True, while '2', '0', text or a missing row give False.
    ''' </summary>
    Public Shared Property Zobrazit_PotrebaObjednani(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.PotrebaObjednani_Zobrazit & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.PotrebaObjednani_Zobrazit, IDUzivatel, 0)
            ' IIf(value = False, 0, 1) is the same mapping as IIf(value, 1, 0): True writes '1'.
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value = False, 0, 1) & "' where SET_ID=" & Setting_User.SET_ID.PotrebaObjednani_Zobrazit & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Same encoding as Zobrazit_PotrebaObjednani: only 1 is True, so auto refresh is off by
    ''' default.
    ''' </summary>
    Public Shared Property PotrebaObjednani_AutoRefresh(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.PotrebaObjednani_AutoRefresh & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            NETCore.Database.Close(cmd)
            Return con

        End Get

        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.PotrebaObjednani_AutoRefresh, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value = False, 0, 1) & "' where SET_ID=" & Setting_User.SET_ID.PotrebaObjednani_AutoRefresh & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Inverted like DotazPredUkoncenim: 0 or a missing row returns True, and the setter writes 1
    ''' for False.
    ''' </summary>
    Public Shared Property Zobrazit_Akce(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Akce_Zobrazit & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, True, False)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Akce_Zobrazit, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 0, 1) & "' where SET_ID=" & Setting_User.SET_ID.Akce_Zobrazit & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Only a stored 1 reads as True, so users without a row get False.
    ''' </summary>
    Public Shared Property VypnoutAutomatickyVydej(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.VypnoutAvtomatickyVydej & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.VypnoutAvtomatickyVydej, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.VypnoutAvtomatickyVydej & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Inverted encoding: True for 0 or no row, and the setter writes 0 for True and 1 for False.
    ''' </summary>
    Public Shared Property Zobrazit_Vyroci(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Vyroci_Zobrazit & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, True, False)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Vyroci_Zobrazit, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 0, 1) & "' where SET_ID=" & Setting_User.SET_ID.Vyroci_Zobrazit & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' Nonzero means True here, so a stored 2 also reads as True, unlike the flags above that test
    ''' for exactly 1.
    ''' </summary>
    Public Shared Property OtevritFormularUvnitrHlavnihoOkna(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & Setting_User.SET_ID.Vzhled_ChildForm & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim con As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            NETCore.Database.Close(cmd)
            Return con

        End Get
        Set(ByVal value As Boolean)
            Setting.Service.VerifySetID(Setting_User.SET_ID.Vzhled_ChildForm, IDUzivatel, 0)
            Dim cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=" & Setting_User.SET_ID.Vzhled_ChildForm & " AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property
End Class

End Namespace
