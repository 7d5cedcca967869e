' Used by its callers (Setting.SettingForBankaPokladnaUhrady): turns a value read from the database into
' text; DBNull and Nothing give "".
Namespace Setting
    Public Class ArrangeServices

        Public Shared Function Str1(ByVal Value As Object) As String
            If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
            Return CStr(Value).Trim
        End Function

        Public Shared Function DatabaseValueToString(ByVal Value As Object) As String
            Return Str1(Value)
        End Function

    End Class
End Namespace
