''' <summary>
''' Assembly-wide connection state; ConnectToServer copies these fields into its response once the
''' dialog returns OK.
''' </summary>
Module Connections
    Friend Result As DBConnector.ConnectResult = DBConnector.ConnectResult._NoResult
    Friend ActiveConnectFile As DBConnector.ConnectFile
    Friend ADODB As ADODB.Connection
    Friend NETSQL As System.Data.SqlClient.SqlConnection
    Friend ADODBFiles As ADODB.Connection
    Friend NETSQLFiles As System.Data.SqlClient.SqlConnection


End Module
