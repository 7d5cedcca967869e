Imports System.Reflection

Public Class FrmError
    ''' <summary>
    ''' Method must not be Nothing; its module and name fill the captions.
    ''' </summary>
    Public Sub New(ByVal ErrText As String, ByVal Method As MethodBase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LblModul.Text = Translator.LocalizedStringByKey("<LS:2372#>") & Method.Module.Name.ToString
        LblMethod.Text = Translator.LocalizedStringByKey("<LS:2373#>") & Method.Name.ToString
        LblErrText.Text = ErrText
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        ' Callers using ShowDialog receive OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
