' Collects an encryption key, typed twice, and an algorithm chosen from a combo box, then hands
' the key back through the form's Tag. Every close goes through the Closing handler: with OK, an
' empty or mismatched key shows a localized message, clears Tag and cancels the close; any other
' result clears Tag.
Imports Core.IO.Files
''' <summary>Dialog, ktery je pouzivany pri sifrovani a desifrovani souboru.</summary>
Public Class FrmEncrypt
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CboAlgoritmus.Items.Add(IO.Files.Enums.CryptoAlgorithm.AES_Rijndael, IO.Files.Enums.CryptoAlgorithm.AES_Rijndael.ToString)
        Me.CboAlgoritmus.Items.Add(IO.Files.Enums.CryptoAlgorithm.DES_TripleDES, IO.Files.Enums.CryptoAlgorithm.DES_TripleDES.ToString)
        Me.CboAlgoritmus.Items.Add(IO.Files.Enums.CryptoAlgorithm.DES_CryptoService, IO.Files.Enums.CryptoAlgorithm.DES_CryptoService.ToString)
        Me.CboAlgoritmus.Items.Add(IO.Files.Enums.CryptoAlgorithm.DES_RC2, IO.Files.Enums.CryptoAlgorithm.DES_RC2.ToString)
        ' Preselects the first item added, AES_Rijndael.
        Me.CboAlgoritmus.SelectedIndex = 0

        Me.TxtKlic.Focus()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal form closes itself once DialogResult is set; a modeless one needs Close, which
        ' still runs the Closing checks.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmGetKey_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                ' A whitespace-only key counts as empty, but an accepted key is stored untrimmed.
                If Not Trim(Me.TxtKlic.Text) = "" Then
                    If Me.TxtKlic.Text = Me.TxtKlic2.Text Then
                        Me.Tag = Me.TxtKlic.Text
                    Else
                        MsgBox(Translator.LocalizedStringByKey("<LS:147#>"), MsgBoxStyle.Information)
                        Me.Tag = ""
                        ' Resetting to None while cancelling keeps the dialog open for correction.
                        Me.DialogResult = Windows.Forms.DialogResult.None
                        e.Cancel = True
                    End If
                Else
                    MsgBox(Translator.LocalizedStringByKey("<LS:148#>"), MsgBoxStyle.Information)
                    Me.Tag = ""
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                Me.Tag = ""
        End Select
    End Sub
End Class
