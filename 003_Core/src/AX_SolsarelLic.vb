' Used by its caller (frmNastaveni, section of the Solsarel licence assignment): shows the Solsarel licence
' kept for this installation (Setting.SettingForSolsarel). Licences are assigned and verified by the Solsarel
' service only; this panel changes nothing and passes no check.
Public Class AX_SolsarelLic
    Inherits System.Windows.Forms.UserControl

    Private txtLicence As New TextBox
    Private lblStav As New Label

    Public Sub New()
        Dim lbl As New Label With {.Text = "Licence Solsarel:"}
        lbl.SetBounds(8, 8, 300, 20)
        txtLicence.SetBounds(8, 30, 560, 120)
        txtLicence.Multiline = True
        txtLicence.ReadOnly = True
        txtLicence.ScrollBars = ScrollBars.Vertical
        lblStav.SetBounds(8, 158, 560, 40)
        Me.Controls.AddRange(New Control() {lbl, txtLicence, lblStav})
        Me.Size = New Size(600, 400)
    End Sub

    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Sub LoadSetting()
        txtLicence.Text = Setting.SettingForSolsarel.SolsarelLicence
        If Trim(txtLicence.Text) = "" Then
            lblStav.Text = "Licence není zadána."
        Else
            lblStav.Text = "Přidělení licencí provádí služba Solsarel."
        End If
    End Sub

    Public Sub Nacist()
        LoadSetting()
    End Sub

    Public Sub SaveSetting()
    End Sub
End Class
