' Defines the WCF service contract that a client channel uses for project files and mail. Files
' can be uploaded with their bytes in one call, or through a begin and commit pair that carries no
' bytes. Files can also be counted, listed and deleted per project and item. A download first gets
' a File from GetFileInfo, then passes it back with an offset to fetch one block at a time.
Imports System.ServiceModel

Namespace pws
''' <summary>
''' ConfigurationName ties this contract to endpoint settings named pws.IProjectWS; each Action and
''' ReplyAction is the SOAP action URI on that operation's request and reply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")> _
<ServiceContract(ConfigurationName:="pws.IProjectWS")> _
Public Interface IProjectWS

    ' [ Upload ]
    <OperationContract(Action:="http://tempuri.org/IProjectWS/UploadFile", ReplyAction:="http://tempuri.org/IProjectWS/UploadFileResponse")> Function UploadFile(IDProject As Integer, IDProjectItem As Integer, IDUser As Integer, FileName As String, FileExt As String, TotalSize As Long, Data As Byte()) As wsResponse
    ''' <summary>
    ''' Takes the same arguments as UploadFile except the Data bytes, as does UploadFileCommit
    ''' below.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IProjectWS/UploadFileBegin", ReplyAction:="http://tempuri.org/IProjectWS/UploadFileBeginResponse")> Function UploadFileBegin(IDProject As Integer, IDProjectItem As Integer, IDUser As Integer, FileName As String, FileExt As String, TotalSize As Long) As wsResponse
    <OperationContract(Action:="http://tempuri.org/IProjectWS/UploadFileCommit", ReplyAction:="http://tempuri.org/IProjectWS/UploadFileCommitResponse")> Function UploadFileCommit(IDProject As Integer, IDProjectItem As Integer, IDUser As Integer, FileName As String, FileExt As String, TotalSize As Long) As wsResponse

    ' [ Attachment ]
    <OperationContract(Action:="http://tempuri.org/IProjectWS/GetFileInfo", ReplyAction:="http://tempuri.org/IProjectWS/GetFileInfoResponse")> Function GetFileInfo(ID As Integer) As IxleZa.Project.pws.File
    ''' <summary>
    ''' Offset is a Long, so positions past the Integer range fit; a caller reading 10,000 bytes in
    ''' 4,096-byte blocks would ask for offsets 0, 4096 and 8192.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IProjectWS/DownloadFileBlock", ReplyAction:="http://tempuri.org/IProjectWS/DownloadFileBlockResponse")> Function DownloadFileBlock(FileInfo As File, Offset As Long, BlockSize As Integer) As DownloadFileBlockResponse

    ''' <summary>
    ''' Counting here and listing below are both keyed by the same pair of project ID and project
    ''' item ID.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IProjectWS/GetFilesCount", ReplyAction:="http://tempuri.org/IProjectWS/GetFilesCountResponse")> Function GetFilesCount(IDProject As Integer, IDProjectItem As Integer) As Integer
    <OperationContract(Action:="http://tempuri.org/IProjectWS/DeleteFile", ReplyAction:="http://tempuri.org/IProjectWS/DeleteFileResponse")> Function DeleteFile(ID As Integer) As wsResponse
    <OperationContract(Action:="http://tempuri.org/IProjectWS/GetFileList", ReplyAction:="http://tempuri.org/IProjectWS/GetFileListResponse")> Function GetFileList(IDProject As Integer, IDProjectItem As Integer) As IxleZa.Project.pws.FileList

    ' [ Mail ]
    <OperationContract(Action:="http://tempuri.org/IProjectWS/SendMail", ReplyAction:="http://tempuri.org/IProjectWS/SendMailResponse")> Function SendMail(mailto As String, subject As String, body As String, ishtml As Boolean) As Boolean

End Interface
End Namespace
