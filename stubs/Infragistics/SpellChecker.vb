' Stand-in for Infragistics.Win.UltraWinSpellChecker (outside code): UltraSpellChecker checks the words
' of a text control against a word list (DictionaryFile, one word per line, plus the UserDictionary
' file it adds to). Without a word list there is nothing to judge by and no word is reported.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinSpellChecker

    Public Enum SpellCheckingMode
        [Default] = 0
        AsYouType
        SpellCheckDialog
    End Enum

    ''' <summary>A word not found in the word lists.</summary>
    Public Class [Error]
        Friend Sub New(ByVal word As String, ByVal startIndex As Integer, ByVal suggestions As List(Of String))
            CheckedWord = word
            Me.StartIndex = startIndex
            Me.Suggestions = suggestions
        End Sub

        Public ReadOnly Property CheckedWord As String
        Public ReadOnly Property StartIndex As Integer

        ''' <summary>Index of the last character of the word.</summary>
        Public ReadOnly Property EndIndex As Integer
            Get
                Return StartIndex + CheckedWord.Length - 1
            End Get
        End Property

        Public ReadOnly Property Suggestions As List(Of String)
    End Class

    Public Class UltraSpellChecker
        Inherits Component
        Implements ISupportInitialize

        Private mWords As HashSet(Of String)
        Private ReadOnly mIgnored As New HashSet(Of String)(StringComparer.CurrentCultureIgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ContainingControl As ContainerControl
        ''' <summary>
        ''' Only stored here, and nothing in this stub reads it, so AsYouType marks no words while
        ''' typing, as the library does; words are reported only through CheckText, GetErrorAtPoint
        ''' and ShowSpellCheck.
        ''' </summary>
        Public Property Mode As SpellCheckingMode
        Public Property UserDictionary As String
        Public Property DictionaryFile As String = "dictionary.txt"

        Private Function Words() As HashSet(Of String)
            If mWords IsNot Nothing Then Return mWords
            mWords = New HashSet(Of String)(StringComparer.CurrentCultureIgnoreCase)
            For Each f As String In {DictionaryFile, UserDictionary}
                If Not String.IsNullOrEmpty(f) AndAlso IO.File.Exists(f) Then
                    For Each line As String In IO.File.ReadAllLines(f)
                        If line.Trim() <> "" Then mWords.Add(line.Trim())
                    Next
                End If
            Next
            Return mWords
        End Function

        Private Function HasWordList() As Boolean
            Return Not String.IsNullOrEmpty(DictionaryFile) AndAlso IO.File.Exists(DictionaryFile)
        End Function

        ''' <summary>The unknown words of a text, in order.</summary>
        Public Function CheckText(ByVal text As String) As List(Of [Error])
            Dim result As New List(Of [Error])
            If String.IsNullOrEmpty(text) OrElse Not HasWordList() Then Return result
            Dim w As HashSet(Of String) = Words()
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(text, "\p{L}+")
                If w.Contains(m.Value) OrElse mIgnored.Contains(m.Value) Then Continue For
                result.Add(New [Error](m.Value, m.Index, Suggest(m.Value, w)))
            Next
            Return result
        End Function

        ''' <summary>Known words that differ from the word by one letter at most (up to five).</summary>
        Private Shared Function Suggest(ByVal word As String, ByVal known As HashSet(Of String)) As List(Of String)
            Return known.Where(Function(k) Math.Abs(k.Length - word.Length) <= 1 AndAlso Distance(k.ToLowerInvariant(), word.ToLowerInvariant()) <= 1) _
                        .Take(5).ToList()
        End Function

        Private Shared Function Distance(ByVal a As String, ByVal b As String) As Integer
            Dim d(a.Length, b.Length) As Integer
            For i As Integer = 0 To a.Length
                d(i, 0) = i
            Next
            For j As Integer = 0 To b.Length
                d(0, j) = j
            Next
            For i As Integer = 1 To a.Length
                For j As Integer = 1 To b.Length
                    Dim cost As Integer = If(a(i - 1) = b(j - 1), 0, 1)
                    d(i, j) = Math.Min(Math.Min(d(i - 1, j) + 1, d(i, j - 1) + 1), d(i - 1, j - 1) + cost)
                Next
            Next
            Return d(a.Length, b.Length)
        End Function

        ''' <summary>The unknown word under a point of a text box, or Nothing.</summary>
        Public Function GetErrorAtPoint(ByVal control As Control, ByVal p As Point) As [Error]
            Dim tb As TextBoxBase = TryCast(control, TextBoxBase)
            If tb Is Nothing Then Return Nothing
            Dim index As Integer = tb.GetCharIndexFromPosition(p)
            Return CheckText(tb.Text).FirstOrDefault(Function(er) index >= er.StartIndex AndAlso index <= er.EndIndex)
        End Function

        ''' <summary>Lists the unknown words of the control's text.</summary>
        Public Sub ShowSpellCheck(ByVal control As Control)
            If control Is Nothing Then Return
            Dim errors As List(Of [Error]) = CheckText(control.Text)
            If errors.Count = 0 Then
                MessageBox.Show(If(HasWordList(), "Kontrola pravopisu je dokončena.", "Slovník pro kontrolu pravopisu není k dispozici."),
                                "Kontrola pravopisu", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            MessageBox.Show(String.Join(Environment.NewLine, errors.Select(Function(er) er.CheckedWord).Distinct()),
                            "Neznámá slova", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

        Public Sub IgnoreAll(ByVal word As String)
            If Not String.IsNullOrEmpty(word) Then mIgnored.Add(word)
        End Sub

        ''' <summary>Adds a word to the user dictionary file (and to the known words).</summary>
        Public Sub AddWordToUserDictionary(ByVal word As String)
            If String.IsNullOrEmpty(word) Then Return
            Words().Add(word)
            If Not String.IsNullOrEmpty(UserDictionary) Then IO.File.AppendAllText(UserDictionary, word & Environment.NewLine)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mWords = Nothing
        End Sub
    End Class

End Namespace
