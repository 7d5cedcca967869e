Imports Core.Uzivatele.PersonalSetting.Foms

Namespace Uzivatele.PersonalSetting
    Public Class UI

        ''' <summary>
        ''' Zobzobrazí osobní nastevení pro přihlášeného uživatele.
        ''' </summary>
        Public Shared Sub ShowPersonalSetting()
            ' Opens the settings dialog modally; the call returns only after the user closes it.
            Dim NewForm As New frmNastaveni()
            NewForm.ShowDialog()
            NewForm.Dispose()
            NewForm = Nothing
        End Sub

        ''' <summary>
        ''' Zobrazí osobní nastevení pro přihlášeného uživatele.
        ''' </summary>
        ''' <param name="Section">Sekce, která se zobrazí v osobním nastevení</param>
        Public Shared Sub ShowPersonalSetting(ByVal Section As PersonalSettingSectionList)
            ' Same dialog, opened on the given section.
            Dim NewForm As New frmNastaveni(Section)
            NewForm.ShowDialog()
            NewForm.Dispose()
            NewForm = Nothing
        End Sub

    End Class

End Namespace
