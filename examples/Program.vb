' The libraries' example: the shortest program that uses the three libraries together.
' 1. 001 Core.DBConnector: the connect dialog picks (or makes) a connection file and connects.
' 2. 002 Core.Login: the ERP login dialog checks the user against UZIVATELE_Ucty.
' 3. 003 Core: mdCurrent gets the connection, the logged-in user and the licence (as stored in the
'    database; without one every licensed part stays off), the example's main window is handed to
'    Core (MainForm.SetNew), and Core's settings window (Setting.UI.ShowSettingInterface: the tree
'    of all settings panels) opens. The main window also opens the personal settings and the
'    password change; the program ends when the main window is closed.
Public Module Program

    Private Const LangCZ As Integer = 0

    <STAThread>
    Public Function Main() As Integer
        Application.EnableVisualStyles()

        ' 1. connect
        Dim r As Core.DBConnector.DBConnector.ConnectResponse = Core.DBConnector.DBConnector.ConnectToServer(LangCZ, Nothing)
        If r.Result <> Core.DBConnector.DBConnector.ConnectResult.ConnectedToServer Then Return 1
        Core.CurrentConnection.mdCurrent.SetConnection(r.ADODB, r.ActiveConnectFile)
        Core.CurrentConnection.mdCurrent.SetConnectionFiles(r.ADODBFiles, r.NETSQLFiles)

        ' 2. log in
        Dim Login As New Core.Login.dlgLogin
        If Login.ShowDialog() <> DialogResult.OK OrElse Core.Login.LoginState.User Is Nothing Then Return 2
        Core.CurrentConnection.mdCurrent.User = Core.Login.LoginState.User
        Core.CurrentConnection.mdCurrent.SetLicence(Core.NETCore.Licencing.Licence.LoadLicence())

        ' 3. the main window, then the settings window over it
        Dim Hlavni As New MainWindow
        Core.NETCore.UserInterface.MainForm.SetNew(Hlavni)
        Hlavni.Show()
        Core.Setting.UI.ShowSettingInterface()
        Application.Run(Hlavni)
        Return 0
    End Function

End Module
