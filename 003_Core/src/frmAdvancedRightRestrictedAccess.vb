''' <summary>
''' A dialog that shows an advanced right's name, description and localized type, and reports OK to
''' its caller when closed with the Close button.
''' </summary>
Public Class frmAdvancedRightRestrictedAccess

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        ' Setting the result before closing means a caller using ShowDialog gets OK from the Close
        ' button.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Public Sub New(ByVal Nazev As String, ByVal Popis As String, ByVal Typ As NETCore.Uzivatele.UserAdvancedRights.AdvancedRightTypes)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        LblNazev.Text = Nazev
        lblPopis.Text = Popis

        ' Any type value without a matching Case leaves lblTyp with its designer text.
        Select Case Typ
            Case NETCore.Uzivatele.UserAdvancedRights.AdvancedRightTypes._View
                lblTyp.Text = Translator.LocalizedStringByKey("<LS:2976#>")
            Case NETCore.Uzivatele.UserAdvancedRights.AdvancedRightTypes._Edit
                lblTyp.Text = Translator.LocalizedStringByKey("<LS:2977#>")
            Case NETCore.Uzivatele.UserAdvancedRights.AdvancedRightTypes._Export
                lblTyp.Text = Translator.LocalizedStringByKey("<LS:2978#>")
            Case NETCore.Uzivatele.UserAdvancedRights.AdvancedRightTypes._Delegate
                lblTyp.Text = Translator.LocalizedStringByKey("<LS:2979#>")
            Case NETCore.Uzivatele.UserAdvancedRights.AdvancedRightTypes._Delete
                lblTyp.Text = Translator.LocalizedStringByKey("<LS:2980#>")

        End Select

    End Sub
End Class
