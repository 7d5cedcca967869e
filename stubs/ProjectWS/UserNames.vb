' Stand-in for the user look-up of the project web service: the name stored with an uploaded file is the name of
' the uploading user in the program's users (PROJECT_Resources.Name). It is read from the SQLite file of the
' database that the SQL Server stand-in keeps (--users-db), else from a text file of "ID=Name" lines (--users);
' a user found in neither is shown by the ID.
Imports Microsoft.Data.Sqlite

Namespace ProjectWS

    Public Class UserNames
        Private ReadOnly mDbFile As String
        Private ReadOnly mFixed As New Dictionary(Of Integer, String)

        Public Sub New(dbFile As String, namesFile As String)
            mDbFile = dbFile
            If namesFile IsNot Nothing Then
                For Each line In File.ReadAllLines(namesFile)
                    Dim eq = line.IndexOf("="c)
                    Dim id As Integer
                    If eq > 0 AndAlso Integer.TryParse(line.Substring(0, eq).Trim(), id) Then mFixed(id) = line.Substring(eq + 1).Trim()
                Next
            End If
        End Sub

        Public Function Lookup(idUser As Integer) As String
            If mDbFile IsNot Nothing AndAlso File.Exists(mDbFile) Then
                Try
                    Dim csb As New SqliteConnectionStringBuilder With {.DataSource = mDbFile, .Mode = SqliteOpenMode.ReadOnly, .Pooling = False}
                    Using cn As New SqliteConnection(csb.ToString())
                        cn.Open()
                        Using cmd = cn.CreateCommand()
                            cmd.CommandText = "SELECT Name FROM PROJECT_Resources WHERE ID = $id"
                            cmd.Parameters.AddWithValue("$id", idUser)
                            Dim v = cmd.ExecuteScalar()
                            If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then Return CStr(v)
                        End Using
                    End Using
                Catch ex As SqliteException
                    ' A database without the table (or locked past the timeout) falls back to the names file.
                    Console.Error.WriteLine("ProjectWS: user " & idUser & " not read from " & mDbFile & ": " & ex.Message)
                End Try
            End If
            Dim n As String = Nothing
            If mFixed.TryGetValue(idUser, n) Then Return n
            Return idUser.ToString()
        End Function
    End Class

End Namespace
