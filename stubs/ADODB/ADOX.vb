' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security): the Catalog's list of tables of the
' database behind an ADODB Connection, read through System.Data.SqlClient.

Imports System.Data.SqlClient

Namespace ADOX

    Public Class Catalog

        Private iConn As ADODB.Connection
        Private iTables As Tables

        ''' <summary>The ADODB Connection (or an OLE DB connection string) whose database is described.</summary>
        Public Property ActiveConnection() As Object
            Get
                Return iConn
            End Get
            Set(ByVal Value As Object)
                If TypeOf Value Is String Then
                    Dim c As New ADODB.Connection
                    c.Open(DirectCast(Value, String))
                    iConn = c
                Else
                    iConn = DirectCast(Value, ADODB.Connection)
                End If
                iTables = Nothing
            End Set
        End Property

        ''' <summary>The user tables and views, read when first asked for.</summary>
        Public ReadOnly Property Tables() As Tables
            Get
                If iTables Is Nothing Then
                    If iConn Is Nothing Then
                        Throw New ADODB.AdoException("Operation is not allowed when the object is closed.", &H800A0E78, Nothing)
                    End If
                    iConn.CheckOpen()
                    Dim list As New List(Of Table)
                    ' Lists only what INFORMATION_SCHEMA.TABLES shows to the login and reports
                    ' every kind but a view as TABLE, unlike ADOX, whose Tables for the same
                    ' database also holds system tables with Type SYSTEM TABLE.
                    Dim cmd As SqlCommand = iConn.NewCommand("SELECT TABLE_NAME, TABLE_TYPE FROM INFORMATION_SCHEMA.TABLES ORDER BY TABLE_NAME")
                    Try
                        Using rd As SqlDataReader = cmd.ExecuteReader()
                            While rd.Read()
                                Dim kind As String = If(rd.IsDBNull(1), "TABLE", rd.GetString(1))
                                list.Add(New Table(rd.GetString(0), If(kind.ToUpperInvariant().Contains("VIEW"), "VIEW", "TABLE")))
                            End While
                        End Using
                    Catch ex As Exception
                        Throw New ADODB.AdoException(ex.Message, &H80004005, ex)
                    End Try
                    iTables = New Tables(list)
                End If
                Return iTables
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Has no Append, Delete or Refresh, and each Table has only Name and Type, unlike ADOX, whose
    ''' tables also carry Columns, Indexes and Keys.
    ''' </summary>
    Public Class Tables
        Implements IEnumerable

        Private iList As List(Of Table)

        Friend Sub New(ByVal List As List(Of Table))
            iList = List
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return iList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Table
            Get
                If TypeOf Index Is String Then
                    For Each t As Table In iList
                        If String.Equals(t.Name, DirectCast(Index, String), StringComparison.OrdinalIgnoreCase) Then Return t
                    Next
                    Throw New ADODB.AdoException("Item cannot be found in the collection corresponding to the requested name or ordinal.", &H800A0CC1, Nothing)
                End If
                Return iList(CInt(Index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return iList.GetEnumerator()
        End Function

    End Class

    Public Class Table

        Private iName As String
        Private iType As String

        Friend Sub New(ByVal Name As String, ByVal Type As String)
            iName = Name
            iType = Type
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return iName
            End Get
        End Property

        ''' <summary>"TABLE" or "VIEW".</summary>
        Public ReadOnly Property Type() As String
            Get
                Return iType
            End Get
        End Property

    End Class

End Namespace
