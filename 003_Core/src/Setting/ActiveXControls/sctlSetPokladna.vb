' Maps the shared setting for which cash document issued credit notes use onto two option buttons;
' LoadSetting fills the buttons and SaveSetting writes the checked one back.
Imports Core.NETCore.Pokladna
Imports Core.NETCore.Pokladna.Enums

Namespace Setting.ActiveXControls
Public Class sctlSetPokladna

    Private iSettingChange As Boolean = False

    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' Always True, so this panel never blocks saving.
            Return True
        End Get
    End Property

    Public Event SettingChange()

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()
        ' Any other stored value leaves both buttons as they were.
        Select Case SettingForBankaPokladnaUhrady.PokladniDokladVydanychDobropisu
            Case TypPohybu.Vydajovydoklad
                optDobropisVydajovyDoklad.Checked = True
            Case TypPohybu.Prijmovydoklad
                optDobropisPrijmovyDoklad.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' If neither button is checked, the stored setting stays unchanged.
    ''' </summary>
    Public Sub SaveSetting()
        If optDobropisVydajovyDoklad.Checked Then
            SettingForBankaPokladnaUhrady.PokladniDokladVydanychDobropisu = TypPohybu.Vydajovydoklad
        ElseIf optDobropisPrijmovyDoklad.Checked Then
            SettingForBankaPokladnaUhrady.PokladniDokladVydanychDobropisu = TypPohybu.Prijmovydoklad
        End If
    End Sub

End Class
End Namespace
