' Settings panel that shows and edits two customer credit values held in SettingForPartneri, one
' before and one after the due date, labelled with the abbreviation of the main trading currency.
' LoadSetting copies the stored values into the two numeric controls, and SaveSetting writes them
' back. Editing either control sets the changed flag; only LoadSetting clears it.
Namespace Setting.ActiveXControls
Public Class sctlPartneri
    Implements ISettingControl

    Private iSettingChanged As Boolean = False
#Region "Vlastnosti podporují rozhraní ISettingControl"
    Public ReadOnly Property AllowSave() As Boolean Implements ISettingControl.AllowSave
        Get
            Return True
        End Get
    End Property
    Public Sub LoadSetting() Implements ISettingControl.LoadSetting
        Me.lblMena.Text = Core.NETCore.WorldRegions.Currency.Currency(Core.Setting.SettingForMenaKurz.HlavniObchodniMena).Zkratka
        Me.nmKreditPred.Value = SettingForPartneri.KreditZakaznika
        Me.nmKreditPo.Value = SettingForPartneri.KreditZakaznikaPoSplatnosti
        ' Cleared last because assigning Value above can fire the ValueChanged handlers, which
        ' would otherwise leave the panel marked as changed straight after loading.
        iSettingChanged = False
    End Sub
    Public Sub SaveSetting() Implements ISettingControl.SaveSetting
        SettingForPartneri.KreditZakaznika = nmKreditPred.Value
        SettingForPartneri.KreditZakaznikaPoSplatnosti = nmKreditPo.Value
    End Sub
    Public Event SettingChange As ISettingControl.SettingChangeEventHandler Implements ISettingControl.SettingChange
    Public ReadOnly Property SettingChanged() As Boolean Implements ISettingControl.SettingChanged
        Get
            Return iSettingChanged
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Any edit to either credit field marks the panel as changed, and SaveSetting leaves the flag
    ''' as it is.
    ''' </summary>
    Private Sub nmKreditPred_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmKreditPred.ValueChanged
        iSettingChanged = True
    End Sub

    Private Sub nmKreditPo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmKreditPo.ValueChanged
        iSettingChanged = True
    End Sub
End Class
End Namespace
