Namespace NETCore.Doklady.Importy
Public Class ImportZavazekPohledavkaLog

    ''' <summary>
    ''' The Text parameter shadows Form.Text here, so the window caption stays unchanged.
    ''' </summary>
    Public Sub New(ByVal Text As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UltraTextEditor1.Text = Text
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

End Class
End Namespace
