' Lists, in an Infragistics list view, the files and subfolders of one folder, the results of a
' name search, the rows flagged Deleted, or the items attached to a document, and drives the
' toolbar that acts on them. The two public Nacist overloads choose the mode and record it in a
' back/forward history. The parameterless Nacist then reads the FILES and FILES_Slozky tables over
' the shared ADO connection and rebuilds the list. The mode is held in ViewType, iIDSlozka,
' iIDDokument and iIDTypDokumentu, which reloads, imports and scans all read, so these must be set
' before Nacist() runs. Selection changes refresh the toolbar through SetTlacitka and are passed
' to listeners as events, while file operations go to the IO.Files.File instance.
Imports Core.IO

Public Class FilesView
    ''' <summary>
    ''' Item kinds stored in each list item's Tag; File (1) and Folder (2) equal the constant Typ
    ''' column that the file and folder queries in Nacist select.
    ''' </summary>
    Public Enum ItemType
        File = 1
        Folder = 2
        Shortcut = 3
    End Enum
    ''' <summary>
    ''' Handles inserts, deletes, export, encryption and running of files; WithEvents lets the
    ''' handlers at the end of the class forward its read progress to the main form.
    ''' </summary>
    Private WithEvents FileSystem As New IO.Files.File

    ''' <summary>
    ''' Stored as the Tag of every list item so that selection handlers can tell which table an ID
    ''' belongs to; each read unboxes a copy with CType.
    ''' </summary>
    Public Structure ItemInfo
        Dim ID As Integer
        Dim Typ As ItemType
    End Structure

    ''' <summary>
    ''' Chooses between folder browsing (Standart) and the document attachment view (Context); every
    ''' query in Nacist and the toolbar visibility in SetTlacitka branch on it.
    ''' </summary>
    Private ViewType As IO.Files.Enums.FileViewType = Files.Enums.FileViewType.Standart
    ''' <summary>
    ''' Folder being shown, with special values: -4 for a name search, -3 for rows flagged Deleted,
    ''' -1 while a document is shown. Because it starts at -999, the first Nacist(Integer) call with
    ''' any other id is never skipped by its same-folder check.
    ''' </summary>
    Private iIDSlozka As Integer = -999
    ''' <summary>
    ''' Document and type for the Context view; they stay at -1 and vsechny_ while browsing folders.
    ''' </summary>
    Private iIDDokument As Integer = -1
    Private iIDTypDokumentu As IO.Files.Enums.AttachDocType = Files.Enums.AttachDocType.vsechny_

    ''' <summary>
    ''' OpenFolder carries a folder id or -4 for a search; OpenFileView receives -1 when no single
    ''' file is chosen, as during a reload or when zero or several items are selected.
    ''' </summary>
    Public Event OpenFolder(ByVal ID As Integer)
    Public Event OpenDokumentFolder(ByVal IDDokument As Integer, ByVal TypDokumentu As IO.Files.Enums.AttachDocType)
    Public Event OpenFile(ByVal ID As Integer)
    Public Event OpenFileView(ByVal ID As Integer)
    Public Event SelectItem(ByVal ID As Integer, ByVal Typ As ItemType)

    ''' <summary>
    ''' Set to True only by the document overload of Nacist.
    ''' </summary>
    Public isInitialized As Boolean = False
    ''' <summary>
    ''' Search text used in LIKE filters; single quotes are doubled before it is placed into SQL.
    ''' </summary>
    Private iHledanyText As String = ""
    ''' <summary>
    ''' Cache of file type info keyed by lowercase extension and filled by
    ''' ControlFileTypesCollection; the same key names the icon in ImageList1.
    ''' </summary>
    Private FileTypes As New Collection
    ''' <summary>
    ''' Setting this does not reload anything. The next Nacist() uses it, and the document overload
    ''' of Nacist compares against it, so setting both properties to 7 and type T first makes
    ''' Nacist(7, T) return without loading.
    ''' </summary>
    Public Property IDTypDokumentu() As Files.Enums.AttachDocType
        Get
            Return iIDTypDokumentu
        End Get
        Set(ByVal value As Files.Enums.AttachDocType)
            iIDTypDokumentu = value
        End Set
    End Property

    ''' <summary>
    ''' Same as IDTypDokumentu: stored only, and read by the next reload and by the early-exit check
    ''' of the document overload.
    ''' </summary>
    Public Property IDDokument() As Integer
        Get
            Return iIDDokument
        End Get
        Set(ByVal value As Integer)
            iIDDokument = value
        End Set
    End Property

    ''' <summary>
    ''' Init must run after InitializeComponent because it adds columns to LstFiles, which the
    ''' designer code creates.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Init()
    End Sub
    Private Sub Init()
        Try

            ' Adds the two subitem columns whose keys Nacist writes to; because of this order,
            ' Popis is SubItems(0) and Velikost is SubItems(1).
            LstFiles.SubItemColumns.Add("Popis")
            LstFiles.SubItemColumns.Add("Velikost")

        Catch ex As Exception
            ' The Events interface gets the error in the event log instead of a message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Shows a folder in the standard view. If that folder is already shown, the call returns after
    ''' switching ViewType, so it neither reloads, adds history nor raises OpenFolder. Otherwise the
    ''' document fields are reset so that Import and the scanner target the folder, then the list is
    ''' reloaded, a history entry is appended and OpenFolder is raised.
    ''' </summary>
    Public Sub Nacist(ByVal IDSlozka As Integer)
        ViewType = Files.Enums.FileViewType.Standart

        If Me.iIDSlozka = IDSlozka Then
            Exit Sub
        End If
        Me.iIDSlozka = IDSlozka
        ' Clearing the document fields lets a later call to the document overload with the earlier
        ' document load again instead of being skipped.
        Me.iIDDokument = -1
        Me.iIDTypDokumentu = Files.Enums.AttachDocType.vsechny_
        Nacist()
        AddOpenedFolder(IDSlozka)
        RaiseEvent OpenFolder(IDSlozka)

    End Sub
    ''' <summary>
    ''' Opens the items attached to a document. History records -1 for this view, and
    ''' OpenedDocuments keeps the document under the same key.
    ''' </summary>
    Public Sub Nacist(ByVal IDDokument As Integer, ByVal TypDokumentu As Files.Enums.AttachDocType)
        ' The early exit needs both the document id and the type to match; for example, document 5
        ' with a different type still loads.
        ViewType = Files.Enums.FileViewType.Context

        If Me.iIDDokument = IDDokument And Me.iIDTypDokumentu = TypDokumentu Then
            Exit Sub
        End If
        ' -1 marks the document view, so the group keys become SLOZKA__1 and SOUBOR__1.
        Me.iIDSlozka = -1

        Me.iIDDokument = IDDokument
        Me.iIDTypDokumentu = TypDokumentu

        Nacist()
        AddOpenedFolder(-1)
        ' The key is the history position that AddOpenedFolder just added, so back and forward can
        ' recognise a document entry and restore its id and type from the two-element array.
        OpenedDocuments.Add(New Object() {IDDokument, TypDokumentu}, CStr(OpenedFolders.Count))

        RaiseEvent OpenDokumentFolder(IDDokument, TypDokumentu)
        isInitialized = True
    End Sub
    ''' <summary>
    ''' Search mode: -4 makes Nacist() filter files and folders by names containing the text. It
    ''' calls Nacist() directly with no history entry and leaves ViewType as it is, so the name
    ''' filter applies only in the standard view.
    ''' </summary>
    Private Sub Hledat(ByVal HledanyText As String)

        iHledanyText = HledanyText
        iIDSlozka = -4
        Nacist()
        RaiseEvent OpenFolder(-4)
    End Sub
    ''' <summary>
    ''' Rebuilds the whole list from the database for the current mode: files first, then folders,
    ''' each into its own group. Any exception stops the load at that point, keeps the rows already
    ''' added and shows only the error description.
    ''' </summary>
    Private Sub Nacist()
        Try

            ' Tells listeners that no single file is selected while the list is rebuilt.
            RaiseEvent OpenFileView(-1)
            LstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Tiles

            LstFiles.Items.Clear()
            LstFiles.Groups.Clear()
            ' Group keys embed the folder id with the minus sign replaced, so 12 gives SLOZKA_12
            ' and -4 gives SLOZKA__4; the loops below look the groups up with the same expression.
            LstFiles.Groups.Add("SLOZKA_" & Replace(iIDSlozka, "-", "_"), "Obsah složky : " & Folders.UI.GetFolderName(iIDSlozka))
            LstFiles.Groups.Add("SOUBOR_" & Replace(iIDSlozka, "-", "_"), "Soubory ve složce : " & Folders.UI.GetFolderName(iIDSlozka))
            Dim Rs As New ADODB.Recordset

            Select Case ViewType
                Case Files.Enums.FileViewType.Standart
                    ' Filter per mode: a positive id lists that folder's non-deleted files, -4
                    ' matches names containing the search text, and -3 lists files flagged
                    ' Deleted. Any other value, such as -1 or the initial -999, falls to the last
                    ' branch and filters by the search text; with empty text the pattern is '%%',
                    ' which matches every non-deleted file with a non-null name.
                    If iIDSlozka > 0 Then
                        Rs.Open("SELECT ID, 1 as Typ , F_Nazev as Nazev,F_Pripona as Popis,convert(nchar(15),F_Velikost) as Velikost  FROM FILES WHERE isnull(Deleted,0)=0 AND ID_Folder=" & iIDSlozka & " ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ElseIf iIDSlozka = -4 Then
                        Rs.Open("SELECT ID, 1 as Typ , F_Nazev as Nazev,F_Pripona as Popis,convert(nchar(15),F_Velikost) as Velikost  FROM FILES WHERE isnull(Deleted,0)=0 AND F_Nazev like '%" & Replace(iHledanyText, "'", "''") & "%' ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ElseIf iIDSlozka = -3 Then
                        Rs.Open("SELECT ID, 1 as Typ , F_Nazev as Nazev,F_Pripona as Popis,convert(nchar(15),F_Velikost) as Velikost  FROM FILES WHERE isnull(Deleted,0)=1 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Else
                        Rs.Open("SELECT ID, 1 as Typ , F_Nazev as Nazev,F_Pripona as Popis,convert(nchar(15),F_Velikost) as Velikost  FROM FILES WHERE isnull(Deleted,0)=0 AND F_Nazev like '%" & Replace(iHledanyText, "'", "''") & "%' ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End If

                Case Files.Enums.FileViewType.Context
                    ' Attachments are matched by document id and numeric document type; the folder
                    ' id plays no part here.
                    Rs.Open("SELECT ID, 1 as Typ , F_Nazev as Nazev,F_Pripona as Popis,convert(nchar(15),F_Velikost) as Velikost  FROM FILES WHERE isnull(Deleted,0)=0 AND AttachDocID=" & iIDDokument & " AND AttachDocType=" & CInt(iIDTypDokumentu), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End Select

            While Rs.EOF = False
                Dim Itm As New Infragistics.Win.UltraWinListView.UltraListViewItem
                ' Must run before the icon and description lookups below, because this call adds
                ' the extension to FileTypes and ImageList1.
                ControlFileTypesCollection(Trim(Rs.Fields("Popis").Value & ""))
                ' Items.Add takes the ID as the key and the trimmed name as the text; appending ""
                ' turns a database Null into an empty string.
                Itm = LstFiles.Items.Add(Rs.Fields("ID").Value, Trim(Rs.Fields("Nazev").Value & ""))
                Itm.Group = LstFiles.Groups("SOUBOR_" & Replace(iIDSlozka, "-", "_"))
                Itm.Appearance.Image = ImageList1.Images(Trim(Rs.Fields("Popis").Value & ""))

                If Trim(Rs.Fields("Popis").Value & "") <> "" Then
                    ' Collection keys ignore case, so an extension stored under its lowercase key
                    ' is still found with its original case. If ControlFileTypesCollection failed
                    ' silently, this lookup throws and the outer Catch ends the load.
                    Itm.SubItems("Popis").Value = CType(FileTypes(Trim(Rs.Fields("Popis").Value & "")), Files.FileTypeInfo.FileType).Popis
                Else
                    ' Rows without an extension get a fixed label instead of a type lookup.
                    Itm.SubItems("Popis").Value = "Soubor " & Rs.Fields("Popis").Value
                End If
                Itm.SubItems("Popis").Appearance.ForeColor = Color.Gray
                Dim IT As ItemInfo
                IT.ID = Val(Rs.Fields("ID").Value & "")
                IT.Typ = ItemType.File

                Itm.Tag = IT
                Rs.MoveNext()
            End While
            Rs.Close()

            Select Case ViewType
                Case Files.Enums.FileViewType.Standart

                    If iIDSlozka > 0 Then
                        ' For folders, a positive id or any other non-special value lists the
                        ' children of iIDSlozka by ID_Parent, -4 matches folder names against the
                        ' search text, and -3 tests Deleted=1 directly. The Velikost column is a
                        ' constant label, not a size.
                        Rs.Open("SELECT ID, 2 as Typ , Nazev as Nazev, Popis as Popis, 'Složka souborů' as Velikost  FROM FILES_Slozky WHERE isnull(Deleted,0)=0 AND ID_Parent=" & iIDSlozka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ElseIf iIDSlozka = -4 Then
                        Rs.Open("SELECT ID, 2 as Typ , Nazev as Nazev, Popis as Popis, 'Složka souborů' as Velikost  FROM FILES_Slozky WHERE isnull(Deleted,0)=0 AND Nazev like '%" & Replace(iHledanyText, "'", "''") & "%'", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ElseIf iIDSlozka = -3 Then
                        Rs.Open("SELECT ID, 2 as Typ , Nazev as Nazev, Popis as Popis, 'Složka souborů' as Velikost  FROM FILES_Slozky WHERE Deleted=1 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Else
                        Rs.Open("SELECT ID, 2 as Typ , Nazev as Nazev, Popis as Popis, 'Složka souborů' as Velikost  FROM FILES_Slozky WHERE isnull(Deleted,0)=0 AND ID_Parent=" & iIDSlozka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End If

                Case Files.Enums.FileViewType.Context
                    ' Document folders are linked through AttachID and AttachType, which have
                    ' different column names from the ones used for files.
                    Rs.Open("SELECT ID, 2 as Typ , Nazev as Nazev, Popis as Popis, 'Složka souborů' as Velikost  FROM FILES_Slozky WHERE isnull(Deleted,0)=0 AND AttachID=" & iIDDokument & " AND AttachType=" & CInt(iIDTypDokumentu), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End Select

            While Rs.EOF = False
                Dim Itm As New Infragistics.Win.UltraWinListView.UltraListViewItem
                Itm = LstFiles.Items.Add(Rs.Fields("ID").Value, Trim(Rs.Fields("Nazev").Value & ""))
                Itm.Group = LstFiles.Groups("SLOZKA_" & Replace(iIDSlozka, "-", "_"))

                Itm.SubItems("Popis").Value = Trim(Rs.Fields("Popis").Value & "")
                Itm.SubItems("Velikost").Value = Trim(Rs.Fields("Velikost").Value & "")
                ' Indexes 0 and 1 are Popis and Velikost, in the order Init added them.
                Itm.SubItems(0).Appearance.ForeColor = Color.Gray
                Itm.SubItems(1).Appearance.ForeColor = Color.Gray
                Dim IT As ItemInfo
                IT.ID = Val(Rs.Fields("ID").Value & "")
                IT.Typ = ItemType.Folder
                Itm.Tag = IT
                Rs.MoveNext()
            End While
            Rs.Close()

            Rs = Nothing
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Registers each extension once. The type info from GetFileTypeInfo goes into FileTypes and
    ''' its 32x32 icon into ImageList1, both under the lowercase extension, so PDF and pdf share the
    ''' key pdf. Empty extensions are skipped and any error is swallowed, so a missing entry only
    ''' surfaces when Nacist looks it up.
    ''' </summary>
    Private Sub ControlFileTypesCollection(ByVal Pripona As String)
        Try
            If Len(Pripona) > 0 Then
                If Not FileTypes.Contains(LCase(Pripona)) Then
                    FileTypes.Add(Files.FileTypeInfo.GetFileTypeInfo(Pripona), LCase(Pripona))
                    ImageList1.Images.Add(LCase(Pripona), CType(FileTypes(LCase(Pripona)), Files.FileTypeInfo.FileType).Ikona_32_32)
                End If
            End If
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Enables toolbar tools according to the selection and the history position, and shows or
    ''' hides them by ViewType. It runs after each history change and each selection change, but not
    ''' from Nacist().
    ''' </summary>
    Private Sub SetTlacitka()

        '*****Selected items
        If LstFiles.SelectedItems.Count = 0 Then

            Me.UltraToolbarsManager1.Tools("Import").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Soubor").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Zástupce").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Složka").SharedProps.Enabled = True

            Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Enabled = False


            Me.UltraToolbarsManager1.Tools("Přejmenovat").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Vložit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Kopírovat").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Otevřít").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = False

        ElseIf LstFiles.SelectedItems.Count = 1 Then

            Me.UltraToolbarsManager1.Tools("Import").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Soubor").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Zástupce").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Složka").SharedProps.Enabled = True

            If Not SelectionContainFolder() And Not SelectionContainShortcuts() Then
                Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Enabled = True
            Else
                Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Enabled = False
            End If

            Me.UltraToolbarsManager1.Tools("Přejmenovat").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Vložit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Kopírovat").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Otevřít").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = True


        Else
            ' With several items selected, the rules match the one-item case, except that
            ' Přejmenovat and Otevřít are disabled, since Rename needs exactly one item and Open
            ' uses only the first.
            Me.UltraToolbarsManager1.Tools("Import").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Soubor").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Zástupce").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Složka").SharedProps.Enabled = True

            If Not SelectionContainFolder() And Not SelectionContainShortcuts() Then
                Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Enabled = True
            Else
                Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Enabled = False
            End If

            Me.UltraToolbarsManager1.Tools("Přejmenovat").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Vložit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Kopírovat").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Otevřít").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Enabled = True
        End If
        '*****GO FWD/BACK
        If OpenedFolders.Count < 2 Then
            ' History positions are 1-based. With 3 entries, position 3 enables only GoBack,
            ' position 1 only GoForward and position 2 both; with fewer than 2 entries both are
            ' disabled.
            Me.UltraToolbarsManager1.Tools("GoForward").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("GoBack").SharedProps.Enabled = False
        Else
            If CurrentOpendedFolder = OpenedFolders.Count Then
                Me.UltraToolbarsManager1.Tools("GoForward").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("GoBack").SharedProps.Enabled = True
            ElseIf CurrentOpendedFolder = 1 Then
                Me.UltraToolbarsManager1.Tools("GoForward").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("GoBack").SharedProps.Enabled = False
            ElseIf (CurrentOpendedFolder > 1) And (CurrentOpendedFolder < OpenedFolders.Count) Then
                Me.UltraToolbarsManager1.Tools("GoForward").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("GoBack").SharedProps.Enabled = True
            End If
        End If

        ' The Context view hides search, the up tool, encryption, the clipboard tools and history
        ' navigation.
        Select Case ViewType
            Case Files.Enums.FileViewType.Standart
                Me.UltraToolbarsManager1.Tools("Import").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Hledání").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Nahoru").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Soubor").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Zástupce").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Složka").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Přejmenovat").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Vložit").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Kopírovat").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Otevřít").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("GoForward").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("GoBack").SharedProps.Visible = True
            Case Files.Enums.FileViewType.Context
                Me.UltraToolbarsManager1.Tools("Import").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Hledání").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Nahoru").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Soubor").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Zástupce").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Složka").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("mnCrypting").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Decrypt").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Encrypt").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Vlastnosti").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Přejmenovat").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Vyjmout").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Vložit").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Kopírovat").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("Otevřít").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("Odstranit").SharedProps.Visible = True
                Me.UltraToolbarsManager1.Tools("GoForward").SharedProps.Visible = False
                Me.UltraToolbarsManager1.Tools("GoBack").SharedProps.Visible = False
        End Select

    End Sub
    ''' <summary>
    ''' Each of these three functions scans the Tags of the selected items and returns on the first
    ''' match of its kind; an empty selection returns False.
    ''' </summary>
    Private Function SelectionContainFiles() As Boolean
        Dim IT As ItemInfo
        For Each Itm As Infragistics.Win.UltraWinListView.UltraListViewItem In LstFiles.SelectedItems
            IT = Itm.Tag
            If IT.Typ = ItemType.File Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function SelectionContainFolder() As Boolean
        Dim IT As ItemInfo
        For Each Itm As Infragistics.Win.UltraWinListView.UltraListViewItem In LstFiles.SelectedItems
            IT = Itm.Tag
            If IT.Typ = ItemType.Folder Then
                Return True
            End If
        Next
        Return False
    End Function
    Private Function SelectionContainShortcuts() As Boolean
        Dim IT As ItemInfo
        For Each Itm As Infragistics.Win.UltraWinListView.UltraListViewItem In LstFiles.SelectedItems
            IT = Itm.Tag
            If IT.Typ = ItemType.Shortcut Then
                Return True
            End If
        Next
        Return False
    End Function
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' The three Select Case blocks are tested one after another on the same key: the first
        ' sets the list style, the second navigates and the third runs item commands.
        Select Case e.Tool.Key
            Case "Seznam" : Me.LstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.List
            Case "Ikony" : Me.LstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Icons
            Case "Podrobnosti" : Me.LstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Tiles
            Case "Vedlesebe" : Me.LstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        End Select

        Select Case e.Tool.Key

            Case "GoBack" : FolderGoBack()
            Case "GoForward" : FolderGoFwd()
            ' Goes through Nacist(Integer), so moving up adds a history entry and raises
            ' OpenFolder.
            Case "Nahoru" : Nacist(Folders.UI.GetFolderParent(iIDSlozka))

        End Select

        Select Case e.Tool.Key
            Case "Soubor"
            Case "Složka"
            Case "Zástupce"
            Case "Odstranit" : Me.Delete()
            Case "Otevřít" : Me.Open()
            Case "ExportovatToDisc" : Me.ExportToDisc()
            Case "Náhled" : Me.OpenView()
            Case "Kopírovat" : Me.StartCopy()
            Case "Vložit" : Me.StartPaste()
            Case "Vyjmout" : Me.StartCut()
            Case "Přejmenovat" : Me.Rename()
            Case "Vlastnosti" : Me.Properties()
            Case "Import" : Me.Import()
            Case "FromScan" : Me.ImportFromScanner()
            Case "Encrypt" : Me.Encrypt()
            Case "Decrypt" : Me.Decrypt()
            ' Reloads the current mode without changing the history.
            Case "Aktualizovat" : Me.Nacist()
            Case "Setting"
                Dim win As New FilesSeting
                If win.ShowDialog = DialogResult.OK Then

                End If
        End Select

    End Sub

    Private Sub LstFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFiles.DoubleClick
        Me.Open()
    End Sub
    ''' <summary>
    ''' Acts only on the first selected item. A folder raises OpenFolder here and again from
    ''' Nacist(Integer) once it loads; files and shortcuts raise OpenFile, which this control also
    ''' handles itself by running the file.
    ''' </summary>
    Private Sub Open()
        If LstFiles.SelectedItems.Count > 0 Then
            Dim IT As ItemInfo
            IT = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)
            If IT.Typ = ItemType.Folder Then
                RaiseEvent OpenFolder(IT.ID)
                Me.Nacist(IT.ID)
            ElseIf IT.Typ = ItemType.File Or IT.Typ = ItemType.Shortcut Then
                RaiseEvent OpenFile(IT.ID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raises OpenFileView for the first selected file or shortcut; folders are ignored.
    ''' </summary>
    Private Sub OpenView()
        If LstFiles.SelectedItems.Count > 0 Then
            Dim IT As ItemInfo
            IT = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)
            If IT.Typ = ItemType.File Or IT.Typ = ItemType.Shortcut Then
                RaiseEvent OpenFileView(IT.ID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the first selected item to a path the user picks, with the stored extension used as
    ''' both the label and the pattern of the dialog filter. An encrypted file needs a key from
    ''' GetDecryptKey, and an empty key cancels before anything is written; plain files are exported
    ''' with an empty key.
    ''' </summary>
    Public Sub ExportToDisc()
        If LstFiles.SelectedItems.Count = 0 Then Exit Sub

        Dim IT As ItemInfo
        IT = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)
        Dim FI As IO.Files.File.sFileInfo = New IO.Files.File.sFileInfo(IT.ID)
        Dim SFD As New SaveFileDialog
        SFD.FileName = FI.F_Nazev
        SFD.Filter = FI.F_Pripona & "|" & FI.F_Pripona
        SFD.FilterIndex = 0

        SFD.AddExtension = True

        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FI.Encrypted Then
                Dim Key As String = IO.Files.File.GetDecryptKey
                If Key = "" Then Exit Sub

                FileSystem.Export(IT.ID, SFD.FileName, Key)
            Else
                FileSystem.Export(IT.ID, SFD.FileName, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only when exactly one item is selected; when editing ends, LstFiles_ItemExitingEditMode
    ''' writes the new name to the database.
    ''' </summary>
    Private Sub Rename()
        If LstFiles.SelectedItems.Count <> 1 Then Exit Sub

        LstFiles.PerformAction(Infragistics.Win.UltraWinListView.UltraListViewAction.BeginEdit)
        LstFiles.SelectedItems(0).BeginEdit()
        Exit Sub

    End Sub
    Private Sub AddFile()

    End Sub
    Private Sub AddShortcut()

    End Sub
    ''' <summary>
    ''' Inserts every chosen file into the current folder or document, then reloads once. Whether
    ''' the originals are deleted is decided once from Setting.AutoOriginDelete, asking the user a
    ''' single time in Question mode, and the answer applies to the whole batch.
    ''' </summary>
    Private Sub Import()
        Dim FileDialog As New OpenFileDialog
        FileDialog.Multiselect = True

        If FileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim OD As Boolean = False
            Select Case IO.Files.Setting.AutoOriginDelete
                Case Files.Setting.OriginDeleteType.Keep : OD = False
                Case Files.Setting.OriginDeleteType.Delete : OD = True
                Case Files.Setting.OriginDeleteType.Question :
                    If MsgBox(Translator.LocalizedStringByKey("<LS:168#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        OD = True
                    Else
                        OD = False
                    End If

            End Select

            For I As Integer = 0 To FileDialog.FileNames.Length - 1
                Select Case ViewType
                    Case Files.Enums.FileViewType.Standart
                        FileSystem.Insert(FileDialog.FileNames(I), iIDSlozka, OD)
                    Case Files.Enums.FileViewType.Context
                        ' In the Context view iIDSlozka is -1, as set by the document overload of
                        ' Nacist.
                        FileSystem.Insert(FileDialog.FileNames(I), iIDSlozka, iIDTypDokumentu, iIDDokument, OD)

                End Select

            Next
            Nacist()
        End If
    End Sub

    ''' <summary>
    ''' Inserts dropped files like Import does but never deletes the originals. A drop that is not a
    ''' file list leaves MyFiles as Nothing, so Length throws and the message appears; if an insert
    ''' fails mid-loop, the files already inserted stay and the reload is skipped.
    ''' </summary>
    Private Sub Grd_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LstFiles.DragDrop
        Dim MyFiles() As String
        ' Assign the files to an array. 
        MyFiles = e.Data.GetData(DataFormats.FileDrop)

        Try

            For I As Integer = 0 To MyFiles.Length - 1
                Select Case ViewType
                    Case Files.Enums.FileViewType.Standart
                        FileSystem.Insert(MyFiles(I), iIDSlozka, False)
                    Case Files.Enums.FileViewType.Context
                        FileSystem.Insert(MyFiles(I), -1, iIDTypDokumentu, iIDDokument, False)

                End Select

            Next
            Nacist()
        Catch
            MsgBox("Invalid File", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub Grd_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LstFiles.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' check for our needed data format 
            e.Effect = DragDropEffects.Copy
            ' okay drop these files 
        Else
            e.Effect = DragDropEffects.None

            ' unknown data, ignore it 
        End If
    End Sub
    ''' <summary>
    ''' Opens the scan dialog for the current target and reloads only when it returns OK. In the
    ''' standard view only a positive folder id is accepted, so the search, deleted-items and
    ''' initial states show a localized message instead.
    ''' </summary>
    Private Sub ImportFromScanner()


        Select Case ViewType
            Case Files.Enums.FileViewType.Standart
                If iIDSlozka > 0 Then

                    Dim frmGetScan As New GetScan(iIDSlozka)
                    If frmGetScan.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Nacist()
                    End If
                Else
                    MsgBox(Translator.LocalizedStringByKey("<LS:169#>"), vbInformation)
                End If
            Case Files.Enums.FileViewType.Context
                Dim frmGetScan As New GetScan(iIDDokument, iIDTypDokumentu)
                If frmGetScan.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Nacist()
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Deletes the selected files and shortcuts one by one through FileSystem and skips selected
    ''' folders; the list reloads once after the loop.
    ''' </summary>
    Private Sub Delete()
        Dim IT As ItemInfo
        For Each Itm As Infragistics.Win.UltraWinListView.UltraListViewItem In LstFiles.SelectedItems
            IT = Itm.Tag
            If IT.Typ = ItemType.File Or IT.Typ = ItemType.Shortcut Then
                FileSystem.Delete(IT.ID)
            End If
        Next
        Nacist()
    End Sub
    ''' <summary>
    ''' Opens one property window for each selected file, but none for folders or shortcuts.
    ''' </summary>
    Private Sub Properties()
        Dim IT As ItemInfo
        For Each Itm As Infragistics.Win.UltraWinListView.UltraListViewItem In LstFiles.SelectedItems
            IT = Itm.Tag
            If IT.Typ = ItemType.File Then
                Files.UI.ShowFileProperty(IT.ID, False)
            End If
        Next
    End Sub
    Private Sub StartCopy()

    End Sub
    Private Sub StartCut()

    End Sub
    Private Sub StartPaste()

    End Sub
    ''' <summary>
    ''' Uses the first selected item; SetTlacitka enables this tool only when at least one item and
    ''' no folder or shortcut is selected. The key is requested before the Encrypted check, so an
    ''' already encrypted file still prompts and then shows the message. An empty key does nothing.
    ''' </summary>
    Private Sub Encrypt()

        Dim IT As ItemInfo
        IT = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)

        Dim Crypto As IO.Files.File.stCryptoKey = IO.Files.File.GetEncryptKey
        Dim FI As IO.Files.File.sFileInfo = New IO.Files.File.sFileInfo(IT.ID)
        If FI.Encrypted Then
            MsgBox(Translator.LocalizedStringByKey("<LS:170#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        If Crypto.Key <> "" Then
            FileSystem.EncryptFile(IT.ID, Crypto.Key, Crypto.Algorithm)
        End If
    End Sub
    ''' <summary>
    ''' Works like Encrypt in reverse: it asks for the key first, refuses a file not marked
    ''' Encrypted with a localized message and does nothing when the key is empty. Neither method
    ''' reloads the list afterwards.
    ''' </summary>
    Private Sub Decrypt()

        Dim IT As ItemInfo
        IT = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)

        Dim Key As String = IO.Files.File.GetDecryptKey
        Dim FI As IO.Files.File.sFileInfo = New IO.Files.File.sFileInfo(IT.ID)
        If FI.Encrypted = False Then
            MsgBox(Translator.LocalizedStringByKey("<LS:171#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
        If Key <> "" Then
            FileSystem.DecryptFile(IT.ID, Key)
        End If
    End Sub
    ''' <summary>
    ''' 1-based position in OpenedFolders; 0 means there is no history yet, which both navigation
    ''' methods treat as nothing to do.
    ''' </summary>
    Private CurrentOpendedFolder As Integer = 0
    ''' <summary>
    ''' Folder ids in visiting order, keyed "1" to "n"; document entries hold -1.
    ''' </summary>
    Private OpenedFolders As New Collection
    ''' <summary>
    ''' Arrays of document id and type, keyed by the same position as their -1 entry in
    ''' OpenedFolders.
    ''' </summary>
    Private OpenedDocuments As New Collection
    ''' <summary>
    ''' Appends after the last entry regardless of the current position and moves the position to
    ''' it; no entry is ever removed. The integer key is converted to its string form, which matches
    ''' the CStr lookups in the navigation methods.
    ''' </summary>
    Private Sub AddOpenedFolder(ByVal ID As Integer)
        OpenedFolders.Add(ID, OpenedFolders.Count + 1)
        CurrentOpendedFolder = OpenedFolders.Count
        SetTlacitka()
    End Sub
    ''' <summary>
    ''' Steps the position back and reloads the entry stored there. SetTlacitka disables GoBack at
    ''' position 1, because the entry keys start at 1.
    ''' </summary>
    Private Sub FolderGoBack()
        If CurrentOpendedFolder = 0 Then Exit Sub

        If CurrentOpendedFolder = 0 Then
            MsgBox("Can't go back")
        Else
            CurrentOpendedFolder -= 1
            ' Back and Forward set the folder id directly. They add no history entry, raise no
            ' OpenFolder event and leave ViewType unchanged, except that a document entry brings
            ' back the document view of that document.
            iIDSlozka = OpenedFolders(CStr(CurrentOpendedFolder))
            If OpenedDocuments.Contains(CStr(CurrentOpendedFolder)) Then ViewType = Files.Enums.FileViewType.Context : iIDDokument = OpenedDocuments(CStr(CurrentOpendedFolder))(0) : iIDTypDokumentu = OpenedDocuments(CStr(CurrentOpendedFolder))(1)
            Nacist()
        End If

        SetTlacitka()
    End Sub
    ''' <summary>
    ''' Steps forward unless the position is already the last entry, then reloads in the same way as
    ''' FolderGoBack.
    ''' </summary>
    Private Sub FolderGoFwd()
        If CurrentOpendedFolder = 0 Then Exit Sub
        If CurrentOpendedFolder = OpenedFolders.Count Then
            MsgBox("Can't go forward")

        Else
            CurrentOpendedFolder += 1
            iIDSlozka = OpenedFolders(CStr(CurrentOpendedFolder))
            If OpenedDocuments.Contains(CStr(CurrentOpendedFolder)) Then ViewType = Files.Enums.FileViewType.Context : iIDDokument = OpenedDocuments(CStr(CurrentOpendedFolder))(0) : iIDTypDokumentu = OpenedDocuments(CStr(CurrentOpendedFolder))(1)
            Nacist()
        End If
        SetTlacitka()
    End Sub

    Private Sub LstFiles_ItemExitedEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemExitedEditModeEventArgs) Handles LstFiles.ItemExitedEditMode
    End Sub

    ''' <summary>
    ''' Writes the edited name straight to the database before the list commits the edit, and
    ''' ignores cancelled or empty edits. Folders update FILES_Slozky and every other type updates
    ''' FILES, with single quotes doubled.
    ''' </summary>
    Private Sub LstFiles_ItemExitingEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemExitingEditModeEventArgs) Handles LstFiles.ItemExitingEditMode
        If e.Cancel Or e.Editor.Value = "" Then Exit Sub
        Dim Rs As New ADODB.Recordset
        Dim iIt As ItemInfo = CType(e.Item.Tag, ItemInfo)
        Select Case iIt.Typ
            Case ItemType.Folder
                Rs.Open("UPDATE FILES_Slozky SET Nazev='" & Replace(CStr(e.Editor.Value), "'", "''") & "' WHERE ID=" & iIt.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Case Else
                Rs.Open("UPDATE FILES SET F_Nazev='" & Replace(CStr(e.Editor.Value), "'", "''") & "' WHERE ID=" & iIt.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End Select
    End Sub

    ''' <summary>
    ''' Refreshes the toolbar, then tells listeners what is selected. Several items give
    ''' SelectItem(-1, File), none gives the shown folder id as a Folder (for example -4 during a
    ''' search), and one item gives its own id and type. OpenFileView receives the id only for a
    ''' single file and -1 otherwise.
    ''' </summary>
    Private Sub LstFiles_ItemSelectionChanged1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LstFiles.ItemSelectionChanged
        SetTlacitka()
        If LstFiles.SelectedItems.Count > 1 Then
            RaiseEvent OpenFileView(-1)
            RaiseEvent SelectItem(-1, ItemType.File)
        ElseIf LstFiles.SelectedItems.Count = 0 Then
            RaiseEvent OpenFileView(-1)
            RaiseEvent SelectItem(iIDSlozka, ItemType.Folder)
        Else
            Dim IT As ItemInfo = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)
            If IT.Typ = ItemType.File Then
                RaiseEvent OpenFileView(IT.ID)
            End If
            RaiseEvent SelectItem(IT.ID, IT.Typ)

        End If
    End Sub

    Private Sub LstFiles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LstFiles.KeyPress
        ' Enter opens the first selected item; a folder goes directly through Nacist(Integer), so
        ' OpenFolder is raised only once. Backspace (8) moves to the parent folder, like the
        ' Nahoru tool.
        If Asc(e.KeyChar) = 13 Then
            If LstFiles.SelectedItems.Count > 0 Then
                Dim IT As ItemInfo = CType(LstFiles.SelectedItems(0).Tag, ItemInfo)
                If IT.Typ = ItemType.Folder Then
                    Nacist(IT.ID)
                Else
                    Open()
                End If
            End If
        ElseIf Asc(e.KeyChar) = 8 Then
            Nacist(Folders.UI.GetFolderParent(iIDSlozka))
        End If
    End Sub
    Private Sub FilesView_OpenFile(ByVal ID As Integer) Handles Me.OpenFile
        ' The control listens to its own OpenFile event, so every OpenFile raised by Open also
        ' runs the file through FileSystem with an empty second argument.
        FileSystem.Run(ID, "")
    End Sub

    '********Progress

    Private Sub FileSystem_FileReadEnd() Handles FileSystem.FileReadEnd
        ' Forwards the read progress of FileSystem to the main form with a localized caption;
        ' FileReadEnd calls RaiseProgress without arguments.
        NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
    End Sub

    Private Sub FileSystem_FileReadProgress(ByVal Max As Long, ByVal Val As Long) Handles FileSystem.FileReadProgress
        NETCore.UserInterface.MainForm.GetNew.RaiseProgress(Max, Val, Translator.LocalizedStringByKey("<LS:172#>"))
    End Sub
End Class
