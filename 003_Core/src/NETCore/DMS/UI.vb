' Opens a DMSFilesView for a record ID and attachment type without waiting for it to close.
Namespace NETCore.DMS
Public Class UI

    Public Shared Sub ShowFiles(ID As Integer, Type As Core.IO.Files.Enums.AttachDocType)
       Dim frm As New DMSFilesView(ID, Type)
       frm.Show()
    End Sub

End Class
End Namespace
