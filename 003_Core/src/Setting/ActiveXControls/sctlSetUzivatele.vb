' Settings page that moves the account validity period between the nmPlatnostUctu numeric field
' and SettingForUzivatele.DobaPlatnostiUctu: LoadSetting fills the field and SaveSetting writes it
' back.
Namespace Setting.ActiveXControls
Public Class sctlSetUzivatele

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Standardní interface pro stromeček"
    Public ReadOnly Property AllowSave() As Boolean
        Get
            AllowSave = False
        End Get
    End Property

    Event SettingChange()
    ''' <summary>
    ''' Starts False, and SettingChanged returns it as is.
    ''' </summary>
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()
        nmPlatnostUctu.Value = SettingForUzivatele.DobaPlatnostiUctu
    End Sub
    Public Sub SaveSetting()
        ' Copies the field value back unchanged, so call LoadSetting first or the field's default
        ' overwrites the stored period.
        SettingForUzivatele.DobaPlatnostiUctu = nmPlatnostUctu.Value
    End Sub

#End Region

End Class
End Namespace
