' Stand-in for ADODB.Connection / ADODB.ConnectionClass (Microsoft ActiveX Data Objects):
' an SQLOLEDB connection hands on to a System.Data.SqlClient.SqlConnection.

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Namespace ADODB

    Public Class Connection

        Private iSql As SqlConnection
        Private iTrans As SqlTransaction
        Private iConnectionString As String = ""
        Private iConnectionTimeout As Integer = 15
        Private iCommandTimeout As Integer = 30
        Private iCursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
        Private iErrors As New Errors

        Public Property ConnectionString() As String
            Get
                Return iConnectionString
            End Get
            Set(ByVal Value As String)
                iConnectionString = If(Value, "")
            End Set
        End Property

        Public Property ConnectionTimeout() As Integer
            Get
                Return iConnectionTimeout
            End Get
            Set(ByVal Value As Integer)
                iConnectionTimeout = Value
            End Set
        End Property

        Public Property CommandTimeout() As Integer
            Get
                Return iCommandTimeout
            End Get
            Set(ByVal Value As Integer)
                iCommandTimeout = Value
            End Set
        End Property

        Public Property CursorLocation() As CursorLocationEnum
            Get
                Return iCursorLocation
            End Get
            Set(ByVal Value As CursorLocationEnum)
                iCursorLocation = Value
            End Set
        End Property

        Public ReadOnly Property State() As Integer
            Get
                If iSql IsNot Nothing AndAlso iSql.State <> ConnectionState.Closed AndAlso iSql.State <> ConnectionState.Broken Then
                    Return ObjectStateEnum.adStateOpen
                End If
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        ''' <summary>Errors of the last failed call (the exception carries the same text).</summary>
        Public ReadOnly Property Errors() As Errors
            Get
                Return iErrors
            End Get
        End Property

        ''' <summary>
        ''' Opens the connection. An OLE DB string (Provider=SQLOLEDB...;Initial Catalog=...;Data Source=...)
        ''' becomes a SqlClient one; a user or password given here overrides the one in the string.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If State = ObjectStateEnum.adStateOpen Then
                Throw AdoError.Create("Operation is not allowed when the object is open.", AdoError.adErrObjectOpen)
            End If
            If Not String.IsNullOrEmpty(ConnectionString) Then iConnectionString = ConnectionString
            Dim sqlStr As String = ToSqlClient(iConnectionString, UserID, Password, iConnectionTimeout)
            Dim c As New SqlConnection(sqlStr)
            Try
                c.Open()
            Catch ex As Exception
                c.Dispose()
                Throw AdoError.FromException(ex, iErrors, AdoError.E_FAIL)
            End Try
            iSql = c
            iTrans = Nothing
            iErrors.Clear()
        End Sub

        Public Sub Close()
            If iSql Is Nothing Then
                Throw AdoError.Create("Operation is not allowed when the object is closed.", AdoError.adErrObjectClosed)
            End If
            Try
                If iTrans IsNot Nothing Then iTrans.Rollback()
            Catch
            End Try
            iTrans = Nothing
            iSql.Close()
            iSql.Dispose()
            iSql = Nothing
        End Sub

        ''' <summary>
        ''' Runs a statement. Returns an open Recordset when the statement gives rows, otherwise a closed
        ''' one, with the count of changed rows in RecordsAffected.
        ''' </summary>
        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Dim cmd As SqlCommand = NewCommand(CommandText)
            Dim rs As New Recordset
            Dim affected As Integer = rs.LoadFrom(cmd, Me, CommandText, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly, Nothing)
            RecordsAffected = affected
            Return rs
        End Function

        Public Function BeginTrans() As Integer
            CheckOpen()
            If iTrans IsNot Nothing Then
                Throw AdoError.Create("Only one transaction can be active on this session.", AdoError.DB_E_ERRORSINCOMMAND)
            End If
            Try
                iTrans = iSql.BeginTransaction()
            Catch ex As Exception
                Throw AdoError.FromException(ex, iErrors, AdoError.DB_E_ERRORSINCOMMAND)
            End Try
            Return 1
        End Function

        Public Sub CommitTrans()
            CheckOpen()
            If iTrans Is Nothing Then
                Throw AdoError.Create("No transaction is active.", AdoError.XACT_E_NOTRANSACTION)
            End If
            Dim t As SqlTransaction = iTrans
            iTrans = Nothing
            Try
                t.Commit()
            Catch ex As Exception
                Throw AdoError.FromException(ex, iErrors, AdoError.DB_E_ERRORSINCOMMAND)
            End Try
        End Sub

        Public Sub RollbackTrans()
            CheckOpen()
            If iTrans Is Nothing Then
                Throw AdoError.Create("No transaction is active.", AdoError.XACT_E_NOTRANSACTION)
            End If
            Dim t As SqlTransaction = iTrans
            iTrans = Nothing
            Try
                t.Rollback()
            Catch ex As Exception
                Throw AdoError.FromException(ex, iErrors, AdoError.DB_E_ERRORSINCOMMAND)
            End Try
        End Sub

        ''' <summary>The SqlClient connection this one hands on to (Nothing while closed).</summary>
        Public ReadOnly Property SqlConnection() As SqlConnection
            Get
                Return iSql
            End Get
        End Property

        Friend ReadOnly Property LastErrors() As Errors
            Get
                Return iErrors
            End Get
        End Property

        Friend Sub CheckOpen()
            If State <> ObjectStateEnum.adStateOpen Then
                Throw AdoError.Create("Operation is not allowed when the object is closed.", AdoError.adErrObjectClosed)
            End If
        End Sub

        ''' <summary>A SqlCommand on this connection, in its transaction, with its command timeout.</summary>
        Friend Function NewCommand(ByVal Sql As String) As SqlCommand
            CheckOpen()
            Dim cmd As SqlCommand = iSql.CreateCommand()
            cmd.CommandText = Sql
            cmd.CommandTimeout = Math.Max(0, iCommandTimeout)
            If iTrans IsNot Nothing Then cmd.Transaction = iTrans
            Return cmd
        End Function

        ''' <summary>
        ''' Turns an OLE DB (SQLOLEDB) connection string into a SqlClient one. Keys SqlClient does not know
        ''' (Provider, Auto Translate, ...) are left out.
        ''' </summary>
        Public Shared Function ToSqlClient(ByVal OleDbString As String, Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Timeout As Integer = 15) As String
            Dim b As New SqlConnectionStringBuilder()
            Dim ole As New System.Data.Common.DbConnectionStringBuilder()
            ole.ConnectionString = If(OleDbString, "")
            For Each key As String In ole.Keys
                Dim k As String = key.Trim().ToLowerInvariant()
                Dim v As String = CStr(ole(key))
                Select Case k
                    Case "provider", "extended properties", "auto translate", "use procedure for prepare", "tag with column collation when possible", "use encryption for data", "locale identifier", "prompt", "ole db services", "file name", "asynchronous processing", "async"
                        ' OLE DB only, or not supported by Mono's SqlClient
                    Case "integrated security", "trusted_connection"
                        ' No Windows login here; the user and password below are used.
                    Case "connect timeout", "timeout", "connection timeout"
                        ' ConnectionTimeout of the object wins (set below).
                    Case Else
                        Try
                            b(key) = v
                        Catch
                            ' keyword SqlClient does not take
                        End Try
                End Select
            Next
            If Not String.IsNullOrEmpty(UserID) Then b.UserID = UserID
            If Password IsNot Nothing AndAlso (Not String.IsNullOrEmpty(Password) OrElse Not String.IsNullOrEmpty(UserID)) Then b.Password = Password
            b.IntegratedSecurity = False
            ' 0 means wait without end; very large values are held to an hour.
            Dim t As Integer = Timeout
            If t <= 0 Then t = 0 Else t = Math.Min(t, 3600)
            b.ConnectTimeout = t
            Return b.ConnectionString
        End Function

    End Class

    ''' <summary>The creatable class behind ADODB.Connection (New ADODB.ConnectionClass).</summary>
    Public Class ConnectionClass
        Inherits Connection
    End Class

End Namespace
