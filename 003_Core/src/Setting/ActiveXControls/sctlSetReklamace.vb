' Copies the DobaReseni and GenerovatUkol values of SettingForReklamaceZpetneListy into a numeric
' control and a checkbox in LoadSetting, and writes the controls back in SaveSetting.
Namespace Setting.ActiveXControls
Public Class sctlSetReklamace
    Public Sub New()

        ' Toto volání je požadováno Návrhářem Windows Form.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' There is no validation, so callers may save at any time.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property


    ''' <summary>
    ''' This only reads the stored values into the controls and does not change SettingChanged.
    ''' </summary>
    Public Sub LoadSetting()
        nm_Rekl_Termin.Value = SettingForReklamaceZpetneListy.DobaReseni
        Chk_Rekl_GenerUkol.Checked = SettingForReklamaceZpetneListy.GenerovatUkol
    End Sub
    Public Sub SaveSetting()
        SettingForReklamaceZpetneListy.DobaReseni = nm_Rekl_Termin.Value
        SettingForReklamaceZpetneListy.GenerovatUkol = Chk_Rekl_GenerUkol.Checked
    End Sub
End Class
End Namespace
