Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Caller
Imports Core.IO.Files.Enums
Imports Core.DateTime

Namespace IO.Files
''' <summary>
''' Keeps each file in two databases under one shared ID. The FILES row on the ADO connection holds
''' the metadata: name, folder, size, flags and dates. The FILES row on the ADOFiles connection
''' holds the content in Soubor. Every Insert, Update, Export and Delete is logged to FILES_Protokol
''' through SaveAction. Older contents go to FILES_BackUp on the ADOFiles side. Contents can
''' optionally be encrypted with a password.
''' </summary>
Public Class File

#Region "Public Event handling"
    ''' <summary>
    ''' Export raises this with Max fixed at 50 and Val rising from 1 to 50. It fires only when the
    ''' rounded value changes, so a large file raises it at most 50 times.
    ''' </summary>
    Public Event FileReadProgress(ByVal Max As Long, ByVal Val As Long)
    ''' <summary>
    ''' FileReadStart and FileReadEnd bracket Insert, Export and each of the two phases of Update.
    ''' When a method leaves early or fails, the matching FileReadEnd is not raised, so handlers
    ''' should not count on the pair.
    ''' </summary>
    Public Event FileReadStart()
    Public Event FileReadEnd()
    ''' <summary>
    ''' Uses the same 0 to 50 scale as FileReadProgress. co tells a handler whether Encrypt or
    ''' Decrypt raised it.
    ''' </summary>
    Public Event EncryptProgress(ByVal Max As Long, ByVal Val As Long, ByVal co As CryptoOperation)
    Public Event EncryptStart(ByVal co As CryptoOperation)
    Public Event EncryptEnd(ByVal co As CryptoOperation)
    Public Event WipeProgress(ByVal Max As Long, ByVal Val As Long)
    ''' <summary>
    ''' WipeStart and WipeEnd bracket Wipe. If Wipe fails, WipeEnd is not raised.
    ''' </summary>
    Public Event WipeStart()
    Public Event WipeEnd()
#End Region

    ''' <summary>
    ''' Stores a disk file as a new record linked to a document. The flow is: read the bytes, fill
    ''' the metadata row, write the content row with the same ID, check that content was stored, log
    ''' the insert, then optionally wipe the source. Any exception is reported to the user rather
    ''' than thrown.
    ''' </summary>
    Public Sub Insert(ByVal File As String, ByVal IDFolder As Integer, ByVal AttachDocType As AttachDocType, ByVal AttachDocID As Integer, ByVal DeleteOrigin As Boolean)
        Dim r As ADODB.Recordset
        Dim rFiles As ADODB.Recordset
        Dim Nove_ID As Integer
        Dim bytes As Byte()

        Try
            RaiseEvent FileReadStart()

            ' DoEvents lets the UI handle the start event before the blocking work begins. Like
            ' every DoEvents call in this class, it also lets other UI events run in the middle of
            ' the operation.
            Application.DoEvents()
            'read bytes of file to array
            Dim fs As New System.IO.FileStream(File, FileMode.Open, FileAccess.Read)
            Dim br As New System.IO.BinaryReader(fs)
            ' The whole file is held in memory. CInt raises an OverflowException for files of 2
            ' GiB or more, which lands in the Catch below.
            bytes = br.ReadBytes(CInt(fs.Length))
            br.Close()
            fs.Close()

            r = New ADODB.Recordset
            rFiles = New ADODB.Recordset
            ' The row is edited, not added, so the row with the ID returned by NewID must already
            ' exist when this SELECT runs. If it does not, Nove_ID stays -1 and nothing is written
            ' to either database.
            r.Open("SELECT * from FILES where ID=" & NETCore.Database.NewID("FILES") & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nove_ID = -1
            If Not r.EOF Then
                r("Datum_Insert").Value = Now
                r("ID_Folder").Value = IDFolder
                r("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                Dim fi As New System.IO.FileInfo(File)
                ' Strips the extension from the file name, for example "report.pdf" with extension
                ' ".pdf" gives "report". F_Pripona keeps the dot, so F_Nazev followed by F_Pripona
                ' rebuilds the name.
                r("F_Nazev").Value = Replace(fi.Name, fi.Extension, "")
                r("F_Adresar").Value = fi.DirectoryName
                r("F_Pripona").Value = fi.Extension
                r("F_Velikost").Value = fi.Length
                r("F_Popis").Value = ""
                ' New records start plain, not deleted, and with backups off and zero versions.
                ' BackUpFile therefore does nothing for this file until Zalohovani is switched on
                ' through sFileInfo.
                r("Encrypted").Value = 0
                r("Deleted").Value = 0
                r("Zalohy").Value = 0
                r("Zalohy_Pocet").Value = 0

                r("AttachDocType").Value = AttachDocType
                r("AttachDocID").Value = AttachDocID

                r.Update()
                ' The ID is read back after Update. Nove_ID becomes the key used for the content
                ' row and for the protocol entry.
                Nove_ID = r("ID").Value
            End If

            r.Close()
            r = Nothing

            If Nove_ID <> -1 Then
                ' The content side may or may not already have a row with this ID. The EOF branch
                ' either adds one or overwrites the existing Soubor.
                rFiles.Open("SELECT * from FILES where ID=" & Nove_ID, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rFiles.EOF Then
                    rFiles.AddNew()
                    rFiles("ID").Value = Nove_ID
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                Else
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                End If

                rFiles.Close()
                rFiles = Nothing
            End If

            ' If the content did not arrive, ValidateIfFileSaved has already removed both rows and
            ' shown a message. The method then leaves without logging, without wiping the source
            ' and without raising FileReadEnd.
            If Not ValidateIfFileSaved(Nove_ID) Then
                Exit Sub
            End If

            SaveAction(Nove_ID, FileAction.Insert)

            ' The source is wiped only after its copy has been validated and logged, so a failed
            ' insert never destroys the original.
            If DeleteOrigin Then
                Wipe(File)
            End If

            RaiseEvent FileReadEnd()
            Application.DoEvents()

        Catch ex As Exception
            ' Every handler in this class follows the same pattern. Users whose interface type is
            ' Events get the method name and exception text as an event entry. All other users get
            ' a message box. Nothing is rethrown.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Stores an in-memory file with no attachment. SaveDelete is not read.
    ''' </summary>
    Public Sub Insert(ByVal File As MemoryStream, ByVal FileName As String, ByVal FileExtension As String, ByVal IDFolder As Integer, ByVal SaveDelete As Boolean)

        Dim r As ADODB.Recordset
        Dim rFiles As ADODB.Recordset
        Dim Nove_ID As Integer
        Dim bytes As Byte()

        Try
            RaiseEvent FileReadStart()

            Application.DoEvents()
            'read bytes of file to array
            bytes = File.ToArray

            r = New ADODB.Recordset
            rFiles = New ADODB.Recordset
            r.Open("SELECT * from FILES where ID=" & NETCore.Database.NewID("FILES") & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nove_ID = -1
            If Not r.EOF Then
                r("Datum_Insert").Value = Now
                r("ID_Folder").Value = IDFolder
                r("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                r("F_Nazev").Value = FileName
                ' With no real directory, F_Adresar gets this fixed marker text. Code reading
                ' F_Adresar back will see it instead of a path.
                r("F_Adresar").Value = "<memory stream>"
                r("F_Pripona").Value = FileExtension
                ' The size is the byte count of the stream's whole buffer, because ToArray ignores
                ' the stream's current Position.
                r("F_Velikost").Value = bytes.Length
                r("F_Popis").Value = ""
                r("Encrypted").Value = 0
                r("Deleted").Value = 0
                r("Zalohy").Value = 0
                r("Zalohy_Pocet").Value = 0

                ' -1 in both attachment columns marks a file that is not linked to any document.
                r("AttachDocType").Value = -1
                r("AttachDocID").Value = -1

                r.Update()
                Nove_ID = r("ID").Value
            End If

            r.Close()
            r = Nothing

            If Nove_ID <> -1 Then
                rFiles.Open("SELECT * from FILES where ID=" & Nove_ID, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rFiles.EOF Then
                    rFiles.AddNew()
                    rFiles("ID").Value = Nove_ID
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                Else
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                End If

                rFiles.Close()
                rFiles = Nothing
            End If

            If Not ValidateIfFileSaved(Nove_ID) Then
                Exit Sub
            End If

            SaveAction(Nove_ID, FileAction.Insert)


            RaiseEvent FileReadEnd()
            Application.DoEvents()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the other MemoryStream overload, but it stores the given attachment type and
    ''' document ID instead of -1.
    ''' </summary>
    Public Sub Insert(ByVal File As MemoryStream, ByVal FileName As String, ByVal FileExtension As String, ByVal IDFolder As Integer, ByVal AttachDocType As AttachDocType, ByVal AttachDocID As Integer)

        Dim r As ADODB.Recordset
        Dim rFiles As ADODB.Recordset
        Dim Nove_ID As Integer
        Dim bytes As Byte()

        Try
            RaiseEvent FileReadStart()

            Application.DoEvents()
            'read bytes of file to array
            bytes = File.ToArray

            r = New ADODB.Recordset
            rFiles = New ADODB.Recordset
            r.Open("SELECT * from FILES where ID=" & NETCore.Database.NewID("FILES") & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nove_ID = -1
            If Not r.EOF Then
                r("Datum_Insert").Value = Now
                r("ID_Folder").Value = IDFolder
                r("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                r("F_Nazev").Value = FileName
                r("F_Adresar").Value = "<memory stream>"
                r("F_Pripona").Value = FileExtension
                r("F_Velikost").Value = bytes.Length
                r("F_Popis").Value = ""
                r("Encrypted").Value = 0
                r("Deleted").Value = 0
                r("Zalohy").Value = 0
                r("Zalohy_Pocet").Value = 0

                r("AttachDocType").Value = AttachDocType
                r("AttachDocID").Value = AttachDocID

                r.Update()
                Nove_ID = r("ID").Value
            End If

            r.Close()
            r = Nothing

            If Nove_ID <> -1 Then
                rFiles.Open("SELECT * from FILES where ID=" & Nove_ID, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rFiles.EOF Then
                    rFiles.AddNew()
                    rFiles("ID").Value = Nove_ID
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                Else
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                End If

                rFiles.Close()
                rFiles = Nothing
            End If

            If Not ValidateIfFileSaved(Nove_ID) Then
                Exit Sub
            End If

            SaveAction(Nove_ID, FileAction.Insert)


            RaiseEvent FileReadEnd()
            Application.DoEvents()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the first path-based overload, with the attachment columns set to -1.
    ''' </summary>
    Public Sub Insert(ByVal File As String, ByVal IDFolder As Integer, ByVal DeleteOrigin As Boolean)

        Dim r As ADODB.Recordset
        Dim rFiles As ADODB.Recordset
        Dim Nove_ID As Integer
        Dim bytes As Byte()

        Try
            RaiseEvent FileReadStart()

            Application.DoEvents()
            'read bytes of file to array
            Dim fs As New System.IO.FileStream(File, FileMode.Open, FileAccess.Read)
            Dim br As New System.IO.BinaryReader(fs)
            bytes = br.ReadBytes(CInt(fs.Length))
            br.Close()
            fs.Close()

            r = New ADODB.Recordset
            rFiles = New ADODB.Recordset
            r.Open("SELECT * from FILES where ID=" & NETCore.Database.NewID("FILES") & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nove_ID = -1
            If Not r.EOF Then
                r("Datum_Insert").Value = Now
                r("ID_Folder").Value = IDFolder
                r("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
                Dim fi As New System.IO.FileInfo(File)
                r("F_Nazev").Value = Replace(fi.Name, fi.Extension, "")
                r("F_Adresar").Value = fi.DirectoryName
                r("F_Pripona").Value = fi.Extension
                r("F_Velikost").Value = fi.Length
                r("F_Popis").Value = ""
                r("Encrypted").Value = 0
                r("Deleted").Value = 0
                r("Zalohy").Value = 0
                r("Zalohy_Pocet").Value = 0

                ' -1 in both attachment columns means the file has no attachment.
                r("AttachDocType").Value = -1
                r("AttachDocID").Value = -1

                r.Update()
                Nove_ID = r("ID").Value
            End If

            r.Close()
            r = Nothing

            If Nove_ID <> -1 Then
                rFiles.Open("SELECT * from FILES where ID=" & Nove_ID, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rFiles.EOF Then
                    rFiles.AddNew()
                    rFiles("ID").Value = Nove_ID
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                Else
                    rFiles("Soubor").Value = bytes
                    rFiles.Update()
                End If

                rFiles.Close()
                rFiles = Nothing
            End If

            If Not ValidateIfFileSaved(Nove_ID) Then
                Exit Sub
            End If

            SaveAction(Nove_ID, FileAction.Insert)

            If DeleteOrigin Then
                Wipe(File)
            End If

            RaiseEvent FileReadEnd()
            Application.DoEvents()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the content row exists and its Soubor holds at least one byte.
    ''' Otherwise it deletes the FILES row on both connections and shows the localized error.
    ''' </summary>
    Private Function ValidateIfFileSaved(ByVal IDFile As Integer) As Boolean
        'Overi, ze soubor byl spravne ulozen a pokud neni, pak smaze jeho zaznamy a zobrazi chybovou hlasku
        Dim rValidation As New ADODB.Recordset
        rValidation.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rValidation.EOF Then
            ' An empty source file also stores zero bytes, so inserting a 0-byte file is treated
            ' as a failed save and removed.
            If rValidation("Soubor").ActualSize > 0 Then
                rValidation.Close()
                rValidation = Nothing
                Return True
            Else
                rValidation.Close()
                ' Open runs the DELETE statement without returning rows, which leaves the
                ' recordset closed, so the same object can run the second DELETE.
                rValidation.Open("DELETE FILES WHERE ID=" & IDFile, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rValidation.Open("DELETE FILES WHERE ID=" & IDFile, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                MsgBox(Translator.LocalizedStringByKey("<LS:952#>"), MsgBoxStyle.Critical)
                Return False
            End If
        Else
            ' This branch also handles Nove_ID = -1 from Insert. The DELETEs then match no rows,
            ' but the error message is still shown.
            rValidation.Close()
            rValidation.Open("DELETE FILES WHERE ID=" & IDFile, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rValidation.Open("DELETE FILES WHERE ID=" & IDFile, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            MsgBox(Translator.LocalizedStringByKey("<LS:952#>"), MsgBoxStyle.Critical)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Replaces the content of an existing record with a file from disk. First BackUpFile copies
    ''' the current content to FILES_BackUp, if backups are enabled, and only then is it
    ''' overwritten. There is no Catch, so errors reach the caller, which for FileRun is its Exited
    ''' handler.
    ''' </summary>
    Public Sub Update(ByVal IDFile As Integer, ByVal File As String, ByVal PWD As String)
        Dim r As ADODB.Recordset
        Dim rFiles As ADODB.Recordset
        Dim bytes As Byte()

        RaiseEvent FileReadStart()
        Application.DoEvents()

        '-------BACK UP-------------------
        BackUpFile(IDFile)
        '-------------------------
        RaiseEvent FileReadEnd()
        Application.DoEvents()

        RaiseEvent FileReadStart()
        Application.DoEvents()

        '-------UPDATE CURRENT------------
        'read bytes of file to array
        Dim fs As New System.IO.FileStream(File, FileMode.Open, FileAccess.ReadWrite, FileShare.Read)
        Dim br As New System.IO.BinaryReader(fs)
        ' The stream is opened ReadWrite with FileShare.Read and stays open until after both
        ' database writes. Other programs can read the file meanwhile but cannot write to it.
        bytes = br.ReadBytes(CInt(fs.Length))
        br.Close()

        r = New ADODB.Recordset
        rFiles = New ADODB.Recordset
        r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            ' Encrypted records are re-encrypted with the algorithm already stored in
            ' Encrypted_IDAlg. PWD must be the password used before, or later decryption fails.
            If Val(r("Encrypted").Value & "") = 1 Then
                bytes = Encrypt(bytes, PWD, r("Encrypted_IDAlg").Value)
            End If
            r("Datum_Update").Value = Now
            ' Stores the size after encryption. For example, a 100-byte file under AES with the
            ' default PKCS7 padding becomes 112 bytes.
            r("F_Velikost").Value = bytes.Length
            r.Update()
        End If
        r.Close()
        r = Nothing

        ' The content is written only when the content row already exists. Update never creates
        ' one.
        rFiles.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rFiles.EOF Then
            rFiles("Soubor").Value = bytes
            rFiles.Update()
        End If

        rFiles.Close()
        rFiles = Nothing

        fs.Close()
        fs = Nothing
        '-----------------------------
        SaveAction(IDFile, FileAction.Update)

        RaiseEvent FileReadEnd()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Soft delete. The metadata row stays, with Deleted = 1, size 0 and the delete date. The
    ''' content is cleared, and rows in FILES_BackUp are left as they are.
    ''' </summary>
    Public Sub Delete(ByVal IDFile As Integer)
        Try
            Dim r As New ADODB.Recordset
            Dim rFiles As New ADODB.Recordset

            r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not r.EOF Then
                r("Datum_Delete").Value = Now
                r("Deleted").Value = 1
                r("F_Velikost").Value = 0
                r.Update()
            End If
            r.Close()
            r = Nothing

            rFiles.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rFiles.EOF Then
                ' Clearing Soubor makes a later Export of this ID leave at its empty-content
                ' check.
                rFiles("Soubor").Value = Nothing
                rFiles.Update()
            End If
            rFiles.Close()
            rFiles = Nothing

            SaveAction(IDFile, FileAction.Delete)

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites a disk file in place, then deletes it. Errors are reported like the other
    ''' handlers, and WipeEnd is skipped when that happens.
    ''' </summary>
    Public Function Wipe(ByVal File As String) As Integer
        Try
            RaiseEvent WipeStart()
            Application.DoEvents()

            ' The Scripting FileSystemObject is used only for the final delete. Its force flag
            ' also removes read-only files.
            Dim iFS3obj = New Scripting.FileSystemObject

            Try
                'Clear read-only attribute so the file content can be overwritten in place
                System.IO.File.SetAttributes(File, FileAttributes.Normal)
            Catch
            End Try

            'temporary FileStream create
            Dim iFileStream As New FileStream(File, FileMode.OpenOrCreate)

            'loop to write 'random' bytes
            For ix As Long = 0 To Math.Max(500000, iFileStream.Length - 1)
                ' Writes start at offset 0, and the loop runs Math.Max(500000, Length - 1) + 1
                ' times. A 10-byte file gets 500,001 bytes written. A 2,000,000-byte file gets
                ' 2,000,000 bytes. Because of OpenOrCreate, a missing path is created and then
                ' wiped.
                iFileStream.WriteByte(CByte(Rnd() \ 1))
            Next

            ' Closing flushes the buffered bytes to disk before DeleteFile removes the file.
            iFileStream.Close()

            'Delete file by Scripting.FileSystemObject object
            iFS3obj.DeleteFile(File, True)

            RaiseEvent WipeEnd()
            Application.DoEvents()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes a stored file to disk, decrypting it with PWD when the record is encrypted. It then
    ''' sets Datum_Read and logs a Read action. There is no Catch, so errors such as a wrong
    ''' password reach the caller.
    ''' </summary>
    Public Sub Export(ByVal IDFile As Integer, ByVal File As String, ByVal PWD As String)
        Dim r2 As ADODB.Recordset
        Dim bytes As Byte()

        RaiseEvent FileReadStart()
        Application.DoEvents()

        r2 = New ADODB.Recordset
        r2.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r2.EOF Then
            ' Empty or cleared content, for example after Delete, exits without creating the
            ' target file, without logging and without FileReadEnd.
            If r2("Soubor").ActualSize = 0 Then
                r2.Close()
                Exit Sub
            Else
                bytes = r2("Soubor").Value
            End If
        End If
        r2.Close()
        r2 = Nothing

        Dim r As New ADODB.Recordset
        r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            If Val(r("Encrypted").Value & "") = 1 Then
                bytes = Decrypt(bytes, PWD, r("Encrypted_IDAlg").Value)
            End If

            ' FileMode.Create truncates an existing file at this path.
            Dim fs As New FileStream(File, FileMode.Create)
            Dim ix As Integer
            Dim _max As Integer = bytes.Length
            Dim iLastValue As Integer = 0
            Dim iVal As Integer

            For ix = 0 To bytes.Length - 1
                fs.WriteByte((bytes(ix)))

                ' The scaled progress runs from 0 to just under 50. For example, with 1000 bytes
                ' at index 500, 50/1000*500 = 25. The event fires only when that rounded value
                ' changes.
                iVal = Val(50 / bytes.Length * ix)
                If iLastValue <> iVal Then
                    iLastValue = iVal
                    RaiseEvent FileReadProgress(50, iVal)
                    Application.DoEvents()
                End If
            Next

            fs.Close()
            fs.Dispose()

            r("Datum_Read").Value = Now

            r.Update()
        End If
        r.Close()
        r = Nothing
        ' The Read action is logged whether or not the metadata row was found.
        SaveAction(IDFile, FileAction.Read)

        RaiseEvent FileReadEnd()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Writes the bytes to a new file named by a fresh GUID. No directory is given, so the file
    ''' lands in the process's current directory. Returns that bare name, or "" if anything fails.
    ''' </summary>
    Public Function ExportToDisc(ByVal File As Byte()) As String
        Dim FileGuid As String
        Dim bytes As Byte()
        Try
            FileGuid = Guid.NewGuid.ToString
            bytes = File
            Using fs As New FileStream(FileGuid, FileMode.Create)
                fs.Write(bytes, 0, bytes.Length)
            End Using
            Return FileGuid
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the full path it wrote to, or "" on any failure.
    ''' </summary>
    Public Function ExportToDisc(ByVal File As Byte(), ByVal Path As String) As String
        Dim FileGuid As String
        Dim bytes As Byte()
        Try
            FileGuid = Guid.NewGuid.ToString
            bytes = File
            ' Path & "" turns Nothing into "" before Trim. For example, " C:\tmp " gives "C:\tmp\"
            ' followed by the GUID, while Nothing gives "\" followed by the GUID.
            Dim FullPath As String = Trim(Path & "") & "\" & FileGuid
            Dim fs As New FileStream(FullPath, FileMode.Create)
            fs.Write(bytes, 0, bytes.Length)
            fs.Close()
            Return Trim(Path & "") & "\" & FileGuid
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Uses the caller's file name instead of a GUID. FileMode.Create overwrites an existing file
    ''' of that name.
    ''' </summary>
    Public Function ExportToDisc(ByVal File As Byte(), ByVal Path As String, ByVal FileName As String) As String
        Dim bytes As Byte()
        Try
            bytes = File
            Dim FullPath As String = Trim(Path & "") & "\" & FileName
            Dim fs As New FileStream(FullPath, FileMode.Create)
            fs.Write(bytes, 0, bytes.Length)
            fs.Close()
            Return Trim(Path & "") & "\" & FileName
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' File actions
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum FileAction
        ''' <summary>
        ''' These numbers are stored in FILES_Protokol.ID_Akce, so changing them would change the
        ''' meaning of existing log rows.
        ''' </summary>
        Insert = 1
        Update = 2
        Read = 3
        Delete = 4
    End Enum

    ''' <summary>
    ''' Logs one action on one file with the current user and time. It uses the same NewID pattern
    ''' as Insert, filling a pre-created row. If that row is not found, nothing is logged and no
    ''' error is raised.
    ''' </summary>
    Private Sub SaveAction(ByVal IDFile As Integer, ByVal Akce As FileAction)
        Dim r As New ADODB.Recordset
        r.Open("SELECT * from FILES_Protokol WHERE ID=" & NETCore.Database.NewID("FILES_Protokol"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            r("ID_Akce").Value = Akce
            r("ID_File").Value = IDFile
            r("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
            r("Datum").Value = Now
            r.Update()
        End If
        r.Close()
        r = Nothing
    End Sub

    ''' <summary>
    ''' Copies the current content of a file into a new FILES_BackUp row, then trims older backups
    ''' of that file so the newest Zalohovani_PocetVerzi remain. All of this happens only when
    ''' backups are enabled in the file's metadata.
    ''' </summary>
    Private Sub BackUpFile(ByVal IDFile As Integer)
        Dim FileInfo As New sFileInfo(IDFile)
        Dim r, rFiles As ADODB.Recordset
        Dim lngID As Integer

        'Zalohu vytvor jen tehdy, je-li pro soubor zalohovani zapnuto
        If Not FileInfo.Zalohovani Then
            Exit Sub
        End If

        r = New ADODB.Recordset
        rFiles = New ADODB.Recordset

        ' The content comes from the ADOFiles side. sFileInfo above read its settings from the
        ' metadata side.
        r.Open("SELECT * from FILES where ID=" & IDFile, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rFiles.Open("SELECT * from FILES_BackUp where ID=" & NETCore.Database.NewID("FILES_BackUp"), CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' A backup is written only when both the source content row and the pre-created backup row
        ' exist.
        If Not r.EOF And Not rFiles.EOF Then
            rFiles("ID_File").Value = IDFile
            rFiles("Datum").Value = Now
            rFiles("Soubor").Value = r("Soubor").Value
            rFiles.Update()
        End If

        r.Close()
        rFiles.Close()
        r = Nothing
        rFiles = Nothing

        'Docasny soubor pro uchovani posledniho zaznamu zalohy mezi poslednimi n-zaznamy, ktere se nemaji mazat
        Dim rDelTemp As ADODB.Recordset

        rDelTemp = New ADODB.Recordset
        ' Takes the IDs of the N newest backups of this file, newest first.
        rDelTemp.Open("SELECT TOP " & FileInfo.Zalohovani_PocetVerzi & " ID  from FILES_BackUp WHERE ID_File=" & IDFile & " ORDER BY ID Desc ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rDelTemp.EOF Then
            While Not rDelTemp.EOF
                ' When the loop ends, lngID holds the last ID read, which is the oldest of the N
                ' kept backups. If no rows are returned, lngID stays 0.
                lngID = CInt(rDelTemp("ID").Value)
                rDelTemp.MoveNext()
            End While
        End If
        rDelTemp.Close()

        'Smaz zaznamy zalohy starsi nez posledni ponechany zaznam
        If lngID > FileInfo.Zalohovani_PocetVerzi And FileInfo.Zalohovani_PocetVerzi > 0 Then
            ' For example, with N = 3 and backup IDs 10, 11, 12 and 13, the query returns 13, 12
            ' and 11, so lngID = 11. Since 11 > 3, the DELETE removes ID 10. With N = 0 the query
            ' returns no rows, so nothing is deleted and every backup is kept.
            rDelTemp.Open("DELETE  FILES_BackUp where ID<" & lngID & " AND ID_File=" & IDFile, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If

        rDelTemp = Nothing
    End Sub

    ''' <summary>
    ''' Copies a backup's content over its file's current content, then deletes that backup row, so
    ''' each backup can be restored once. The file's metadata, including size and encryption flag,
    ''' is not changed, and no action is logged.
    ''' </summary>
    Public Shared Function RestoreFile(ByVal IDBackUp As Integer) As Integer
        Dim rBackUp As New ADODB.Recordset
        Dim rFiles As New ADODB.Recordset

        rBackUp.Open("SELECT * from FILES_BackUp where ID=" & IDBackUp, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rBackUp.EOF Then
            rFiles.Open("SELECT * from FILES where ID=" & Val(rBackUp("ID_File").Value & ""), CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rFiles.EOF Then
                ' The bytes are copied as stored. A backup matches the current encryption state
                ' because EncryptFile and DecryptFile convert backups along with the main content.
                rFiles("Soubor").Value = rBackUp("Soubor").Value
                rFiles.Update()
            End If
        End If
        rBackUp.Close()
        rFiles.Close()

        rBackUp = Nothing
        rFiles = Nothing

        Dim rDelMoveTemp As New ADODB.Recordset
        rDelMoveTemp.Open("DELETE  FILES_BackUp where ID=" & IDBackUp, CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rDelMoveTemp = Nothing
    End Function

#Region "The beginning of druhe generace souboru"
    ''' <summary>
    ''' Tracks one temporary copy opened in an external program. When that program exits, a changed
    ''' copy is written back with Update, and the copy is then wiped.
    ''' </summary>
    Private Class FileRun
        ''' <summary>
        ''' WithEvents connects pc_Exited to pc, including after the constructor replaces pc with
        ''' the process that Process.Start returns.
        ''' </summary>
        Private WithEvents pc As New System.Diagnostics.Process
        Dim iFile As String
        Dim iFileID As Integer
        Dim fClass As File
        Dim ifi_1, ifi_2 As System.IO.FileInfo
        Dim iPWD As String

        ''' <summary>
        ''' No SynchronizingObject is set, so Exited is raised on a thread-pool thread. Update and
        ''' Wipe run there, not on the UI thread.
        ''' </summary>
        Private Sub pc_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc.Exited
            Try
                'Aktualizace souboru po jeho editaci
                ifi_2 = New System.IO.FileInfo(iFile)
                ' The UTC last-write time is compared with the value taken at start, so saving in
                ' the external program triggers a write-back. Opening the file without saving does
                ' not.
                If ifi_1.LastWriteTimeUtc <> ifi_2.LastWriteTimeUtc Then
                    fClass.Update(iFileID, iFile, iPWD)
                End If
                ' The temporary copy is wiped even when nothing changed, so no plain copy stays in
                ' the temp folder.
                fClass.Wipe(iFile)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub


        ''' <summary>
        ''' Starts the file with its shell association and keeps the password so Update can
        ''' re-encrypt on write-back. It records the file's write time so pc_Exited can detect
        ''' changes.
        ''' </summary>
        Sub New(ByVal File As String, ByVal IDFile As Integer, ByVal FileClass As File, ByVal PWD As String)
            fClass = FileClass
            iFileID = IDFile
            iFile = File
            iPWD = PWD
            pc = Process.Start(File)
            ' Exited is raised only after EnableRaisingEvents is set to True.
            pc.EnableRaisingEvents = True

            ifi_1 = New System.IO.FileInfo(File)
            Dim s As String = ifi_1.LastWriteTime

            pc.InitializeLifetimeService()
        End Sub
    End Class

    ''' <summary>
    ''' Holds a copy of one metadata row read from the ADO connection. Each settable property writes
    ''' the whole row back immediately through Update, so setting several properties costs one
    ''' database write each.
    ''' </summary>
    Public Class sFileInfo
        Private iID As Integer
        Private iIDFolder As Integer
        Private iIDUzivatel As Integer

        'Datumy
        Private iDatum_Insert As Date
        Private iDatum_Read As Date
        Private iDatum_Update As Date
        Private iDatum_Delete As Date

        'file parameters
        Private iF_Nazev As String
        Private iF_Adresar As String
        Private iF_Pripona As String
        Private iF_Velikost As Integer
        Private iF_Popis As String

        'zajisteni a zalohovani
        Private iEncrypted As Boolean
        Private iEncrypted_Alg As CryptoAlgorithm
        Private iZalohovani As Boolean
        Private iZalohovani_PocetVerzi As Integer

        ''' <summary>
        ''' If no row exists for IDFile, every field keeps its default and iID stays 0. Setters then
        ''' write to the row with ID 0.
        ''' </summary>
        Sub New(ByVal IDFile As Integer)
            Dim r As New ADODB.Recordset
            r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not r.EOF Then
                With Me
                    .iID = IDFile
                    .iIDFolder = Val(r("ID_Folder").Value & "")
                    .iIDUzivatel = Val(r("ID_Uzivatel").Value & "")
                    .iF_Nazev = Trim(r("F_Nazev").Value & "")
                    .iF_Adresar = Trim(r("F_Adresar").Value & "")
                    .iF_Pripona = Trim(r("F_Pripona").Value & "")
                    .iF_Velikost = Val(r("F_Velikost").Value & "")
                    .iF_Popis = Trim(r("F_Popis").Value & "")
                    .iDatum_Insert = mdDateTime.DateTimeFromString(r("Datum_Insert").Value & "")
                    .iDatum_Read = mdDateTime.DateTimeFromString(r("Datum_Read").Value & "")
                    .iDatum_Update = mdDateTime.DateTimeFromString(r("Datum_Update").Value & "")
                    .iDatum_Delete = mdDateTime.DateTimeFromString(r("Datum_Delete").Value & "")
                    ' Only a stored value of exactly 1 counts as True. Any other value, or an
                    ' empty field, reads as False.
                    If Val(r("Encrypted").Value & "") = 1 Then
                        .iEncrypted = True
                    Else
                        .iEncrypted = False
                    End If
                    .iEncrypted_Alg = Val(r("Encrypted_IDAlg").Value & "")

                    If Val(r("Zalohy").Value & "") = 1 Then
                        .iZalohovani = True
                    Else
                        .iZalohovani = False
                    End If
                    .iZalohovani_PocetVerzi = Val(r("Zalohy_Pocet").Value & "")
                End With
            End If
            r.Close()
            r = Nothing
        End Sub

        ''' <summary>
        ''' Writes the folder, user, name fields, description and flags back to the row. The dates
        ''' and Encrypted_IDAlg are not written, and Encrypted is read-only, so its stored value is
        ''' written back unchanged.
        ''' </summary>
        Private Sub Update()
            Dim r As New ADODB.Recordset
            r.Open("SELECT * from FILES where ID=" & Me.iID & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not r.EOF Then

                With Me
                    r("ID_Folder").Value = .iIDFolder
                    r("ID_Uzivatel").Value = .iIDUzivatel
                    r("F_Nazev").Value = .iF_Nazev
                    r("F_Adresar").Value = .iF_Adresar
                    r("F_Pripona").Value = .iF_Pripona
                    r("F_Velikost").Value = .iF_Velikost
                    r("F_Popis").Value = .iF_Popis

                    If .Encrypted Then
                        r("Encrypted").Value = 1
                    Else
                        r("Encrypted").Value = 0
                    End If

                    If .iZalohovani Then
                        r("Zalohy").Value = 1
                    Else
                        r("Zalohy").Value = 0
                    End If
                    r("Zalohy_Pocet").Value = .iZalohovani_PocetVerzi
                End With

                r.Update()

            End If

            r.Close()
            r = Nothing
        End Sub

        ReadOnly Property ID() As Integer
            Get
                Return Me.iID
            End Get
        End Property

        ''' <summary>
        ''' Like the other settable properties, the setter stores the value and at once writes the
        ''' full row to the database.
        ''' </summary>
        Property IDFolder() As Integer
            Get
                Return Me.iIDFolder
            End Get
            Set(ByVal Value As Integer)
                Me.iIDFolder = Value
                Update()
            End Set
        End Property

        Property IDUzivatel() As Integer
            Get
                Return Me.iIDUzivatel
            End Get
            Set(ByVal Value As Integer)
                Me.iIDUzivatel = Value
                Update()
            End Set
        End Property

        ReadOnly Property Datum_Insert() As Date
            Get
                Return Me.iDatum_Insert
            End Get
        End Property

        ReadOnly Property Datum_Read() As Date
            Get
                Return Me.iDatum_Read
            End Get
        End Property

        ReadOnly Property Datum_Update() As Date
            Get
                Return Me.iDatum_Update
            End Get
        End Property

        ReadOnly Property Datum_Delete() As Date
            Get
                Return Me.iDatum_Delete
            End Get
        End Property

        Property F_Nazev() As String
            Get
                Return Me.iF_Nazev
            End Get
            Set(ByVal Value As String)
                Me.iF_Nazev = Value
                Update()
            End Set
        End Property

        Property F_Adresar() As String
            Get
                Return Me.iF_Adresar
            End Get
            Set(ByVal Value As String)
                Me.iF_Adresar = Value
                Update()
            End Set
        End Property

        ReadOnly Property F_Pripona() As String
            Get
                Return Me.iF_Pripona
            End Get
        End Property

        ReadOnly Property F_Velikost() As Integer
            Get
                Return Me.iF_Velikost
            End Get
        End Property

        Property F_Popis() As String
            Get
                Return Me.iF_Popis
            End Get
            Set(ByVal Value As String)
                Me.iF_Popis = Value
                Update()
            End Set
        End Property

        ReadOnly Property Encrypted() As Boolean
            Get
                Return Me.iEncrypted
            End Get
        End Property

        ''' <summary>
        ''' BackUpFile reads this flag each time Update runs, so switching it on affects the next
        ''' content update.
        ''' </summary>
        Property Zalohovani() As Boolean
            Get
                Return Me.iZalohovani
            End Get
            Set(ByVal Value As Boolean)
                Me.iZalohovani = Value
                Update()
            End Set
        End Property

        ''' <summary>
        ''' BackUpFile keeps this many newest backups. 0 means no trimming.
        ''' </summary>
        Property Zalohovani_PocetVerzi() As Integer
            Get
                Return Me.iZalohovani_PocetVerzi
            End Get
            Set(ByVal Value As Integer)
                Me.iZalohovani_PocetVerzi = Value
                Update()
            End Set
        End Property

        ReadOnly Property Encrypted_Alg() As CryptoAlgorithm
            Get
                Return Me.iEncrypted_Alg
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds the result of GetEncryptKey: the password text and the algorithm chosen in the form.
    ''' </summary>
    Public Structure stCryptoKey
        Public Key As String
        Public Algorithm As CryptoAlgorithm

    End Structure

    ''' <summary>
    ''' Returns the trimmed Nazev of the FILES_Slozky row with this ID, or "" when there is no such
    ''' row.
    ''' </summary>
    Public Shared ReadOnly Property FolderName(ByVal ID As Integer) As String
        Get
            Dim res As String
            Dim r As New ADODB.Recordset
            r.Open("SELECT * from FILES_Slozky WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not r.EOF Then
                res = Trim(r("Nazev").Value & "")
            Else
                res = ""
            End If
            r.Close()
            r = Nothing
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Shows FrmEncrypt and takes the key from its Tag and the algorithm from the selected combo
    ''' item's DataValue. If the dialog is cancelled, it returns Key "" and Algorithm 0, so callers
    ''' must check Key before encrypting.
    ''' </summary>
    Public Shared Function GetEncryptKey() As stCryptoKey
        Dim Frm As New FrmEncrypt
        Dim r As stCryptoKey
        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            r.Key = Frm.Tag
            r.Algorithm = Frm.CboAlgoritmus.SelectedItem.DataValue
        Else
            r.Key = ""
            r.Algorithm = 0
        End If
        Return r
    End Function

    ''' <summary>
    ''' Returns the key the form leaves in its Tag, or "" if the dialog is cancelled.
    ''' </summary>
    Public Shared Function GetDecryptKey() As String
        Dim Frm As New FrmGetKey
        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Return Frm.Tag
        Else
            Return ""
        End If
    End Function

    Public Shared Sub WipeDisk()
    End Sub

    ''' <summary>
    ''' Encrypts a plain file's content and every one of its backups with the same password and
    ''' algorithm, then marks the record as encrypted. A record that is already encrypted is left
    ''' untouched, so content is never encrypted twice. F_Velikost is not updated.
    ''' </summary>
    Public Sub EncryptFile(ByVal IDFile As Integer, ByVal PWD As String, ByVal Alg As CryptoAlgorithm)
        Dim BackUpsPlain As Boolean = False
        Dim r As New ADODB.Recordset
        Dim rFiles As New ADODB.Recordset
        r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            ' The backup step below runs only when this branch runs, which keeps backups in the
            ' same state as the main content.
            If Val(r("Encrypted").Value & "") = 0 Then
                BackUpsPlain = True
                rFiles.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rFiles.EOF Then
                    Dim ms As Byte() = rFiles("Soubor").Value
                    ms = Encrypt(ms, PWD, Alg)
                    rFiles("Soubor").Value = ms
                    rFiles.Update()
                End If
                rFiles.Close()
                rFiles = Nothing
                r("Encrypted").Value = 1
                r("Encrypted_IDAlg").Value = Alg
                r.Update()
            End If
        End If
        r.Close()
        ' With the file already encrypted or missing, the method returns before the backups are
        ' touched.
        If Not BackUpsPlain Then
            r = Nothing
            Exit Sub
        End If

        ' Every backup of this file is assumed to be plain here, matching the main content's
        ' previous state.
        r.Open("SELECT * from FILES_BackUp where ID_File=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not r.EOF
            Dim ms As Byte() = r("Soubor").Value
            ms = Encrypt(ms, PWD, Alg)
            r("Soubor").Value = ms
            r.Update()
            r.MoveNext()
        End While
        r.Close()
        r = Nothing
    End Sub

    ''' <summary>
    ''' Decrypts the content and all backups with the stored algorithm and clears the Encrypted
    ''' flag. Encrypted_IDAlg is left in place. A record that is not encrypted is left untouched.
    ''' </summary>
    Public Sub DecryptFile(ByVal IDFile As Integer, ByVal PWD As String)
        Dim Alg As CryptoAlgorithm
        Dim BackUpsEncrypted As Boolean = False
        Dim r As New ADODB.Recordset
        Dim rFiles As New ADODB.Recordset
        r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            If Val(r("Encrypted").Value & "") = 1 Then
                BackUpsEncrypted = True
                rFiles.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rFiles.EOF Then
                    Dim ms As Byte() = rFiles("Soubor").Value
                    ms = Decrypt(ms, PWD, r("Encrypted_IDAlg").Value)
                    rFiles("Soubor").Value = ms
                    rFiles.Update()
                End If
                rFiles.Close()
                rFiles = Nothing

                r("Encrypted").Value = 0
                r.Update()
            End If
            ' This value is read from the same row after the flag update. Encrypted_IDAlg was not
            ' changed, so it still names the algorithm used for the backups.
            Alg = Val(r("Encrypted_IDAlg").Value & "")
        End If
        r.Close()
        If Not BackUpsEncrypted Then
            r = Nothing
            Exit Sub
        End If

        r.Open("SELECT * from FILES_BackUp where ID_File=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not r.EOF
            Dim ms As Byte() = r("Soubor").Value
            ms = Decrypt(ms, PWD, Alg)
            r("Soubor").Value = ms
            r.Update()
            r.MoveNext()
        End While
        r.Close()
        r = Nothing
    End Sub

    ''' <summary>
    ''' Builds a key from the password, picks the algorithm, and pushes the bytes one at a time
    ''' through an encrypting CryptoStream into memory. It returns the encrypted bytes and raises
    ''' EncryptProgress on a 0 to 50 scale.
    ''' </summary>
    Public Function Encrypt(ByVal ms As Byte(), ByVal PWD As String, ByVal Alg As CryptoAlgorithm) As Byte()

        RaiseEvent EncryptStart(CryptoOperation.Encrypt)
        Application.DoEvents()

        Dim bytes As Byte()
        ' Padding to 8 characters and UTF-16 encoding give at least 16 bytes. For example, "abc"
        ' becomes "abc*****", which is 16 bytes or 128 bits. That is valid for AES, RC2 and
        ' TripleDES, but DES cuts it to 8 bytes. A 10-character password gives 160 bits, which AES
        ' fills with zeros to its default 32 bytes.
        Dim passphraseBytes As Byte() = (New UnicodeEncoding).GetBytes(PWD.PadRight(8, "*"c))
        Dim mso As New MemoryStream
        Dim EncryptMethodProvider = New Object()
        Select Case Alg
            Case CryptoAlgorithm.AES_Rijndael
                EncryptMethodProvider = New System.Security.Cryptography.RijndaelManaged()
            Case CryptoAlgorithm.DES_CryptoService
                EncryptMethodProvider = New System.Security.Cryptography.DESCryptoServiceProvider()
            Case CryptoAlgorithm.DES_RC2
                EncryptMethodProvider = New System.Security.Cryptography.RC2CryptoServiceProvider()
            Case CryptoAlgorithm.DES_TripleDES
                EncryptMethodProvider = New System.Security.Cryptography.TripleDESCryptoServiceProvider()
        End Select
        ' A key of a size the algorithm does not take is cut or zero-filled to its default size; the IV is the first block of it.
        If Not EncryptMethodProvider.ValidKeySize(passphraseBytes.Length * 8) Then ReDim Preserve passphraseBytes(EncryptMethodProvider.KeySize \ 8 - 1)
        ' The IV is resized to one block: 16 bytes for AES and 8 bytes for DES, RC2 and TripleDES.
        ' For "abc" under AES, the IV equals the whole 16-byte key.
        Dim ivBytes As Byte() = passphraseBytes.Clone : ReDim Preserve ivBytes(EncryptMethodProvider.BlockSize \ 8 - 1)

        ' In Write mode, the CryptoStream encrypts what is written to it and passes the result on
        ' into mso.
        Dim encstream As New CryptoStream(mso, EncryptMethodProvider.CreateEncryptor(passphraseBytes, ivBytes), CryptoStreamMode.Write)

        Dim fromHere As Integer
        Dim _max As Integer = ms.Length
        Dim iLastValue As Integer = 0
        Dim iVal As Integer

        For fromHere = 0 To ms.Length - 1
            encstream.WriteByte(ms(fromHere))
            Try
                ' Uses the same 0 to 50 scaling as Export. The Try around it means a failing
                ' progress handler cannot stop the encryption.
                iVal = Val(50 / ms.Length * fromHere)
                If iLastValue <> iVal Then
                    iLastValue = iVal
                    RaiseEvent EncryptProgress(50, iVal, CryptoOperation.Encrypt)
                    Application.DoEvents()
                End If
            Catch
            End Try
        Next
        ' Close writes the final padded block. It must come before ToArray, or the last block
        ' would be missing from the result.
        encstream.Close()

        RaiseEvent EncryptEnd(CryptoOperation.Encrypt)
        Application.DoEvents()

        bytes = mso.ToArray
        mso.Close()
        Return bytes
    End Function

    ''' <summary>
    ''' Reverses Encrypt. The key and IV are built from the same password and algorithm, so both
    ''' must match the values used to encrypt.
    ''' </summary>
    Public Function Decrypt(ByVal ms As Byte(), ByVal PWD As String, ByVal Alg As CryptoAlgorithm) As Byte()

        RaiseEvent EncryptStart(CryptoOperation.Decrypt)
        Application.DoEvents()

        Dim passphraseBytes As Byte() = (New UnicodeEncoding).GetBytes(PWD.PadRight(8, "*"c))
        Dim mso As New MemoryStream
        Dim EncryptMethodProvider As Object = Nothing
        Select Case Alg
            Case CryptoAlgorithm.AES_Rijndael
                EncryptMethodProvider = New System.Security.Cryptography.RijndaelManaged()
            Case CryptoAlgorithm.DES_CryptoService
                EncryptMethodProvider = New System.Security.Cryptography.DESCryptoServiceProvider()
            Case CryptoAlgorithm.DES_RC2
                EncryptMethodProvider = New System.Security.Cryptography.RC2CryptoServiceProvider()
            Case CryptoAlgorithm.DES_TripleDES
                EncryptMethodProvider = New System.Security.Cryptography.TripleDESCryptoServiceProvider()
        End Select
        ' The key and IV are sized as in Encrypt.
        If Not EncryptMethodProvider.ValidKeySize(passphraseBytes.Length * 8) Then ReDim Preserve passphraseBytes(EncryptMethodProvider.KeySize \ 8 - 1)
        Dim ivBytes As Byte() = passphraseBytes.Clone : ReDim Preserve ivBytes(EncryptMethodProvider.BlockSize \ 8 - 1)
        Dim encstream As New CryptoStream(mso, EncryptMethodProvider.CreateDecryptor(passphraseBytes, ivBytes), CryptoStreamMode.Write)

        Dim fromHere As Integer
        Dim _max As Integer = ms.Length
        Dim iLastValue As Integer = 0
        Dim iVal As Integer

        For fromHere = 0 To ms.Length - 1
            encstream.WriteByte(ms(fromHere))
            Try
                iVal = Val(50 / ms.Length * fromHere)
                If iLastValue <> iVal Then
                    iLastValue = iVal
                    RaiseEvent EncryptProgress(50, iVal, CryptoOperation.Decrypt)
                    Application.DoEvents()
                End If
            Catch
            End Try
        Next
        ' With a wrong password or algorithm, the padding check usually fails here as a
        ' CryptographicException when the last block is processed. There is no Catch, so the
        ' exception reaches the caller.
        encstream.Close()

        RaiseEvent EncryptEnd(CryptoOperation.Decrypt)
        Application.DoEvents()

        ' The function's own name serves as the result variable. It is set from the decrypted
        ' bytes and then returned.
        Decrypt = mso.ToArray
        mso.Close()
        Return Decrypt
    End Function

    ''' <summary>
    ''' Opens a stored file for viewing or editing. The file is exported, decrypted if needed, into
    ''' a uniquely named copy under the temp folder, and FileRun then starts it and writes back any
    ''' changes when the program exits.
    ''' </summary>
    Public Sub Run(ByVal IDFile As Integer, ByVal PWD As String)
        Try
            Try
                ' Any error from creating the temp folder, for example when it already exists, is
                ' ignored by the empty Catch.
                If Not System.IO.File.Exists(Application.StartupPath & "\temp") Then
                    MkDir(Application.StartupPath & "\temp")
                End If
            Catch

            End Try

            Dim df As CoreOld = MdCore.df
            Dim sFI As sFileInfo
            Dim CopyFile As String

            Dim RunFile As FileRun

            Dim iGuid As String = df.STRING_UnicodeFormat(System.Guid.NewGuid.ToString, False)

            sFI = New sFileInfo(IDFile)
            ' The copy keeps the stored extension so the shell can pick the right program. For
            ' example, "report" and ".pdf" give a name like "report_", followed by the formatted
            ' GUID, followed by ".pdf".
            CopyFile = Application.StartupPath & "\temp\" & sFI.F_Nazev & "_" & iGuid & sFI.F_Pripona

            Application.DoEvents()
            ' The copy on disk is plain text even for encrypted records. FileRun re-encrypts on
            ' write-back through Update and wipes the copy afterwards.
            Export(IDFile, CopyFile, PWD)
            Application.DoEvents()

            ' The FileRun object is not kept in a field here. Its handler runs when the started
            ' process exits.
            RunFile = New FileRun(CopyFile, IDFile, Me, PWD)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the content decoded as an Image, or Nothing when no row exists. The bytes are not
    ''' decrypted, so encrypted records do not decode as images.
    ''' </summary>
    Public Function Load(ByVal IDFile As Integer) As Object
        Dim res As Object = Nothing
        Dim r As New ADODB.Recordset
        r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            Dim b As Byte() = r("Soubor").Value
            Dim ms As MemoryStream = New MemoryStream(b)
            ' The MemoryStream is not closed, because an Image loaded with FromStream needs its
            ' stream for as long as the image is used.
            Dim img As Image = Image.FromStream(ms)
            r.Close()
            Return img
        End If
        r.Close()
        r = Nothing
        Return res
    End Function

    ''' <summary>
    ''' Returns a MemoryStream over the stored bytes, or Nothing when no row exists. The content is
    ''' returned as stored, without decryption.
    ''' </summary>
    Public Function LoadStream(ByVal IDFile As Integer) As MemoryStream
        Dim res As MemoryStream = Nothing
        Dim r As New ADODB.Recordset
        r.Open("SELECT * from FILES where ID=" & IDFile & " ", CurrentConnection.mdCurrent.ADOFiles, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not r.EOF Then
            Dim b As Byte() = r("Soubor").Value
            Dim ms As MemoryStream = New MemoryStream(b)
            r.Close()
            Return ms
        End If
        r.Close()
        r = Nothing
        Return res
    End Function

#End Region

End Class
End Namespace
