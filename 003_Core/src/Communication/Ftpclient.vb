' Wraps the WinINet FTP functions in a stateful client. ConnectToServer opens an internet session
' handle and an FTP connection handle, and every file, directory and listing method then works
' through that connection handle until CloseConnection releases both. Calls must follow the order
' connect, work, close; connecting again first closes any handles still open. Most operations
' return the Boolean result of the native call and afterwards fetch the server's last reply text,
' raising LastResponse with it. Most methods rethrow any exception as a new Exception with the
' same message and the original as inner exception, and shared helpers test a login or upload one
' file in a single call.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Namespace Communication
    Namespace ftp
        Public Class Ftpclient

#Region "Declarations"
            Private Const FTP_TRANSFER_TYPE_UNKNOWN As Long = 0
            Private Const FTP_TRANSFER_TYPE_BINARY As Long = 2
            Private Const FTP_TRANSFER_TYPE_ASCII As Long = 1
            Private Const INTERNET_OPEN_TYPE_DIRECT As Long = 1
            Private Const INTERNET_SERVICE_FTP As Long = 1
            ''' <summary>
            ''' ConnectionModes.Passive takes this value, and the chosen mode is passed unchanged as
            ''' the flags argument of InternetConnect.
            ''' </summary>
            Private Const INTERNET_FLAG_PASSIVE As Long = &H8000000
            Private Const FILE_ATTRIBUTE_READONLY As Long = &H1&
            Private Const FILE_ATTRIBUTE_HIDDEN As Long = &H2&
            Private Const FILE_ATTRIBUTE_SYSTEM As Long = &H4&
            ''' <summary>
            ''' The listings split entries into files and directories by comparing dwFileAttributes
            ''' with this value for exact equality, so an entry whose attributes carry other bits
            ''' besides this one counts as a file.
            ''' </summary>
            Private Const FILE_ATTRIBUTE_DIRECTORY As Long = &H10&
            Private Const FILE_ATTRIBUTE_ARCHIVE As Long = &H20
            Private Const FILE_ATTRIBUTE_NORMAL As Long = &H80&
            Private Const FILE_ATTRIBUTE_TEMPORARY As Long = &H100&
            Private Const FILE_ATTRIBUTE_COMPRESSED As Long = &H800&
            Private Const FILE_ATTRIBUTE_OFFLINE As Long = &H1000&
            Private Declare Function InternetOpen Lib "wininet.dll" Alias _
            "InternetOpenA" (ByVal sAgent As String, ByVal lAccessType As Integer, _
                            ByVal sProxyName As String, ByVal sProxyBypass As String, _
                            ByVal lFlags As Integer) As Integer
            Private Declare Function InternetConnect Lib "wininet.dll" Alias _
            "InternetConnectA" (ByVal hInternetSession As Integer, _
                                ByVal sServerName As String, ByVal nServerPort As Integer, _
                                ByVal sUserName As String, ByVal sPassword As String, _
                                ByVal lService As Integer, ByVal lFlags As Integer, _
                                ByVal lContext As Integer) As Integer
            Private Declare Function InternetCloseHandle Lib "wininet.dll" _
            (ByVal hInet As Integer) As Integer
            Private Declare Function InternetGetLastResponseInfo Lib "wininet.dll" _
            Alias "InternetGetLastResponseInfoA" _
            (ByRef lpdwError As Integer, ByVal lpszBuffer As String, _
             ByRef lpdwBufferLength As Integer) As Boolean
            Private Declare Function FtpSetCurrentDirectory Lib "wininet.dll" _
            Alias "FtpSetCurrentDirectoryA" _
            (ByVal hFtpSession As Integer, ByVal lpszDirectory As String) As Boolean

            Private Declare Function FtpGetCurrentDirectory Lib "wininet.dll" _
            Alias "FtpGetCurrentDirectoryA" _
            (ByVal hFtpSession As Integer, ByVal lpszCurrentDirectory As String, _
            ByVal lpdwCurrentDirectory As Integer) As Integer
            Private Declare Function FtpCreateDirectory Lib "wininet.dll" _
            Alias "FtpCreateDirectoryA" _
            (ByVal hFtpSession As Integer, ByVal lpszDirectory As String) As Boolean
            Private Declare Function FtpRemoveDirectory Lib "wininet.dll" _
            Alias "FtpRemoveDirectoryA" _
            (ByVal hFtpSession As Integer, ByVal lpszDirectory As String) As Boolean

            Private Declare Function FtpDeleteFile Lib "wininet.dll" _
            Alias "FtpDeleteFileA" (ByVal hFtpSession As Integer, ByVal lpszFileName _
            As String) As Boolean
            Private Declare Function FtpRenameFile Lib "wininet.dll" _
            Alias "FtpRenameFileA" (ByVal hFtpSession As Integer, ByVal lpszExisting _
            As String, ByVal lpszNew As String) As Boolean
            Private Declare Function FtpPutFile Lib "wininet.dll" Alias _
            "FtpPutFileA" (ByVal hFtpSession As Integer, ByVal lpszLocalFile As String, _
            ByVal lpszRemoteFile As String, ByVal dwFlags As Integer, _
            ByVal dwContext As Integer) As Boolean
            Private Declare Function FtpGetFile Lib "wininet.dll" Alias _
            "FtpGetFileA" (ByVal hConnect As Integer, ByVal lpszRemoteFile As String, _
            ByVal lpszNewFile As String, ByVal fFailIfExists As Integer, _
            ByVal dwFlagsAndAttributes As Integer, ByVal dwFlags As Integer, _
            ByRef dwContext As Integer) As Boolean
            Private Declare Auto Function FtpFindFirstFile Lib "wininet.dll" Alias _
            "FtpFindFirstFileA" (ByVal hFtpSession As Integer, _
            ByVal lpszSearchFile As String, ByRef lpFindFileData As WIN32_FIND_DATA, _
            ByVal dwFlags As Integer, ByVal dwContent As Integer) As Integer
            Private Declare Auto Function InternetFindNextFile Lib "wininet.dll" Alias _
            "InternetFindNextFileA" (ByVal hFind As Integer, ByRef lpvFindData As _
            WIN32_FIND_DATA) As Integer
            ''' <summary>
            ''' Mirrors the Win32 find-data record that FtpFindFirstFile and InternetFindNextFile
            ''' fill; field order and sizes must stay as they are because the native call writes
            ''' into this layout by position.
            ''' </summary>
            Private Structure WIN32_FIND_DATA
                Dim dwFileAttributes As Integer
                Dim ftCreationTime As FILETIME
                Dim ftLastAccessTime As FILETIME
                Dim ftLastWriteTime As FILETIME
                Dim nFileSizeHigh As Integer
                Dim nFileSizeLow As Integer
                Dim dwReserved0 As Integer
                Dim dwReserved1 As Integer
                ''' <summary>
                ''' The name is marshalled inline as MAX_PATH characters, and the listings fill it
                ''' with null characters before each native call.
                ''' </summary>
                <VBFixedString(260), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=MAX_PATH)> Public cFileName As String
                <VBFixedString(14), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=14)> Public cAlternate As String
            End Structure
            Private Structure FILETIME
                Private dwLowDateTime As Integer
                Private dwHighDateTime As Integer
            End Structure
            Private Const MAX_PATH As Integer = 260
            ''' <summary>
            ''' Handle from InternetOpen; zero means no session is open, and CloseConnection checks
            ''' for that before closing.
            ''' </summary>
            Private lngInternetSession As Integer
            ''' <summary>
            ''' Handle from InternetConnect that every FTP call receives; zero while disconnected.
            ''' </summary>
            Private lngFTPSession As Integer
            ''' <summary>
            ''' Receives the server's last reply text in GetLastInternetResponse and is resized on
            ''' each call.
            ''' </summary>
            <MarshalAs(UnmanagedType.LPTStr)> Dim strErr As String
            Enum ConnectionModes
                Active = 0
                ''' <summary>
                ''' Active adds no flag, while Passive sets INTERNET_FLAG_PASSIVE so that the client
                ''' opens the data connections.
                ''' </summary>
                Passive = INTERNET_FLAG_PASSIVE
            End Enum
            ''' <summary>
            ''' Defaults to binary, so files transfer byte for byte unless TransferType is changed
            ''' before PutFile or GetFile.
            ''' </summary>
            Private mTransferType As FileTransferType = FileTransferType.ftpBinary
#End Region

            Public Delegate Sub LastResponseEventHandler(ByVal strResponse As String)
            ''' <summary>
            ''' GetLastInternetResponse raises this with the server's last reply after each
            ''' operation, failed calls included.
            ''' </summary>
            Public Event LastResponse As LastResponseEventHandler

            ''' <summary>
            ''' The values equal the WinINet transfer flags and are passed unchanged as dwFlags to
            ''' FtpPutFile and FtpGetFile; for example, ftpAscii sends 1.
            ''' </summary>
            Public Enum FileTransferType
                ftpUnknown = FTP_TRANSFER_TYPE_UNKNOWN
                ftpAscii = FTP_TRANSFER_TYPE_ASCII
                ftpBinary = FTP_TRANSFER_TYPE_BINARY
            End Enum

            Public Property TransferType() As FileTransferType
                Get
                    Return mTransferType
                End Get
                Set(ByVal value As FileTransferType)
                    mTransferType = value
                End Set
            End Property

            ''' <summary>
            ''' Returns True only when both InternetOpen and InternetConnect give nonzero handles.
            ''' If the session opens but the connection fails, the session handle stays stored until
            ''' the next CloseConnection or ConnectToServer. An empty Username is replaced by an
            ''' anonymous login name, and the password is sent as given.
            ''' </summary>
            Public Function ConnectToServer(ByVal Server As String, Optional ByVal Port As Integer = 21, Optional ByVal ConnectionMode As ConnectionModes = ConnectionModes.Active, Optional ByVal Username As String = "", Optional ByVal Password As String = "") As Boolean
                Dim boolSuccess As Boolean
                Try
                    ' Releases the handles of any earlier connection, so reconnecting on the same
                    ' instance leaves no open handles.
                    CloseConnection()
                    If Username = "" Then
                        Username = "Anonymous@Anonymous.com"
                    End If
                    ' Direct access with no proxy; the agent name is a fixed label.
                    lngInternetSession = InternetOpen("FTPPUT", INTERNET_OPEN_TYPE_DIRECT, _
                                                      Nothing, Nothing, 0)
                    If lngInternetSession <> 0 Then
                        lngFTPSession = InternetConnect(lngInternetSession, Server, Port, _
                                                        Username, Password, INTERNET_SERVICE_FTP, _
                                                        ConnectionMode, 0)
                        If lngFTPSession <> 0 Then
                            boolSuccess = True
                        End If
                    End If
                    Return boolSuccess
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    ' Runs on success, failure and exception alike, so LastResponse fires for
                    ' every connect attempt.
                    GetLastInternetResponse()
                End Try
            End Function

            ''' <summary>
            ''' Closes the connection handle before the session handle it was created from and sets
            ''' each to zero, so a second call does nothing.
            ''' </summary>
            Public Sub CloseConnection()
                If lngFTPSession <> 0 Then
                    InternetCloseHandle(lngFTPSession)
                    lngFTPSession = 0
                End If
                If lngInternetSession <> 0 Then
                    InternetCloseHandle(lngInternetSession)
                    lngInternetSession = 0
                End If
            End Sub

            ''' <summary>
            ''' Uploads LocalFilePath as RemoteFilename in the current remote directory, using the
            ''' current TransferType, and returns the native success flag.
            ''' </summary>
            Public Function PutFile(ByVal LocalFilePath As String, ByVal RemoteFilename As String) As Boolean
                Try
                    Return FtpPutFile(lngFTPSession, LocalFilePath, RemoteFilename, TransferType, 0)
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            ''' <summary>
            ''' Returns the text after the last backslash, or after the last forward slash if there
            ''' is no backslash. InStrRev gives a 1-based position, which as a 0-based Substring
            ''' start skips the separator itself: for "C:\data\a.txt" InStrRev returns 8 and
            ''' Substring(8) yields "a.txt". With neither separator InStrRev returns 0 and the whole
            ''' string comes back.
            ''' </summary>
            Public Shared Function StripFilename(ByVal strFullName As String) As String
                If InStrRev(strFullName, "\") > 0 Then
                    StripFilename = strFullName.Substring(InStrRev(strFullName, "\"))
                Else
                    StripFilename = strFullName.Substring(InStrRev(strFullName, "/"))
                End If
            End Function


            ''' <summary>
            ''' LocalFilePath names a folder, and the downloaded file keeps RemoteFilename as its
            ''' name inside it: "C:\in" and "a.txt" give "C:\in\a.txt". Passing 0 for fFailIfExists
            ''' lets an existing local file be overwritten.
            ''' </summary>
            Public Function GetFile(ByVal LocalFilePath As String, ByVal RemoteFilename As String) As Boolean
                Dim intContext As Integer
                Try
                    ' Puts exactly one separator between folder and file name when the caller
                    ' leaves off the trailing backslash.
                    If Right(LocalFilePath, 1) <> "\" Then LocalFilePath &= "\"
                    Return FtpGetFile(lngFTPSession, RemoteFilename, LocalFilePath & RemoteFilename, 0, 0, TransferType, intContext)
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            Public Function DeleteFile(ByVal strFile As String) As Boolean
                Try
                    Return FtpDeleteFile(lngFTPSession, strFile)
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            Public Function RenameFile(ByVal oldFileName As String, ByVal NewFileName As String) As Boolean
                Try
                    Return FtpRenameFile(lngFTPSession, oldFileName, NewFileName)
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            Public Function CreateDirectory(ByVal DirectoryName As String) As Boolean
                Try
                    ' The name is sent with an explicit trailing null character appended.
                    Return FtpCreateDirectory(lngFTPSession, DirectoryName & Chr(0))
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            Public Function RemoveDirectory(ByVal DirectoryName As String) As Boolean
                Try
                    Return FtpRemoveDirectory(lngFTPSession, DirectoryName)
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            ''' <summary>
            ''' Lists the non-directory entries of the current remote directory, in server order, as
            ''' a String array boxed in Object. Returns Nothing when the search finds nothing or no
            ''' entry qualifies, so it never returns an empty array. Unlike the single-call
            ''' operations, it does not fetch the server's last reply.
            ''' </summary>
            Public Function GetFileList() As Object
                Dim boolSuccess As Boolean
                Dim intCounter As Integer
                Dim win32FindData As WIN32_FIND_DATA
                Dim strItem As String
                Dim lngFirstItem As Integer
                Dim lngNextItem As Integer
                Dim arrFiles() As String = Nothing
                Try
                    ' Both name buffers are filled with nulls so the native call has full-size
                    ' fields to write into.
                    win32FindData.cAlternate = New String(CType(Chr(0), Char), 14)
                    win32FindData.cFileName = New String(CType(Chr(0), Char), MAX_PATH)
                    ' The returned find handle drives the later InternetFindNextFile calls and
                    ' must be closed when the search ends.
                    lngFirstItem = FtpFindFirstFile(lngFTPSession, "*.*", win32FindData, 0, 0)
                    If lngFirstItem = 0 Then
                        GetFileList = Nothing
                        Exit Function
                    End If
                    If win32FindData.dwFileAttributes <> FILE_ATTRIBUTE_DIRECTORY Then
                        strItem = Left(win32FindData.cFileName.ToString, _
                                       win32FindData.cFileName.Length)
                        ' Leaves out entries bearing these two Windows system folder names.
                        If strItem <> "System Volume Information" And _
                                                       strItem <> "RECYCLER" Then
                            ' The array grows by one slot for each accepted entry and keeps what
                            ' it already holds; intCounter always points at the next free index.
                            ReDim Preserve arrFiles(intCounter)
                            arrFiles(intCounter) = strItem
                            boolSuccess = True
                            intCounter += 1
                        End If
                    End If
                    Do
                        win32FindData.cFileName = New String(CType(Chr(0), Char), MAX_PATH)
                        lngNextItem = InternetFindNextFile(lngFirstItem, win32FindData)
                        ' InternetFindNextFile returns 0 when no entries remain or the call fails,
                        ' and either case ends the loop.
                        If lngNextItem = 0 Then Exit Do
                        If win32FindData.dwFileAttributes <> FILE_ATTRIBUTE_DIRECTORY Then
                            strItem = Left(win32FindData.cFileName.ToString, win32FindData.cFileName.Length)
                            ReDim Preserve arrFiles(intCounter)
                            arrFiles(intCounter) = strItem
                            boolSuccess = True
                            intCounter += 1
                        End If
                    Loop

                    ' Releases the find handle; WinINet allows only one open find per FTP session,
                    ' so the next listing depends on this.
                    InternetCloseHandle(lngFirstItem)


                    ' boolSuccess becomes True only once a name has been stored, which is why an
                    ' empty search yields Nothing.
                    If boolSuccess Then
                        Return arrFiles
                    Else
                        Return Nothing
                    End If
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                End Try
            End Function

            ''' <summary>
            ''' Lists the directory entries of the current remote directory, always starting with
            ''' ".." so callers can offer a step up, and drops any ".." reported by the server so it
            ''' does not appear twice. When the search finds nothing, the result is the one-element
            ''' array holding "..", and the server's last reply is not fetched.
            ''' </summary>
            Public Function GetDirectoryList() As Object
                Dim intCounter As Integer
                Dim win32FindData As WIN32_FIND_DATA
                Dim strItem As String
                Dim lngFirstItem As Integer
                Dim lngNextItem As Integer
                Dim arrDirectories() As String
                Try
                    ' With intCounter at 0, this creates the first slot of a so far unassigned
                    ' array; Preserve has nothing to keep yet.
                    ReDim Preserve arrDirectories(intCounter)
                    arrDirectories(intCounter) = ".."
                    intCounter += 1
                    win32FindData.cAlternate = New String(CType(Chr(0), Char), 14)
                    win32FindData.cFileName = New String(CType(Chr(0), Char), MAX_PATH)
                    lngFirstItem = FtpFindFirstFile(lngFTPSession, "*.*", win32FindData, 0, 0)
                    If lngFirstItem = 0 Then
                        Return arrDirectories
                    End If
                    If win32FindData.dwFileAttributes = FILE_ATTRIBUTE_DIRECTORY Then
                        strItem = Left(win32FindData.cFileName.ToString, win32FindData.cFileName.Length)
                        If strItem <> "System Volume Information" And strItem <> "RECYCLER" And strItem <> ".." Then
                            ReDim Preserve arrDirectories(intCounter)
                            arrDirectories(intCounter) = strItem
                            intCounter += 1
                        End If
                    End If
                    Do
                        win32FindData.cFileName = New String(CType(Chr(0), Char), MAX_PATH)
                        lngNextItem = InternetFindNextFile(lngFirstItem, win32FindData)
                        If lngNextItem = 0 Then Exit Do
                        If win32FindData.dwFileAttributes = FILE_ATTRIBUTE_DIRECTORY Then
                            strItem = Left(win32FindData.cFileName.ToString, win32FindData.cFileName.Length)
                            If strItem <> "System Volume Information" And strItem <> "RECYCLER" And strItem <> ".." Then
                                ReDim Preserve arrDirectories(intCounter)
                                arrDirectories(intCounter) = strItem
                                intCounter += 1
                            End If
                        End If
                    Loop
                    ' Closes the find handle before returning so that another listing can start on
                    ' this connection.
                    InternetCloseHandle(lngFirstItem)
                    Return arrDirectories
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                End Try
            End Function

            ''' <summary>
            ''' Changes the remote directory that later listings, uploads, downloads and relative
            ''' names resolve against; returns False if the server refuses.
            ''' </summary>
            Public Function SetWorkingDir(ByVal WorkingDir As String) As Boolean
                Try
                    Return FtpSetCurrentDirectory(lngFTPSession, WorkingDir)
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                Finally
                    GetLastInternetResponse()
                End Try
            End Function

            ''' <summary>
            ''' Uses a two-call pattern. The first call, with a zero length, reports the needed
            ''' length in lngBuffer; the buffer is then sized to that length plus one null character
            ''' for the terminator, and the second call fills it. The text is raised through
            ''' LastResponse and also returned.
            ''' </summary>
            Public Function GetLastInternetResponse() As String
                Dim lngBuffer As Integer
                Dim lngError As Integer
                Try
                    InternetGetLastResponseInfo(lngError, strErr, lngBuffer)
                    strErr = New String(CType(Chr(0), Char), lngBuffer + 1)
                    InternetGetLastResponseInfo(lngError, strErr, lngBuffer)
                    RaiseEvent LastResponse(strErr.ToString)
                    Return strErr.ToString
                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                End Try
            End Function

            ''' <summary>
            ''' Tests a login by connecting in active mode on port 21 with a throwaway instance,
            ''' then closing it whatever the outcome; True means both handles opened.
            ''' </summary>
            Public Shared Function TestFtpServer(ByVal FTP_Server As String, ByVal FTP_User As String, ByVal FTP_Pass As String) As Boolean

                Dim chk As New Ftpclient
                If chk.ConnectToServer(FTP_Server, 21, ConnectionModes.Active, FTP_User, FTP_Pass) Then
                    chk.CloseConnection()
                    Return True
                End If
                chk.CloseConnection()
                Return False

            End Function

            ''' <summary>
            ''' Runs the same login test on a port the caller chooses.
            ''' </summary>
            Public Shared Function TestFtpServer(ByVal FTP_Server As String, ByVal FTP_Port As Integer, ByVal FTP_User As String, ByVal FTP_Pass As String) As Boolean

                Dim chk As New Ftpclient
                If chk.ConnectToServer(FTP_Server, FTP_Port, ConnectionModes.Active, FTP_User, FTP_Pass) Then
                    chk.CloseConnection()
                    Return True
                End If
                chk.CloseConnection()
                Return False

            End Function


            ''' <summary>
            ''' Connects in active mode on port 21 and uploads the local file under its bare name
            ''' into the server's starting directory, so "C:\out\x.xml" becomes "x.xml". Returns
            ''' False when the connection fails, and the Finally block closes the handles whether
            ''' the upload succeeds, fails or throws.
            ''' </summary>
            Public Shared Function SendFileViaFtp(ByVal FTP_Server As String, ByVal FTP_User As String, ByVal FTP_Pass As String, ByVal File_attach_full_path As String) As Boolean
                Dim chk As New Ftpclient
                Try
                    If chk.ConnectToServer(FTP_Server, 21, ConnectionModes.Active, FTP_User, FTP_Pass) Then
                        Return chk.PutFile(File_attach_full_path, StripFilename(File_attach_full_path))
                    End If
                    Return False
                Finally
                    chk.CloseConnection()
                End Try
            End Function

        End Class
    End Namespace
End Namespace
