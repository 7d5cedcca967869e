' Loads and saves the automatic period-locking settings held in the shared
' SettingForAutomatickeUzamykaniObdobi. LoadSetting runs Nacist, which fills the credit-note combo
' with two options, selects the one matching the stored value, and copies the checkbox and day
' count into the controls. SaveSetting runs Ulozit, which writes all three values back. Nacist
' must run before SetTlacitka can act, because iFormLoaded is only set at the end of loading.
Namespace Setting.ActiveXControls
Public Class sctlSetAutomatickeUzamykaniObdobi

    Public Event SettingChange()
    ''' <summary>
    ''' Returned by SettingChanged; it starts False.
    ''' </summary>
    Private iSettingChange As Boolean = False
    Private iFormLoaded As Boolean = False

    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Saving is allowed whatever the controls hold.
            AllowSave = True
        End Get
    End Property
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property
    Public Sub LoadSetting()
        Nacist()

    End Sub
    Public Sub SaveSetting()
        Ulozit()

    End Sub
    Private Sub Nacist()
        cboUzamykatDobropisyDle.Items.Clear()
        cboUzamykatDobropisyDle.Items.Add(SettingForAutomatickeUzamykaniObdobi.UzamykatDobropisy.DleUcetnihoObdobi, Translator.LocalizedStringByKey("<LS:1026#>"))
        cboUzamykatDobropisyDle.Items.Add(SettingForAutomatickeUzamykaniObdobi.UzamykatDobropisy.DlePotvrzenehoPrijeti, Translator.LocalizedStringByKey("<LS:1027#>"))
        ' Matches on DataValue, not on text; if no item matches, this loop selects nothing.
        For i As Integer = 0 To cboUzamykatDobropisyDle.Items.Count - 1
            If cboUzamykatDobropisyDle.Items(i).DataValue = SettingForAutomatickeUzamykaniObdobi.UzamykatDobropisyDle Then
                cboUzamykatDobropisyDle.SelectedIndex = i
                Exit For
            End If
        Next

        chkPouzivatAutomatickeUzamykani.Checked = SettingForAutomatickeUzamykaniObdobi.PouzivatAutomatickyUzamykani
        nmAutomatickeUzamykaniPocetDnu.Value = SettingForAutomatickeUzamykaniObdobi.IntervalUzamykani
        ' Setting Checked above can raise CheckedChanged early, and SetTlacitka ignores that call
        ' until this flag is True, so it is called explicitly here.
        iFormLoaded = True
        SetTlacitka()
    End Sub
    Private Sub Ulozit()
        SettingForAutomatickeUzamykaniObdobi.PouzivatAutomatickyUzamykani = chkPouzivatAutomatickeUzamykani.Checked
        SettingForAutomatickeUzamykaniObdobi.IntervalUzamykani = CType(nmAutomatickeUzamykaniPocetDnu.Value, Integer)
        ' Reads the selected item's DataValue, so an item must be selected when saving.
        SettingForAutomatickeUzamykaniObdobi.UzamykatDobropisyDle = CType(cboUzamykatDobropisyDle.SelectedItem.DataValue, SettingForAutomatickeUzamykaniObdobi.UzamykatDobropisy)

    End Sub
    Private Sub SetTlacitka()
        ' The day-count field is enabled only while automatic locking is checked.
        If iFormLoaded Then
            Select Case chkPouzivatAutomatickeUzamykani.Checked
                Case True
                    nmAutomatickeUzamykaniPocetDnu.Enabled = True
                Case False
                    nmAutomatickeUzamykaniPocetDnu.Enabled = False
            End Select
        End If


    End Sub

    Private Sub chkPouzivatAutomatickeUzamykani_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPouzivatAutomatickeUzamykani.CheckedChanged
        SetTlacitka()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
End Namespace
