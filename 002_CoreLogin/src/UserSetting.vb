Public Class UserSetting

    ''' <summary>
    ''' Turns the stored list of blocked menu keys ("key1;key2;", as Frm_PristupModuly writes it)
    ''' into a Collection whose items are the keys, each added under its own key so callers can
    ''' ask Contains(key). Empty parts and repeats are skipped.
    ''' </summary>
    Public Shared Function GetUserBlockedModules(ByVal BlockedModules As String) As Collection
        Dim col As New Collection
        Dim Key As String
        For Each Key In Split(BlockedModules & "", ";")
            If Len(Key) > 0 AndAlso Not col.Contains(Key) Then
                col.Add(Key, Key)
            End If
        Next
        Return col
    End Function

End Class
