' Shows, uploads, downloads, deletes and opens the files of one project item through a shared
' web-service client. InitFileView stores the IDs and client, builds one FileUploader and calls
' LoadFileList, which runs GetFileList on a BackgroundWorker and rebuilds lstFiles in
' RunWorkerCompleted. Toolbar clicks, drag-drop and double-clicks route every transfer through
' that FileUploader, whose TransferStart, TransferProgress and TransferEnd events drive the
' transfer panel through SetProgress. A double-clicked file is downloaded to the temp folder and
' opened by FileRun, which raises OnFileClosed when the program exits and the file's last-write
' time changed. InitFileView must run first, because iws and FileTreansferController are set only
' there.
Imports System.Runtime.InteropServices

Public Class ctlFilesView

    ''' <summary>
    ''' Set only by InitFileView, and the same client instance is handed to FileUploader, so list,
    ''' delete and transfer calls all go through one client.
    ''' </summary>
    Private iws As pws.ProjectWSClient
    Private WithEvents FileTreansferController As FileUploader
    ''' <summary>
    ''' The IDs stay -1 until InitFileView runs. They are sent with every GetFileList call and with
    ''' uploads of new files.
    ''' </summary>
    Private iIDProject As Integer = -1
    Private iIDProjectItem As Integer = -1
    Private iIDUser As Integer = -1
    ''' <summary>
    ''' Raised from the Finally of RunWorkerCompleted, so listeners get the row count even when
    ''' building the list failed.
    ''' </summary>
    Public Event OnFileCountChange(Count As Integer)

    ''' <summary>
    ''' Runs only the GetFileList call off the UI thread. Filling the list view happens back on the
    ''' UI thread in RunWorkerCompleted.
    ''' </summary>
    Private WithEvents bg As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Used with Invoke so LoadFileList can re-enter itself on the UI thread when called from
    ''' another thread.
    ''' </summary>
    Public Delegate Sub LoadFileList_CallBack()
    ''' <summary>
    ''' Lets SetProgress re-enter itself on the UI thread with the same five arguments.
    ''' </summary>
    Public Delegate Sub SetProgress_CallBack(Max As Integer, Val As Integer, Text As String, Show As Boolean, FinishedBytes As Long)

    ''' <summary>
    ''' The uploader is built from ws before LoadFileList starts, because later handlers rely on
    ''' both. Calling this again replaces the uploader and the IDs.
    ''' </summary>
    Public Sub InitFileView(IDProject As Integer, IDProjectItem As Integer, IDUser As Integer, ws As pws.ProjectWSClient)
        iws = ws
        FileTreansferController = New FileUploader(iws)
        iIDProject = IDProject
        iIDProjectItem = IDProjectItem
        iIDUser = IDUser
        LoadFileList()
    End Sub

#Region "BackGroundWorker handler"
    ''' <summary>
    ''' ReportProgress(100) sits in Finally so the toolbar is re-enabled even when GetFileList
    ''' throws. The exception then reaches RunWorkerCompleted through e.Error.
    ''' </summary>
    Private Sub bg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bg.DoWork
        bg.ReportProgress(0)
        Try
            Dim FL As pws.FileList = iws.GetFileList(iIDProject, iIDProjectItem)
            e.Result = FL
        Finally
            bg.ReportProgress(100)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. 0 locks the toolbar while the list is fetched and 100 unlocks it; no
    ''' other values are reported.
    ''' </summary>
    Private Sub bg_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bg.ProgressChanged
        If e.ProgressPercentage = 0 Then
            UltraToolbarsManager1.Enabled = False
        ElseIf e.ProgressPercentage = 100 Then
            UltraToolbarsManager1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reading e.Result throws when DoWork failed, so a service error lands in this Catch as a
    ''' message box. The Finally still restores the list and the buttons.
    ''' </summary>
    Private Sub bg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bg.RunWorkerCompleted
        Try
            Dim FL As pws.FileList
            Dim iInfo As pws.File

            Dim lvDataArray As pws.File()
            Dim lvData As Infragistics.Win.UltraWinListView.UltraListViewItem


            FL = CType(e.Result, pws.FileList)
            lvDataArray = FL.Items
            ' The old rows are removed before BeginUpdate, so a failed reload leaves an empty list
            ' rather than stale rows.
            lstFiles.Items.Clear()
            lstFiles.BeginUpdate()


            For Each iInfo In lvDataArray
                ' The item key is the file ID. Delete, Export and double-click read it back to
                ' identify the file on the service.
                lvData = New Infragistics.Win.UltraWinListView.UltraListViewItem(iInfo.ID)
                lvData.Value = iInfo.FileName & "." & iInfo.FileExt
                lstFiles.Items.Add(lvData)
                ' The Tag keeps the whole pws.File record. RefreshFileIcons casts it back to pick
                ' the image by extension.
                lvData.Tag = iInfo

                ' The sub-item keys must match the column keys defined on lstFiles. GetFileType
                ' needs the leading dot to find the registry entry.
                lvData.SubItems("Typ").Value = GetFileType("." & iInfo.FileExt)
                lvData.SubItems("Uzivatel").Value = iInfo.UserName
                lvData.SubItems("Datum").Value = iInfo.UploadDate
                lvData.SubItems("Velikost").Value = FileSizeToString(iInfo.FileSize)

                ' The image lists act as a per-extension cache. Each extension's shell icon is
                ' extracted once per control lifetime, and every row's extension is present in
                ' both lists before RefreshFileIcons runs.
                If Not ilSmall.Images.ContainsKey(iInfo.FileExt) Then
                    ilSmall.Images.Add(iInfo.FileExt, IconExtractor.clsIcon.GetDefaultIcon(iInfo.FileExt, IconExtractor.clsIcon.IconSize.SmallIcon).ToBitmap())
                End If

                If Not ilLarge.Images.ContainsKey(iInfo.FileExt) Then
                    ilLarge.Images.Add(iInfo.FileExt, IconExtractor.clsIcon.GetDefaultIcon(iInfo.FileExt, IconExtractor.clsIcon.IconSize.LargeIcon).ToBitmap())
                End If
            Next

            ' Icons are assigned only after all rows exist, because the image list to use depends
            ' on the current view.
            RefreshFileIcons()
        Catch ex As Exception
            MsgBox("Chyba v: " & Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
        Finally

            pnRefreshIndicator.Visible = False
            ' DoEvents lets the hidden indicator repaint before the list is re-enabled.
            Application.DoEvents()
            lstFiles.EndUpdate()
            lstFiles.Enabled = True
            SetButtonLayout()

            RaiseEvent OnFileCountChange(lstFiles.Items.Count)
        End Try

    End Sub

    ''' <summary>
    ''' Can be called from any thread. A request that arrives while a load is running is ignored
    ''' rather than queued.
    ''' </summary>
    Private Sub LoadFileList()

        If Me.InvokeRequired Then
            Dim d As LoadFileList_CallBack = New LoadFileList_CallBack(AddressOf LoadFileList)
            ' Invoke blocks until the UI thread has run LoadFileList.
            Me.Invoke(d, New Object() {})
        Else

            If Not bg.IsBusy Then
                lstFiles.Enabled = False
                pnRefreshIndicator.Visible = True
                ' Pumps messages so the disabled list and the refresh indicator paint before the
                ' worker starts.
                Application.DoEvents()

                bg.WorkerReportsProgress = True

                If Not bg.IsBusy Then
                    bg.RunWorkerAsync()
                End If
            End If

        End If
    End Sub
#End Region


    ''' <summary>
    ''' Details rows take icons from ilSmall and Thumbnails rows from ilLarge. Any other view leaves
    ''' the images unchanged. Each Tag must be a pws.File whose extension key exists in the image
    ''' list, as RunWorkerCompleted ensures.
    ''' </summary>
    Private Sub RefreshFileIcons()
        Select Case lstFiles.View
            Case Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
                lstFiles.BeginUpdate()
                For Each lv As Infragistics.Win.UltraWinListView.UltraListViewItem In lstFiles.Items
                    lv.Appearance.Image = ilSmall.Images.Item(CType(lv.Tag, pws.File).FileExt)
                Next
                lstFiles.EndUpdate()

            Case Infragistics.Win.UltraWinListView.UltraListViewStyle.Thumbnails
                lstFiles.BeginUpdate()
                For Each lv As Infragistics.Win.UltraWinListView.UltraListViewItem In lstFiles.Items
                    lv.Appearance.Image = ilLarge.Images.Item(CType(lv.Tag, pws.File).FileExt)
                Next
                lstFiles.EndUpdate()
        End Select
    End Sub

    ''' <summary>
    ''' Dispatches on tool keys, which must match the keys defined in the toolbar manager.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim IE As New IconExtractor
        Dim iFiles As System.Windows.Forms.OpenFileDialog
        Dim i As Integer

        Select Case e.Tool.Key
            Case "Import"
                iFiles = New System.Windows.Forms.OpenFileDialog
                iFiles.Multiselect = True
                If iFiles.ShowDialog() = DialogResult.OK Then
                    ' Each UploadFile call blocks until that file is done, so the files go up one
                    ' after another on the UI thread. SetProgress's DoEvents keeps the panel and
                    ' the Cancel button responsive meanwhile.
                    For i = 0 To iFiles.FileNames.Length - 1
                        FileTreansferController.UploadFile(iIDProject, iIDProjectItem, iIDUser, iFiles.FileNames(i))
                    Next
                End If
                ' The list is reloaded even when the dialog was cancelled.
                LoadFileList()
            Case "ViewDetails"
                ' Toggles between Details and Thumbnails. Icons are then reassigned, because each
                ' view draws from a different image list.
                If lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details Then
                    lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Thumbnails
                Else
                    lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
                End If
                RefreshFileIcons()
            Case "ViewIcons"
                ' Same toggle as above, followed by the icon refresh the new view needs.
                If lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details Then
                    lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Thumbnails
                Else
                    lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
                End If
                RefreshFileIcons()
            Case "Aktualizovat"
                LoadFileList()
            Case "Delete"
                ' Anything but an explicit Yes leaves without deleting.
                If MsgBox("Opravdu trvale odstranit označené soubory?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
                Dim rsp As pws.wsResponse

                ' One DeleteFile call per selected row, passing the row key (the file ID). The
                ' reload afterwards shows what the service still holds.
                For i = 0 To lstFiles.SelectedItems.Count - 1
                    rsp = iws.DeleteFile(lstFiles.SelectedItems.Item(i).Key)
                Next
                LoadFileList()

            Case "Export"
                Export()

        End Select

    End Sub

#Region "Transfer"

    ''' <summary>
    ''' Show=False hides the transfer panel once a transfer finishes, fails or is cancelled.
    ''' </summary>
    Private Sub FileTreansferController_TransferEnd(Act As FileUploader.FileAction) Handles FileTreansferController.TransferEnd
        SetProgress(100, 100, "", False, 0)
    End Sub

    Private Sub FileTreansferController_TransferProgress(PercentFinished As Integer, BytesFinished As Long, Speed As Integer, SecondsPast As Integer, SecondRemaining As Integer, FileName As String, Act As FileUploader.FileAction) Handles FileTreansferController.TransferProgress
        ' Max is fixed at 100, so PercentFinished maps straight onto the progress bar. The label
        ' prefix depends on the direction.
        SetProgress(100, PercentFinished, IIf(Act = FileUploader.FileAction.Download, "Stažení souboru: ", "Nahrávání souboru: ") & FileName, True, BytesFinished)
    End Sub

    Private Sub FileTreansferController_TransferStart(FileName As String, Act As FileUploader.FileAction) Handles FileTreansferController.TransferStart
        ' Opens the panel at 0 % with the file name before the first block moves.
        SetProgress(100, 0, IIf(Act = FileUploader.FileAction.Download, "Stažení souboru: ", "Nahrávání souboru: ") & FileName, True, 0)
    End Sub

    ''' <summary>
    ''' The transfer runs on whatever thread called FileUploader, so this marshals to the UI thread
    ''' when needed. DoEvents then repaints and processes clicks, which is how btnCancelTransfer is
    ''' handled while a synchronous transfer runs.
    ''' </summary>
    Private Sub SetProgress(Max As Integer, Val As Integer, Text As String, Show As Boolean, FinishedBytes As Long)
        If pnTransfer.InvokeRequired Then
            Dim d As SetProgress_CallBack = New SetProgress_CallBack(AddressOf SetProgress)
            Me.Invoke(d, New Object() {Max, Val, Text, Show, FinishedBytes})
        Else
            pnTransfer.Visible = Show

            UltraProgressBar1.Maximum = Max
            UltraProgressBar1.Value = Val

            lblProgressInfo.Text = Text
            lblBytesTransfered.Text = "Přeneseno: " & FileSizeToString(FinishedBytes)

            Application.DoEvents()
        End If
    End Sub

    Private Sub btnCancelTransfer_Click(sender As Object, e As EventArgs) Handles btnCancelTransfer.Click
        ' Only sets a flag. The running upload or download checks it before its next block.
        FileTreansferController.CancelTransfer()
    End Sub

#End Region

    Private Sub lstFiles_ItemActivated(sender As Object, e As Infragistics.Win.UltraWinListView.ItemActivatedEventArgs) Handles lstFiles.ItemActivated
    End Sub

    ''' <summary>
    ''' Raised by FileRun after the opened program exits with the file changed. The re-upload uses
    ''' the IDs, name and extension stored in f, not this control's fields.
    ''' </summary>
    Private Sub OnFileClosed(f As pws.File, LocalTempFile As String)
        If MsgBox("Soubor: " & f.FileName & "." & f.FileExt & " byl změněn. Aktualizovat soubor v uložišti?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            FileTreansferController.UploadFile(LocalTempFile, f)
            LoadFileList()
        End If
    End Sub

    Private Sub lstFiles_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles lstFiles.ItemDoubleClick
        Dim FL As FileUploader.DownloadedFile
        ' Val turns the string item key back into the numeric file ID. With one argument,
        ' DownloadFile writes to the temp folder under a GUID-suffixed name.
        FL = FileTreansferController.DownloadFile(Val(e.Item.Key))

        If FL.Valid Then
            Try
                ' The FileRun constructor already starts the associated program, so a missing file
                ' association surfaces as an exception here.
                Dim fr As New FileRun(FL.LocalTemFileFullPath, FL.FileInfo)
                AddHandler fr.OnFileClosed, AddressOf OnFileClosed
            Catch ex As Exception
                ' No program is associated with the file type (e.g. no xdg-open under Mono).
                MsgBox("Soubor nelze otevřít: " & FL.LocalTemFileFullPath & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Else
            ' DownloadFile reports failure only through Valid = False; it does not throw.
            MsgBox("Chyba při stahování souboru")
        End If
    End Sub


#Region "[Toolbar Button]"

    Private Sub lstFiles_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles lstFiles.ItemSelectionChanged
        SetButtonLayout()
    End Sub


    ''' <summary>
    ''' Delete and Export are enabled exactly when at least one row is selected. This runs after
    ''' each selection change and after each reload.
    ''' </summary>
    Private Sub SetButtonLayout()

        If lstFiles.SelectedItems.Count = 0 Then
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
        End If

        If lstFiles.SelectedItems.Count > 0 Then
            UltraToolbarsManager1.Tools.Item("Export").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools.Item("Export").SharedProps.Enabled = False
        End If

    End Sub

#End Region

#Region "[Export/import files]"

    Private Sub Grd_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) _
            Handles lstFiles.DragEnter

        ' Only Explorer-style file drops are accepted, and always as a copy.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub Grd_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles lstFiles.DragDrop
        ' For FileDrop data, GetData returns the dropped full paths as a string array.
        Dim s() As String = e.Data.GetData(DataFormats.FileDrop)
        Dim i As Integer

        Try
            ' Each path is uploaded in turn to this control's project item. UploadFile shows its
            ' own errors, so this Catch handles only failures outside it.
            For i = 0 To s.Length - 1
                FileTreansferController.UploadFile(iIDProject, iIDProjectItem, iIDUser, s(i))
            Next

            LoadFileList()

        Catch
            MsgBox("Invalid File", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Fetches fresh file info for each selected row and downloads it into the chosen folder as
    ''' name.ext. The guard tests the total row count, and with no selection the loop runs zero
    ''' times.
    ''' </summary>
    Private Sub Export()

        If lstFiles.Items.Count > 0 Then
            Dim iFiles As New FolderBrowserDialog()
            Dim i As Integer
            Dim f As pws.File

            iFiles.ShowNewFolderButton = True
            iFiles.RootFolder = Environment.SpecialFolder.MyComputer

            If iFiles.ShowDialog() = DialogResult.OK Then
                For i = 0 To lstFiles.SelectedItems.Count - 1

                    f = iws.GetFileInfo(lstFiles.SelectedItems.Item(i).Key)

                    ' A non-empty DestFileName makes DownloadFile build SelectedPath & "\" & name.
                    ' An existing file of that name is overwritten, because the first block is
                    ' written with FileMode.Create.
                    FileTreansferController.DownloadFile(f.ID, iFiles.SelectedPath, f.FileName & "." & f.FileExt)

                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Thresholds are 1024 and 1024000 bytes, and divisors 1024 and 1024000. For example, 512 gives
    ''' "512 bajtů", 1,000,000 gives 976.56 formatted "#0" as "977 kB", and 2,048,000 gives "2.00
    ''' MB" with the current culture's decimal separator.
    ''' </summary>
    Public Function FileSizeToString(Size As Long) As String
        If Size < 1024 Then
            FileSizeToString = Val(Size) & " bajtů"
        ElseIf Size >= 1024 And Size < 1024000 Then
            FileSizeToString = Format(Val(Size / 1024), "#0") & " kB"
        Else
            FileSizeToString = Format(Size / 1024000, "#0.00") & " MB"
        End If
    End Function

    ''' <summary>
    ''' Two-step lookup: the extension key's default value names a class key, and that key's default
    ''' value is the description. When a value is absent, GetValue returns the extension passed in.
    ''' Any exception leaves the empty string.
    ''' </summary>
    Public Function GetFileType(fileExtension As String) As String
        Dim filetype As String = ""
        Try
            Dim regKey As String
            regKey = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" + fileExtension, "", fileExtension)
            filetype = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" + regKey, "", fileExtension)
        Catch ex As Exception
        End Try
        Return filetype
    End Function

#End Region

#Region "File transfer"

    ''' <summary>
    ''' Transfers run synchronously on the caller's thread, and every event is raised on that
    ''' thread. All transfers share one isCanceled flag, which each transfer resets to False at its
    ''' start.
    ''' </summary>
    Public Class FileUploader
        Private iws As pws.ProjectWSClient
        Public Event TransferStart(FileName As String, Act As FileAction)
        Public Event TransferEnd(Act As FileAction)
        Public Event TransferProgress(PercentFinished As Integer, BytesFinished As Long, Speed As Integer, SecondsPast As Integer, SecondRemaining As Integer, FileName As String, Act As FileAction)

        ''' <summary>
        ''' Bytes per service call. A 100,000-byte file goes up as three 32,768-byte blocks plus one
        ''' of 1,696.
        ''' </summary>
        Private iBlockSize As Long = 32768
        Private isCanceled As Boolean = False

        Public Enum FileAction As Integer
            Upload = 1
            Download = 2
        End Enum

        ''' <summary>
        ''' Valid is True only when built through the two-argument constructor, that is, after a
        ''' complete download.
        ''' </summary>
        Public Class DownloadedFile
            Public FileInfo As pws.File
            Public LocalTemFileFullPath As String
            Public Valid As Boolean = False

            Public Sub New(f As pws.File, lp As String)
                FileInfo = f
                LocalTemFileFullPath = lp
                Valid = True
            End Sub

            Public Sub New()
                Valid = False
            End Sub
        End Class

        Public Sub New(ws As pws.ProjectWSClient)
            iws = ws
        End Sub

        Public Sub CancelTransfer()
            isCanceled = True
        End Sub

        ''' <summary>
        ''' Re-uploads a local file under an existing record's project, item, user, name and
        ''' extension. The service sees UploadFileBegin, one UploadFile per block, then
        ''' UploadFileCommit; a zero-length file makes no service calls at all.
        ''' </summary>
        Public Sub UploadFile(TempFileFullPath As String, FileInfo As pws.File)
            Dim br As IO.BinaryReader = Nothing
            Dim fs As IO.FileStream = Nothing
            Try
                Dim BytesSent As Long
                Dim FileExt, FilePath, FileName As String
                Dim IDProject, IDProjectItem, IDUser As Integer
                Dim LastPercent As Double
                Dim StartTime As DateTime
                Dim Buffer() As Byte
                Dim fi As IO.FileInfo
                Dim rsp As pws.wsResponse
                Dim TickEnd, TickStart As Long

                RaiseEvent TransferStart(FileInfo.FileName & "." & FileInfo.FileExt, FileAction.Upload)
                RaiseEvent TransferProgress(0, 0, 0, 0, 0, FileInfo.FileName & "." & FileInfo.FileExt, FileAction.Upload)

                isCanceled = False
                FilePath = TempFileFullPath
                FileExt = FileInfo.FileExt
                FileName = FileInfo.FileName
                IDProject = FileInfo.IDProject
                IDProjectItem = FileInfo.IDProjectItem
                IDUser = FileInfo.IDUser

                fi = New IO.FileInfo(FilePath)
                fs = New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read)
                br = New IO.BinaryReader(fs)

                StartTime = Now
                LastPercent = 0
                BytesSent = 0

                If fi.Length > 0 Then
                    rsp = iws.UploadFileBegin(IDProject, IDProjectItem, IDUser, FileName, FileExt, fi.Length)

                    ' Each block call repeats the full metadata and total length. The cancel check
                    ' comes after reading and before sending, and a cancel skips the commit.
                    Do While BytesSent < fi.Length
                        Buffer = br.ReadBytes(CInt(iBlockSize))
                        If isCanceled Then
                            Exit Do
                        End If

                        TickStart = Environment.TickCount
                        rsp = iws.UploadFile(IDProject, IDProjectItem, IDUser, FileName, FileExt, fi.Length, Buffer)
                        TickEnd = Environment.TickCount

                        BytesSent += Buffer.Length

                        ' CInt turns the percentage into a whole number before Math.Round, so an
                        ' event fires only when the whole percent changes. At 32,768 of 100,000
                        ' bytes this gives 33, and the reported bytes are 100000/100*33 = 33,000.
                        If LastPercent <> Math.Round(CInt(100 / fi.Length * BytesSent), 1) Then
                            LastPercent = Math.Round(CInt(100 / fi.Length * BytesSent), 1)
                            RaiseEvent TransferProgress(CInt(LastPercent), CLng(fi.Length / 100 * LastPercent), CInt(GetTransferSpeedPerSec(New TimeSpan(Now.Ticks - StartTime.Ticks), BytesSent)), 0, 0, FileInfo.FileName & "." & FileInfo.FileExt, FileAction.Upload)
                        End If
                    Loop

                    If Not isCanceled Then
                        rsp = iws.UploadFileCommit(IDProject, IDProjectItem, IDUser, FileName, FileExt, fi.Length)
                    End If
                End If

                ' Setting the streams to Nothing after closing makes the Finally skip a second
                ' Close.
                fi = Nothing
                fs.Close()
                fs = Nothing
                br.Close()
                br = Nothing
                Buffer = Nothing

            Catch ex As Exception
                ' Errors are shown to the user and not rethrown, so callers cannot tell a failed
                ' upload apart. TransferEnd still fires from the Finally and hides the panel.
                MsgBox("Chyba v: " & Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
            Finally
                If br IsNot Nothing Then br.Close()
                If fs IsNot Nothing Then fs.Close()
                RaiseEvent TransferEnd(FileAction.Upload)
            End Try
        End Sub

        ''' <summary>
        ''' Same begin, block and commit sequence as the overload above, but the name and extension
        ''' come from the path and the IDs from the arguments.
        ''' </summary>
        Public Sub UploadFile(IDProject As Integer, IDProjectItem As Integer, IDUser As Integer, FullPath As String)
            Dim br As IO.BinaryReader = Nothing
            Dim fs As IO.FileStream = Nothing
            Try
                Dim BytesSent As Long
                Dim FileExt, FilePath, FileName As String
                Dim LastPercent As Double
                Dim StartTime As DateTime
                Dim Buffer() As Byte
                Dim fi As IO.FileInfo
                Dim rsp As pws.wsResponse
                Dim TickEnd, TickStart As Long

                isCanceled = False
                FilePath = FullPath
                ' Takes the text after the last dot. For example, "C:\dir\report.final.pdf" gives
                ' "pdf".
                FileExt = Mid(FilePath, FilePath.LastIndexOf(".") + 2)
                ' Starts after the last backslash, with a length of the rest minus one minus the
                ' extension, which drops the dot. The path above gives "report.final". A path with
                ' no dot makes the length negative, so Mid throws and the Catch reports it before
                ' any service call.
                FileName = Mid(FilePath, FilePath.LastIndexOf("\") + 2, Mid(FilePath, FilePath.LastIndexOf("\") + 3).Length - FileExt.Length)

                RaiseEvent TransferStart(FileName & "." & FileExt, FileAction.Upload)
                RaiseEvent TransferProgress(0, 0, 0, 0, 0, FileName & "." & FileExt, FileAction.Upload)

                fi = New IO.FileInfo(FilePath)
                fs = New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read)
                br = New IO.BinaryReader(fs)

                StartTime = Now
                LastPercent = 0
                BytesSent = 0

                If fi.Length > 0 Then
                    rsp = iws.UploadFileBegin(IDProject, IDProjectItem, IDUser, FileName, FileExt, fi.Length)

                    Do While BytesSent < fi.Length
                        Buffer = br.ReadBytes(CInt(iBlockSize))
                        If isCanceled Then
                            Exit Do
                        End If

                        TickStart = Environment.TickCount
                        rsp = iws.UploadFile(IDProject, IDProjectItem, IDUser, FileName, FileExt, fi.Length, Buffer)
                        TickEnd = Environment.TickCount

                        BytesSent += Buffer.Length

                        If LastPercent <> Math.Round(CInt(100 / fi.Length * BytesSent), 1) Then
                            LastPercent = Math.Round(CInt(100 / fi.Length * BytesSent), 1)
                            RaiseEvent TransferProgress(CInt(LastPercent), CLng(fi.Length / 100 * LastPercent), CInt(GetTransferSpeedPerSec(New TimeSpan(Now.Ticks - StartTime.Ticks), BytesSent)), 0, 0, FileName & "." & FileExt, FileAction.Upload)
                        End If
                    Loop

                    If Not isCanceled Then
                        rsp = iws.UploadFileCommit(IDProject, IDProjectItem, IDUser, FileName, FileExt, fi.Length)
                    End If
                End If

                fi = Nothing
                fs.Close()
                fs = Nothing
                br.Close()
                br = Nothing
                Buffer = Nothing

            Catch ex As Exception
                MsgBox("Chyba v: " & Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
            Finally
                If br IsNot Nothing Then br.Close()
                If fs IsNot Nothing Then fs.Close()
                RaiseEvent TransferEnd(FileAction.Upload)
            End Try
        End Sub

        ''' <summary>
        ''' Counts only whole elapsed seconds, so anything under one second returns 0. The result is
        ''' KiB per second: 65,536 bytes in 2.7 s gives 64 / 2 = 32.
        ''' </summary>
        Public Shared Function GetTransferSpeedPerSec(t As TimeSpan, Bytes As Long) As Long
            Try
                Dim Seconds As Long = t.Seconds + t.Minutes * 60 + t.Hours * 3600 + t.Days * 86400
                If Seconds = 0 Then
                    Return 0
                End If
                GetTransferSpeedPerSec = CLng(Bytes / 1024 / Seconds)
            Catch
                GetTransferSpeedPerSec = 0
            End Try
        End Function

        ''' <summary>
        ''' An empty DestFileName makes the overload below generate a unique name, and GetTempPath
        ''' already ends with a separator.
        ''' </summary>
        Public Function DownloadFile(ID As Integer) As DownloadedFile
            Return DownloadFile(ID, IO.Path.GetTempPath(), "")
        End Function

        ''' <summary>
        ''' Never throws to the caller. Any failure, including cancellation or an invalid name,
        ''' returns a DownloadedFile with Valid = False, and a partly written local file is deleted.
        ''' </summary>
        Public Function DownloadFile(ID As Integer, TempFolder As String, DestFileName As String) As DownloadedFile
            Dim FirstBlock As pws.DownloadFileBlockResponse = Nothing
            Dim NextBlock As pws.DownloadFileBlockResponse = Nothing
            Dim BytesReceived As Long
            Dim f As pws.File
            Dim LocalFile As String
            Dim LastPercent As Double
            Dim StartTime As DateTime
            Dim TickEnd, TickStart As Long
            Dim RetryCount As Integer
            Dim fsNew, fsAppend As IO.FileStream

            Try
                RaiseEvent TransferStart("Zjištování informací o souboru", FileAction.Download)
                isCanceled = False
                f = iws.GetFileInfo(ID)
                RaiseEvent TransferProgress(0, 0, 0, 0, 0, f.FileName & "." & f.FileExt, FileAction.Download)

                StartTime = Now
                LastPercent = 0
                BytesReceived = 0

                If DestFileName.Length = 0 Then
                    ' For example, file "report" with extension "pdf" becomes
                    ' "<temp>report_<guid>.pdf". The GUID keeps repeated opens of the same file
                    ' from colliding.
                    LocalFile = TempFolder & LocalFileName(f.FileName & "_" & Guid.NewGuid().ToString & "." & f.FileExt)
                Else
                    LocalFile = TempFolder & "\" & LocalFileName(DestFileName)
                End If

                Try
                    ' Stops once the received byte count reaches the FileSize that GetFileInfo
                    ' reported. Each block is requested by offset, so the service decides the
                    ' block's actual length.
                    Do While BytesReceived < f.FileSize
                        If isCanceled Then
                            Throw New OperationCanceledException()
                        End If
                        ' The retry counter resets for every block, which allows up to three
                        ' attempts per block.
                        RetryCount = 0
                        TickStart = Environment.TickCount

                        If BytesReceived = 0 Then
                            Do
                                Try
                                    FirstBlock = iws.DownloadFileBlock(f, 0, CInt(iBlockSize))
                                    Exit Do
                                Catch
                                    ' After the third failure on the first block, FirstBlock stays
                                    ' Nothing and the Write below throws. The Catch further down
                                    ' turns that into the delete-and-invalid result.
                                    If RetryCount >= 2 Then
                                        Exit Do
                                    End If
                                    RetryCount += 1
                                End Try
                            Loop

                            ' The first block creates or truncates the file, and later blocks
                            ' append. The file is reopened for each block, so no handle is held
                            ' open across service calls.
                            fsNew = New IO.FileStream(LocalFile, IO.FileMode.Create)
                            fsNew.Write(FirstBlock.Data, 0, FirstBlock.Data.Length)
                            BytesReceived += FirstBlock.Data.Length
                            fsNew.Close()
                            fsNew = Nothing
                        Else
                            Do
                                Try
                                    NextBlock = iws.DownloadFileBlock(f, BytesReceived, CInt(iBlockSize))
                                    Exit Do
                                Catch
                                    If RetryCount >= 2 Then
                                        ' Passes the third failure to the Catch below, which
                                        ' deletes the partial file.
                                        Throw
                                    End If
                                    RetryCount += 1
                                End Try
                            Loop

                            fsAppend = New IO.FileStream(LocalFile, IO.FileMode.Append)
                            fsAppend.Write(NextBlock.Data, 0, NextBlock.Data.Length)
                            BytesReceived += NextBlock.Data.Length
                            fsAppend.Close()
                            fsAppend = Nothing
                        End If

                        TickEnd = Environment.TickCount

                        ' Uses the same whole-percent rule as the uploads, reported in the
                        ' Download direction.
                        If LastPercent <> Math.Round(CInt(100 / f.FileSize * BytesReceived), 1) Then
                            LastPercent = Math.Round(CInt(100 / f.FileSize * BytesReceived), 1)
                            RaiseEvent TransferProgress(CInt(LastPercent), CLng(f.FileSize / 100 * LastPercent), CInt(GetTransferSpeedPerSec(New TimeSpan(Now.Ticks - StartTime.Ticks), BytesReceived)), 0, 0, f.FileName & "." & f.FileExt, FileAction.Download)
                        End If
                    Loop
                Catch
                    ' Reached on cancellation (the OperationCanceledException above), on exhausted
                    ' retries, or on a write error.
                    If IO.File.Exists(LocalFile) Then
                        IO.File.Delete(LocalFile)
                    End If
                    Return New DownloadedFile()
                End Try

                ' The Finally still runs after these Returns, so listeners also get a zeroed
                ' progress event and another TransferEnd.
                RaiseEvent TransferEnd(FileAction.Download)
                Return New DownloadedFile(f, LocalFile)

            Catch ex As Exception
                Return New DownloadedFile()
            Finally
                RaiseEvent TransferProgress(0, 0, 0, 0, 0, "", FileAction.Download)
                RaiseEvent TransferEnd(FileAction.Download)
            End Try
        End Function

        ''' <summary>
        ''' Keeps only the last path segment, so "a\b\c.txt" becomes "c.txt". A name that is empty
        ''' or made only of dots and spaces, such as "..", throws.
        ''' </summary>
        Private Shared Function LocalFileName(Name As String) As String
            Dim FileName As String = IO.Path.GetFileName(Name)
            If FileName Is Nothing OrElse FileName.Trim("."c, " "c).Length = 0 Then
                Throw New ArgumentException("Neplatný název souboru: " & Name)
            End If
            Return FileName
        End Function
    End Class

#End Region

#Region "Icons"

    Public Class IconExtractor

        ''' <summary>
        ''' Gets the shell icon registered for a file extension by querying a throwaway temp file
        ''' that has that extension.
        ''' </summary>
        Public Class clsIcon
            Private Const SHGFI_ICON As Integer = &H100
            Private Const SHGFI_SMALLICON As Integer = &H1
            Private Const SHGFI_LARGEICON As Integer = &H0

            ''' <summary>
            ''' Auto lets the runtime choose the ANSI or Unicode export of SHGetFileInfo.
            ''' </summary>
            Private Declare Auto Function SHGetFileInfo Lib "shell32" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlagsn As SHGFI) As Integer

            Private Structure SHFILEINFO
                Public hIcon As IntPtr
                Public iIcon As Integer
                Public dwAttributes As Integer
                <MarshalAs(UnmanagedType.LPStr)> Public szDisplayName As String
                <MarshalAs(UnmanagedType.LPStr)> Public szTypeName As String

                Public Sub New(ByVal B As Boolean)
                    hIcon = IntPtr.Zero
                    iIcon = 0
                    dwAttributes = 0
                    szDisplayName = vbNullString
                    szTypeName = vbNullString
                End Sub
            End Structure

            ''' <summary>
            ''' The values match SHGFI.SmallIcon and SHGFI.LargeIcon, so an IconSize can be added
            ''' straight into the query flags.
            ''' </summary>
            Public Enum IconSize As Integer
                SmallIcon = &H1
                LargeIcon = &H0
            End Enum

            <Flags()> _
            Private Enum SHGFI As Integer
                SmallIcon = &H1
                LargeIcon = &H0
                Icon = &H100
                DisplayName = &H200
                Typename = &H400
                SysIconIndex = &H4000
                UseFileAttributes = &H10
            End Enum

            ''' <summary>
            ''' Writes a placeholder file with the extension, asks the shell for its icon,
            ''' optionally saves that icon to SaveIconPath, then deletes the placeholder. The small
            ''' size yields flags 0x111 and the large size 0x110.
            ''' </summary>
            Public Shared Function GetDefaultIcon(ByVal FileExt As String, Optional ByVal IconSize As clsIcon.IconSize = clsIcon.IconSize.SmallIcon, Optional ByVal SaveIconPath As String = "") As Icon
                Dim cbFileInfo As Integer
                Dim Flags As SHGFI
                Dim TempFile As String
                Dim ico As Icon
                Dim shinfo As SHFILEINFO
                ' GetFileName drops any directory part the extension might carry, so the
                ' placeholder stays in the temp folder.
                Dim TempFileName As String = IO.Path.GetFileName(Guid.NewGuid().ToString & "." & FileExt)

                TempFile = IO.Path.GetTempPath() & TempFileName
                IO.File.WriteAllText(TempFile, "tempfile")

                shinfo = New SHFILEINFO(True)
                cbFileInfo = Marshal.SizeOf(shinfo)
                Flags = SHGFI.Icon Or SHGFI.UseFileAttributes
                ' Adding works like Or here, because the size bit is not among the flags already
                ' set.
                Flags = Flags + IconSize

                Try
                SHGetFileInfo(TempFile, SHGFI_ICON, shinfo, cbFileInfo, Flags)
                ico = Icon.FromHandle(shinfo.hIcon)
                Catch ex As DllNotFoundException
                    ' No Windows shell (Mono): the icon System.Drawing associates with the file.
                    ico = Icon.ExtractAssociatedIcon(TempFile)
                End Try

                Dim fs As IO.FileStream
                If SaveIconPath <> "" Then
                    fs = New IO.FileStream(SaveIconPath, IO.FileMode.Create)
                    ico.Save(fs)
                    fs.Close()
                End If

                IO.File.Delete(TempFile)
                Return ico
            End Function

            ''' <summary>
            ''' Copies the image into a Bitmap, wraps its HICON in an Icon, then disposes the
            ''' Bitmap. The returned Icon depends on that handle.
            ''' </summary>
            Public Shared Function ImageToIcon(ByVal SourceImage As Image) As Icon
                Dim ico As Icon
                Dim bmp As New Bitmap(SourceImage)
                ico = Icon.FromHandle(bmp.GetHicon())
                bmp.Dispose()
                Return ico
            End Function
        End Class

    End Class

#End Region

#Region "File run"

    ''' <summary>
    ''' Opens a file in its associated program and records the last-write time. When the process
    ''' exits, it raises OnFileClosed only if the file was written in between.
    ''' </summary>
    Private Class FileRun
        Private iFile As String
        Private iFileInfo As pws.File
        Private WithEvents pc As New Process
        Private WithEvents FileWatch As New IO.FileSystemWatcher
        Private ifi_1 As IO.FileInfo
        Private ifi_2 As IO.FileInfo
        Public Event OnFileClosed(f As pws.File, LocalTempFile As String)

        ''' <summary>
        ''' Exited comes on a worker thread, so OnFileClosed handlers run off the UI thread. Any
        ''' error while re-reading the file is swallowed.
        ''' </summary>
        Private Sub pc_Exited(sender As Object, e As EventArgs) Handles pc.Exited
            Try
                ifi_2 = New IO.FileInfo(iFile)
                ' A new FileInfo reads the current timestamp, while ifi_1 holds the value captured
                ' when the file was opened.
                If ifi_1.LastWriteTime <> ifi_2.LastWriteTime Then
                    RaiseEvent OnFileClosed(iFileInfo, iFile)
                End If
            Catch
            End Try
        End Sub

        Public Sub New(File As String, FileInfo As pws.File)
            iFile = File
            iFileInfo = FileInfo

            Dim LastWrite As String
            Dim psi As New ProcessStartInfo(File)
            ' Process.Start returns Nothing when no new process is started. In that case no Exited
            ' event follows and no re-upload is offered.
            pc = Process.Start(psi)
            If pc IsNot Nothing Then
                ' Exited is raised only when EnableRaisingEvents is True.
                pc.EnableRaisingEvents = True
                pc.InitializeLifetimeService()
            End If

            ifi_1 = New IO.FileInfo(File)
            ' Reading LastWriteTime makes ifi_1 capture the timestamp now, which is the baseline
            ' that pc_Exited compares against.
            LastWrite = ifi_1.LastWriteTime
        End Sub
    End Class

#End Region

End Class
