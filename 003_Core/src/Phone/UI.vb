' Reads and changes the phone-line table NETCOM_PhoneLines for the signed-in user, and holds lists
' of visible extensions and ring groups. Each UI member builds a SqlCommand on
' NETCore.Database.Connection, runs a query, and passes the command, and any reader, to
' NETCore.Database.Close in Finally. Numeric lookups mostly return -1 when no row matches. Errors
' go to RaiseErr, or to a private text event or message box depending on the user's interface
' type. Write members store a user binding or a request in a table row and then raise an
' EventsWatcher event, and AddPhoneLog_UserStateChange combines the three count functions to log
' changes in occupancy.
Imports System.Data.SqlClient
Imports Core.CurrentConnection
Imports Core.NETCore
Namespace Phone
''' <summary>
''' All members are Shared and use the same connection from NETCore.Database. Most of them filter on
''' Setting.SettingForPBX.UsedPBXInterfaceType, so their results follow that setting.
''' </summary>
Public Class UI
    'Ciselnik vsech moznych stavu agenta
    Public Enum AgentStatus
        Login = 1
        Logout = 0
    End Enum
    ''' <summary>
    ''' Nastavuje a vraci aktualni linku 
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Property CurrentUserLine() As Integer
        Get
            ' Returns the ID of the line in the configured PBX type whose Current_UserID is the
            ' current user. A missing row gives Nothing, which & "" turns into "" and Val turns
            ' into 0.
            Dim cmd As New SqlCommand
            Try
                cmd.CommandText = "SELECT ID from NETCOM_PhoneLines where Current_UserID=" & mdCurrent.User.ID & " AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
                cmd.Connection = NETCore.Database.Connection
                Dim intID As Integer = Val(cmd.ExecuteScalar & "")
                NETCore.Database.Close(cmd)
                ' 0 is mapped to -1, the value the setter writes into Current_UserID to mark a
                ' free line, so a line with ID 0 would look the same as no line.
                If intID = 0 Then intID = -1
                Return intID
            Catch ex As Exception
                ' If the query throws, the getter ends without a Return and yields 0, not -1.
                ' The Events interface gets the error as a private text event, and other interfaces
                ' get a message box.
                If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                NETCore.Database.Close(cmd)
            End Try
        End Get
        Set(ByVal value As Integer)
            ' Frees every line of this PBX type held by the current user by writing -1 into
            ' Current_UserID, then binds the line with the given ID only when value is positive.
            ' Setting 0 or -1 therefore only releases the user's lines.
            Dim cmd As New SqlCommand

            Try
                'Odhlasime predchozi
                cmd = New SqlCommand("UPDATE NETCOM_PhoneLines SET Current_UserID=-1  WHERE Current_UserID=" & mdCurrent.User.ID & " AND PbxType=" & Setting.SettingForPBX.UsedPBXInterfaceType, NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)

                'Prihlasime aktulni
                If value > 0 Then
                    cmd = New SqlCommand("UPDATE NETCOM_PhoneLines SET Current_UserID=" & mdCurrent.User.ID & " WHERE ID=" & value, NETCore.Database.Connection)
                    cmd.ExecuteNonQuery()
                    NETCore.Database.Close(cmd)
                End If

                'Vyvolame event
                NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeUser)
            Catch ex As Exception
                ' A failing UPDATE skips the event. If the second UPDATE fails, the user is left
                ' with no line, because the release has already run.
                If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                NETCore.Database.Close(cmd)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Returns the trimmed Line_Name, or "" when no row matches, the column is null, or the query
    ''' fails. with (nolock) reads without shared locks, so it may see uncommitted changes.
    ''' </summary>
    Public Shared Function GetLineName(ByVal IDLine As Integer) As String
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT Line_Name from NETCOM_PhoneLines with (nolock) where ID=" & IDLine & " AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Connection = NETCore.Database.Connection
            Return Trim(cmd.ExecuteScalar & "")
        Catch ex As Exception
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return ""
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Function
    ''' <summary>
    ''' The computer name is passed as a parameter. Line_Num goes through Val, so "12a" gives 12,
    ''' while a null value, a non-numeric text, 0 or a missing row all give -1. An error also
    ''' returns -1 after RaiseErr.
    ''' </summary>
    Public Shared Function GetLineNumByComputerName(ByVal ComputerName As String) As Integer
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT Line_Num from NETCOM_PhoneLines with (nolock) where ComputerName=@ComputerName AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Parameters.AddWithValue("@ComputerName", ComputerName & "")
            cmd.Connection = NETCore.Database.Connection
            Dim IntID As Integer = Val(cmd.ExecuteScalar & "")
            If IntID = 0 Then IntID = -1
            Return IntID
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
            Return -1
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as GetLineNumByComputerName, but it returns the line ID. An empty or
    ''' whitespace-only name returns -1 before any query, and Finally still closes the unused
    ''' command.
    ''' </summary>
    Public Shared Function GetLineIDByComputerName(ByVal ComputerName As String) As Integer
        Dim cmd As New SqlCommand
        Try
            If Trim(ComputerName) = "" Then Return -1

            cmd.CommandText = "SELECT ID from NETCOM_PhoneLines with (nolock) where ComputerName=@ComputerName AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Parameters.AddWithValue("@ComputerName", ComputerName & "")
            cmd.Connection = NETCore.Database.Connection
            Dim IntID As Integer = Val(cmd.ExecuteScalar & "")
            If IntID = 0 Then IntID = -1
            Return IntID
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
            Return -1
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first row the reader yields for this line number in the current PBX
    ''' type, or -1 when there is none.
    ''' </summary>
    Public Shared Function GetLineIDByLineNum(ByVal LineNum As String) As Integer
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT * from NETCOM_PhoneLines where Line_Num=@LineNum AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Parameters.AddWithValue("@LineNum", LineNum & "")
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                Return Val(Dr("ID") & "")
            Else
                Return -1
            End If
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' True only when the first matching row's RegisterAgent reads as 1 through Val. "1" gives
    ''' True, while null (Val("") = 0), "2" or a missing row give False.
    ''' </summary>
    Public Shared Function RegisterAgentOnLine(ByVal LineNum As String) As Boolean
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT * from NETCOM_PhoneLines where Line_Num=@LineNum AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Parameters.AddWithValue("@LineNum", LineNum & "")
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                If Val(Dr("RegisterAgent") & "") = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch

        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Reverse of GetLineIDByLineNum. The ID arrives as a string parameter and is compared by SQL
    ''' Server. Line_Num goes through Val, and a missing row gives -1.
    ''' </summary>
    Public Shared Function GetLineNumByLineID(ByVal LineID As String) As Integer
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT * from NETCOM_PhoneLines where ID=@ID AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Parameters.AddWithValue("@ID", LineID & "")
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                Return Val(Dr("Line_Num") & "")
            Else
                Return -1
            End If
        Catch

        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Only a line whose Line_Num equals 2 is reported as HuntingGroup. Every other number, and a
    ''' missing row, gives Extension.
    ''' </summary>
    Public Shared Function GetExtensionTypeByLineID(ByVal LineID As String) As hardware.PBX.PBXExtensionType
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT * from NETCOM_PhoneLines where ID=@ID AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Parameters.AddWithValue("@ID", LineID & "")
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                If Val(Dr("Line_Num") & "") = 2 Then
                    Return hardware.PBX.PBXExtensionType.HuntingGroup
                Else
                    Return hardware.PBX.PBXExtensionType.Extension
                End If
            Else
                Return hardware.PBX.PBXExtensionType.Extension
            End If
        Catch

        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Counts controlled lines (Is_Controled=1) of the current PBX type that are flagged
    ''' IsLoggedInGroup=1. COUNT without GROUP BY always yields one row, so the result is the count
    ''' itself, 0 when nothing matches.
    ''' </summary>
    Public Shared Function GetUserCountLogedInGroup() As Integer
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT COUNT(ID) as Pocet  from NETCOM_PhoneLines where IsLoggedInGroup=1 AND Is_Controled=1 AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                Return Val(Dr("Pocet") & "")
            Else
                Return 0
            End If
        Catch
            ' Rethrown, so that AddPhoneLog_UserStateChange reports the error and logs no false
            ' count.
            Throw
        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Counts controlled lines whose Current_UserID is not -1, which are the lines bound to a user
    ''' through the CurrentUserLine setter.
    ''' </summary>
    Public Shared Function GetUserCountLogedInLine() As Integer
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT COUNT(ID) as Pocet  from NETCOM_PhoneLines where Current_UserID<>-1 AND Is_Controled=1 AND PBXType=" & Setting.SettingForPBX.UsedPBXInterfaceType
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                Return Val(Dr("Pocet") & "")
            Else
                Return 0
            End If
        Catch
            ' Rethrown, so that AddPhoneLog_UserStateChange reports the error and logs no false
            ' count.
            Throw
        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Counts waiting-call rows whose Deleted is null or 0 and whose DatumZacatek falls within
    ''' today, from 00:00:00 to 23:59:59. The bounds are built as dd.MM.yyyy text from the local
    ''' clock and left to SQL Server to convert. No PBX type filter applies here.
    ''' </summary>
    Public Shared Function GetWaitingCallsCount() As Integer
        Dim Dr As SqlDataReader
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "SELECT COUNT(ID) as Pocet  from NETCOM_PhoneLines_WaitingCalls WHERE ISNULL(Deleted,0)=0 AND DatumZacatek>='" & Format(Now, "dd.MM.yyyy") & " 00:00:00' AND DatumZacatek<='" & Format(Now, "dd.MM.yyyy") & " 23:59:59' "
            cmd.Connection = NETCore.Database.Connection
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                Return Val(Dr("Pocet") & "")
            Else
                Return 0
            End If
        Catch
            ' Rethrown, so that AddPhoneLog_UserStateChange reports the error and logs no false
            ' count.
            Throw
        Finally
            NETCore.Database.Close(Dr, cmd)
        End Try
    End Function

    ''' <summary>
    ''' Stores a MakeCall request and the number, as a parameter, in the line's Request and
    ''' RequestData columns, then raises PBXExtensionRequest. Request is a single column, so any
    ''' request already pending on that row is overwritten.
    ''' </summary>
    Public Shared Sub RequestDialNumber(ByVal IDLine As Integer, ByVal Number As String)
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "UPDATE NETCOM_PhoneLines SET Request=" & Enums.PBXRequest.MakeCall & " ,RequestData=@RequestData WHERE ID=" & IDLine
            cmd.Parameters.AddWithValue("@RequestData", Number & "")
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()

            'Vyvolame event
            NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.PBXExtensionRequest)
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the status into DownloadCallRecordRequest of the call record. True is assigned before
    ''' the event is raised, so if AddEvent throws, the Catch turns the result to False even though
    ''' the UPDATE stayed in the table.
    ''' </summary>
    Public Shared Function SetRequestDownloadCallRecordStatus(ByVal IDCallRecord As Integer, ByVal Status As Enums.ThreeCXServerCommunicationStatus) As Boolean
        Dim cmd As New SqlCommand
        Try
            cmd.CommandText = "UPDATE PHONE_CallsRecords SET DownloadCallRecordRequest=" & Status & " WHERE ID=" & IDCallRecord
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()

            SetRequestDownloadCallRecordStatus = True
            'Vyvolame event
            NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.NETPHONE_DownloadCallRecord)

        Catch
            SetRequestDownloadCallRecordStatus = False
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Pokud je agent <b>Neaktivovany</b> tak se prihlasuje/odhlasuje k systému. 
    ''' Pokud je agent <b>Aktivovany</b> tak se odhlasuje/prihlasuje do skupiny.
    ''' </summary>
    ''' <param name="IDLine"></param>
    ''' <param name="AgentStatus"></param>
    ''' <remarks></remarks>
    Public Shared Sub PBXExtensionAgentStatusChange(ByVal IDLine As Integer, ByVal AgentStatus As AgentStatus)
        ' Uses the same Request column as RequestDialNumber, so this replaces a dial request still
        ' pending on the line. The event is raised only after the UPDATE succeeds.
        Dim cmd As New SqlCommand
        Try
            'Agent
            cmd.CommandText = "UPDATE NETCOM_PhoneLines SET Request=" & IIf(AgentStatus = AgentStatus.Login, Enums.PBXRequest.AgentLogIn, Enums.PBXRequest.AgentLogOut) & " WHERE ID=" & IDLine
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()

            'Vyvolame event
            NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.PBXExtensionRequest)
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the current group, line and waiting-call counts, compares them with the newest log
    ''' row, and writes a log entry only when at least one of them differs. Errors are shown but not
    ''' rethrown.
    ''' </summary>
    Public Shared Sub AddPhoneLog_UserStateChange()
        Dim cmd As New SqlCommand
        Try
            Dim intPocetVeSkupine As Integer = 0
            Dim intPocetNaLince As Integer = 0
            Dim intPocetCekajiciVlajnHovoru As Integer = 0
            Dim Dr As SqlDataReader
            Try
                'Nadefinujeme si hodnoty
                Dim intPocetVeSkupineNew As Integer = GetUserCountLogedInGroup()
                Dim intPocetNaLinceNew As Integer = GetUserCountLogedInLine()
                Dim intPocetCekajiciVlajnHovoruNew As Integer = GetWaitingCallsCount()

                'Najdeme si nejnovejsi zaznam
                cmd.Connection = NETCore.Database.Connection
                ' The newest entry is the one with the highest ID. With an empty log, the three
                ' previous values stay 0.
                cmd.CommandText = "SELECT TOP 1 * from    NETCOM_PrihlaseniUzivatele_Log with (nolock)  ORDER BY       ID DESC "
                Dr = cmd.ExecuteReader
                If Dr.Read Then
                    intPocetVeSkupine = Val(Dr("PocetVeSkupine") & "")         'Ziskame pocet uzivatelu ve skupine a dalsi viz. dale
                    intPocetNaLince = Val(Dr("PocetNaLince") & "")
                    intPocetCekajiciVlajnHovoru = Val(Dr("PocetCekajicichHovoru") & "")
                End If
                ' The reader is closed before cmd is reused, because an open SqlDataReader blocks
                ' other commands on its connection unless multiple active result sets are enabled.
                NETCore.Database.Close(Dr, cmd)

                '**** Vlozime zaznam pokud se neco zmenilo
                If intPocetVeSkupine <> intPocetVeSkupineNew Or intPocetNaLince <> intPocetNaLinceNew Or intPocetCekajiciVlajnHovoru <> intPocetCekajiciVlajnHovoruNew Then
                    ' Example: the last row holds 3, 2, 0 and the new counts are 3, 3, 0, so
                    ' PocetNaLince differs and an entry is written. With an empty log and all
                    ' counts 0, nothing is written. The UPDATE fills the row whose ID NewID
                    ' returns, and it changes nothing if no row has that ID.
                    Dim IDNewZaznam As Integer = NETCore.Database.NewID("NETCOM_PrihlaseniUzivatele_Log")

                    'Aktualizujeme
                    cmd.Connection = NETCore.Database.Connection
                    cmd.CommandText = "UPDATE         NETCOM_PrihlaseniUzivatele_Log SET                Datum=GetDate(),                        PocetVeSkupine=" & intPocetVeSkupineNew & ",                        PocetNaLince=" & intPocetNaLinceNew & ",                        PocetCekajicichHovoru=" & intPocetCekajiciVlajnHovoruNew & " WHERE          ID=" & IDNewZaznam
                    cmd.ExecuteNonQuery()

                End If

            Catch ex As Exception
                If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

End Class

#Region "PBX Support"

''' <summary>
''' Plain holders for the extensions and ring groups to display, each with a sort order. They do no
''' database access.
''' </summary>
Public Class PBX

    ''' <summary>
    ''' Wraps a Visual Basic Collection keyed by "K_" plus the extension number. Contains and
    ''' ItemByKey take the bare number and add the prefix themselves.
    ''' </summary>
    Public Class VisibleExtensionItems


        Private iCol As Collection

        Public Sub New()
            iCol = New Collection()
        End Sub
        Public Sub Add(ByVal item As VisibleExtensionItem)
            ' Duplicates are ignored and the first item wins. Example: adding "101" with order 5
            ' and then "101" with order 9 leaves Count at 1 with order 5.
            If Not iCol.Contains("K_" & item.ExtensionNumber) Then iCol.Add(item, "K_" & item.ExtensionNumber)
        End Sub
        Public Sub Clear()
            iCol.Clear()
        End Sub
        Public Function Contains(ByVal key As String) As Boolean
            Return iCol.Contains("K_" & key)
        End Function
        Public Function Item(ByVal index As Integer) As VisibleExtensionItem
            ' Collection positions are 1-based and follow insertion order, so valid indexes run
            ' from 1 to Count.
            Return iCol(index)
        End Function


        ''' <summary>
        ''' Vraci kolekci odpovidajici zadaneho klice
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ItemByKey(ByVal Key As String) As VisibleExtensionItem
            ' The Collection throws when the key is absent, so call Contains first when the number
            ' may be missing.
            Return iCol("K_" & Key)
        End Function


        Public ReadOnly Property Count() As Integer
            Get
                Return iCol.Count
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Values are fixed by the constructor and can only be read afterwards.
    ''' </summary>
    Public Class VisibleExtensionItem

        Private iExtensionNumber As String
        Private iExtensionSortOrder As Integer

        Public ReadOnly Property ExtensionNumber() As String
            Get
                ' A null number reads as "" and surrounding spaces are trimmed, so the key becomes
                ' "K_101" for " 101". Contains does not trim its argument, so Contains(" 101")
                ' finds nothing.
                Return Trim(iExtensionNumber & "")
            End Get
        End Property
        Public ReadOnly Property ExtensionSortOrder() As Integer
            Get
                Return Val(iExtensionSortOrder & "")
            End Get
        End Property
        Public Sub New(ByVal _ExtensionNumber As String, ByVal _ExtensionSortOrder As Integer)
            iExtensionNumber = _ExtensionNumber
            iExtensionSortOrder = _ExtensionSortOrder
        End Sub


    End Class
    ''' <summary>
    ''' Same design as VisibleExtensionItems, keyed by "K_" plus the ring group number. Add keeps
    ''' the first item for a repeated number, and Item is 1-based.
    ''' </summary>
    Public Class VisibleRingGroupItems


        Private iCol As Collection

        Public Sub New()
            iCol = New Collection()
        End Sub
        Public Sub Add(ByVal item As VisibleRingGroupItem)
            If Not iCol.Contains("K_" & item.RingGroupNumber) Then iCol.Add(item, "K_" & item.RingGroupNumber)
        End Sub
        Public Sub Clear()
            iCol.Clear()
        End Sub
        Public Function Contains(ByVal key As String) As Boolean
            Return iCol.Contains("K_" & key)
        End Function
        Public Function Item(ByVal index As Integer) As VisibleRingGroupItem
            Return iCol(index)
        End Function


        ''' <summary>
        ''' Vraci kolekci odpovidajici zadaneho klice
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ItemByKey(ByVal Key As String) As VisibleRingGroupItem
            ' Throws when no ring group has this number. Contains checks for the key without
            ' throwing.
            Return iCol("K_" & Key)
        End Function


        Public ReadOnly Property Count() As Integer
            Get
                Return iCol.Count
            End Get
        End Property

    End Class
    Public Class VisibleRingGroupItem

        Private iRingGroupNumber As String
        Private iRingGroupSortOrder As Integer

        Public ReadOnly Property RingGroupNumber() As String
            Get
                ' Trimmed, with null read as "", so the stored key never carries surrounding
                ' spaces while Contains arguments are used as given.
                Return Trim(iRingGroupNumber & "")
            End Get
        End Property
        Public ReadOnly Property RingGroupSortOrder() As Integer
            Get
                Return Val(iRingGroupSortOrder & "")
            End Get
        End Property
        Public Sub New(ByVal _RingGroupNumber As String, ByVal _RingGroupSortOrder As Integer)
            iRingGroupNumber = _RingGroupNumber
            iRingGroupSortOrder = _RingGroupSortOrder
        End Sub


    End Class

End Class

#End Region

End Namespace
