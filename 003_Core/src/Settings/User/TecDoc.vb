' Holds two per-user TecDoc filter settings in GLOBAL_Setting_User: a brand list whose SET_ID is
' derived from a base plus a group id, and a numeric connection filter under a fixed SET_ID. Reads
' of the brand list prefer SET_VALUE_N when it holds text. Writes first call
' Setting.Service.VerifySetID with default 0, then UPDATE the column with the value passed through
' Database.CorrectSQLString.
Imports Core.NETCore

Namespace Settings.User
    Public Class TecDoc

        ''' <summary>
        ''' Seznam značek které chci zobrazovat k otevření karty dopravního prostředku
        ''' </summary>
        ''' <value>Seznam odděleny čárkou, mohou být u všech i uloženy z číselníku Core.SKLADOVECISELNIKY</value>
        Public Shared Property FilterBrandsSetting(ByVal IDUzivatel As Integer, ByVal TecDocConstGroupID As Integer) As String
            Get
                ' Each group gets its own row: group 3 gives 909910981 + 3 = 909910984. A group id
                ' of 10 gives 909910991, the same id FilterConnectionSetting uses.
                Dim SetID As Integer = 909910981 + TecDocConstGroupID

                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE,SET_VALUE_N from GLOBAL_Setting_User with (nolock) where SET_ID=" & SetID & " AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Dim r As SqlClient.SqlDataReader = Command.ExecuteReader
                If r.Read Then
                    FilterBrandsSetting = Trim(r("SET_VALUE") & "")
                    ' SET_VALUE_N takes over whenever it holds non-blank text after Trim;
                    ' otherwise the trimmed SET_VALUE remains the result.
                    If Len(Trim(r("SET_VALUE_N") & "")) > 0 Then
                        FilterBrandsSetting = Trim(r("SET_VALUE_N") & "")
                    End If
                Else
                    FilterBrandsSetting = ""
                End If

                Database.Close(r, Command)
            End Get

            Set(ByVal Value As String)
                Dim SetID As Integer = 909910981 + TecDocConstGroupID

                Setting.Service.VerifySetID(SetID, IDUzivatel, 0)

                ' Only SET_VALUE_N is written, which is the column the getter prefers, and
                ' SET_VALUE is left unchanged.
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE_N='" & _
                                                        Database.CorrectSQLString(Value) & _
                                                        "' where SET_ID=" & SetID & " AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        Public Shared Property FilterConnectionSetting(ByVal IDUzivatel As Integer) As Integer
            Get
                Dim SetID As Integer = 909910991

                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=" & SetID & " AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' Val returns a Double that is converted to Integer on assignment, and a missing
                ' row or a NULL value reads as 0.
                FilterConnectionSetting = Val(Command.ExecuteScalar & "")

                Database.Close(Command)
            End Get

            Set(ByVal Value As Integer)
                Dim SetID As Integer = 909910991

                Setting.Service.VerifySetID(SetID, IDUzivatel, 0)

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & _
                                                        Database.CorrectSQLString(Value) & _
                                                        "' where SET_ID=" & SetID & " AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property


    End Class
End Namespace
