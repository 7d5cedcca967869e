' Settings panel that shows one stored directory path in a text box and writes the edited text
' back to the shared setting.
Namespace Setting.ActiveXControls
Public Class sctlSetCDCenik

  ''' <summary>
  ''' Always True, so saving is never blocked by this control.
  ''' </summary>
  Public ReadOnly Property AllowSave() As Boolean
    Get
      Return True
    End Get
  End Property

  Public Event SettingChange()

  '------------------------------------------------------------------------------------------
  Private iSettingChange As Boolean = False
  Public ReadOnly Property SettingChanged() As Boolean
    Get
      Return iSettingChange
    End Get
  End Property

  ''' <summary>
  ''' Call before SaveSetting, otherwise whatever the text box initially holds overwrites the stored
  ''' path.
  ''' </summary>
  Public Sub LoadSetting()

    TxtDBAktCeniku.Text = SettingForOther.seting_Inet_AdresarAktualizacniDBCeniku

  End Sub

  Public Sub SaveSetting()

    ' Copies the text unchanged, with no validation.
    SettingForOther.seting_Inet_AdresarAktualizacniDBCeniku = TxtDBAktCeniku.Text

  End Sub

End Class
End Namespace
