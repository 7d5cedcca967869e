' Keeps two process lists: processes started on this station, keyed by GUID, and processes from
' other stations, reloaded from the _Sysevents_Processes table. Adding or removing a local process
' raises a list-change event and then a specific add or remove event, but only when the list
' really changes. A global RemoteProcessStateChanged event makes the manager rebuild the remote
' list, leaving out any GUID already held locally. RemoteProcess.TryCancel flags a row for
' cancellation and posts that same event, so every listening manager reloads its remote list.
Imports System.Data.SqlClient

Namespace NETCore.ThreadProcessing
    Public Class ProcessManager

        ''' <summary>
        ''' Keyed by ProcessGUID so Contains and Remove work on the GUID; VB Collection keys match
        ''' case-insensitively.
        ''' </summary>
        Private iListLocal As New Collection
        ''' <summary>
        ''' Filled without keys, so entries can only be reached by 1-based position.
        ''' </summary>
        Private iListRemote As New Collection

        ''' <summary>
        ''' OnLocalProcessListChange
        ''' </summary>
        Public Event OnLocalProcessListChange()

        ''' <summary>
        ''' OnLocalProcessAdd
        ''' </summary>
        Public Event OnLocalProcessAdd(ByVal p As LocalProcess)

        ''' <summary>
        ''' ON Local ProcessRemove
        ''' </summary>
        Public Event OnLocalProcessRemove(ByVal ProcessGUID As String)

        ''' <summary>
        ''' OnRemoteProcessStateChange
        ''' </summary>
        Public Event OnRemoteProcessStateChange()


        Private WithEvents SystemEvents As New EventsPrivate.Service.FormPrivateEventsHandler

        Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs)
            SystemEvents.Dispose()
        End Sub

        ''' <summary>
        ''' ReceiveType is ignored, so the event causes a refresh whichever way it arrives.
        ''' </summary>
        Private Sub GlobalEvents_eEventHandled(ByVal IDEvent As EventsWatcher.Enums.Events, ByVal ReceiveType As EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled
            If IDEvent = EventsWatcher.Enums.Events.RemoteProcessStateChanged Then
                RefreshRemoteProcesses()
            End If
        End Sub


        ''' <summary>
        ''' Returns count of local processes 
        ''' </summary>
        Public ReadOnly Property CountLocal() As Integer
            Get
                Return iListLocal.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns Count of processes from variuos stations
        ''' </summary>
        Public ReadOnly Property CountRemote() As Integer
            Get
                Return iListRemote.Count
            End Get
        End Property




        ''' <summary>
        ''' Add Local Process
        ''' </summary>
        Public Sub AddLocalProcess(ByVal p As LocalProcess)
            ' A duplicate GUID is ignored silently and raises no events.
            If iListLocal.Contains(p.ProcessGUID) = False Then
                iListLocal.Add(p, p.ProcessGUID)

                ' OnLocalProcessListChange fires after the item is stored, so handlers already see
                ' the new CountLocal.
                RaiseEvent OnLocalProcessListChange()
                RaiseEvent OnLocalProcessAdd(p)
            End If
        End Sub

        ''' <summary>
        ''' Removes Local Process
        ''' </summary>
        Public Sub RemoveLocalProcess(ByVal ProcessGUID As String)
            ' An unknown GUID is a no-op with no events.
            If iListLocal.Contains(ProcessGUID) Then
                iListLocal.Remove(ProcessGUID)

                RaiseEvent OnLocalProcessListChange()
                RaiseEvent OnLocalProcessRemove(ProcessGUID)
            End If
        End Sub

        ''' <summary>
        ''' Returns local process
        ''' </summary>
        Default ReadOnly Property LocalProcess(ByVal Index As Integer) As LocalProcess
            Get
                ' Collection indexes are 1-based: valid values run from 1 to CountLocal, and 0
                ' throws.
                Return CType(iListLocal(Index), LocalProcess)
            End Get
        End Property


        ReadOnly Property RemoteProcess(ByVal Index As Integer) As RemoteProcess
            Get
                ' Positions are only stable until the next refresh, because the list is rebuilt
                ' from scratch each time.
                Return CType(iListRemote(Index), RemoteProcess)
            End Get
        End Property


        ''' <summary>
        ''' Refresh all remote Processes via nertwokr to Central Database 
        ''' </summary>
        Public Sub RefreshRemoteProcesses()
            ' Any failure, including a bad row, ends in the empty Catch below. The caller gets no
            ' signal, and OnRemoteProcessStateChange is not raised.
            Try

                ' Cleared before querying, so a failed query leaves an empty list rather than
                ' stale entries.
                Me.iListRemote.Clear()

                ' ISNULL turns a missing user join into an empty string, so the CStr calls on
                ' UserName and CancelUserName don't meet DBNull. The NOLOCK hints let the read see
                ' rows that are not yet committed.
                Dim cmdProcessRefreshList As SqlCommand = New SqlCommand("SELECT _Sysevents_Processes.*, " & _
                                                                        "       isnull(UserRun.Uzivatel,'') as UserName , " & _
                                                                        "       isnull(UserCancel.Uzivatel,'') as CancelUserName  " & _
                                                                        "FROM   _Sysevents_Processes with (nolock) " & _
                                                                        "       LEFT JOIN " & _
                                                                        "       v_UZIVATELE_Jmeno as UserRun with (nolock) ON UserRun.ID=_Sysevents_Processes.UserID " & _
                                                                        "       LEFT JOIN " & _
                                                                        "       v_UZIVATELE_Jmeno as UserCancel with (nolock) ON UserCancel.ID=_Sysevents_Processes.CancelPendingByUserID " & _
                      "       ", Database.Connection)

                Dim rd As SqlDataReader = Nothing
                Dim R As RemoteProcess

                Try
                rd = cmdProcessRefreshList.ExecuteReader

                While rd.Read

                    ' ExpensiveLevel & "" turns DBNull into "", and Val("") gives 0; "2" gives 2.
                    ' CancelPending is False only for 0, so a value of 1 gives True. A DBNull in
                    ' GUID, Date or UserID makes the cast throw. The rows added before that point
                    ' stay in the list.
                    R = New RemoteProcess( _
                                    CStr(rd("GUID")), _
                                    CType(Val(rd("ExpensiveLevel") & ""), Enums.ProcessExpensiveLevels), _
                                    CDate(rd("Date")), _
                                    CStr(rd("ProcessName")), _
                                    CStr(rd("ProcessDescription")), _
                                    CInt(rd("UserID")), _
                                    CStr(rd("UserName")), _
                                    CStr(rd("StationName")), _
                                    CBool(IIf(rd("CancelPending") = 0, False, True)), _
                                    CStr(rd("CancelUserName")) _
                                )

                    ' This station's own processes are already in iListLocal, so they are left out
                    ' to avoid listing them twice.
                    If iListLocal.Contains(CStr(rd("GUID"))) = False Then
                        iListRemote.Add(R)
                    End If

                End While

                Finally
                    ' Runs whether reading succeeds or throws, before the outer Catch swallows any
                    ' error.
                    Database.Close(rd, cmdProcessRefreshList)
                End Try

                ' Reached only when every row has been read without error.
                RaiseEvent OnRemoteProcessStateChange()

            Catch

            End Try

        End Sub

    End Class

    ''' <summary>
    ''' Processes from other Stations 
    ''' </summary>
    Public Class RemoteProcess

        Private iProcessGUID As String = ""
        Private iExpLevel As Enums.ProcessExpensiveLevels = Enums.ProcessExpensiveLevels._NA
        Private iStartDate As Date = Nothing
        Private iName As String = "Async process"
        Private iDescription As String = "Asynchronous process working"
        Private iUserID As Integer = -1
        Private iUserName As String = ""
        Private iStationName As String = ""
        ''' <summary>
        ''' The constructor never assigns this field, so AllowCancel stays False.
        ''' </summary>
        Private iAllowCancel As Boolean = False
        Private iCancelPending As Boolean = False
        Private iCancelPendingByUser As String = ""


        ''' <summary>
        ''' Every field except iAllowCancel is overwritten with the given values, so the defaults
        ''' above apply to none of them.
        ''' </summary>
        Public Sub New(ByVal GUID As String, ByVal ExpLevel As Enums.ProcessExpensiveLevels, ByVal StartDate As Date, ByVal Name As String, ByVal Desc As String, ByVal UserID As Integer, ByVal UserName As String, ByVal Station As String, ByVal CancelPending As Boolean, ByVal CancelPendingByUser As String)

            iProcessGUID = GUID
            iExpLevel = ExpLevel
            iStartDate = StartDate
            iName = Name
            iDescription = Desc
            iUserID = UserID
            iUserName = UserName
            iStationName = Station
            iCancelPending = CancelPending
            iCancelPendingByUser = CancelPendingByUser
        End Sub

        ''' <summary>
        ''' Only sets CancelPending in the database for the current user. This object's own
        ''' CancelPending stays as it was until a refresh builds a new object.
        ''' </summary>
        Public Sub TryCancel()

            Dim sqlCom As New SqlCommand("UPDATE _Sysevents_Processes SET CancelPending=1, CancelPendingByUserID=@UserID WHERE GUID=@GUID", Database.Connection)
            sqlCom.Parameters.AddWithValue("@UserID", CurrentConnection.mdCurrent.User.ID)
            sqlCom.Parameters.AddWithValue("@GUID", iProcessGUID)
            sqlCom.ExecuteNonQuery()
            Database.Close(sqlCom)

            ' Posts the event that ProcessManager handles by reloading its remote list.
            EventsWatcher.UI.AddEvent(EventsWatcher.Enums.Events.RemoteProcessStateChanged)
        End Sub

        Public ReadOnly Property ProcessGUID() As String
            Get
                Return iProcessGUID
            End Get
        End Property

        Public ReadOnly Property ExpLevel() As Enums.ProcessExpensiveLevels
            Get
                Return iExpLevel
            End Get
        End Property

        Public ReadOnly Property StartDate() As Date
            Get
                Return iStartDate
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return iName
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return iDescription
            End Get
        End Property

        Public ReadOnly Property UserID() As Integer
            Get
                Return iUserID
            End Get
        End Property

        Public ReadOnly Property UserName() As String
            Get
                Return iUserName
            End Get
        End Property

        Public ReadOnly Property StationName() As String
            Get
                Return iStationName
            End Get
        End Property

        Public ReadOnly Property AllowCancel() As Boolean
            Get
                Return iAllowCancel
            End Get
        End Property

        Public ReadOnly Property CancelPending() As Boolean
            Get
                Return iCancelPending
            End Get
        End Property

        Public ReadOnly Property CancelPendingByUser As String
            Get
                Return iCancelPendingByUser
            End Get
        End Property


    End Class


End Namespace
