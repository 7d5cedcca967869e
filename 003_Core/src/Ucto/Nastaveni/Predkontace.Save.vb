' Used by its caller (Setting sctlSetUcto.SaveSetting: "Predkontace.DefaultInstance.Save()" after all the
' assignments). Every property of Predkontace writes its row at once, so Save has nothing left to write: it
' tells the other open windows that the default postings changed (the global-setting change event).
Namespace Ucto.Nastaveni
    Partial Public Class Predkontace

        Public Sub Save()
            NETCore.EventsPrivate.UI.UIPrivate.AddGlobalSettingChangeEvent(Global.Core.Setting.Enums.SectionList.UC_Predkontace)
        End Sub

    End Class
End Namespace
