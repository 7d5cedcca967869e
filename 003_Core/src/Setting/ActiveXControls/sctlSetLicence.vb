' Shows the registered seat address and tax IDs read-only in labels. A button reloads the licence
' file and refreshes them, and nothing is saved.
Namespace Setting.ActiveXControls
Public Class sctlSetLicence

#Region "Iniciace"
  Private iSettingChange As Boolean = False
#End Region

#Region "IUCSetting"
  Public ReadOnly Property AllowSave As Boolean
    Get
      ' Always False, which matches the empty SaveSetting.
      Return False
    End Get
  End Property

  Public Event SettingChange()
  Public ReadOnly Property SettingChanged As Boolean
    Get
      Return iSettingChange
    End Get
  End Property

  Public Sub LoadSetting()
    ' Copies each seat-address field into its label. This is called again after a successful
    ' licence load.
    With SettingForProvozovnyStrediskaSklady.AdresaSidla
      Me.LblNazev.Text = .Nazev
      Me.LblUlice.Text = .AdrUlice
      Me.LblPSC.Text = .AdrPSC
      Me.LblMesto.Text = .AdrMesto
      Me.LblOkres.Text = .AdrOkres
      Me.LblKraj.Text = .AdrKraj
      Me.LblStat.Text = .AdrStat
      Me.LblIco.Text = .ICO
      Me.LblDic.Text = .DIC
    End With
  End Sub

  Public Sub SaveSetting()
  End Sub
#End Region

#Region "Events"
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' The labels refresh only when the licence load returns True; otherwise they keep their
    ' earlier values.
    If MdCore.df.SYNAPTIC_LoadLicenceFile() Then LoadSetting()
  End Sub
#End Region

End Class
End Namespace
