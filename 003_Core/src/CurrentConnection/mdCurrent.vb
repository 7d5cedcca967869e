' Holds the current session in module fields: the main ADO connection and its connect file, the
' separate ADO and SqlClient connections for files, the licence, the logged-in user, and the
' selected provozovna, stredisko, sklad, partner and style. The ID setters store the new value,
' write it through LastUsedSettings into the user's UZIVATELE row over iGCNADO, and queue a
' private UI event. So SetConnection and User must be set before any ID setter runs. A stredisko
' change can move the sklad to that stredisko's main sklad. A provozovna change can clear the
' stredisko to -1.
Imports ADODB


Namespace CurrentConnection

    Public Module mdCurrent


#Region "Proměnné"

        ''' <summary>
        ''' Main ADO connection, Nothing until SetConnection runs; Computer and every
        ''' LastUsedSettings ID property query through it.
        ''' </summary>
        Friend iGCNADO As Connection
        Friend iGCNADOFiles As Connection
        Friend iGCNNETFiles As SqlClient.SqlConnection
        Friend iConnectFile As DBConnector.DBConnector.ConnectFile

        ''' <summary>
        ''' -1 means nothing selected; the provozovna setters also treat a stredisko of 0 as none
        ''' and skip their access check.
        ''' </summary>
        Friend iIDProvozovna As Integer = -1
        Friend iIDStredisko As Integer = -1
        Friend iIDSklad As Integer = -1

        Friend iAppStyle As String = ""

        ''' <summary>
        ''' LastUsedSettings builds its UZIVATELE queries from User.ID, so this must be set before
        ''' any ID property is read or set there.
        ''' </summary>
        Friend iUser As Login.ActiveUser
        Friend iLicence As NETCore.Licencing.Licence

        ''' <summary>
        ''' Kept only in memory; unlike the other IDs it is not written to UZIVATELE.
        ''' </summary>
        Friend iIDPartner As Integer = -1

#End Region

#Region "Metody pro Manipulaci"

        ''' <summary>
        ''' Replaces the main connection and its connect file together, so ADO and ConnectFile
        ''' always come from the same call.
        ''' </summary>
        Public Sub SetConnection(ByVal ADOconnection As Connection, ByVal ActiveConnectFile As Core.DBConnector.DBConnector.ConnectFile)

            iGCNADO = ADOconnection
            iConnectFile = ActiveConnectFile

        End Sub

        ''' <summary>
        ''' The file connections are held apart from the main one, so setting them leaves ADO
        ''' untouched.
        ''' </summary>
        Public Sub SetConnectionFiles(ByVal ADOconnection As Connection, ByVal NETconnection As SqlClient.SqlConnection)

            iGCNADOFiles = ADOconnection
            iGCNNETFiles = NETconnection

        End Sub

        Public Sub SetLicence(ByVal Licence As Core.NETCore.Licencing.Licence)

            iLicence = Licence

        End Sub

#End Region

#Region "Readonly Property"

        Public ReadOnly Property ADO() As Connection

            Get
                ADO = iGCNADO
            End Get

        End Property

        Public ReadOnly Property ADOFiles() As Connection

            Get
                ADOFiles = iGCNADOFiles
            End Get

        End Property

        Public ReadOnly Property NETFiles() As SqlClient.SqlConnection

            Get
                NETFiles = iGCNNETFiles
            End Get

        End Property

        Public Property User() As Login.ActiveUser

            Get
                User = iUser
            End Get
            Set(ByVal Value As Login.ActiveUser)
                iUser = Value
            End Set

        End Property

        Public ReadOnly Property ConnectFile() As Core.DBConnector.DBConnector.ConnectFile

            Get
                ConnectFile = iConnectFile
            End Get

        End Property

#End Region

#Region "Readwrite Property"

        ''' <summary>
        ''' The setter stores the value, then persists it (a database write), then checks the
        ''' selected stredisko, then queues one event. If a stredisko other than 0 or -1 is selected
        ''' and MaPristupProvozovna refuses the pair, only the field iIDStredisko is reset to -1, so
        ''' the stored set_ID_Stredisko keeps its old value. For example, with stredisko 5 selected
        ''' and a new provozovna 3 it may not access, the stredisko becomes -1.
        ''' </summary>
        Public Property IDProvozovna(ByVal GenerateEvent As Boolean) As Integer

            Get
                Return iIDProvozovna
            End Get
            Set(ByVal Value As Integer)
                iIDProvozovna = Value
                LastUsedSettings.IDProvozovna = Value
                If iIDStredisko <> 0 And iIDStredisko <> -1 Then
                    ' Controlovat zda stredisko ma pristup k provozovne
                    If Not Core.NETCore.Strediska.Stredisko.MaPristupProvozovna(iIDStredisko, Value) Then
                        iIDStredisko = -1
                    End If
                End If
                ' An event is queued either way; GenerateEvent only chooses between
                ' ZmenaProvozovny and the _woEvent variant.
                If GenerateEvent Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaProvozovny)
                Else
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaProvozovny_woEvent)
                End If
            End Set

        End Property

        ''' <summary>
        ''' Same steps as the overload above, but always queues the full ZmenaProvozovny event.
        ''' </summary>
        Public Property IDProvozovna() As Integer

            Get
                Return iIDProvozovna
            End Get
            Set(ByVal Value As Integer)
                iIDProvozovna = Value
                LastUsedSettings.IDProvozovna = Value
                If iIDStredisko <> 0 And iIDStredisko <> -1 Then
                    ' Controlovat zda stredisko ma pristup k provozovne
                    If Not Core.NETCore.Strediska.Stredisko.MaPristupProvozovna(iIDStredisko, Value) Then
                        iIDStredisko = -1
                    End If
                End If
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaProvozovny)
            End Set

        End Property

        ''' <summary>
        ''' Unlike the provozovna check, this one runs even when Value is 0 or -1. If
        ''' MaPristupStredisko refuses the current sklad, the sklad is switched to
        ''' IDHlavniSkladStrediska(Value) through IDSklad(False). That call persists the new sklad
        ''' and queues ZmenaSkladu_woEvent before this setter queues its own stredisko event.
        ''' </summary>
        Public Property IDStredisko(ByVal GenerateEvent As Boolean) As Integer

            Get
                Return iIDStredisko
            End Get
            Set(ByVal Value As Integer)
                iIDStredisko = Value
                LastUsedSettings.IDStredisko = Value

                If Not Core.NETCore.Sklad.Sklady.MaPristupStredisko(Value, iIDSklad) Then
                    ' Zmenit Sklad na Hlavni sklad strediska
                    IDSklad(False) = Core.NETCore.Sklad.Sklady.IDHlavniSkladStrediska(Value)
                End If

                If GenerateEvent Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaStrediska)
                Else
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaStrediska_woEvent)
                End If
            End Set

        End Property

        ''' <summary>
        ''' Differs from the overload above in using IDSklad(), so a forced sklad change queues the
        ''' full ZmenaSkladu event ahead of ZmenaStrediska.
        ''' </summary>
        Public Property IDStredisko() As Integer

            Get
                Return iIDStredisko
            End Get
            Set(ByVal Value As Integer)
                iIDStredisko = Value
                LastUsedSettings.IDStredisko = Value

                If Not Core.NETCore.Sklad.Sklady.MaPristupStredisko(Value, iIDSklad) Then
                    ' Zmenit Sklad na Hlavni sklad strediska
                    IDSklad() = Core.NETCore.Sklad.Sklady.IDHlavniSkladStrediska(Value)
                End If

                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaStrediska)
            End Set

        End Property

        ''' <summary>
        ''' No cross-check here: any value is stored and persisted, then one of the two sklad events
        ''' is queued.
        ''' </summary>
        Public Property IDSklad(ByVal GenerateEvent As Boolean) As Integer

            Get
                Return iIDSklad
            End Get
            Set(ByVal Value As Integer)
                iIDSklad = Value
                LastUsedSettings.IDSklad = Value

                If GenerateEvent Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaSkladu)
                Else
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaSkladu_woEvent)
                End If
            End Set

        End Property

        Public Property IDSklad() As Integer

            Get
                Return iIDSklad
            End Get
            Set(ByVal Value As Integer)
                iIDSklad = Value
                LastUsedSettings.IDSklad = Value

                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.ZmenaSkladu)
            End Set

        End Property

#End Region

#Region "ReadOnly Property"

        ''' <summary>
        ''' Each read runs a fresh query and returns a new structure. The OS computer name is
        ''' matched against STANICE.Nazev_System with each apostrophe doubled, so a name containing
        ''' one quote still forms a single SQL string literal.
        ''' </summary>
        Public ReadOnly Property Computer() As currentComputer

            Get

                Dim tmpComputer As currentComputer
                ' Jmeno stanice je jedinecne pro pocitac, tzn ze se na ruzne db neobjevi a je tedy vice
                ' priritelna nez sysName - neni jedinecny pro Ixleza, ale pro OS
                tmpComputer.ComputerNameSystem = SystemInformation.ComputerName
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from STANICE where Nazev_System='" & Replace(tmpComputer.ComputerNameSystem, "'", "''") & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

                ' With no matching row, ComputerID is -1 and ComputerName is empty. A row with a
                ' NULL ID gives 0, because Val of an empty string is 0.
                If Not oRecordSet.EOF Then
                    tmpComputer.ComputerID = CInt(Val(oRecordSet.Fields("ID").Value & ""))
                    tmpComputer.ComputerName = Trim(oRecordSet.Fields("Nazev").Value & "")
                Else
                    tmpComputer.ComputerID = -1
                    tmpComputer.ComputerName = ""
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
                Return tmpComputer

            End Get

        End Property

        Public ReadOnly Property Licence() As Core.NETCore.Licencing.Licence

            Get
                Licence = iLicence
            End Get

        End Property

#End Region

#Region "Readwrite Property Appearance"

        ''' <summary>
        ''' The setter applies the style at once through AppStyling.UI.ApplyStyle, but it does not
        ''' save it to LastUsedSettings.AppStyle.
        ''' </summary>
        Public Property AppStyle() As String

            Get
                Return iAppStyle
            End Get
            Set(ByVal Value As String)

                iAppStyle = Value
                AppStyling.UI.ApplyStyle(Value)

            End Set

        End Property

#End Region

#Region "Readwrite Property Partner"

        ''' <summary>
        ''' The setter does not compare with the old value, so setting the same partner again still
        ''' queues CurrentPartnerChange.
        ''' </summary>
        Public Property IDPartner() As Integer

            Get

                Return iIDPartner

            End Get
            Set(ByVal Value As Integer)

                iIDPartner = Value

                ' at se view aktualizuje
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.CurrentPartnerChange)

            End Set

        End Property

#End Region

    End Module

#Region "LastUsedSetings"

    ''' <summary>
    ''' Per-user settings that outlive the session. The IDs sit in the user's UZIVATELE row and are
    ''' read over iGCNADO. The style is kept in the per-user registry through
    ''' GetSetting/SaveSetting. The window state goes through the SqlClient connection from
    ''' NETCore.Database.
    ''' </summary>
    Public Class LastUsedSettings

#Region "Databazova"

        ''' <summary>
        ''' The getter returns -1 when no UZIVATELE row has User.ID, and 0 when set_ID_Provozovna is
        ''' NULL (Val of an empty string). The setter opens the row with optimistic locking and
        ''' calls Update. If the row is missing, nothing is written and no error is raised.
        ''' </summary>
        Public Shared Property IDProvozovna() As Integer

            Get
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from UZIVATELE where ID=" & User.ID, iGCNADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not oRecordSet.EOF Then
                    IDProvozovna = Val(oRecordSet.Fields("set_ID_Provozovna").Value & "")
                Else
                    IDProvozovna = -1
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
            End Get

            Set(ByVal Value As Integer)
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from UZIVATELE where ID=" & User.ID, iGCNADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Not oRecordSet.EOF Then
                    oRecordSet.Fields("set_ID_Provozovna").Value = Value
                    oRecordSet.Update()
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
            End Set

        End Property

        ''' <summary>
        ''' Same read and write pattern as IDProvozovna, on column set_ID_Stredisko.
        ''' </summary>
        Public Shared Property IDStredisko() As Integer

            Get
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from UZIVATELE where ID=" & User.ID, iGCNADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not oRecordSet.EOF Then
                    IDStredisko = Val(oRecordSet.Fields("set_ID_Stredisko").Value & "")
                Else
                    IDStredisko = -1
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
            End Get

            Set(ByVal Value As Integer)
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from UZIVATELE where ID=" & User.ID, iGCNADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Not oRecordSet.EOF Then
                    oRecordSet.Fields("set_ID_Stredisko").Value = Value
                    oRecordSet.Update()
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
            End Set

        End Property

        ''' <summary>
        ''' Same read and write pattern as IDProvozovna, on column set_ID_Sklad.
        ''' </summary>
        Public Shared Property IDSklad() As Integer

            Get
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from UZIVATELE where ID=" & User.ID, iGCNADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not oRecordSet.EOF Then
                    IDSklad = Val(oRecordSet.Fields("set_ID_Sklad").Value & "")
                Else
                    IDSklad = -1
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
            End Get

            Set(ByVal Value As Integer)
                Dim oRecordSet As Recordset
                oRecordSet = New Recordset
                oRecordSet.Open("SELECT * from UZIVATELE where ID=" & User.ID, iGCNADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Not oRecordSet.EOF Then
                    oRecordSet.Fields("set_ID_Sklad").Value = Value
                    oRecordSet.Update()
                End If
                oRecordSet.Close()
                oRecordSet = Nothing
            End Set

        End Property

#End Region

#Region "Zivotni Styl"

        Public Shared Property AppStyle() As String

            Get
                ' Until a style has been saved, the default path Styles\Ixleza.isl is returned.
                Return GetSetting("IXLEZA", "APPSTYLE", "LastUsedAppStyle", "Styles\Ixleza.isl")
            End Get

            Set(ByVal Value As String)
                SaveSetting("IXLEZA", "APPSTYLE", "LastUsedAppStyle", Value)
            End Set

        End Property

#End Region

#Region "Form - Icons"

        ''' <summary>
        ''' When ExecuteScalar returns NULL it becomes "", Val gives 0, and the result is
        ''' FormWindowState.Normal. A stored Minimized (1) is also turned into Normal, so the main
        ''' form is not restored minimized. Maximized (2) is returned as stored.
        ''' </summary>
        Public Shared Property MainFormWindowState() As FormWindowState

            Get

                Dim sqlCmd As New SqlClient.SqlCommand("SELECT set_WindowState from UZIVATELE with (nolock) where ID=" & User.ID, Core.NETCore.Database.Connection)
                Dim FormWindowState As FormWindowState = CType(Val(sqlCmd.ExecuteScalar & ""), FormWindowState)
                Core.NETCore.Database.Close(sqlCmd)

                If FormWindowState = FormWindowState.Minimized Then
                    FormWindowState = FormWindowState.Normal
                End If

                MainFormWindowState = FormWindowState

            End Get

            Set(ByVal value As FormWindowState)

                Dim sqlCmd As SqlClient.SqlCommand
                ' Stores the enum's integer value, for example 2 for Maximized.
                sqlCmd = New SqlClient.SqlCommand("UPDATE UZIVATELE SET set_WindowState=" & CType(value, Integer) & " where ID=" & User.ID, Core.NETCore.Database.Connection)
                sqlCmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(sqlCmd)

            End Set

        End Property

#End Region

    End Class

#End Region

End Namespace
