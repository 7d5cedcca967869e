''' <summary>
''' Settings dialog for the Quido cash-drawer relay. The constructor loads stored settings into the
''' controls through Nacist. OK saves the controls through Ulozit and closes. Test sends the
''' current, unsaved values to the hardware. Cancel closes without saving.
''' </summary>
Public Class set_Quido
    Public Sub New()
        InitializeComponent()
        Nacist()
    End Sub

    Public Sub Nacist()
        Dim Temp As hardware.PokladniSystemy.Quido.QuidoSetting = Core.hardware.PokladniSystemy.Quido.LoadQuidoSettings

        txtConString.Text = Temp.ConnectionString

        nmOpenTime.Value = Temp.Time
        nmDelayTime.Value = Temp.DelayTime
        FillReleCombo(cboRele, Temp.ReleIndex)
    End Sub

    Public Sub FillReleCombo(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedItem As Integer)
        cbox.Items.Clear()
        cbox.Items.Add(0, "Relé 1")
        cbox.Items.Add(1, "Relé 2")
        cbox.Items.Add(2, "Relé 3")
        cbox.Items.Add(3, "Relé 4")

        ' Selects the item whose DataValue equals the stored relay index, so a stored 2 selects
        ' "Relé 3"; an index outside 0–3 matches no item.
        For i = 0 To cbox.Items.Count - 1
            If cbox.Items(i).DataValue = SelectedItem Then
                cbox.SelectedIndex = i
            End If
        Next
    End Sub


    Private Sub Test()
        ' Reads cboRele.SelectedItem directly, so a relay must be selected.
        Core.hardware.PokladniSystemy.Quido.Control.Test(txtConString.Text, nmOpenTime.Value, nmDelayTime.Value, cboRele.SelectedItem.DataValue)
    End Sub

    Public Sub Ulozit()
        Dim Temp As Core.hardware.PokladniSystemy.Quido.QuidoSetting

        Temp.ConnectionString = txtConString.Text
        Temp.Time = nmOpenTime.Value
        Temp.DelayTime = nmDelayTime.Value
        Temp.ReleIndex = cboRele.SelectedItem.DataValue

        Core.hardware.PokladniSystemy.Quido.SaveQuidoSettings(Temp)
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Settings are written before DialogResult is set, so the caller only sees OK after
        ' saving.
        Ulozit()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        ' Replaces only the connection string and leaves the times and relay unchanged.
        txtConString.Text = "provider=SERIAL_PORT;comport=3;baudrate=115200"
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Test()
        ' Shown after every test, because the code cannot tell whether the drawer actually opened.
        MsgBox("Test ukončen. Pokud se pokladní zásuvka neotevřela zkontrolujte nastavení!")
    End Sub
End Class
