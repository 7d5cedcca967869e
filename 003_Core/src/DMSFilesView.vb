''' <summary>
''' Form whose constructor, once the designer controls exist, passes the record ID and attachment
''' type to FilesDokumenty.Nacist.
''' </summary>
Public Class DMSFilesView
    Public Sub New(ID As Integer, Type As Core.IO.Files.Enums.AttachDocType)
        InitializeComponent()
        Me.FilesDokumenty.Nacist(ID, Type)
    End Sub
End Class
