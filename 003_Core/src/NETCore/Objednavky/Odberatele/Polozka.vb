' Reads and writes five customer text columns of one OBJEDNAVKY_Polozky row, picked by its numeric
' ID. Each shared property builds a command on Database.Connection, runs one SELECT or UPDATE, and
' hands the command to Database.Close in a Finally block, so nothing is kept between calls.
' SetCustomerInfo writes all five columns in one statement instead of five separate property
' assignments.
Imports System.Data.SqlClient
Imports Microsoft
Imports Infragistics.Win.UltraWinGrid

Namespace NETCore.Objednavky.Odberatele
''' <summary>
''' Holds no instance state; every member is Shared and keyed by the row ID passed in.
''' </summary>
Public Class Polozka

    ''' <summary>
    ''' Indexed by row ID: Polozka.CustomerInfo1(42) reads the column of row 42, and assigning to it
    ''' updates that row.
    ''' </summary>
    Public Shared Property CustomerInfo1(ByVal IDPolozka As Integer) As String
        Get
            ' The Integer ID concatenates to plain digits, e.g. WHERE ID=42; the nolock hint lets
            ' the read go ahead without waiting on locks held by other transactions.
            Dim SQL As New SqlCommand("SELECT CustomerInfo1 FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Try
                ' With no matching row ExecuteScalar returns Nothing; appending an empty string
                ' turns that, or a NULL, into an empty string before Trim strips surrounding
                ' spaces.
                Return Trim(SQL.ExecuteScalar & "")
            Finally
                ' Runs even when the query throws, so the command is released before the exception
                ' propagates.
                Database.Close(SQL)
            End Try
        End Get
        Set(ByVal value As String)
            ' The value passes through Database.CorrectSQLString with 50 before going between
            ' quotes; an ID with no row updates nothing and raises no error.
            Dim SQL As New SqlCommand("UPDATE OBJEDNAVKY_Polozky SET CustomerInfo1='" & Database.CorrectSQLString(value, 50) & "' WHERE ID=" & IDPolozka, Database.Connection)
            Try
                SQL.ExecuteNonQuery()
            Finally
                Database.Close(SQL)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same read and write pattern as CustomerInfo1, applied to CustomerInfo2.
    ''' </summary>
    Public Shared Property CustomerInfo2(ByVal IDPolozka As Integer) As String
        Get
            Dim SQL As New SqlCommand("SELECT CustomerInfo2 FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Try
                Return Trim(SQL.ExecuteScalar & "")
            Finally
                Database.Close(SQL)
            End Try
        End Get
        Set(ByVal value As String)
            Dim SQL As New SqlCommand("UPDATE OBJEDNAVKY_Polozky SET CustomerInfo2='" & Database.CorrectSQLString(value, 50) & "' WHERE ID=" & IDPolozka, Database.Connection)
            Try
                SQL.ExecuteNonQuery()
            Finally
                Database.Close(SQL)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same pattern again, for CustomerInfo3.
    ''' </summary>
    Public Shared Property CustomerInfo3(ByVal IDPolozka As Integer) As String
        Get
            Dim SQL As New SqlCommand("SELECT CustomerInfo3 FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Try
                Return Trim(SQL.ExecuteScalar & "")
            Finally
                Database.Close(SQL)
            End Try
        End Get
        Set(ByVal value As String)
            Dim SQL As New SqlCommand("UPDATE OBJEDNAVKY_Polozky SET CustomerInfo3='" & Database.CorrectSQLString(value, 50) & "' WHERE ID=" & IDPolozka, Database.Connection)
            Try
                SQL.ExecuteNonQuery()
            Finally
                Database.Close(SQL)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for CustomerCode, with the value limited through CorrectSQLString and 50.
    ''' </summary>
    Public Shared Property CustomerCode(ByVal IDPolozka As Integer) As String
        Get
            Dim SQL As New SqlCommand("SELECT CustomerCode FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Try
                Return Trim(SQL.ExecuteScalar & "")
            Finally
                Database.Close(SQL)
            End Try
        End Get
        Set(ByVal value As String)
            Dim SQL As New SqlCommand("UPDATE OBJEDNAVKY_Polozky SET CustomerCode='" & Database.CorrectSQLString(value, 50) & "' WHERE ID=" & IDPolozka, Database.Connection)
            Try
                SQL.ExecuteNonQuery()
            Finally
                Database.Close(SQL)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for CustomerCodeBrand.
    ''' </summary>
    Public Shared Property CustomerCodeBrand(ByVal IDPolozka As Integer) As String
        Get
            Dim SQL As New SqlCommand("SELECT CustomerCodeBrand FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Try
                Return Trim(SQL.ExecuteScalar & "")
            Finally
                Database.Close(SQL)
            End Try
        End Get
        Set(ByVal value As String)
            Dim SQL As New SqlCommand("UPDATE OBJEDNAVKY_Polozky SET CustomerCodeBrand='" & Database.CorrectSQLString(value, 50) & "' WHERE ID=" & IDPolozka, Database.Connection)
            Try
                SQL.ExecuteNonQuery()
            Finally
                Database.Close(SQL)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Writes all five columns in a single UPDATE, so one round trip replaces five; each argument
    ''' goes through CorrectSQLString with 50, as in the single-column setters.
    ''' </summary>
    Public Shared Sub SetCustomerInfo(ByVal IDPolozka As Integer, ByVal CustomerInfo1 As String, ByVal CustomerInfo2 As String, ByVal CustomerInfo3 As String, ByVal CustomerCode As String, ByVal CustomerCodeBrand As String)
        Dim PRIKAZ As New SqlCommand("UPDATE " & _
                                  "        OBJEDNAVKY_Polozky " & _
                                  "SET " & _
                                  "               CustomerInfo1='" & Database.CorrectSQLString(CustomerInfo1, 50) & "'  ,  " & _
                                  "                    CustomerInfo2='" & Database.CorrectSQLString(CustomerInfo2, 50) & "' ," & _
                                  "                       CustomerInfo3='" & Database.CorrectSQLString(CustomerInfo3, 50) & "' ," & _
                                  "                       CustomerCode='" & Database.CorrectSQLString(CustomerCode, 50) & "' ," & _
                                  "                       CustomerCodeBrand='" & Database.CorrectSQLString(CustomerCodeBrand, 50) & "' " & _
                                  " WHERE " & _
                                  "         ID=" & IDPolozka, Database.Connection)
        Try
            PRIKAZ.ExecuteNonQuery()
        Finally
            ' Released in Finally, as in the properties, whether or not the update succeeds.
            Database.Close(PRIKAZ)
        End Try

    End Sub

End Class
End Namespace
