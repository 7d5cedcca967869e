' Holds one clipboard entry for file-system objects, shared by the whole process. Copy and Cut
' store the object and record which action was used, and Paste clears the entry again. Emptiness
' is judged by the stored object's ID, not by whether an object was ever set.
Imports Core.IO.Files.Enums
Imports Core.IO.Files.Structures

Namespace IO.Clipboard
    Public Module Clipboard


#Region "Promenne"
        Private iClipboardObject As Core.IO.Files.Structures.ObjectInfo = Nothing
        ''' <summary>
        ''' Starts as Copy, so ClipboardAction reads Copy until Cut is called.
        ''' </summary>
        Private iClipboardAction As Core.IO.Files.Enums.ClipBoardActionMode = Core.IO.Files.Enums.ClipBoardActionMode.Copy

#End Region


#Region "Vlastnosti"
        Public Property ClipboardObject() As Core.IO.Files.Structures.ObjectInfo
            Get
                Return iClipboardObject
            End Get
            Set(ByVal value As Core.IO.Files.Structures.ObjectInfo)
                iClipboardObject = value
            End Set
        End Property

        Public ReadOnly Property ClipboardAction() As Core.IO.Files.Enums.ClipBoardActionMode
            Get
                Return iClipboardAction
            End Get
        End Property

        Public ReadOnly Property IsClipboardEmpty() As Boolean
            Get
                ' An ID that converts to 0, such as 0 or a blank value, counts as empty.
                If Val(iClipboardObject.ID & "") <> 0 Then
                    Return False
                Else
                    Return True
                End If
            End Get
        End Property
#End Region

        Public Sub Copy(ByVal obj As Core.IO.Files.Structures.ObjectInfo)
            iClipboardAction = Core.IO.Files.Enums.ClipBoardActionMode.Copy
            iClipboardObject = obj
        End Sub

        Public Sub Cut(ByVal obj As Core.IO.Files.Structures.ObjectInfo)
            iClipboardAction = Core.IO.Files.Enums.ClipBoardActionMode.Cut
            iClipboardObject = obj
        End Sub

        ''' <summary>
        ''' Whatever action was recorded, the entry is finally replaced by an object with ID 0 and
        ''' type File, so IsClipboardEmpty then reports True.
        ''' </summary>
        Public Function Paste(ByVal IDFolder As Integer) As Boolean
            Select Case iClipboardAction
                Case Core.IO.Files.Enums.ClipBoardActionMode.Copy

                Case Core.IO.Files.Enums.ClipBoardActionMode.Cut

            End Select
            Dim obj As New Core.IO.Files.Structures.ObjectInfo
            obj.ID = 0
            obj.Typ = Core.IO.Files.Enums.ObjectTypes.File
            ClipboardObject = obj

        End Function

    End Module
End Namespace
