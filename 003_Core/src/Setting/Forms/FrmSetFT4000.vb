Namespace Setting.Forms
    ''' <summary>
    ''' Written from its caller (Setting sctlSetFiskalniModul): the FT4000 fiscal module's settings of this
    ''' workstation in a dialog, i.e. the sctlSetFT4000 panel with Uložit (saves, closes with OK) and Storno.
    ''' </summary>
    Public Class FrmSetFT4000
        Inherits System.Windows.Forms.Form

        Friend WithEvents ctlNastaveni As Setting.ActiveXControls.sctlSetFT4000
        Friend WithEvents btnUlozit As System.Windows.Forms.Button
        Friend WithEvents btnStorno As System.Windows.Forms.Button

        Public Sub New()
            Me.ctlNastaveni = New Setting.ActiveXControls.sctlSetFT4000()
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
            Me.Text = "Nastavení fiskálního modulu FT4000"
            Me.ctlNastaveni.LoadSetting()
        End Sub

        Private Sub btnUlozit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUlozit.Click
            Me.ctlNastaveni.SaveSetting()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End Sub
    End Class
End Namespace
