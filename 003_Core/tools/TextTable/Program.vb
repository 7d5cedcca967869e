' Builds Core.Translator's text table from the designer files of the five parts: within one file,
' an object whose Tag is set to "<LS:n#>" and whose Text (or Caption / DisplayText, for toolbar
' tools and list items) is set to a literal gives text n. Where one id has several texts, the
' most frequent one wins (the first seen on a tie). Output: "id TAB text", sorted by id, with
' \n \r \t \\ escaped. An id that no designer pair gives takes its text from the written texts
' (003_Core/src/Translator.texts.written.tsv, same format), each written from the place that uses it.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module Program

    ''' <summary>
    ''' The whole line must be obj.Tag = "&lt;LS:n#&gt;". The lazy obj group accepts dotted member
    ''' paths and square brackets but not parentheses or quotes.
    ''' </summary>
    Private ReadOnly TagLine As New Regex("^\s*(?<obj>[A-Za-z0-9_.\[\]]+?)\.Tag\s*=\s*""<LS:(?<id>\d+)#>""\s*$")
    ''' <summary>
    ''' The value group takes the rest of the line, trimmed; ParseLiteral decides later whether it
    ''' is a plain literal.
    ''' </summary>
    Private ReadOnly TextLine As New Regex("^\s*(?<obj>[A-Za-z0-9_.\[\]]+?)\.(?<prop>Text|Caption|DisplayText)\s*=\s*(?<val>.+?)\s*$")

    Function Main(args As String()) As Integer
        ' Exit code 2 means a usage error and 0 means success.
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: TextTable <repo root> <output file>")
            Return 2
        End If
        Dim Root As String = args(0)
        ' Found maps id to text to count; Order keeps each id's texts in first-seen order, which
        ' is used to break ties.
        Dim Found As New Dictionary(Of Integer, Dictionary(Of String, Integer))
        Dim Order As New Dictionary(Of Integer, List(Of String))
        For Each Part In {"001_CoreDBConnector", "002_CoreLogin", "003_Core", "004_InterfaceDefinition", "005_IxleZaProject"}
            Dim Dir As String = Path.Combine(Root, Part, "src")
            If Not Directory.Exists(Dir) Then Continue For
            ' Ordinal path sorting fixes the first-seen order, and with it the tie winner,
            ' regardless of the order in which the file system lists files.
            For Each f In Directory.GetFiles(Dir, "*.vb", SearchOption.AllDirectories).OrderBy(Function(x) x, StringComparer.Ordinal)
                ReadFile(f, Found, Order)
            Next
        Next
        Dim Result As New SortedDictionary(Of Integer, String)
        For Each id In Found.Keys
            Dim Counts = Found(id)
            Dim Best As String = Nothing
            For Each t In Order(id)
                ' Strict > keeps the earlier text on a tie: Order ["OK","Ok"] with counts 2 and 2
                ' gives "OK", while counts 2 and 3 give "Ok".
                If Best Is Nothing OrElse Counts(t) > Counts(Best) Then Best = t
            Next
            ' Only designer texts are escaped here; lines from the written file are copied as they
            ' stand, since they are already in output form.
            Result(id) = Escape(Best)
        Next
        Dim Written As String = Path.Combine(Root, "003_Core", "src", "Translator.texts.written.tsv")
        If File.Exists(Written) Then
            For Each Line In File.ReadAllLines(Written, Encoding.UTF8)
                Dim Tab As Integer = Line.IndexOf(ControlChars.Tab)
                Dim id As Integer
                ' Tab > 0 rejects an empty id. A designer text beats a written one, and within the
                ' written file the first line for an id wins.
                If Tab > 0 AndAlso Integer.TryParse(Line.Substring(0, Tab), id) AndAlso Not Result.ContainsKey(id) Then Result(id) = Line.Substring(Tab + 1)
            Next
        End If
        Dim sb As New StringBuilder
        For Each kv In Result
            ' Entries are in ascending id order because of the SortedDictionary, with LF line
            ' ends.
            sb.Append(kv.Key).Append(ControlChars.Tab).Append(kv.Value).Append(ControlChars.Lf)
        Next
        ' UTF8Encoding(False) writes no byte-order mark.
        File.WriteAllText(args(1), sb.ToString, New UTF8Encoding(False))
        Console.WriteLine($"{Result.Count} texts written to {args(1)}")
        Return 0
    End Function

    Private Sub ReadFile(f As String, Found As Dictionary(Of Integer, Dictionary(Of String, Integer)), Order As Dictionary(Of Integer, List(Of String)))
        ' Tags and Texts are per file, so a tag pairs only with a text in the same file, and the
        ' last assignment to an object wins.
        Dim Tags As New Dictionary(Of String, Integer)
        Dim Texts As New Dictionary(Of String, String)
        For Each Line In File.ReadAllLines(f)
            Dim m = TagLine.Match(Line)
            If m.Success Then
                Tags(Norm(m.Groups("obj").Value)) = Integer.Parse(m.Groups("id").Value)
                Continue For
            End If
            m = TextLine.Match(Line)
            If m.Success Then
                Dim v As String = ParseLiteral(m.Groups("val").Value)
                ' Values that are not literals, such as resource lookups or variables, give
                ' Nothing and are skipped.
                If v IsNot Nothing Then Texts(Norm(m.Groups("obj").Value)) = v
            End If
        Next
        For Each kv In Tags
            Dim t As String = Nothing
            ' A tagged object with no literal text, or only blank text, adds nothing.
            If Not Texts.TryGetValue(kv.Key, t) Then Continue For
            If t.Trim.Length = 0 Then Continue For
            If Not Found.ContainsKey(kv.Value) Then
                Found(kv.Value) = New Dictionary(Of String, Integer)
                Order(kv.Value) = New List(Of String)
            End If
            ' A text's first sighting for an id records its place in Order before it is counted.
            If Not Found(kv.Value).ContainsKey(t) Then
                Found(kv.Value)(t) = 0
                Order(kv.Value).Add(t)
            End If
            Found(kv.Value)(t) += 1
        Next
    End Sub

    ''' <summary>
    ''' Toolbar tools set Tag/Caption through SharedPropsInternal or SharedProps: one object.
    ''' </summary>
    Private Function Norm(o As String) As String
        ' Both "Me.btnX.SharedPropsInternal" and "btnX.SharedProps" become "btnX". Replace strips
        ' these words anywhere in the path, not only at the end.
        o = o.Replace(".SharedPropsInternal", "").Replace(".SharedProps", "")
        If o.StartsWith("Me.") Then o = o.Substring(3)
        Return o
    End Function

    ''' <summary>
    ''' A VB string expression made of literals, ChrW(n)/Chr(n) and vbCrLf/vbLf/vbCr/vbTab joined
    ''' with &amp;; anything else gives Nothing.
    ''' </summary>
    Private Function ParseLiteral(e As String) As String
        Dim sb As New StringBuilder
        Dim i As Integer = 0
        ' Expect is True while an operand is due and False after one, when only & may follow; an
        ' empty value or a trailing & ends with Expect True and gives Nothing.
        Dim Expect As Boolean = True
        While i < e.Length
            Dim c As Char = e(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
                Continue While
            End If
            If Not Expect Then
                If c = "&"c Then
                    Expect = True
                    i += 1
                    Continue While
                End If
                Return Nothing
            End If
            If c = """"c Then
                i += 1
                Dim Closed As Boolean = False
                While i < e.Length
                    If e(i) = """"c Then
                        ' A doubled quote inside a literal stands for one quote character.
                        If i + 1 < e.Length AndAlso e(i + 1) = """"c Then
                            sb.Append(""""c)
                            i += 2
                            Continue While
                        End If
                        Closed = True
                        i += 1
                        Exit While
                    End If
                    sb.Append(e(i))
                    i += 1
                End While
                ' An unterminated literal makes the whole value unusable.
                If Not Closed Then Return Nothing
                Expect = False
                Continue While
            End If
            ' Only decimal arguments are accepted, and Chr(n) is read with ChrW, i.e. as code
            ' point n.
            Dim m = Regex.Match(e.Substring(i), "^(Global\.)?(Microsoft\.VisualBasic\.)?(ChrW|Chr)\((\d+)\)")
            If m.Success Then
                sb.Append(ChrW(Integer.Parse(m.Groups(4).Value)))
                i += m.Length
                Expect = False
                Continue While
            End If
            ' \b stops a longer name such as "Tabs" from matching Tab.
            m = Regex.Match(e.Substring(i), "^(Global\.)?(Microsoft\.VisualBasic\.)?(Constants\.|ControlChars\.)?(vbCrLf|vbLf|vbCr|vbTab|CrLf|Lf|Cr|Tab|NewLine|vbNewLine)\b")
            If m.Success Then
                Select Case m.Groups(4).Value
                    ' NewLine and vbNewLine are taken as CR LF.
                    Case "vbCrLf", "CrLf", "NewLine", "vbNewLine" : sb.Append(vbCrLf)
                    Case "vbLf", "Lf" : sb.Append(vbLf)
                    Case "vbCr", "Cr" : sb.Append(vbCr)
                    Case Else : sb.Append(vbTab)
                End Select
                i += m.Length
                Expect = False
                Continue While
            End If
            Return Nothing
        End While
        If Expect Then Return Nothing
        Return sb.ToString
    End Function

    Private Function Escape(t As String) As String
        ' The backslash is doubled first, so the backslashes that the later replacements add are
        ' not doubled again: CR LF becomes \r\n, and C:\x becomes C:\\x.
        Return t.Replace("\", "\\").Replace(vbCr, "\r").Replace(vbLf, "\n").Replace(vbTab, "\t")
    End Function

End Module
