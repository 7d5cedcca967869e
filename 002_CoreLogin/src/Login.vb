''' <summary>
''' Database access of the login dialog. The connection comes from the connect file that the
''' connect dialog (Core.DBConnector) opened last.
''' </summary>
Public NotInheritable Class Login

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Every read opens a new SqlConnection to the data server of the active connect file; the
    ''' caller closes it (Close). Throws when no connection has been made or the server refuses.
    ''' </summary>
    Public Shared ReadOnly Property Connection() As SqlClient.SqlConnection
        Get
            Dim ConnectFile As Core.DBConnector.DBConnector.ConnectFile = Core.DBConnector.Connections.ActiveConnectFile
            Dim cn As New SqlClient.SqlConnection("server=" & ConnectFile.DBServerName & ";" _
                                                 & "Database=" & ConnectFile.DBDatabaseName & ";" _
                                                 & "User ID=" & ConnectFile.DBUserName & ";" _
                                                 & "password=" & ConnectFile.DBUserPwd & ";")
            cn.Open()
            Return cn
        End Get
    End Property

    ''' <summary>
    ''' Closes the reader and the command's connection.
    ''' </summary>
    Public Shared Sub Close(ByVal rd As SqlClient.SqlDataReader, ByVal cm As SqlClient.SqlCommand)
        If rd IsNot Nothing Then rd.Close()
        If cm IsNot Nothing AndAlso cm.Connection IsNot Nothing Then cm.Connection.Close()
    End Sub

End Class

''' <summary>
''' The user the login dialog let in (Core.Login.User); Nothing until a login succeeds.
''' </summary>
Public Module LoginState
    Public User As ActiveUser
End Module
