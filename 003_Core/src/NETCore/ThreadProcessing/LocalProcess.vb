' Runs one SQL query or a caller-supplied job on a BackgroundWorker and reports the outcome
' through events. Start raises the begin events, launches the worker and registers the process
' with the local process manager. It can also register the process as a row in
' _Sysevents_Processes, which a heartbeat thread keeps refreshed while IsWorking is true. In
' DataTable and DataSet modes the worker runs the query in a snapshot transaction and loads the
' rows into a table; in JustDoWork mode it forwards to the DoWork event. The completion handler
' turns the result into the matching event, then clears IsWorking, unregisters the process and
' raises OperationFinished.
Option Strict Off
Imports Core.NETCore.ThreadProcessing
Imports Core.CurrentConnection
Imports System.Reflection
Imports Core.NETCore.ThreadProcessing.Enums
Imports System.Threading
Imports Core.NETCore.NameConstants
Namespace NETCore.ThreadProcessing
Public Class LocalProcess : Implements IDisposable, ILocalProcess
    ''' <summary>
    ''' Selects how BGWorker_DoWork produces its result and which completion event fires; any value
    ''' outside these three makes the worker do nothing.
    ''' </summary>
    Public Enum ResultTypes As Integer
        DataTable = 1
        DataSet = 2
        JustDoWork = 9
    End Enum

    ''' <summary>
    ''' DoWork runs on a pool thread, while ProgressChanged and RunWorkerCompleted come back through
    ''' the synchronization context captured when RunWorkerAsync was called.
    ''' </summary>
    Private WithEvents BGWorker As New System.ComponentModel.BackgroundWorker

    'systemove nastavene canceled
    Private BGWorkerCancelPending As Boolean = False

    'inicializaceni parametrt
    Private iResultType As ResultTypes = ResultTypes.DataTable
    ''' <summary>
    ''' Query text used by the parameterless Start; Start(Argument) sends its own argument to the
    ''' worker instead.
    ''' </summary>
    Private iQry As String = ""
    ''' <summary>
    ''' Passed to SqlCommand.CommandTimeout in seconds; in SqlClient, zero means the command waits
    ''' without limit.
    ''' </summary>
    Private iQryTiemout As Integer = 0
    Private iAllowCancel As Boolean = False
    ''' <summary>
    ''' Set by either Start, even when the worker is already busy, and cleared by the completion
    ''' handler; the heartbeat loop runs only while it is true.
    ''' </summary>
    Private iIsWorking As Boolean = False
    Private iExpLevel As ProcessExpensiveLevels = ProcessExpensiveLevels._NA
    ''' <summary>
    ''' Upper-case GUID text set once per instance; it keys both the local registration and the
    ''' database row.
    ''' </summary>
    Private iProcessGUID As String = ""
    Private iRegisteredProcess As Boolean = False
    Private iName As String = "Async process"
    Private iDescription As String = "Asynchronous process working"


    ''' <summary>
    ''' Only stores settings: Description keeps its default and nothing runs until Start.
    ''' </summary>
    Public Sub New(ByVal Qry As String, ByVal QryTiemout As Integer, ByVal Type As ResultTypes, ByVal AllowCancel As Boolean, ByVal RegisterInProcessList As Boolean, ByVal ExpLevel As ProcessExpensiveLevels, ByVal Name As String)
        iQry = Qry
        iQryTiemout = QryTiemout
        iResultType = Type
        iAllowCancel = AllowCancel
        iExpLevel = ExpLevel
        iProcessGUID = System.Guid.NewGuid.ToString().ToUpper
        iRegisteredProcess = RegisterInProcessList
        iName = Name
    End Sub


#Region "Start"
    Public Sub Start() Implements ILocalProcess.Start
        RaiseEvent AsyncOperationBegin()
        RaiseEvent ProcessStateChanged(Me)

        iIsWorking = True
        ' A Start call while the worker is busy does not queue a new run; the events still
        ' happen, but the process is registered only when a new run starts.
        If BGWorker.IsBusy Then
        Else
            ' Reset only when a new run begins, so a Cancel from the previous run cannot make this
            ' run discard its result.
            BGWorkerCancelPending = False
            ' Both flags must be set before running, because ReportProgress and CancelAsync throw
            ' InvalidOperationException when the matching flag is false.
            BGWorker.WorkerReportsProgress = True
            BGWorker.WorkerSupportsCancellation = True
            BGWorker.RunWorkerAsync(iQry)

            ' Registration follows the launch, so the run is already under way even if
            ' registration fails.
            RegisterProces(RegisteredProcess)
        End If
    End Sub
    ''' <summary>
    ''' Argument becomes e.Argument; the SQL modes convert it with CStr and execute it as query
    ''' text, while JustDoWork handlers may pass any object.
    ''' </summary>
    Public Sub Start(ByVal Argument As Object) Implements ILocalProcess.Start
        RaiseEvent AsyncOperationBegin()
        RaiseEvent ProcessStateChanged(Me)

        iIsWorking = True
        If BGWorker.IsBusy Then

        Else
            BGWorkerCancelPending = False
            BGWorker.WorkerReportsProgress = True
            BGWorker.WorkerSupportsCancellation = True
            BGWorker.RunWorkerAsync(Argument)

            RegisterProces(RegisteredProcess)
        End If
    End Sub
#End Region

#Region "Working Event"
    ''' <summary>
    ''' Raised on the worker thread in JustDoWork mode with the worker's own arguments; the value a
    ''' handler puts in e.Result is what JustDoWorkCompleted receives.
    ''' </summary>
    Public Event DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Implements ILocalProcess.DoWork

    ''' <summary>
    ''' Lets a DoWork handler report progress; the worker raises ProgressChanged, which this class
    ''' forwards as ReportProgress.
    ''' </summary>
    Public Sub DoWorkReportProgress(ByVal Percent As Integer) Implements ILocalProcess.DoWorkReportProgress
        BGWorker.ReportProgress(Percent)
    End Sub
    Public Sub DoWorkReportProgress(ByVal Percent As Integer, ByVal UserState As Object) Implements ILocalProcess.DoWorkReportProgress
        BGWorker.ReportProgress(Percent, UserState)
    End Sub
#End Region

#Region "Standart opretaions on background worker"
    ''' <summary>
    ''' The command currently executing, shared with Cancel so another thread can call
    ''' SqlCommand.Cancel on it; cleared in the Finally block after each attempt.
    ''' </summary>
    Private WithEvents BGWorkerCommand As SqlClient.SqlCommand

    Private Sub BGWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGWorker.DoWork
        ' Failures at tryIndx 1, 2 and 3 each increment it and retry after 300 ms, so the fourth
        ' failure (tryIndx 4) is rethrown: at most four attempts.
        Dim tryIndx As Integer = 1
' Retry target; every pass opens a new connection and transaction.
DoAgain:

        Select Case iResultType
            Case ResultTypes.JustDoWork
                RaiseEvent DoWork(sender, e)

            Case ResultTypes.DataTable, ResultTypes.DataSet
                ' BeginTransaction needs an open connection, so the returned connection is used as
                ' is; if the transaction cannot start, it is closed before the exception leaves
                ' DoWork.
                Dim Cn As SqlClient.SqlConnection = Database.Connection()
                Dim trn As SqlClient.SqlTransaction
                Try
                    ' Snapshot isolation reads one consistent version of the data;
                    ' BeginTransaction fails if the database does not allow snapshot isolation.
                    trn = Cn.BeginTransaction(IsolationLevel.Snapshot)
                Catch
                    Cn.Close()
                    Throw
                End Try

                Dim Cmd As New SqlClient.SqlCommand

                Dim Rd As SqlClient.SqlDataReader
                Dim td As DataTable
                Try
                    ' Reported at each attempt and paired with 100 in Finally, so a retried run
                    ' reports 0, 100, 0, 100 and so on.
                    BGWorker.ReportProgress(0)

                    Dim Qry As String = CStr(e.Argument)

                    Cmd = New SqlClient.SqlCommand(Qry, Cn, trn)
                    Cmd.CommandTimeout = iQryTiemout
                    ' Published before ExecuteReader so Cancel can reach the command during the
                    ' long call.
                    Me.BGWorkerCommand = Cmd

                    Rd = Cmd.ExecuteReader

                    ' The table is named "Tbl"; in DataSet mode it becomes the only table of the
                    ' new set.
                    td = New DataTable("Tbl")
                    td.Load(Rd)

                    ' The completion handler casts the result back to this wrapper and reads td in
                    ' both SQL modes.
                    e.Result = New Database.AsyncDataStructure(td)

                Catch ex As Exception
                    ' After Cancel the cancelled command is expected to throw here: the partial
                    ' table is discarded and Result is Nothing, which completion reports as
                    ' CancelationFinished.
                    If Me.BGWorkerCancelPending Then
                        If Not td Is Nothing Then
                            td.Rows.Clear()
                            td.Clear()
                            td.Dispose()
                        End If
                        e.Result = Nothing
                    Else
                        If tryIndx <= 3 Then
                            tryIndx += 1
                            Thread.Sleep(300)
                            ' Checked again after the pause, so a Cancel during the wait ends the
                            ' loop without another attempt.
                            If Me.BGWorkerCancelPending Then
                                e.Result = Nothing
                            Else
                                ' Leaving the Catch still runs Finally, so the reader, transaction
                                ' and connection of the failed attempt are released before the
                                ' retry.
                                GoTo DoAgain
                            End If
                        Else
                            ' The worker stores this exception; reading e.Result in the completion
                            ' handler rethrows it wrapped in TargetInvocationException, and that
                            ' handler's Catch reports it.
                            Throw ex
                        End If
                    End If
                Finally
                    If Not Rd Is Nothing AndAlso Rd.IsClosed = False Then Rd.Close()
                    If Not trn Is Nothing Then trn.Dispose()
                    ' The connection is closed through the command, since Cn is not closed
                    ' directly on the success path.
                    If Not Me.BGWorkerCommand Is Nothing AndAlso Not Me.BGWorkerCommand.Connection Is Nothing Then
                        Me.BGWorkerCommand.Connection.Close()
                        Me.BGWorkerCommand.Dispose()
                        Me.BGWorkerCommand = Nothing
                    End If
                    BGWorker.ReportProgress(100)
                End Try

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' e.Cancelled is true only if a DoWork handler set e.Cancel, which the SQL path never does; in
    ''' that case only the Finally block runs.
    ''' </summary>
    Private Sub BGWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWorker.RunWorkerCompleted
        Try
            If Not e.Cancelled Then
                ' A null result comes from a cancelled SQL run or from a JustDoWork handler that
                ' left Result empty, and both are reported as CancelationFinished.
                If Not e.Result Is Nothing Then
                    Select Case iResultType
                        Case ResultTypes.JustDoWork
                            ' Passes CancelPending so the handler can tell that the result came
                            ' from a run that was asked to stop.
                            RaiseEvent JustDoWorkCompleted(e.Result, Me.CancelPending)
                            RaiseEvent AsyncOperationEnd()
                            RaiseEvent ProcessStateChanged(Me)

                        Case ResultTypes.DataTable

                            Dim td As DataTable = DirectCast(e.Result, Database.AsyncDataStructure).td

                            RaiseEvent DataTableLoaded(td)
                            RaiseEvent AsyncOperationEnd()
                            RaiseEvent ProcessStateChanged(Me)

                            iIsWorking = False

                        Case ResultTypes.DataSet


                            Dim td As DataTable = DirectCast(e.Result, Database.AsyncDataStructure).td
                            Dim ds As New DataSet
                            ds.Tables.Add(td)

                            RaiseEvent DataSetLoaded(ds)

                            RaiseEvent AsyncOperationEnd()
                            RaiseEvent ProcessStateChanged(Me)

                            iIsWorking = False

                    End Select
                Else
                    RaiseEvent CancelationFinished()
                    RaiseEvent AsyncOperationEnd()
                    RaiseEvent ProcessStateChanged(Me)

                    iIsWorking = False
                End If
            End If


        Catch ex As Exception
            ' Events-interface sessions log the error as an event instead of showing a modal message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The message carries the current method's signature and the full exception text.
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs on every outcome, so IsWorking ends false, which stops the heartbeat loop, and
            ' the registration is removed even after an error.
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

    Public Event DataTableLoaded(ByVal dt As DataTable)
    Public Event DataSetLoaded(ByVal ds As DataSet)

    Public Event JustDoWorkCompleted(ByVal Result As Object, ByVal Canceled As Boolean)


    Public Event CancelationPendig() Implements ILocalProcess.CancelationPendig
    Public Event CancelationFinished() Implements ILocalProcess.CancelationFinished
    Public Event ReportProgress(ByVal e As System.ComponentModel.ProgressChangedEventArgs) Implements ILocalProcess.ReportProgress

    Public Event AsyncOperationBegin() Implements ILocalProcess.AsyncOperationBegin
    Public Event AsyncOperationEnd() Implements ILocalProcess.AsyncOperationEnd
    Public Event OperationFinished() Implements ILocalProcess.OperationFinished
#End Region

    Public Event ProcessStateChanged(ByVal LocalProcess As ILocalProcess) Implements ILocalProcess.ProcessStateChanged

    ''' <summary>
    ''' Works only while AllowCancel is true and throws otherwise. The flag is set before the
    ''' command is cancelled, so the worker's Catch, triggered by the cancelled command, sees it and
    ''' does not retry.
    ''' </summary>
    Public Sub Cancel() Implements ILocalProcess.Cancel
        If iAllowCancel Then
            RaiseEvent CancelationPendig()
            RaiseEvent ProcessStateChanged(Me)

            BGWorkerCancelPending = True
            BGWorker.CancelAsync()

            ' Copied to a local because the worker's Finally can set the field to Nothing between
            ' the check and the call.
            Dim cmd As SqlClient.SqlCommand = Me.BGWorkerCommand
            If Not cmd Is Nothing Then cmd.Cancel()

        Else : Throw New Exception("Možnost přerušení není aktivní.")
        End If
    End Sub

    ''' <summary>
    ''' True from Cancel until the next new run starts.
    ''' </summary>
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

    ''' <summary>
    ''' May change at any time; Cancel reads the value at the moment it is called.
    ''' </summary>
    Public Property AllowCancel() As Boolean Implements ILocalProcess.AllowCancel
        Get
            Return iAllowCancel
        End Get
        Set(ByVal value As Boolean)
            iAllowCancel = value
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

    Public ReadOnly Property ExpensiveLevel() As ProcessExpensiveLevels Implements ILocalProcess.ExpensiveLevel
        Get
            Return iExpLevel
        End Get
    End Property

    Public ReadOnly Property ProcessGUID() As String
        Get
            Return iProcessGUID
        End Get
    End Property

    Public Property Name() As String Implements ILocalProcess.Name
        Get
            Return iName
        End Get

        Set(ByVal value As String)
            iName = value
        End Set
    End Property

    Public Property Description() As String Implements ILocalProcess.Description
        Get
            Return iDescription
        End Get
        Set(ByVal value As String)
            iDescription = value
        End Set
    End Property

    ' zaregistruje proces na server tak , aby je data server extract service rozeznala
    Private Sub RegisterProces(ByVal RemoteRegister As Boolean)
        ' Any exception here is swallowed, so registration problems never reach the caller of
        ' Start.
        Try
            ProcessManagerHolder.ActiveProcessManager.AddLocalProcess(Me)

            If RemoteRegister Then
                ' The row starts with DateValid 30 seconds ahead, CancelPending 0 and
                ' CancelPendingByUserID -1; a null name, description or station name is stored as
                ' an empty string.
                Dim Cmd As New SqlClient.SqlCommand(
                "INSERT INTO    _Sysevents_Processes                " &
                "(               " &
                "GUID ,                " &
                "ExpensiveLevel ,                " &
                "Date ,                " &
                "DateValid ,                " &
                "ProcessName	 ,                " &
                "ProcessDescription	 ,                " &
                "UserID	 ,                " &
                "StationName	 ,                " &
                "CancelPending	 ,                " &
                "CancelPendingByUserID                 " &
                ") " &
                "SELECT          @GUID,                 " &
                "@ExpensiveLevel,                 " &
                "GetDate(),                 " &
                "DATEADD(second,30,GetDate()),                 " &
                "@ProcessName,                 " &
                "@ProcessDescription,                 " &
                "@UserID,                 " &
                "@StationName,                 " &
                "0,                 " &
                "-1 ", Database.Connection)
                Cmd.Parameters.AddWithValue("@GUID", iProcessGUID)
                Cmd.Parameters.AddWithValue("@ExpensiveLevel", CInt(iExpLevel))
                Cmd.Parameters.AddWithValue("@ProcessName", If(iName, ""))
                Cmd.Parameters.AddWithValue("@ProcessDescription", If(iDescription, ""))
                Cmd.Parameters.AddWithValue("@UserID", mdCurrent.User.ID)
                Cmd.Parameters.AddWithValue("@StationName", If(mdCurrent.Computer.ComputerNameSystem, ""))
                Try
                    Cmd.ExecuteNonQuery()
                Finally
                    Database.Close(Cmd)
                End Try

                ' Started only after the insert succeeds; a failed insert jumps to the outer
                ' Catch, skipping both the heartbeat and the event.
                THRRegistration = New Thread(AddressOf ReinitRegistration)
                THRRegistration.Start()

                Core.NETCore.EventsWatcher.UI.AddEvent(EventsWatcher.Enums.Events.RemoteProcessStateChanged)
            End If

        Catch
        End Try

    End Sub
    Private THRRegistration As Thread
    ''' <summary>
    ''' Every second it moves DateValid to 30 seconds past the current server time, so a refresh at
    ''' time t keeps the row valid until t+30 s. Once IsWorking turns false or an update throws, the
    ''' loop ends and the row lapses within 30 seconds.
    ''' </summary>
    Private Sub ReinitRegistration()
        Try
            While IsWorking
                Dim cmd As New SqlClient.SqlCommand("UPDATE _Sysevents_Processes SET DateValid=DATEADD(second,30,GetDate()) WHERE GUID=@GUID               ", Database.Connection)
                cmd.Parameters.AddWithValue("@GUID", iProcessGUID)
                Try
                    cmd.ExecuteNonQuery()
                    Thread.Sleep(1000)
                Finally
                    Database.Close(cmd)
                End Try
            End While
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors RegisterProces: it always removes the local entry by GUID and deletes the row only
    ''' for remote registration. Errors are swallowed so the completion handler still raises
    ''' OperationFinished.
    ''' </summary>
    Private Sub UnregisterProcess(ByVal RemoteRegister As Boolean)
        Try
            ProcessManagerHolder.ActiveProcessManager.RemoveLocalProcess(ProcessGUID)
            If RemoteRegister Then
                Dim Cmd As New SqlClient.SqlCommand(
                "DELETE _Sysevents_Processes WHERE GUID=@GUID               ", Database.Connection)
                Cmd.Parameters.AddWithValue("@GUID", iProcessGUID)
                Try
                    Cmd.ExecuteNonQuery()
                Finally
                    Database.Close(Cmd)
                End Try

                Core.NETCore.EventsWatcher.UI.AddEvent(EventsWatcher.Enums.Events.RemoteProcessStateChanged)
            End If

        Catch

        End Try

    End Sub

#Region " IDisposable Support "
    ''' <summary>
    ''' Makes repeated Dispose calls do nothing further.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the reference to the heartbeat thread is dropped; that thread ends by
                ' itself once IsWorking is false, and the worker and its command are not touched
                ' here.
                Me.THRRegistration = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean)
        Dispose(True)
        ' No finalizer work remains after an explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
End Namespace
