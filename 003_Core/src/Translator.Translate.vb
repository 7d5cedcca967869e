' Used by its callers (CoreOld.Kontakty.vb, CoreOld.Produkty.vb, AddSortimentUmisteni.vb, frmListCenoveOblasti.vb,
' Frm_Upresnit_Minicross.vb): Translate/TranslateLabel take either a "<LS:n#>" tag, which is looked up
' in the text table like LocalizedStringByKey, or plain (Czech) text, optionally marked with a leading
' "<T>", which is shown as it is.
Partial Public Class Translator

    Public Shared Function Translate(ByVal Text As String) As String
        Dim s As String = Text & ""
        If s.Contains("<LS:") Then Return LocalizedStringByKey(s)
        If s.StartsWith("<T>") Then s = s.Substring(3)
        Return s
    End Function

    Public Shared Function TranslateLabel(ByVal Text As String) As String
        Return Translate(Text)
    End Function

End Class
