' Used by its callers (Setting.SettingForBankaPokladnaUhrady): turns a value read from the database into
' text; DBNull and Nothing give "".
Namespace Setting
    Public Class ArrangeServices

        Public Shared Function DatabaseValueToString(ByVal Value As Object) As String
            If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
            Return CStr(Value).Trim
        End Function

    End Class
End Namespace
