Namespace Setting.Forms
    ''' <summary>
    ''' Used by its caller (Setting sctlSetFiskalniModul, through FrmSetFM520 and FrmSetFT4000): a fiscal
    ''' module's settings panel of this workstation in a dialog, with Uložit (saves, closes with OK) and Storno.
    ''' The panel is late-bound: both modules' panels have LoadSetting and SaveSetting.
    ''' </summary>
    Public Class FrmSetFiskalniModul
        Inherits System.Windows.Forms.Form

        Friend ReadOnly ctlNastaveni As System.Windows.Forms.UserControl
        Friend WithEvents btnUlozit As System.Windows.Forms.Button
        Friend WithEvents btnStorno As System.Windows.Forms.Button

        Protected Sub New(ByVal Nastaveni As System.Windows.Forms.UserControl, ByVal Titulek As String)
            Me.ctlNastaveni = Nastaveni
            Me.btnUlozit = New System.Windows.Forms.Button With {.Text = "Uložit", .Name = "btnUlozit", .Size = New System.Drawing.Size(90, 25)}
            Me.btnStorno = New System.Windows.Forms.Button With {.Text = "Storno", .Name = "btnStorno", .Size = New System.Drawing.Size(90, 25), .DialogResult = System.Windows.Forms.DialogResult.Cancel}
            Dim Tlacitka As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 34, .FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft}
            Tlacitka.Controls.Add(Me.btnStorno)
            Tlacitka.Controls.Add(Me.btnUlozit)
            Me.ctlNastaveni.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(Me.ctlNastaveni)
            Me.Controls.Add(Tlacitka)
            Me.CancelButton = Me.btnStorno
            Me.ClientSize = New System.Drawing.Size(900, 650)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = Titulek
            CType(Me.ctlNastaveni, Object).LoadSetting()
        End Sub

        Private Sub btnUlozit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUlozit.Click
            CType(Me.ctlNastaveni, Object).SaveSetting()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End Sub
    End Class
End Namespace
