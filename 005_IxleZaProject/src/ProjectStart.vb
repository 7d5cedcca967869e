''' <summary>
''' The program's start before the main window: the connect dialog of 001, the connection handed to Core
''' (mdCurrent), then the sign-in against PROJECT_Resources. Called from MyApplication's Startup; False
''' (a dialog cancelled) ends the program.
''' </summary>
Public Module ProjectStart

    ''' <summary>
    ''' 0 = Czech, the first language of the connect dialog's texts.
    ''' </summary>
    Private Const LangCZ As Integer = 0

    Public Function ConnectAndLogIn() As Boolean
        Dim r As Core.DBConnector.DBConnector.ConnectResponse = Core.DBConnector.DBConnector.ConnectToServer(LangCZ, My.Resources.project)
        If r.Result <> Core.DBConnector.DBConnector.ConnectResult.ConnectedToServer Then Return False

        Core.CurrentConnection.mdCurrent.SetConnection(r.ADODB, r.ActiveConnectFile)
        Core.CurrentConnection.mdCurrent.SetConnectionFiles(r.ADODBFiles, r.NETSQLFiles)

        Dim f As New frmProjectLogin
        f.LoginName = GetSetting(Application.ProductName, "PROJECT_LOGIN", "LastLogin", "")
        If f.ShowDialog <> DialogResult.OK Then Return False
        SaveSetting(Application.ProductName, "PROJECT_LOGIN", "LastLogin", f.LoginName)

        SetCoreUser()
        Return True
    End Function

    ''' <summary>
    ''' Core's controls (grid layouts of ctlVzhled, IxleZaGrid) read mdCurrent.User; the signed-in project
    ''' user stands there as a name/password user of the standard interface.
    ''' </summary>
    Public Sub SetCoreUser()
        Core.CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(ProjectUsers.IDUser, ProjectUsers.IDUser, -1, ProjectUsers.UserName, "", False, "", 0, 0, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard, Core.Login.UserSetting.GetUserBlockedModules(""))
    End Sub

End Module
