' Reads folder data from FILES_Slozky: a folder's parent, its name, its full path built by walking
' up the parents, and whether it or any ancestor is flagged as recycled. A missing row is reported
' as parent -1, an empty name, or not recycled. The path walk and the recycle walk both stop on
' the -1 from the parent lookup.
Namespace IO.Folders
    Public Class UI
        Public Shared Function GetFolderParent(ByVal IDFolder As Integer) As Integer
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT ID_Parent FROM FILES_Slozky WHERE ID=" & IDFolder, CurrentConnection.mdCurrent.ADO, _
             ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If RS.EOF = False Then
                ' Val turns a NULL ID_Parent into 0, and -1 means no row has this ID.
                GetFolderParent = Val(RS("ID_Parent").Value & "")
            Else
                GetFolderParent = -1
            End If
            RS.Close()
            RS = Nothing
        End Function
        Public Shared Function GetFolderName(ByVal ID As Integer) As String
            ' IDs -1 to -4 get localized names with no query. Other IDs return the trimmed Nazev,
            ' or "" when there is no row.
            If ID = -1 Then Return Translator.LocalizedStringByKey("<LS:954#>") 'Oblíbené
            If ID = -2 Then Return Translator.LocalizedStringByKey("<LS:955#>") 'Autory
            If ID = -3 Then Return Translator.LocalizedStringByKey("<LS:956#>") 'Moje dokumenty
            If ID = -4 Then Return Translator.LocalizedStringByKey("<LS:957#>") 'Koš

            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM FILES_Slozky WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, _
             ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If RS.EOF = False Then
                GetFolderName = Trim(RS("Nazev").Value & "")
            Else
                GetFolderName = ""
            End If
            RS.Close()
            RS = Nothing
        End Function
        Public Shared Function GetFolderFullPath(ByVal ID As Integer) As String
            GetFolderFullPath = GetFolderName(ID)
            Dim Slozka As Integer = ID
            ' Each step prepends the parent's name and a backslash, using two queries per level.
            ' Example: folder 5 under 3, 3 under 0, and no row with ID 0 gives name(0) = "", so
            ' the result is "\Name3\Name5". A cycle in ID_Parent would keep the loop running
            ' forever.
            Do While GetFolderParent(Slozka) <> -1
                Slozka = GetFolderParent(Slozka)
                GetFolderFullPath = GetFolderName(Slozka) & "\" & GetFolderFullPath
            Loop

        End Function
        Public Shared Function IsFolderInRecycled(ByVal ID As Integer) As Boolean
            If FolderInRecycled(ID) = True Then Return True
            Dim Slozka As Integer = ID
            ' Walks up until the ID goes negative, and the -1 from a missing row is checked once
            ' more before the walk ends. Example: folder 7 whose parent 4 has Deleted=1 returns
            ' True, which is how DeleteFolder's flag on one folder covers its whole subtree.
            Do While (Slozka >= 0)
                Slozka = GetFolderParent(Slozka)
                If FolderInRecycled(Slozka) = True Then Return True
            Loop
            Return False
        End Function
        Private Shared Function FolderInRecycled(ByVal ID As Integer) As Boolean
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT Deleted FROM FILES_Slozky WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If RS.EOF = False Then
                ' Only a Deleted value of exactly 1 counts; NULL, 0 or a missing row all give
                ' False.
                If Val(RS("Deleted").Value & "") = 1 Then
                    FolderInRecycled = True
                Else
                    FolderInRecycled = False
                End If
            Else
                FolderInRecycled = False
            End If
            RS.Close()
            RS = Nothing
        End Function
        Public Shared Function ShowFolderProperty(ByVal ID As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
