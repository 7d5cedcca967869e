Partial Public Class Translator

	''' <summary>
	''' A tag like "&lt;LS:123#&gt;" becomes 123; Val turns text that doesn't start with a number
	''' into 0.
	''' </summary>
	Public Shared ReadOnly Property LocalizedStringByKey(ByVal IDString As String) As String
		Get
			Dim stringid As Integer = Val(Replace(Replace(IDString, "<LS:", ""), "#>", ""))
			Return IIf(Trim(LocalizedString(stringid) & "").Length > 0, LocalizedString(stringid), "<nolabel:" & NETCore.Localization.Translator.CurrentLanguage.ToString & ">")

		End Get

	End Property

	Public Shared ReadOnly Property LocalizedString(ByVal IDString As Integer) As String
		Get
			' Missing or whitespace-only text gives the language placeholder; IIf evaluates both
			' branches, so LocalizedString2 always runs twice.
			Return IIf(Trim(LocalizedString2(IDString) & "").Length > 0, LocalizedString2(IDString), "<nolabel:" & NETCore.Localization.Translator.CurrentLanguage.ToString & ">")
		End Get

	End Property

End Class
