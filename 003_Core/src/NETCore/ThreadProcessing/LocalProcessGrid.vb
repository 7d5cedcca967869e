' Runs a SELECT on a BackgroundWorker thread to fill a DataSet supplied by the caller, and reports
' the run through ILocalProcess events. Start launches the worker. When RegisterInProcessList was
' set, Start also inserts a row into _Sysevents_Processes and starts a thread that keeps the row
' alive while IsWorking is True. BGWorker_DoWork fills table "Tbl" and retries failed loads.
' Cancel aborts the running SqlCommand through the shared BGWorkerCommand field.
' BGWorker_RunWorkerCompleted raises the success, cancel or error outcome, clears IsWorking to end
' the heartbeat loop, and removes the registration.
Imports System.ComponentModel
Imports System.Threading

Namespace NETCore.ThreadProcessing
Public Class LocalProcessGrid : Implements IDisposable
    Implements ILocalProcess


#Region " Privatni promenne "
    Private WithEvents BGWorker As New BackgroundWorker
    Private WithEvents BGWorkerCommand As SqlClient.SqlCommand
    ''' <summary>
    ''' Cancel sets this flag and the worker thread reads it. DoWork uses it to tell a cancel from a
    ''' broken load, and RunWorkerCompleted uses it to choose CancelationFinished over
    ''' DataSetLoaded.
    ''' </summary>
    Private BGWorkerCancelPending As Boolean = False
    ''' <summary>
    ''' Holds the reference to the DataSet given to the constructor, so the caller sees the loaded
    ''' table in its own object. DoWork clears and refills it on each run.
    ''' </summary>
    Private iDS As System.Data.DataSet = Nothing
    Private iQry As String = ""
    Private iQryTiemout As Integer = 0
    Private iAllowCancel As Boolean = False
    ''' <summary>
    ''' Start sets this True and only RunWorkerCompleted sets it False. The heartbeat thread polls
    ''' it to know when to stop.
    ''' </summary>
    Private iIsWorking As Boolean = False
    Private iExpLevel As Enums.ProcessExpensiveLevels = Enums.ProcessExpensiveLevels._NA
    Private iProcessGUID As String = ""
    Private iRegisteredProcess As Boolean = False
    Private iName As String = "Async process"
    Private iDescription As String = "Asynchronous process working"
#End Region


#Region " Konstruktor pro tridu "
    ''' <summary>
    ''' Only stores settings; nothing runs until Start. The GUID is made here once, so repeated
    ''' Starts of one instance register under the same key.
    ''' </summary>
    Sub New(ByRef DS As DataSet, ByVal Qry As String, ByVal QryTiemout As Integer, ByVal AllowCancel As Boolean, ByVal RegisterInProcessList As Boolean, ByVal ExpLevel As Enums.ProcessExpensiveLevels, ByVal Name As String)
        iDS = DS
        iQry = Qry
        iQryTiemout = QryTiemout
        iAllowCancel = AllowCancel
        iExpLevel = ExpLevel
        iProcessGUID = System.Guid.NewGuid.ToString.ToUpper
        iRegisteredProcess = RegisterInProcessList
        iName = Name
    End Sub
#End Region

    ''' <summary>
    ''' If a run is still in progress, the begin events still fire and IsWorking is set, but no
    ''' second run or registration happens. WorkerReportsProgress must be True before
    ''' DoWorkReportProgress is used, because BackgroundWorker.ReportProgress throws
    ''' InvalidOperationException otherwise.
    ''' </summary>
    Public Sub Start() Implements ILocalProcess.Start
        RaiseEvent AsyncOperationBegin()
        RaiseEvent ProcessStateChanged(Me)
        iIsWorking = True
        'viz: http://msdn.microsoft.com/en-us/library/system.componentmodel.backgroundworker(v=vs.71).aspx 
        If BGWorker.IsBusy = False Then
            BGWorkerCancelPending = False
            BGWorker.WorkerReportsProgress = True
            BGWorker.WorkerSupportsCancellation = True
            BGWorker.RunWorkerAsync(iQry)
            ' Runs only when a new run started.
            RegisterProces(RegisteredProcess)
        End If
    End Sub
#Region " Dodatecne napr. tabulkove argumenty sem "
    ''' <summary>
    ''' Argument reaches the worker as e.Argument, but BGWorker_DoWork reads its query from Qry, so
    ''' the loaded data does not depend on Argument.
    ''' </summary>
    Public Sub Start(ByVal Argument As Object) Implements ILocalProcess.Start
        RaiseEvent AsyncOperationBegin()
        RaiseEvent ProcessStateChanged(Me)
        iIsWorking = True
        'viz: http://msdn.microsoft.com/en-us/library/system.componentmodel.backgroundworker(v=vs.71).aspx 
        If BGWorker.IsBusy = False Then
            BGWorkerCancelPending = False
            BGWorker.WorkerReportsProgress = True
            BGWorker.WorkerSupportsCancellation = True
            BGWorker.RunWorkerAsync(Argument)
            RegisterProces(RegisteredProcess)
        End If
    End Sub
#End Region

#Region " Pracovni udalosti "
    Public Event DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Implements ILocalProcess.DoWork
    ''' <summary>
    ''' Forwards to the worker. BGWorker_ProgressChanged then re-raises ReportProgress and
    ''' ProcessStateChanged on the caller's side.
    ''' </summary>
    Public Sub DoWorkReportProgress(ByVal Percent As Integer) Implements ILocalProcess.DoWorkReportProgress
        BGWorker.ReportProgress(Percent)
    End Sub
    Public Sub DoWorkReportProgress(ByVal Percent As Integer, ByVal UserState As Object) Implements ILocalProcess.DoWorkReportProgress
        BGWorker.ReportProgress(Percent, UserState)
    End Sub
    Private Sub BGWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BGWorker.DoWork

#Region " Pricnenne pro moznost retry (3XdokolaAzmrd)! "
        ' Counts attempts. A failure at count 1, 2 or 3 increments the count and retries after 300
        ' ms, while a failure at count 4 is rethrown, so a load is tried four times in all.
        Dim RetryCount As Integer = 1
Retry:
#End Region

        ' A new connection and adapter are made on each attempt. The Finally below closes and
        ' disposes them, and reports 100 percent, before GoTo Retry comes back here.
        Dim Con As SqlClient.SqlConnection = Database.Connection
        Dim Da As New SqlClient.SqlDataAdapter(Qry, Con)
        ' Publishes the running command so Cancel, on the calling thread, can call
        ' SqlCommand.Cancel on it and make Fill throw.
        BGWorkerCommand = Da.SelectCommand
        Try
            ' Removing the old tables first leaves only this run's "Tbl" in the DataSet.
            If iDS.Tables.Count > 0 Then iDS.Tables.Clear()
#Region " vlastni komanda a plneni dat "
            Da.Fill(iDS, "Tbl")
            Database.Close(Da)
            e.Result = iDS
#End Region

        Catch ex As Exception
            'v vyjimce nastane bud cancel nebo prerusena kom.linka
            If BGWorkerCancelPending = True Then
                ' A cancel makes Fill throw; the flag keeps that failure from being retried, and
                ' the result is Nothing.
                If Not Da Is Nothing Then Da.Dispose()
                e.Result = Nothing
            Else
#Region " Pricnenne pro moznost retry (3XdokolaAzmrd)! "
                If RetryCount <= 3 Then
                    RetryCount += 1
                    System.Threading.Thread.Sleep(300)
                    GoTo Retry
                Else
                    ' The rethrown exception reaches RunWorkerCompleted as e.Error.
                    Throw (ex)
                End If
#End Region
            End If
        Finally
            If Not Da Is Nothing Then Da.Dispose()
            If Not Con Is Nothing Then
                Con.Close()
                Con.Dispose()
            End If
            If Not BGWorkerCommand Is Nothing Then
                If Not BGWorkerCommand.Connection Is Nothing Then
                    BGWorkerCommand.Connection.Close()
                    BGWorkerCommand.Dispose()
                    BGWorkerCommand = Nothing
                End If
            End If
            ' Marks 100 percent whether the load succeeded, was cancelled or failed.
            BGWorker.ReportProgress(100)
        End Try

    End Sub
    ''' <summary>
    ''' DoWork never sets e.Cancel, so e.Cancelled stays False here and BGWorkerCancelPending
    ''' decides the cancel outcome instead. When e.Error is set, the rethrow skips both outcome
    ''' branches, so only the report in Catch and the events in Finally follow.
    ''' </summary>
    Private Sub BGWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWorker.RunWorkerCompleted
        Try
            'e není Cancelled 

            If e.Cancelled = False Then
                ' A load that failed on every attempt is reported in the Catch below, not taken
                ' as a cancel.
                If Not e.Error Is Nothing Then Throw e.Error
                ' A DataSet of Nothing would already have failed in DoWork, so in practice the
                ' flag decides: a pending cancel gives CancelationFinished, and otherwise
                ' DataSetLoaded is raised.
                If iDS Is Nothing = False AndAlso BGWorkerCancelPending = False Then
                    'all ok + resulet is DataSet
                    RaiseEvent DataSetLoaded()
                    RaiseEvent AsyncOperationEnd()
                    RaiseEvent ProcessStateChanged(Me)
                Else
                    RaiseEvent CancelationFinished()
                    RaiseEvent AsyncOperationEnd()
                    RaiseEvent ProcessStateChanged(Me)
                    iIsWorking = False
                End If
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Clearing IsWorking here ends the ReinitRegistration loop within about a second.
            ' UnregisterProcess then removes the local entry and the database entry.
            iIsWorking = False
            UnregisterProcess(iRegisteredProcess)
            RaiseEvent OperationFinished()
            RaiseEvent ProcessStateChanged(Me)
        End Try
    End Sub
    Private Sub BGWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWorker.ProgressChanged
        RaiseEvent ReportProgress(e)
        RaiseEvent ProcessStateChanged(Me)
    End Sub

    Public Event DataSetLoaded()
    Public Event CancelationPendig() Implements ILocalProcess.CancelationPendig
    Public Event CancelationFinished() Implements ILocalProcess.CancelationFinished
    Public Event ReportProgress(ByVal e As ProgressChangedEventArgs) Implements ILocalProcess.ReportProgress
    Public Event AsyncOperationBegin() Implements ILocalProcess.AsyncOperationBegin
    Public Event AsyncOperationEnd() Implements ILocalProcess.AsyncOperationEnd
    Public Event OperationFinished() Implements ILocalProcess.OperationFinished
    Public Event ProcessStateChanged(ByVal p As ILocalProcess) Implements ILocalProcess.ProcessStateChanged
#End Region


    ''' <summary>
    ''' The flag is set before the command is cancelled, so when Fill throws, DoWork's Catch already
    ''' sees a cancel and does not retry. When cancelling is not allowed, an exception goes to the
    ''' caller instead.
    ''' </summary>
    Public Sub Cancel() Implements ILocalProcess.Cancel
        If iAllowCancel = True Then
            RaiseEvent CancelationPendig()
            RaiseEvent ProcessStateChanged(Me)
            BGWorkerCancelPending = True
            BGWorker.CancelAsync()
            ' DoWork's Finally may clear the field at any time, so it is read once.
            Dim Cmd As SqlClient.SqlCommand = BGWorkerCommand
            If Cmd Is Nothing = False Then Cmd.Cancel()
        Else
            Throw New Exception("Možnost přerušení není aktivní.")
        End If
    End Sub

    Public ReadOnly Property CancelPending() As Boolean Implements ILocalProcess.CancelPending
        Get
            Return BGWorkerCancelPending
        End Get
    End Property
    Public ReadOnly Property Qry() As String
        Get
            Return iQry
        End Get
    End Property
    Public Overloads Property AllowCancel() As Boolean Implements ILocalProcess.AllowCancel
        Get
            Return iAllowCancel
        End Get
        Set(ByVal Value As Boolean)
            iAllowCancel = Value
        End Set
    End Property
    Public ReadOnly Property IsWorking() As Boolean Implements ILocalProcess.IsWorking
        Get
            Return iIsWorking
        End Get
    End Property
    Public ReadOnly Property RegisteredProcess() As Boolean
        Get
            Return iRegisteredProcess
        End Get
    End Property
    Public ReadOnly Property ExpensiveLevel() As Enums.ProcessExpensiveLevels Implements ILocalProcess.ExpensiveLevel
        Get
            Return iExpLevel
        End Get
    End Property
    Public ReadOnly Property ProcessGUID() As String
        Get
            Return iProcessGUID
        End Get
    End Property
    Public Overloads Property Name() As String Implements ILocalProcess.Name
        Get
            Return iName
        End Get
        Set(ByVal Value As String)
            iName = Value
        End Set
    End Property
    Public Overloads Property Description() As String Implements ILocalProcess.Description
        Get
            Return iDescription
        End Get
        Set(ByVal Value As String)
            iDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' Errors are swallowed, so a failed INSERT only skips the heartbeat thread and the
    ''' notification while the load itself continues. DateValid starts 30 seconds after GetDate().
    ''' </summary>
    Private Sub RegisterProces(ByVal RemoteRegister As Boolean)
        Try
            If RemoteRegister = True Then
                Dim CMD As SqlClient.SqlCommand
                CMD = New SqlClient.SqlCommand("INSERT INTO    _Sysevents_Processes                " _
                                               & "(               GUID " _
                                               & ",                ExpensiveLevel " _
                                               & ",                Date " _
                                               & ",                DateValid " _
                                               & ",                ProcessName	 " _
                                               & ",                ProcessDescription	 " _
                                               & ",                UserID	 " _
                                               & ",                StationName	 " _
                                               & ",                CancelPending	 " _
                                               & ",                CancelPendingByUserID " _
                                               & "                ) " _
                                               & "SELECT          @GUID, " _
                                               & "                @ExpensiveLevel, " _
                                               & "                GetDate(), " _
                                               & "                DATEADD(second,30,GetDate()), " _
                                               & "                @ProcessName, " _
                                               & "                @ProcessDescription, " _
                                               & "                @UserID, " _
                                               & "                @StationName, " _
                                               & "                0, " _
                                               & "                -1 " _
                                               , Database.Connection)
                CMD.Parameters.AddWithValue("@GUID", iProcessGUID)
                CMD.Parameters.AddWithValue("@ExpensiveLevel", CInt(iExpLevel))
                CMD.Parameters.AddWithValue("@ProcessName", If(iName, ""))
                CMD.Parameters.AddWithValue("@ProcessDescription", If(iDescription, ""))
                CMD.Parameters.AddWithValue("@UserID", CurrentConnection.mdCurrent.User.ID)
                CMD.Parameters.AddWithValue("@StationName", If(CurrentConnection.mdCurrent.Computer.ComputerNameSystem, ""))
                Try
                    CMD.ExecuteNonQuery()
                Finally
                    Database.Close(CMD)
                End Try


                ' The heartbeat needs its own thread because it loops until RunWorkerCompleted
                ' clears IsWorking.
                THRRegistration = New Thread(New ThreadStart(AddressOf ReinitRegistration))
                THRRegistration.Start()

                EventsWatcher.UI.AddEvent(EventsWatcher.Enums.Events.RemoteProcessStateChanged)
            End If
        Catch
            'tady neblokujem pracovni tok programu
        End Try
    End Sub
    ''' <summary>
    ''' Each second, pushes DateValid to 30 seconds ahead: a refresh at second 5 sets second 35. A
    ''' row that stops being refreshed therefore expires within about 30 seconds. Any database error
    ''' ends the loop without notice.
    ''' </summary>
    Private Sub ReinitRegistration()
        Try
            While Me.IsWorking
                Dim CMD As SqlClient.SqlCommand
                CMD = New SqlClient.SqlCommand("UPDATE _Sysevents_Processes " _
                                               & "SET DateValid=DATEADD(second,30,GetDate()) " _
                                               & "WHERE GUID=@GUID " _
                                               & "              ", Database.Connection)
                CMD.Parameters.AddWithValue("@GUID", iProcessGUID)
                Try
                    CMD.ExecuteNonQuery()
                Finally
                    Database.Close(CMD)
                End Try
                System.Threading.Thread.Sleep(1000)
            End While
        Catch
            'tady neblokujem pracovni tok programu
        End Try
    End Sub
    ''' <summary>
    ''' The local manager entry is removed whatever RemoteRegister is. If that call throws, the
    ''' shared Catch also skips the DELETE.
    ''' </summary>
    Private Sub UnregisterProcess(ByVal RemoteRegister As Boolean)
        Try
            ProcessManagerHolder.ActiveProcessManager.RemoveLocalProcess(ProcessGUID)
            If RemoteRegister = True Then
                Dim CMD As SqlClient.SqlCommand
                CMD = New SqlClient.SqlCommand("DELETE _Sysevents_Processes " _
                                               & "WHERE GUID=@GUID " _
                                               & "              ", Database.Connection)
                CMD.Parameters.AddWithValue("@GUID", iProcessGUID)
                Try
                    CMD.ExecuteNonQuery()
                Finally
                    Database.Close(CMD)
                End Try

                EventsWatcher.UI.AddEvent(EventsWatcher.Enums.Events.RemoteProcessStateChanged)
            End If
        Catch
            'tady neblokujem pracovni tok programu
        End Try
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Only drops the reference to the heartbeat thread. The thread itself keeps looping until
    ''' IsWorking turns False.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                THRRegistration = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


    ''' <summary>
    ''' RegisterProces sets this on each registered run.
    ''' </summary>
    Private THRRegistration As Thread
#End Region

End Class
End Namespace
