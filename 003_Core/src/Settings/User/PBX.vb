' Stores and reads per-user phone-system display settings as rows in GLOBAL_Setting_User, keyed by
' a fixed SET_ID and the user's ID. Each shared property is indexed by user ID. Its getter runs
' one scalar query and turns the stored text into a Boolean or an item collection, falling back to
' False or an empty collection on any error. Each setter first calls Setting.Service.VerifySetID
' for the same SET_ID and user, then overwrites the value with an UPDATE, closes the command and
' raises a UI event. The two list settings share one text format of number;sortOrder pairs, each
' ending in #.
#Region "Imports"
Imports Core.NETCore
Imports System.Data.SqlClient
Imports Core.NETCore.EventsWatcher
#End Region

Namespace Settings.User
    Public Class PBX

        'ID 802920641
        Public Shared Property HidePhoneLineDetail(IDUzivatel As Integer) As Boolean
            Get
                Try
                    ' The row is read with nolock, and a missing row makes ExecuteScalar return
                    ' Nothing.
                    Dim vConnection As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=802920641 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                    Dim vResult As Boolean
                    ' Appending "" turns Nothing or DBNull into an empty string, which Val reads
                    ' as 0, so a missing row means False; only text whose leading number is 1
                    ' gives True.
                    If Val(vConnection.ExecuteScalar & "") = 1 Then
                        vResult = True
                    Else
                        vResult = False
                    End If
                    Database.Close(vConnection)
                    Return vResult
                Catch
                    ' Any failure, such as a lost connection, reads as False instead of reaching
                    ' the caller.
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Runs before the UPDATE because an UPDATE changes nothing when the user has no
                ' row for this SET_ID; "0" is the same value the getter reads as False.
                Setting.Service.VerifySetID(802920641, IDUzivatel, "0")
                ' True is stored as '1' and False as '0', the values the getter tells apart.
                Dim vCommand As New SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=802920641 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                vCommand.ExecuteNonQuery()
                Database.Close(vCommand)
                ' Raised only after the write and close, so handlers that reread the setting see
                ' the new value.
                UI.AddEvent(EventsWatcher.Enums.Events.NETPHONE_LineChangeUser)
            End Set
        End Property

        'ID 802920731
        Public Shared Property VisiblePhoneExtensions(IDUzivatel As Integer) As Core.Phone.PBX.VisibleExtensionItems
            Get
                Dim vConnectionValue As String = ""
                Dim vSetItemsList As New Core.Phone.PBX.VisibleExtensionItems
                Try
                    ' The list lives in SET_VALUE_N, not SET_VALUE as the Boolean setting does.
                    Dim vConnection As New SqlClient.SqlCommand("SELECT SET_VALUE_N from GLOBAL_Setting_User with (nolock) where SET_ID=802920731 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                    vConnectionValue = Trim(vConnection.ExecuteScalar & "")
                    vConnection.Connection.Close()
                    If Trim(vConnectionValue).Length > 0 Then
                        Dim vSetPropStr As String
                        Dim vItemDataKey As String()
                        ' Example: "201;2#305;1#" splits into "201;2", "305;1" and a trailing
                        ' empty piece; the empty piece has one part and is skipped, leaving two
                        ' items.
                        For Each vSetPropStr In vConnectionValue.Split("#"c)
                            vItemDataKey = vSetPropStr.Split(";"c)
                            If vItemDataKey.Length = 2 Then
                                ' The number is kept as trimmed text, and a sort order that is not
                                ' numeric becomes 0 through Val.
                                vSetItemsList.Add(New Core.Phone.PBX.VisibleExtensionItem(Trim(vItemDataKey(0) & ""), CInt(Val(vItemDataKey(1) & ""))))
                            End If
                        Next
                    End If
                    Return vSetItemsList
                Catch
                    ' On error, any partly filled list is dropped and an empty collection is
                    ' returned.
                    Return New Core.Phone.PBX.VisibleExtensionItems
                End Try
            End Get
            Set(ByVal Value As Core.Phone.PBX.VisibleExtensionItems)
                Setting.Service.VerifySetID(802920731, IDUzivatel, "")
                Dim vIndex As Integer = 0
                Dim vSetValueUser As String = ""
                ' Items are read by index 1 through Count. An empty collection writes an empty
                ' string, which the getter reads back as an empty list.
                For vIndex = 1 To Value.Count
                    ' Every pair ends with #, matching the split in the getter.
                    vSetValueUser = vSetValueUser & Value.Item(vIndex).ExtensionNumber & ";" & Value.Item(vIndex).ExtensionSortOrder & "#"
                Next
                Dim vCommand As New SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE_N=@Value where SET_ID=802920731 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                vCommand.Parameters.AddWithValue("@Value", vSetValueUser)
                vCommand.ExecuteNonQuery()
                Database.Close(vCommand)
                UI.AddEvent(EventsWatcher.Enums.Events.NETPHONE_ExtensionVisibilityListChange)
            End Set
        End Property

        'ID 802920732
        Public Shared Property VisibleRingGroups(IDUzivatel As Integer) As Core.Phone.PBX.VisibleRingGroupItems
            Get
                Dim vConnectionValue As String = ""
                Dim vSetItemsList As New Core.Phone.PBX.VisibleRingGroupItems
                Try
                    ' Same read and parse as the extension list, under its own SET_ID.
                    Dim vConnection As New SqlClient.SqlCommand("SELECT SET_VALUE_N from GLOBAL_Setting_User with (nolock) where SET_ID=802920732 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                    vConnectionValue = Trim(vConnection.ExecuteScalar & "")
                    vConnection.Connection.Close()
                    If Trim(vConnectionValue).Length > 0 Then
                        Dim vSetPropStr As String
                        Dim vItemDataKey As String()
                        For Each vSetPropStr In vConnectionValue.Split("#"c)
                            vItemDataKey = vSetPropStr.Split(";"c)
                            If vItemDataKey.Length = 2 Then
                                vSetItemsList.Add(New Core.Phone.PBX.VisibleRingGroupItem(Trim(vItemDataKey(0) & ""), CInt(Val(vItemDataKey(1) & ""))))
                            End If
                        Next
                    End If
                    Return vSetItemsList
                Catch
                    Return New Core.Phone.PBX.VisibleRingGroupItems
                End Try
            End Get
            Set(ByVal Value As Core.Phone.PBX.VisibleRingGroupItems)
                Setting.Service.VerifySetID(802920732, IDUzivatel, "")
                Dim vIndex As Integer = 0
                Dim vSetValueUser As String = ""
                For vIndex = 1 To Value.Count
                    ' Uses the ring-group fields but the same number;sortOrder# format as the
                    ' extension list.
                    vSetValueUser = vSetValueUser & Value.Item(vIndex).RingGroupNumber & ";" & Value.Item(vIndex).RingGroupSortOrder & "#"
                Next
                Dim vCommand As New SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE_N=@Value where SET_ID=802920732 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                vCommand.Parameters.AddWithValue("@Value", vSetValueUser)
                vCommand.ExecuteNonQuery()
                Database.Close(vCommand)
                ' Raises the same event as the extension list setter, so listeners cannot tell
                ' from the event which of the two lists changed.
                UI.AddEvent(EventsWatcher.Enums.Events.NETPHONE_ExtensionVisibilityListChange)
            End Set
        End Property

    End Class


End Namespace
