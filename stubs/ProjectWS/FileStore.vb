' Stand-in for the file storage behind the project web service (projectws.svc): the attachments of
' projects and tasks, kept in a storage folder. Each file's bytes sit in files/<ID>.dat, their records
' (ID, IDProject, IDProjectItem, IDUser, name, extension, description, size, upload date, user name) in
' index.xml; uploads in progress are collected in pending/ until they are committed.
Imports System.Security.Cryptography
Imports System.Text

Namespace ProjectWS

    ''' <summary>One stored attachment (the record the service hands out as IXLEZA_Project_WS.Classes.File).</summary>
    Public Class StoredFile
        Public ID As Integer
        Public IDProject As Integer
        Public IDProjectItem As Integer
        Public IDUser As Integer
        Public FileName As String = ""
        Public FileExt As String = ""
        Public FileDesc As String = ""
        Public FileSize As Long
        Public UploadDate As Date
        Public UserName As String = ""
        Public RelativePath As String = ""
        Public FullStoragePath As String = ""
        Public Valid As Boolean
    End Class

    ''' <summary>An error the service reports to its caller (as a status or a SOAP fault).</summary>
    Public Class ServiceException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class FileStore
        Private ReadOnly mRoot As String
        Private ReadOnly mFilesDir As String
        Private ReadOnly mPendingDir As String
        Private ReadOnly mIndexPath As String
        Private ReadOnly mUserNames As UserNames
        Private ReadOnly mLock As New Object
        Private mFiles As New List(Of StoredFile)
        Private mNextID As Integer = 1
        Private ReadOnly mPending As New Dictionary(Of String, PendingUpload)(StringComparer.Ordinal)

        Private Class PendingUpload
            Public PartPath As String
            Public TotalSize As Long
            Public Received As Long
            ' False when the upload came as a bare UploadFile without UploadFileBegin: it is committed
            ' as soon as TotalSize bytes are in.
            Public Begun As Boolean
        End Class

        Public Sub New(root As String, userNames As UserNames)
            mRoot = Path.GetFullPath(root)
            mFilesDir = Path.Combine(mRoot, "files")
            mPendingDir = Path.Combine(mRoot, "pending")
            mIndexPath = Path.Combine(mRoot, "index.xml")
            mUserNames = If(userNames, New UserNames(Nothing, Nothing))
            Directory.CreateDirectory(mFilesDir)
            Directory.CreateDirectory(mPendingDir)
            ' Parts left from an earlier run can't be finished: nobody holds their upload any more.
            For Each f In Directory.GetFiles(mPendingDir, "*.part")
                File.Delete(f)
            Next
            LoadIndex()
        End Sub

        Public ReadOnly Property Root As String
            Get
                Return mRoot
            End Get
        End Property

#Region "Index"
        Private Sub LoadIndex()
            mFiles = New List(Of StoredFile)
            mNextID = 1
            If Not File.Exists(mIndexPath) Then Return
            Dim doc = XDocument.Load(mIndexPath)
            Dim nextAttr = doc.Root.Attribute("NextID")
            If nextAttr IsNot Nothing Then mNextID = CInt(nextAttr.Value)
            For Each e In doc.Root.Elements("File")
                Dim f As New StoredFile With {
                    .ID = CInt(e.Attribute("ID")),
                    .IDProject = CInt(e.Attribute("IDProject")),
                    .IDProjectItem = CInt(e.Attribute("IDProjectItem")),
                    .IDUser = CInt(e.Attribute("IDUser")),
                    .FileName = CStr(e.Attribute("FileName")),
                    .FileExt = CStr(e.Attribute("FileExt")),
                    .FileDesc = If(CStr(e.Attribute("FileDesc")), ""),
                    .FileSize = CLng(e.Attribute("FileSize")),
                    .UploadDate = System.Xml.XmlConvert.ToDateTime(CStr(e.Attribute("UploadDate")), System.Xml.XmlDateTimeSerializationMode.RoundtripKind),
                    .UserName = If(CStr(e.Attribute("UserName")), "")}
                mFiles.Add(f)
                If f.ID >= mNextID Then mNextID = f.ID + 1
            Next
        End Sub

        Private Sub SaveIndex()
            Dim root As New XElement("Files", New XAttribute("NextID", mNextID))
            For Each f In mFiles
                root.Add(New XElement("File",
                    New XAttribute("ID", f.ID),
                    New XAttribute("IDProject", f.IDProject),
                    New XAttribute("IDProjectItem", f.IDProjectItem),
                    New XAttribute("IDUser", f.IDUser),
                    New XAttribute("FileName", f.FileName),
                    New XAttribute("FileExt", f.FileExt),
                    New XAttribute("FileDesc", f.FileDesc),
                    New XAttribute("FileSize", f.FileSize),
                    New XAttribute("UploadDate", System.Xml.XmlConvert.ToString(f.UploadDate, System.Xml.XmlDateTimeSerializationMode.RoundtripKind)),
                    New XAttribute("UserName", f.UserName)))
            Next
            Dim tmp = mIndexPath & ".tmp"
            Call New XDocument(root).Save(tmp)
            File.Move(tmp, mIndexPath, True)
        End Sub

        Private Function DataPath(id As Integer) As String
            Return Path.Combine(mFilesDir, id.ToString() & ".dat")
        End Function

        ''' <summary>A copy of the record with the storage paths and the validity of its bytes filled in.</summary>
        Private Function Describe(f As StoredFile) As StoredFile
            Dim p = DataPath(f.ID)
            Dim ok = File.Exists(p) AndAlso New FileInfo(p).Length = f.FileSize
            Return New StoredFile With {
                .ID = f.ID, .IDProject = f.IDProject, .IDProjectItem = f.IDProjectItem, .IDUser = f.IDUser,
                .FileName = f.FileName, .FileExt = f.FileExt, .FileDesc = f.FileDesc, .FileSize = f.FileSize,
                .UploadDate = f.UploadDate, .UserName = f.UserName,
                .RelativePath = "files/" & f.ID.ToString() & ".dat", .FullStoragePath = p, .Valid = ok}
        End Function
#End Region

#Region "Listing"
        ''' <summary>
        ''' Files of one task when IDProjectItem is a task ID (above 0), whatever project the task is in now;
        ''' otherwise the project's own files (those uploaded with no task).
        ''' </summary>
        Private Function Matches(f As StoredFile, idProject As Integer, idProjectItem As Integer) As Boolean
            If idProjectItem > 0 Then Return f.IDProjectItem = idProjectItem
            Return f.IDProject = idProject AndAlso f.IDProjectItem <= 0
        End Function

        Public Function List(idProject As Integer, idProjectItem As Integer) As List(Of StoredFile)
            SyncLock mLock
                Return mFiles.Where(Function(f) Matches(f, idProject, idProjectItem)).
                    OrderBy(Function(f) f.UploadDate).ThenBy(Function(f) f.ID).
                    Select(Function(f) Describe(f)).ToList()
            End SyncLock
        End Function

        Public Function Count(idProject As Integer, idProjectItem As Integer) As Integer
            SyncLock mLock
                Return mFiles.Where(Function(f) Matches(f, idProject, idProjectItem)).Count()
            End SyncLock
        End Function

        Public Function GetInfo(id As Integer) As StoredFile
            SyncLock mLock
                Dim f = mFiles.FirstOrDefault(Function(x) x.ID = id)
                If f Is Nothing Then Throw New ServiceException("Soubor s ID " & id & " v úložišti neexistuje.")
                Return Describe(f)
            End SyncLock
        End Function

        ''' <summary>Up to blockSize bytes of file id from offset on.</summary>
        Public Function ReadBlock(id As Integer, offset As Long, blockSize As Integer) As Byte()
            If blockSize <= 0 Then Throw New ServiceException("Neplatná velikost bloku: " & blockSize)
            If blockSize > 16 * 1024 * 1024 Then blockSize = 16 * 1024 * 1024
            Dim p As String
            SyncLock mLock
                Dim f = mFiles.FirstOrDefault(Function(x) x.ID = id)
                If f Is Nothing Then Throw New ServiceException("Soubor s ID " & id & " v úložišti neexistuje.")
                p = DataPath(id)
                If Not File.Exists(p) Then Throw New ServiceException("Data souboru s ID " & id & " chybí v úložišti.")
                If offset < 0 OrElse offset >= f.FileSize Then
                    Throw New ServiceException("Pozice " & offset & " je mimo soubor s ID " & id & " (velikost " & f.FileSize & ").")
                End If
                Using fs As New FileStream(p, FileMode.Open, FileAccess.Read, FileShare.Read)
                    fs.Position = offset
                    Dim n = CInt(Math.Min(CLng(blockSize), fs.Length - offset))
                    Dim buf(n - 1) As Byte
                    Dim got = 0
                    While got < n
                        Dim r = fs.Read(buf, got, n - got)
                        If r <= 0 Then Exit While
                        got += r
                    End While
                    If got < n Then ReDim Preserve buf(got - 1)
                    Return buf
                End Using
            End SyncLock
        End Function

        Public Sub Delete(id As Integer)
            SyncLock mLock
                Dim f = mFiles.FirstOrDefault(Function(x) x.ID = id)
                If f Is Nothing Then Throw New ServiceException("Soubor s ID " & id & " v úložišti neexistuje.")
                mFiles.Remove(f)
                SaveIndex()
                Dim p = DataPath(id)
                If File.Exists(p) Then File.Delete(p)
            End SyncLock
        End Sub
#End Region

#Region "Upload"
        Private Shared Function UploadKey(idProject As Integer, idProjectItem As Integer, idUser As Integer, fileName As String, fileExt As String) As String
            Return String.Join(ChrW(0), idProject.ToString(), idProjectItem.ToString(), idUser.ToString(), If(fileName, ""), If(fileExt, ""))
        End Function

        ''' <summary>
        ''' A stored name is a bare name: a directory part that a client sends along (a local path, "\" or "/")
        ''' is dropped, as the file is kept by the service, not at the client's path.
        ''' </summary>
        Public Shared Function BareName(fileName As String) As String
            If fileName Is Nothing Then Return Nothing
            Dim cut = fileName.LastIndexOfAny({"\"c, "/"c})
            Return If(cut >= 0, fileName.Substring(cut + 1), fileName)
        End Function

        Private Function PartPath(key As String) As String
            Dim hash = Convert.ToHexString(SHA1.HashData(Encoding.UTF8.GetBytes(key)))
            Return Path.Combine(mPendingDir, hash & ".part")
        End Function

        Private Shared Sub CheckName(fileName As String, totalSize As Long)
            If String.IsNullOrEmpty(fileName) Then Throw New ServiceException("Chybí název souboru.")
            If totalSize < 0 Then Throw New ServiceException("Neplatná velikost souboru: " & totalSize)
        End Sub

        ''' <summary>Starts (or restarts) the upload of one file; its blocks follow in order.</summary>
        Public Sub Begin(idProject As Integer, idProjectItem As Integer, idUser As Integer, fileName As String, fileExt As String, totalSize As Long)
            fileName = BareName(fileName)
            CheckName(fileName, totalSize)
            Dim key = UploadKey(idProject, idProjectItem, idUser, fileName, fileExt)
            SyncLock mLock
                Dim p = PartPath(key)
                File.WriteAllBytes(p, Array.Empty(Of Byte)())
                mPending(key) = New PendingUpload With {.PartPath = p, .TotalSize = totalSize, .Received = 0, .Begun = True}
            End SyncLock
        End Sub

        ''' <summary>
        ''' Appends one block to the upload begun for this file. Without a begun upload the call carries the
        ''' whole file (or its first part): it is stored as soon as TotalSize bytes have arrived.
        ''' Returns the ID of the stored file, or 0 while the upload is still open.
        ''' </summary>
        Public Function Append(idProject As Integer, idProjectItem As Integer, idUser As Integer, fileName As String, fileExt As String, totalSize As Long, data As Byte()) As Integer
            fileName = BareName(fileName)
            CheckName(fileName, totalSize)
            If data Is Nothing Then data = Array.Empty(Of Byte)()
            Dim key = UploadKey(idProject, idProjectItem, idUser, fileName, fileExt)
            SyncLock mLock
                Dim pu As PendingUpload = Nothing
                If Not mPending.TryGetValue(key, pu) Then
                    pu = New PendingUpload With {.PartPath = PartPath(key), .TotalSize = totalSize, .Received = 0, .Begun = False}
                    File.WriteAllBytes(pu.PartPath, Array.Empty(Of Byte)())
                    mPending(key) = pu
                End If
                If pu.Received + data.Length > pu.TotalSize Then
                    Discard(key, pu)
                    Throw New ServiceException("Soubor " & fileName & "." & fileExt & " je delší, než bylo ohlášeno (" & pu.TotalSize & " bajtů); nahrávání zrušeno.")
                End If
                Using fs As New FileStream(pu.PartPath, FileMode.Append, FileAccess.Write)
                    fs.Write(data, 0, data.Length)
                End Using
                pu.Received += data.Length
                If Not pu.Begun AndAlso pu.Received = pu.TotalSize Then
                    Return Store(key, pu, idProject, idProjectItem, idUser, fileName, fileExt)
                End If
                Return 0
            End SyncLock
        End Function

        ''' <summary>Ends the upload: the received bytes become the stored file. Returns its ID.</summary>
        Public Function Commit(idProject As Integer, idProjectItem As Integer, idUser As Integer, fileName As String, fileExt As String, totalSize As Long) As Integer
            fileName = BareName(fileName)
            CheckName(fileName, totalSize)
            Dim key = UploadKey(idProject, idProjectItem, idUser, fileName, fileExt)
            SyncLock mLock
                Dim pu As PendingUpload = Nothing
                If Not mPending.TryGetValue(key, pu) Then
                    Throw New ServiceException("Nahrávání souboru " & fileName & "." & fileExt & " nebylo zahájeno.")
                End If
                If pu.Received <> totalSize OrElse pu.Received <> pu.TotalSize Then
                    Discard(key, pu)
                    Throw New ServiceException("Soubor " & fileName & "." & fileExt & " nebyl přenesen celý (" & pu.Received & " z " & totalSize & " bajtů); nahrávání zrušeno.")
                End If
                Return Store(key, pu, idProject, idProjectItem, idUser, fileName, fileExt)
            End SyncLock
        End Function

        Private Sub Discard(key As String, pu As PendingUpload)
            mPending.Remove(key)
            If File.Exists(pu.PartPath) Then File.Delete(pu.PartPath)
        End Sub

        ''' <summary>
        ''' Files are kept per place (a task, or a project's own files; see Matches) and name: a file uploaded again
        ''' under the same name to the same place replaces the stored one (that is how the program saves an attachment edited after opening).
        ''' </summary>
        Private Function Store(key As String, pu As PendingUpload, idProject As Integer, idProjectItem As Integer, idUser As Integer, fileName As String, fileExt As String) As Integer
            mPending.Remove(key)
            Dim rec = mFiles.FirstOrDefault(Function(f) Matches(f, idProject, idProjectItem) AndAlso
                                                 String.Equals(f.FileName, fileName, StringComparison.OrdinalIgnoreCase) AndAlso
                                                 String.Equals(f.FileExt, If(fileExt, ""), StringComparison.OrdinalIgnoreCase))
            If rec Is Nothing Then
                rec = New StoredFile With {.ID = mNextID, .IDProject = idProject, .IDProjectItem = idProjectItem,
                                           .FileName = fileName, .FileExt = If(fileExt, "")}
                mNextID += 1
                mFiles.Add(rec)
            End If
            rec.IDUser = idUser
            rec.UserName = UserName(idUser)
            rec.FileSize = pu.Received
            rec.UploadDate = Date.Now
            File.Move(pu.PartPath, DataPath(rec.ID), True)
            SaveIndex()
            Return rec.ID
        End Function

        Private Function UserName(idUser As Integer) As String
            Return mUserNames.Lookup(idUser)
        End Function
#End Region

    End Class

End Namespace
