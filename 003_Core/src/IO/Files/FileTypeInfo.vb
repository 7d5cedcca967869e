' Collects the distinct file extensions of non-deleted FILES rows and builds one FileType per
' extension. The rows are filtered by folder, by attached document type and ID, or by a name
' substring. Each FileType looks up its extension in HKEY_CLASSES_ROOT to get a description and an
' icon file, then makes 16, 32, 48 and 64 pixel icons from it. When any step of that lookup fails,
' built-in bitmaps and a localized text are used instead. The list always starts with an entry for
' the empty extension, and the default Info property finds entries by extension without regard to
' case.
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.Win32
Imports Core.IO.Folders
Namespace IO.Files
    Public Class FileTypeInfo
        ' Function to get an icon associated with file type
        Private Declare Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconA" _
                     (ByVal hInst As IntPtr, ByVal lpszExeFileName As String, _
                     ByVal nIconIndex As Long) As IntPtr
        ''' <summary>
        ''' Slot 0 is never filled and entries start at index 1. Each constructor puts the
        ''' empty-extension FileType there first, then appends one entry per extension returned by
        ''' its query.
        ''' </summary>
        Private FileTypes() As FileType
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts the entries from index 1, so the empty-extension entry is included: a
                ' query returning three extensions gives a length of 5 and a Count of 4.
                Return FileTypes.Length - 1
            End Get
        End Property
        Default Public ReadOnly Property Info(ByVal Pripona As String) As FileType
            Get
                Dim i As Integer
                Dim FTemp As FileType = Nothing
                ' Starts at 1 because slot 0 holds Nothing. UCase makes the match
                ' case-insensitive, so ".PDF" finds ".pdf", and the first match wins. Info("")
                ' returns the empty-extension entry, and no match returns FTemp, which is Nothing.
                For i = 1 To FileTypes.Length - 1
                    If UCase(FileTypes(i).Pripona) = UCase(Pripona) Then Return FileTypes(i)
                Next
                Return FTemp
            End Get
        End Property
        Sub New(ByVal IDFolder As Integer)
            ' Together with the next ReDim this gives a length of 2: slot 0 stays Nothing and slot
            ' 1 gets the empty-extension entry.
            ReDim Preserve FileTypes(0)
            ReDim Preserve FileTypes(FileTypes.Length)
            FileTypes(FileTypes.Length - 1) = New FileType("")
            Dim RS As New ADODB.Recordset
            ' GROUP BY yields each extension once, and rows with Deleted set are left out, a NULL
            ' counting as 0. Each row grows the array by one and appends a FileType, which does
            ' its own registry and icon lookup, so the work grows with the number of extensions.
            RS.Open("SELECT F_Pripona from FILES WHERE isnull(Deleted,0)=0 AND ID_Folder=" & IDFolder & " GROUP BY F_Pripona ", CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not RS.EOF = True
                ReDim Preserve FileTypes(FileTypes.Length)
                FileTypes(FileTypes.Length - 1) = New FileType(RS("F_Pripona").Value)
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing
        End Sub
        ''' <summary>
        ''' Same steps as the folder constructor, but it takes the files attached to the given
        ''' document type and ID.
        ''' </summary>
        Sub New(ByVal AttachDocType As Integer, ByVal AttachDocID As Integer)
            ReDim Preserve FileTypes(0)
            ReDim Preserve FileTypes(FileTypes.Length)
            FileTypes(FileTypes.Length - 1) = New FileType("")
            Dim RS As New ADODB.Recordset
            RS.Open("SELECT F_Pripona from FILES WHERE isnull(Deleted,0)=0 AND AttachDocType=" & AttachDocType & " AND AttachDocID=" & AttachDocID & " GROUP BY F_Pripona ", CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not RS.EOF = True
                ReDim Preserve FileTypes(FileTypes.Length)
                FileTypes(FileTypes.Length - 1) = New FileType(RS("F_Pripona").Value)
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing
        End Sub
        Sub New(ByVal Find As String)
            ReDim Preserve FileTypes(0)
            ReDim Preserve FileTypes(FileTypes.Length)
            FileTypes(FileTypes.Length - 1) = New FileType("")
            Dim RS As New ADODB.Recordset
            ' Matches file names that contain Find anywhere. Single quotes are doubled so the text
            ' stays inside the SQL literal, while % and _ in Find still act as LIKE wildcards.
            RS.Open("SELECT F_Pripona from FILES WHERE isnull(Deleted,0)=0 AND F_Nazev like '%" & Replace(Find, "'", "''") & "%' GROUP BY F_Pripona ", CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not RS.EOF = True
                ReDim Preserve FileTypes(FileTypes.Length)
                FileTypes(FileTypes.Length - 1) = New FileType(RS("F_Pripona").Value)
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing
        End Sub
        ''' <summary>
        ''' Builds one FileType with no database query, including its registry and icon lookup.
        ''' </summary>
        Public Shared Function GetFileTypeInfo(ByVal Pripona As String) As FileType
            Return New FileType(Pripona)
        End Function
        '===========================================================
        Public Class FileType
            ''' <summary>
            ''' All four icons stay Nothing for the empty extension; otherwise they come from the
            ''' registry icon file or from the built-in bitmaps.
            ''' </summary>
            Public Ikona_16_16 As Icon
            Public Ikona_32_32 As Icon
            Public Ikona_48_48 As Icon
            Public Ikona_64_64 As Icon
            Public Popis As String
            Public Pripona As String
            '-----------------------------------------------------------
            Public Sub New(ByVal Pripona As String)
                Dim IconFile As String
                Dim IconIndex As Integer
                Dim IconExtractor As IconExtractor.ExtractIcons
                Dim RegITEM As RegistryKey
                Dim tmpKey As String
                Dim tmpValue As String
                Dim tmpCLSID As String
                Dim tmpIcon As String
                Dim tmpIconPath As Array
                Me.Pripona = Pripona
                ' The empty extension gets no icons, only the localized text, so callers must
                ' accept Nothing icons for it.
                If Pripona = "" Then
                    Me.Ikona_16_16 = Nothing
                    Me.Ikona_32_32 = Nothing
                    Me.Ikona_48_48 = Nothing
                    Me.Ikona_64_64 = Nothing
                    Popis = Translator.LocalizedStringByKey("<LS:953#>") 'Bez přípony
                    Exit Sub
                End If
                Try
                    RegITEM = Registry.ClassesRoot
                    tmpKey = ""
                    tmpValue = ""
                    tmpCLSID = ""
                    tmpIcon = ""
                    ' The extension key's default value names the type key, and that key's default
                    ' value is the description. A missing key makes OpenSubKey return Nothing, and
                    ' the next call then throws into the Catch below.
                    tmpKey = RegITEM.OpenSubKey(Pripona).GetValue("")
                    tmpValue = RegITEM.OpenSubKey(tmpKey).GetValue("")
                    If TestKeyExist(RegITEM.OpenSubKey(tmpKey).GetSubKeyNames, "CLSID") Then tmpCLSID = RegITEM.OpenSubKey(tmpKey).OpenSubKey("CLSID").GetValue("")
                    If TestKeyExist(RegITEM.OpenSubKey(tmpKey).GetSubKeyNames, "DefaultIcon") Then tmpIcon = RegITEM.OpenSubKey(tmpKey).OpenSubKey("DefaultIcon").GetValue("")
                    ' This assignment runs last, so a DefaultIcon under the class entry in CLSID
                    ' replaces the one read from the type key.
                    If TestKeyExist(RegITEM.OpenSubKey("CLSID").OpenSubKey(tmpCLSID).GetSubKeyNames, "DefaultIcon") Then tmpIcon = RegITEM.OpenSubKey("CLSID").OpenSubKey(tmpCLSID).OpenSubKey("DefaultIcon").GetValue("")
10:
                    'vydolovani cesty k souboru a indexu ikony v *.dll,*.exe atd.
                    tmpIconPath = Split(tmpIcon, ",")
                    ' DefaultIcon holds "file,index": "C:\App\app.exe,3" gives IconFile
                    ' "C:\App\app.exe" and IconIndex 3.
                    IconFile = tmpIconPath(0)
                    Try
                        ' With no comma there is no element 1, and a non-numeric part fails
                        ' conversion; both cases fall back to index 0.
                        IconIndex = tmpIconPath(1)
                    Catch
                        IconIndex = 0
                    End Try
                    IconExtractor = New IconExtractor.ExtractIcons
                    Dim Ikona As Icon = IconExtractor.ExtractIkon(IconFile, IconIndex)
                    ' Each Icon(Icon, Size) call takes the image in Ikona closest to the requested
                    ' size.
                    Me.Ikona_16_16 = New Icon(Ikona, New Size(16, 16))
                    Me.Ikona_32_32 = New Icon(Ikona, New Size(32, 32))
                    Me.Ikona_48_48 = New Icon(Ikona, New Size(48, 48))
                    Me.Ikona_64_64 = New Icon(Ikona, New Size(64, 64))

                    ' The description is set only after all four icons were made, so a failure
                    ' during extraction also drops the registry description and the Catch sets the
                    ' localized text.
                    Me.Popis = tmpValue
                Catch
                    'Ikona s definovanou priponou nenalezena, takze je pouzita vychozi
                    Me.Ikona_16_16 = Icon.FromHandle(My.Resources.FileLined_16.GetHicon)
                    Me.Ikona_32_32 = Icon.FromHandle(My.Resources.FileLined_32.GetHicon)
                    Me.Ikona_48_48 = Icon.FromHandle(My.Resources.FileLined_48.GetHicon)
                    Me.Ikona_64_64 = Icon.FromHandle(My.Resources.FileLined_48.GetHicon) 'neexistuje 64, tak je tam 48
                    Me.Popis = Translator.LocalizedStringByKey("<LS:953#>") 'Bez přípony
                End Try
            End Sub
            ''' <summary>
            ''' Linear scan of the subkey names using the = operator; it returns False for an empty
            ''' array.
            ''' </summary>
            Private Function TestKeyExist(ByVal ParentKey As String(), ByVal FindKey As String) As Boolean
                Dim i As Integer
                For i = 0 To ParentKey.Length - 1
                    If ParentKey(i) = FindKey Then Return True
                Next
                Return False
            End Function
        End Class

    End Class
End Namespace
