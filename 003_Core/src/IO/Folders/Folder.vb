' Manages the folder tree in FILES_Slozky, where each row points to its parent through ID_Parent,
' and the FILES rows that point to a folder through ID_Folder. Folders are added one row at a
' time. A folder on disk can be copied in recursively, making one row per directory and, on
' request, importing its files. Deleting either flags one folder as recycled or removes rows
' bottom-up through the whole subtree, and restoring clears the flag down the subtree. Every query
' runs on the shared connection from CurrentConnection, with integer IDs joined into the SQL text.
Imports System.IO
Namespace IO.Folders
    Public Class Folder
        Public Shared Function ClearRecycleBin() As Boolean
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            ' Removes only rows whose own Deleted is 1, folders first and then files, using action
            ' queries sent through Recordset.Open. Returns True whenever no exception is raised.
            RS.Open("DELETE FILES_Slozky WHERE Deleted=1", CurrentConnection.mdCurrent.ADO, _
                     ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RS.Open("DELETE FILES where Deleted=1 ", CurrentConnection.mdCurrent.ADO, _
                     ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Return True
        End Function

        Public Shared ReadOnly Property SubfoldersCount(ByVal IDFolder As Integer) As Integer
            Get
                Dim Pocet As Integer
                Dim RS As ADODB.Recordset = New ADODB.Recordset
                ' Counts direct children only, treating a NULL Deleted as not deleted. COUNT
                ' returns a single row, and Val turns a NULL into 0.
                RS.Open("SELECT Count(ID) as cid FROM FILES_Slozky WHERE ID_Parent=" & IDFolder & " and isnull(deleted,0)=0 ", CurrentConnection.mdCurrent.ADO, _
                         ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If Not RS.EOF Then
                    Pocet = Val(RS("cid").Value & "")
                Else
                    Pocet = 0
                End If
                RS.Close()
                RS = Nothing
                Return Pocet
            End Get
        End Property
        Public Shared ReadOnly Property FilesCount(ByVal IDFolder As Integer) As Integer
            Get
                Dim Pocet As Integer
                Dim RS As ADODB.Recordset = New ADODB.Recordset
                ' Counts files filed directly in this folder, not in its subfolders, with the same
                ' rule for NULL Deleted values.
                RS.Open("SELECT Count(ID) as cid FROM FILES WHERE ID_Folder=" & IDFolder & " and isnull(deleted,0)=0 ", CurrentConnection.mdCurrent.ADO, _
                         ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If Not RS.EOF Then
                    Pocet = Val(RS("cid").Value & "")
                Else
                    Pocet = 0
                End If
                RS.Close()
                RS = Nothing
                Return Pocet
            End Get
        End Property
        '-----------------------------------------------------------------------------
        Public Shared Function AddNew(ByVal Nazev As String, ByVal IDParent As Integer) As Integer
            Dim IDNew As Integer
            Try
                Dim RS As ADODB.Recordset = New ADODB.Recordset
                ' The new ID comes from NETCore.Database.NewID. The name and parent are written
                ' only if a row with that ID is then found, but the ID is returned either way, and
                ' any exception returns -1 instead.
                IDNew = NETCore.Database.NewID("FILES_Slozky")
                RS.Open("SELECT * FROM FILES_Slozky WHERE ID=" & IDNew, CurrentConnection.mdCurrent.ADO, _
                         ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not RS.EOF Then
                    RS("ID_Parent").Value = IDParent
                    RS("Nazev").Value = Nazev
                    RS.Update()
                End If
                RS.Close()
                RS = Nothing
                Return IDNew
            Catch
                Return -1
            End Try
        End Function
        Public Shared Function ImportFolderStructure(ByVal WithFiles As Boolean, ByVal ParentFolder As Integer) As Boolean
            Dim FolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
            ' Cancel or an empty path returns False before anything is created.
            If FolderBrowser.ShowDialog() <> DialogResult.OK Then Return False
            If FolderBrowser.SelectedPath = "" Then Return False
            Return ImportFolderStructure(FolderBrowser.SelectedPath, WithFiles, ParentFolder)
        End Function
        Public Shared Function ImportFolderStructure(ByVal FolderPath As String, ByVal WithFiles As Boolean, ByVal ParentFolder As Integer) As Boolean
            Try
                Dim FSlozka As DirectoryInfo = New DirectoryInfo(FolderPath)
                ' The chosen folder becomes a new child of ParentFolder. Files are imported from
                ' the chosen folder itself and from its subfolders.
                Dim NewID As Integer = AddNew(FSlozka.Name, ParentFolder)
                If WithFiles = True Then ImportFiles(FSlozka.FullName, NewID)
                ImportSubfolders(FSlozka.FullName, NewID, WithFiles)
                Return True
            Catch
                Return False
            End Try
        End Function
        Private Shared Sub ImportSubfolders(ByVal Folder As String, ByVal FolderID As Integer, ByVal WithFiles As Boolean)
            Dim Slozky As DirectoryInfo = New DirectoryInfo(Folder)
            Dim SubDir() As DirectoryInfo = Slozky.GetDirectories
            Dim i, NewFolderID As Integer
            ' Depth-first: each subdirectory gets its row under FolderID, then its files, then its
            ' own subtree. Importing A, which holds B, which holds C, creates A under the parent,
            ' B under A and C under B, and recursion goes as deep as the directory tree.
            For i = 0 To SubDir.Length - 1
                Dim FSlozka As DirectoryInfo = New DirectoryInfo(SubDir(i).FullName)
                NewFolderID = AddNew(FSlozka.Name, FolderID)
                If WithFiles = True Then
                    ImportFiles(FSlozka.FullName, NewFolderID)
                End If
                ImportSubfolders(FSlozka.FullName, NewFolderID, WithFiles)
            Next
        End Sub
        Private Shared Sub ImportFiles(ByVal Folder As String, ByVal FolderID As Integer)
            Dim NewFile As Files.File = New Files.File
            Dim FSlozka As DirectoryInfo = New DirectoryInfo(Folder)
            Dim Soubory() As FileInfo
            Dim i As Integer
            ' GetFiles lists only this directory's own files, since subdirectories are handled by
            ' ImportSubfolders; a single File object is reused for every insert.
            Soubory = FSlozka.GetFiles()
            For i = 0 To Soubory.Length - 1
                NewFile.Insert(Soubory(i).FullName, FolderID, False)
            Next
        End Sub
        '--------------------------------------------------------------------------------------------------------
        Public Shared Function DeleteFolder(ByVal ID As Integer, ByVal WithFiles As Boolean, ByVal Permanent As Boolean) As Boolean
            ' Permanent removes the row and reaches all its descendants through DeleteSubFolders.
            ' Otherwise only this folder is flagged. Its descendants are then seen as recycled
            ' through IsFolderInRecycled, and WithFiles has no effect.
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            If Permanent = True Then
                RS.Open("DELETE FILES_Slozky WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, _
                         ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If WithFiles = True Then
                    DeleteFiles(ID)
                End If
            Else
                RS.Open("UPDATE FILES_Slozky SET Deleted=1, Datum_Delete=GetDate() WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, _
                            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            RS = Nothing
            ' Runs in both modes; when not permanent, DeleteSubFolders only reads the direct
            ' children and changes nothing. In permanent mode this folder's row is already gone,
            ' but its children still carry its ID in ID_Parent, so they are still found.
            DeleteSubFolders(ID, Permanent, WithFiles)
            Return True
        End Function
        Private Shared Sub DeleteSubFolders(ByVal IDParent As Integer, ByVal Permanent As Boolean, ByVal WithFiles As Boolean)
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM FILES_Slozky WHERE ID_Parent=" & IDParent, CurrentConnection.mdCurrent.ADO, _
                     ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not RS.EOF
                ' Files of the descendants are deleted only when WithFiles was set, as for the folder itself.
                If Permanent = True And WithFiles = True Then DeleteFiles(RS("ID").Value)
                ' Recursion comes before this level's DELETE, so each child's own children are
                ' found and removed first. Rows therefore go bottom-up, with every level removed
                ' after the levels below it.
                If Permanent = True Then DeleteSubFolders(RS("ID").Value, Permanent, WithFiles)
                RS.MoveNext()
            Loop
            RS.Close()
            If Permanent = True Then
                RS.Open("DELETE FILES_Slozky WHERE ID_Parent=" & IDParent, CurrentConnection.mdCurrent.ADO, _
                         ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            RS = Nothing
        End Sub
        Private Shared Sub DeleteFiles(ByVal IDFolder As Integer)
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            ' Removes every FILES row in the folder, whether it is flagged Deleted or not.
            RS.Open("DELETE FILES WHERE ID_Folder=" & IDFolder, CurrentConnection.mdCurrent.ADO, _
                        ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RS = Nothing
        End Sub
        Public Shared Function RestoreFolder(ByVal ID As Integer, ByVal WithFiles As Boolean) As Boolean
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            ' Clears this folder's flag first; RestoreSubFolders then clears it on every
            ' descendant. This restores descendants that were flagged on their own before the
            ' ancestor was recycled.
            RS.Open("UPDATE FILES_Slozky SET Deleted=0 WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RS = Nothing
            RestoreSubFolders(ID)
            Return True
        End Function
        Private Shared Sub RestoreSubFolders(ByVal IDParent As Integer)
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM FILES_Slozky WHERE ID_Parent=" & IDParent, CurrentConnection.mdCurrent.ADO, _
                     ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not RS.EOF
                ' Recurses into each child before one UPDATE clears the flag on this level's
                ' children. Unlike DeleteSubFolders, it always descends the whole subtree.
                RestoreSubFolders(RS("ID").Value)
                RS.MoveNext()
            Loop
            RS.Close()
            RS.Open("UPDATE FILES_Slozky SET Deleted=0 WHERE ID_Parent=" & IDParent, CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RS = Nothing
        End Sub
    End Class
End Namespace
