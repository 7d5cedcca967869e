Namespace Setting.ActiveXControls
    ''' <summary>
    ''' Used by its caller (Setting frmNastaveni, "SetPokladniSystemy"): the cash-system panel. It says
    ''' whether this workstation opens the cash drawer through a Papouch Quido relay, shows the relay
    ''' settings and opens their dialog (set_Quido). The flag is kept per workstation (QUIDO_USE|COMPUTER).
    ''' </summary>
    Public Class sctlSetPokladniSystemy
        Inherits System.Windows.Forms.UserControl

        Public Const NavrhKey As String = "QUIDO_USE"
        ''' <summary>
        ''' NavrhKey goes through KeyFor with an empty second argument in both PouzivatQuido and
        ''' SaveSetting. Both calls must build the key the same way, or the value read back will not
        ''' be the value saved.
        ''' </summary>
        Private iSettingChange As Boolean = False
        Friend WithEvents chkPouzivatQuido As System.Windows.Forms.CheckBox
        Friend WithEvents lblQuido As System.Windows.Forms.Label
        Friend WithEvents btnNastaveniQuido As System.Windows.Forms.Button

        Public Event SettingChange()

        Public Sub New()
            chkPouzivatQuido = New System.Windows.Forms.CheckBox With {.Text = "Otevírat pokladní zásuvku přes relé Papouch Quido", .Location = New Point(12, 12), .AutoSize = True, .Name = "chkPouzivatQuido"}
            lblQuido = New System.Windows.Forms.Label With {.Location = New Point(12, 44), .Size = New Size(520, 40), .Name = "lblQuido"}
            btnNastaveniQuido = New System.Windows.Forms.Button With {.Text = "Nastavení Quido...", .Location = New Point(12, 92), .Size = New Size(160, 25), .Name = "btnNastaveniQuido"}
            Controls.AddRange(New Control() {chkPouzivatQuido, lblQuido, btnNastaveniQuido})
        End Sub

        Public ReadOnly Property AllowSave() As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property SettingChanged() As Boolean
            Get
                Return iSettingChange
            End Get
        End Property

        ''' <summary>
        ''' Shared, so callers can check the flag without creating the panel. If nothing is stored
        ''' under "PouzivatQuido", the result is False. SaveSetting writes that entry as "1" or "0".
        ''' </summary>
        Public Shared Function PouzivatQuido() As Boolean
            Return hardware.FiskalniNavrhStore.GetBool(hardware.FiskalniNavrhStore.Load(hardware.FM520_ParagonNavrhBase.KeyFor(NavrhKey, "")), "PouzivatQuido", False)
        End Function

        Public Sub LoadSetting()
            ' Setting Checked to a different value raises CheckedChanged, which marks the panel
            ' changed and raises SettingChange. Because of that, the flag is reset only after this
            ' line and the label refresh.
            chkPouzivatQuido.Checked = PouzivatQuido()
            ZobrazitQuido()
            iSettingChange = False
        End Sub

        Public Sub SaveSetting()
            Dim v As New Dictionary(Of String, String)
            ' Only this one entry is put in the dictionary handed to Save.
            v("PouzivatQuido") = If(chkPouzivatQuido.Checked, "1", "0")
            hardware.FiskalniNavrhStore.Save(hardware.FM520_ParagonNavrhBase.KeyFor(NavrhKey, ""), v)
            iSettingChange = False
        End Sub

        ''' <summary>
        ''' Reads the relay settings again on each call. ReleIndex is shown one higher, so a stored
        ''' index of 0 appears as "Relé 1".
        ''' </summary>
        Private Sub ZobrazitQuido()
            Dim s = hardware.PokladniSystemy.Quido.LoadQuidoSettings()
            lblQuido.Text = s.ConnectionString & vbCrLf & "Relé " & (s.ReleIndex + 1) & ", sepnout na " & s.Time & " ms, zpoždění " & s.DelayTime & " ms"
            btnNastaveniQuido.Enabled = chkPouzivatQuido.Checked
        End Sub

        Private Sub chkPouzivatQuido_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPouzivatQuido.CheckedChanged
            ' Follows the same rule as ZobrazitQuido: the relay settings button is usable only
            ' while the checkbox is ticked.
            btnNastaveniQuido.Enabled = chkPouzivatQuido.Checked
            iSettingChange = True
            RaiseEvent SettingChange()
        End Sub

        Private Sub btnNastaveniQuido_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNastaveniQuido.Click
            ' The Using block disposes the dialog. The label is rebuilt only when the dialog
            ' returns OK. The dialog never sets iSettingChange, so editing relay settings alone
            ' does not mark this panel changed.
            Using f As New set_Quido
                If f.ShowDialog() = DialogResult.OK Then ZobrazitQuido()
            End Using
        End Sub
    End Class
End Namespace
