' Texts looked up by a name key, ls(LSCore.X) (Synaptic_Kurzy_Ochranne), used by
' that screen. Each key is a caption or message of that screen; the text is Czech, the only language whose
' texts the project carries (Translator.LocalizedString2).
Public Enum LSCore
    KurzyOchran_Mena_Nazev
    KurzyOchran_Koef_Nakup
    KurzyOchran_Koef_Prodej
    KurzyOchran_Mena_Zkratka
    DeleteThisPCSBAG001
End Enum

Public Module LSCoreTexts

    ''' <summary>
    ''' The text of a key in the current language; a language without texts gets the key's name, as a caption
    ''' without a text still has to say what it is.
    ''' </summary>
    Public Function ls(ByVal Key As LSCore) As String
        If NETCore.Localization.Translator.CurrentLanguage <> NETCore.Localization.Translator.Languages.CZ Then Return Key.ToString
        Select Case Key
            Case LSCore.KurzyOchran_Mena_Nazev : Return "Měna"
            Case LSCore.KurzyOchran_Koef_Nakup : Return "Koeficient nákup"
            Case LSCore.KurzyOchran_Koef_Prodej : Return "Koeficient prodej"
            Case LSCore.KurzyOchran_Mena_Zkratka : Return "Zkratka"
            Case LSCore.DeleteThisPCSBAG001 : Return "Opravdu smazat vybrané záznamy?"
        End Select
        Return Key.ToString
    End Function

End Module
