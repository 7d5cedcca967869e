' A settings control that maps one checkbox to
' SettingForManager.ZobrazitAkciPriZadaniPolozkyKosiku. LoadSetting copies the stored value into
' the checkbox, and SaveSetting copies it back.
Namespace Setting.ActiveXControls
Public Class sctlSetManager

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Saving is always allowed, with no validation.
            Return True
        End Get
    End Property
    Public Event SettingChange()
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    Private iSettingChange As Boolean = False

    Public Sub LoadSetting()
        ChkPolozkaKosiku.Checked = SettingForManager.ZobrazitAkciPriZadaniPolozkyKosiku
    End Sub

    Public Sub SaveSetting()

        SettingForManager.ZobrazitAkciPriZadaniPolozkyKosiku = ChkPolozkaKosiku.Checked
    End Sub

End Class
End Namespace
