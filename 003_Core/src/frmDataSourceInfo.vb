''' <summary>
''' Dialog showing a file path in txtFile and a file type in lblTypSouboru; Cancel simply closes it.
''' </summary>
Public Class frmDataSourceInfo
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Public Sub New(FilePath As String, FileType As String)
        InitializeComponent()
        Me.txtFile.Text = FilePath
        Me.lblTypSouboru.Text = FileType
    End Sub
End Class
