' Exposes the project web service as a WCF client, where each operation passes its arguments
' unchanged to the base class channel and returns the service's reply. Every call goes through
' OffUiContext, so it runs with the calling thread's synchronization context cleared, and that
' context is put back afterwards. Calls stay synchronous, so the calling thread still waits for
' each reply. File upload appears in two forms: a single call that carries the whole byte array,
' and a begin/commit pair that carries the same identifiers and total size but no data. The
' constructors only choose how the endpoint is resolved, either from configuration or from an
' explicit binding and address.
Option Strict On
Option Explicit On


Namespace pws
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ProjectWSClient
        Inherits System.ServiceModel.ClientBase(Of IxleZa.Project.pws.IProjectWS)
        Implements IxleZa.Project.pws.IProjectWS
        
        ''' <summary>
        ''' Takes the IProjectWS endpoint from the application configuration; ClientBase throws when
        ''' no endpoint, or more than one, is configured for that contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string replaces the address in the named configuration entry, while the
        ''' binding and behaviors still come from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Skips configuration entirely, so every transport setting must come from the binding
        ''' object passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function UploadFile(ByVal IDProject As Integer, ByVal IDProjectItem As Integer, ByVal IDUser As Integer, ByVal FileName As String, ByVal FileExt As String, ByVal TotalSize As Long, ByVal Data() As Byte) As IxleZa.Project.pws.wsResponse Implements IxleZa.Project.pws.IProjectWS.UploadFile
            ' The lambda captures the arguments, so the whole Data array is serialized into one
            ' request message rather than sent in pieces.
            Return OffUiContext(Function() Me.Channel.UploadFile(IDProject, IDProjectItem, IDUser, FileName, FileExt, TotalSize, Data))
        End Function
        
        Public Function UploadFileBegin(ByVal IDProject As Integer, ByVal IDProjectItem As Integer, ByVal IDUser As Integer, ByVal FileName As String, ByVal FileExt As String, ByVal TotalSize As Long) As IxleZa.Project.pws.wsResponse Implements IxleZa.Project.pws.IProjectWS.UploadFileBegin
            Return OffUiContext(Function() Me.Channel.UploadFileBegin(IDProject, IDProjectItem, IDUser, FileName, FileExt, TotalSize))
        End Function
        
        Public Function UploadFileCommit(ByVal IDProject As Integer, ByVal IDProjectItem As Integer, ByVal IDUser As Integer, ByVal FileName As String, ByVal FileExt As String, ByVal TotalSize As Long) As IxleZa.Project.pws.wsResponse Implements IxleZa.Project.pws.IProjectWS.UploadFileCommit
            Return OffUiContext(Function() Me.Channel.UploadFileCommit(IDProject, IDProjectItem, IDUser, FileName, FileExt, TotalSize))
        End Function
        
        Public Function GetFileInfo(ByVal ID As Integer) As IxleZa.Project.pws.File Implements IxleZa.Project.pws.IProjectWS.GetFileInfo
            Return OffUiContext(Function() Me.Channel.GetFileInfo(ID))
        End Function
        
        Public Function DownloadFileBlock(ByVal FileInfo As IxleZa.Project.pws.File, ByVal Offset As Long, ByVal BlockSize As Integer) As IxleZa.Project.pws.DownloadFileBlockResponse Implements IxleZa.Project.pws.IProjectWS.DownloadFileBlock
            ' Offset is a Long, so positions past 2 GB can be requested, while BlockSize is an
            ' Integer; the reply pairs the bytes with a wsResponse.
            Return OffUiContext(Function() Me.Channel.DownloadFileBlock(FileInfo, Offset, BlockSize))
        End Function
        
        Public Function GetFilesCount(ByVal IDProject As Integer, ByVal IDProjectItem As Integer) As Integer Implements IxleZa.Project.pws.IProjectWS.GetFilesCount
            Return OffUiContext(Function() Me.Channel.GetFilesCount(IDProject, IDProjectItem))
        End Function
        
        Public Function DeleteFile(ByVal ID As Integer) As IxleZa.Project.pws.wsResponse Implements IxleZa.Project.pws.IProjectWS.DeleteFile
            Return OffUiContext(Function() Me.Channel.DeleteFile(ID))
        End Function
        
        Public Function GetFileList(ByVal IDProject As Integer, ByVal IDProjectItem As Integer) As IxleZa.Project.pws.FileList Implements IxleZa.Project.pws.IProjectWS.GetFileList
            Return OffUiContext(Function() Me.Channel.GetFileList(IDProject, IDProjectItem))
        End Function
        
        Public Function SendMail(ByVal mailto As String, ByVal subject As String, ByVal body As String, ByVal ishtml As Boolean) As Boolean Implements IxleZa.Project.pws.IProjectWS.SendMail
            Return OffUiContext(Function() Me.Channel.SendMail(mailto, subject, body, ishtml))
        End Function
        ''' <summary>
        ''' Runs one call with no synchronization context: Mono's HTTP channel finishes its reads through
        ''' the context, which on the UI thread is blocked waiting for the reply (the call never returns).
        ''' </summary>
        Private Shared Function OffUiContext(Of T)(ByVal f As System.Func(Of T)) As T
            ' Saved before clearing so that the Finally block can restore exactly what the caller
            ' had, which may itself be Nothing on a worker thread.
            Dim ctx As System.Threading.SynchronizationContext = System.Threading.SynchronizationContext.Current
            ' The synchronization context belongs to the current thread only, so other threads and
            ' the UI message loop keep their own.
            System.Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                Return f()
            Finally
                ' Runs even when the call throws a fault or communication exception; that
                ' exception then reaches the caller with its context already restored.
                System.Threading.SynchronizationContext.SetSynchronizationContext(ctx)
            End Try
        End Function
    End Class
    
End Namespace
