' The text table behind Translator.LocalizedString (LocalizedString2), used by
' its caller. The texts come from the data file Translator.texts.tsv (embedded in
' the assembly), built from the designers' own pairs: a control whose Tag is "<LS:n#>" and whose
' Text is set gives text n in Czech. An id without such a pair has no text, so LocalizedString
' answers its placeholder.
Partial Public Class Translator

    Private Shared iTexts As Dictionary(Of Integer, String)
    Private Shared ReadOnly iTextsLock As New Object

    ''' <summary>
    ''' Text n in the current language, or "" when the table has none. The table holds the Czech
    ''' texts only.
    ''' </summary>
    Public Shared ReadOnly Property LocalizedString2(ByVal IDString As Integer) As String
        Get
            If NETCore.Localization.Translator.CurrentLanguage <> NETCore.Localization.Translator.Languages.CZ Then Return ""
            Dim Result As String = Nothing
            If Texts.TryGetValue(IDString, Result) Then Return Result
            Return ""
        End Get
    End Property

    Private Shared ReadOnly Property Texts As Dictionary(Of Integer, String)
        Get
            SyncLock iTextsLock
                If iTexts Is Nothing Then iTexts = LoadTexts()
                Return iTexts
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Reads "id TAB text" lines; \n, \r, \t and \\ in the text stand for themselves.
    ''' </summary>
    Private Shared Function LoadTexts() As Dictionary(Of Integer, String)
        Dim Result As New Dictionary(Of Integer, String)
        Dim s As System.IO.Stream = GetType(Translator).Assembly.GetManifestResourceStream("Core.Translator.texts.tsv")
        If s Is Nothing Then Return Result
        Using r As New System.IO.StreamReader(s, System.Text.Encoding.UTF8)
            Do
                Dim Line As String = r.ReadLine()
                If Line Is Nothing Then Exit Do
                Dim Tab As Integer = Line.IndexOf(ControlChars.Tab)
                If Tab <= 0 Then Continue Do
                Dim ID As Integer
                If Not Integer.TryParse(Line.Substring(0, Tab), ID) Then Continue Do
                Result(ID) = Unescape(Line.Substring(Tab + 1))
            Loop
        End Using
        Return Result
    End Function

    Private Shared Function Unescape(ByVal Text As String) As String
        Dim sb As New System.Text.StringBuilder(Text.Length)
        Dim i As Integer = 0
        While i < Text.Length
            Dim c As Char = Text(i)
            If c = "\"c AndAlso i + 1 < Text.Length Then
                i += 1
                Select Case Text(i)
                    Case "n"c : sb.Append(ControlChars.Lf)
                    Case "r"c : sb.Append(ControlChars.Cr)
                    Case "t"c : sb.Append(ControlChars.Tab)
                    Case Else : sb.Append(Text(i))
                End Select
            Else
                sb.Append(c)
            End If
            i += 1
        End While
        Return sb.ToString
    End Function

End Class
