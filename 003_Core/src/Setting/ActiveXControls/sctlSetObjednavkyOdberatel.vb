' Copies SettingForObjednavky.DobaPlatnostiObjednavky into the numeric control
' nmPlatnostObjednavky in LoadSetting and writes it back in SaveSetting, while AllowSave always
' reports True.
Namespace Setting.ActiveXControls
Public Class sctlSetObjednavkyOdberatel

#Region "SettingChange"
    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property
#End Region

    Public ReadOnly Property AllowSave() As Boolean
        Get
            AllowSave = True
        End Get
    End Property


    Sub LoadSetting()

        nmPlatnostObjednavky.Value = SettingForObjednavky.DobaPlatnostiObjednavky

    End Sub

    Sub SaveSetting()
        ' Convert.ToInt32 rounds a fractional Decimal to the nearest integer, with ties going to
        ' the even one, so 2.5 becomes 2 and 3.5 becomes 4.
        SettingForObjednavky.DobaPlatnostiObjednavky = Convert.ToInt32(nmPlatnostObjednavky.Value)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
