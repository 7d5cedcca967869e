' Opens the database logins for two databases, a data database and a files database, each reached
' through an ADODB connection and a SqlClient connection. ConnectToServer sets the translation
' language, shows frmConnect modally and, on OK, copies the connections left in the Connections
' module into a ConnectResponse. GetConnectFile decrypts a login script into XML and reads its
' attributes into a ConnectFile.
Imports System.Xml

Public Class DBConnector
    Public Enum ConnectResult
        ''' <summary>
        ''' _NoResult is the starting value of Connections.Result before any dialog has run.
        ''' </summary>
        _NoResult = -1
        ConnectedToServer = 1
        ConnectionCanceled = 9
    End Enum

    ''' <summary>
    ''' Returned to callers: data and files connections in both ADODB and SqlClient form, with the
    ''' outcome and the language picked in the dialog.
    ''' </summary>
    Public Structure ConnectResponse
        Dim ADODB As ADODB.Connection
        Dim NETSQL As SqlClient.SqlConnection
        Dim ADODBFiles As ADODB.Connection
        Dim NETSQLFiles As SqlClient.SqlConnection
        Dim Result As ConnectResult
        Dim ActiveConnectFile As ConnectFile
        Dim LangID As Integer
    End Structure

    ''' <summary>
    ''' Fields prefixed DBFiles come from the Files_ attributes; the others come from the Data_
    ''' attributes of the same script.
    ''' </summary>
    Public Structure ConnectFile
        Dim FileName As String
        Dim DBServerName As String
        Dim DBDatabaseName As String
        Dim DBProvider As String
        Dim DBUserName As String
        Dim DBUserPwd As String
        Dim DBConTimeout As Integer
        Dim DBFilesServerName As String
        Dim DBFilesDatabaseName As String
        Dim DBFilesUserName As String
        Dim DBFilesUserPwd As String
        Dim DBFilesConTimeout As Integer
    End Structure

    Public Shared Function ConnectToServer(ByVal LangID As Object, ByVal AppIcon As Object) As ConnectResponse
        ' CInt throws on a LangID that cannot be converted, so a bad value fails before the form
        ' is built.
        TranslatorDefaults.LangID = CInt(LangID)
        Dim frmConnect As frmConnect = New frmConnect
        ' With no icon the form keeps its default icon; an object of any other type hides the
        ' icon.
        If AppIcon IsNot Nothing Then
            If TypeOf (AppIcon) Is System.Drawing.Icon Then
                frmConnect.Icon = CType(AppIcon, System.Drawing.Icon)
            Else
                frmConnect.ShowIcon = False
            End If
        End If
        With ConnectToServer
            ' Any dialog result other than OK, including closing the window, counts as a cancel.
            If frmConnect.ShowDialog = Windows.Forms.DialogResult.OK Then
                .ADODB = Connections.ADODB
                .NETSQL = Connections.NETSQL
                .ADODBFiles = Connections.ADODBFiles
                .NETSQLFiles = Connections.NETSQLFiles
                .Result = ConnectResult.ConnectedToServer
                .ActiveConnectFile = Connections.ActiveConnectFile
                .LangID = frmConnect.LangID
            Else
                ' LangID is not set here, so a canceled response carries 0.
                .ADODB = Nothing
                .NETSQL = Nothing
                .ADODBFiles = Nothing
                .NETSQLFiles = Nothing
                .Result = ConnectResult.ConnectionCanceled
                .ActiveConnectFile = Nothing
            End If
        End With
        ' The form is disposed only after every value it holds has been copied out.
        frmConnect.Dispose()

    End Function

    Public Shared Function GetConnectFile(ByVal cScriptFile As String) As DBConnector.ConnectFile
        ' If any step fails, the fields set before the failure stay filled and the rest stay
        ' Nothing or 0.
        GetConnectFile = Nothing
        Try
            Dim oXMLDoc As New XmlDocument
            ' The decrypted text must be XML with a Ixleza7 root holding a LoginScript element
            ' that carries every attribute read below.
            oXMLDoc.LoadXml(CryptoGraphy.DecryptXMLSetting(cScriptFile))
            With GetConnectFile
                ' A missing node or attribute raises NullReferenceException, which the Catch below
                ' handles.
                .FileName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("ScriptName").Value
                .DBServerName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Server").Value
                .DBDatabaseName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Database").Value
                .DBUserName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Login").Value
                .DBUserPwd = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Password").Value
                ' A timeout text such as "30" becomes 30; non-numeric text throws and ends up in
                ' the Catch.
                .DBConTimeout = CInt(oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_TimeOut").Value)
                .DBFilesServerName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Server").Value
                .DBFilesDatabaseName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Database").Value
                .DBFilesUserName = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Login").Value
                .DBFilesUserPwd = oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Password").Value
                .DBFilesConTimeout = CInt(oXMLDoc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_TimeOut").Value)
            End With
        Catch
            ' The error is shown to the user and the partly filled structure is still returned.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try


    End Function

End Class
