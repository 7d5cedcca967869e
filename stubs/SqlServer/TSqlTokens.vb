' Stand-in for Microsoft SQL Server: the T-SQL tokenizer and statement splitter.
' The text of a batch becomes a list of tokens; the batch is cut into statements and a tree
' (IF / ELSE / BEGIN…END / WHILE) that the engine runs one statement at a time.
Imports System.Globalization

Public Enum TokKind
    Ident      ' bare word, keywords included
    QIdent     ' [bracketed] or "quoted" name
    Str        ' 'text' or N'text' (Text holds the value, quotes removed)
    Num        ' 12, 1.5, 1e3
    Hex        ' 0xABCD
    Var        ' @x or @@x
    Op         ' punctuation and operators
End Enum

Public Class Tok
    Public Kind As TokKind
    Public Text As String

    Public Sub New(k As TokKind, t As String)
        Kind = k
        Text = t
    End Sub

    Public ReadOnly Property Up As String
        Get
            If Kind = TokKind.Ident Then Return Text.ToUpperInvariant()
            Return Nothing
        End Get
    End Property

    Public Function IsWord(w As String) As Boolean
        Return Kind = TokKind.Ident AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function IsOp(o As String) As Boolean
        Return Kind = TokKind.Op AndAlso Text = o
    End Function

    Public Function IsName() As Boolean
        Return Kind = TokKind.Ident OrElse Kind = TokKind.QIdent
    End Function

    Public Overrides Function ToString() As String
        Return Render()
    End Function

    ''' <summary>The token as SQLite text.</summary>
    Public Function Render() As String
        Select Case Kind
            Case TokKind.Str
                Return "'" & Text.Replace("'", "''") & "'"
            Case TokKind.QIdent
                Return """" & Text.Replace("""", """""") & """"
            Case TokKind.Ident
                For Each c In Text
                    If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return """" & Text & """"
                Next
                Return Text
            Case TokKind.Hex
                Dim h = Text.Substring(2)
                If h.Length Mod 2 = 1 Then h = "0" & h
                Return "X'" & h & "'"
            Case Else
                Return Text
        End Select
    End Function

    ''' <summary>The token as T-SQL text (used for type names and messages).</summary>
    Public Function Original() As String
        Select Case Kind
            Case TokKind.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TokKind.QIdent : Return Text
            Case Else : Return Text
        End Select
    End Function
End Class

Public Class TSqlSyntaxException
    Inherits Exception
    Public Number As Integer

    Public Sub New(msg As String, Optional num As Integer = 102)
        MyBase.New(msg)
        Number = num
    End Sub
End Class

Public Module TSqlLexer

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        Dim n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
                Continue While
            End If
            ' comments
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0)
                    i += 1
                End While
                Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso sql(i) = "/"c AndAlso sql(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso sql(i) = "*"c AndAlso sql(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
                Continue While
            End If
            ' strings
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                i += 1
                Dim sb As New StringBuilder
                Dim closed = False
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            i += 1 : closed = True
                            Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                If Not closed Then Throw New TSqlSyntaxException("Unclosed quotation mark after the character string '" & sb.ToString() & "'.", 105)
                r.Add(New Tok(TokKind.Str, sb.ToString()))
                Continue While
            End If
            If c = "["c Then
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = "]"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "]"c Then
                            sb.Append("]"c) : i += 2
                        Else
                            i += 1
                            Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                r.Add(New Tok(TokKind.QIdent, sb.ToString()))
                Continue While
            End If
            If c = """"c Then
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = """"c Then
                        If i + 1 < n AndAlso sql(i + 1) = """"c Then
                            sb.Append(""""c) : i += 2
                        Else
                            i += 1
                            Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                r.Add(New Tok(TokKind.QIdent, sb.ToString()))
                Continue While
            End If
            If c = "@"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0)
                    j += 1
                End While
                r.Add(New Tok(TokKind.Var, sql.Substring(i, j - i)))
                i = j
                Continue While
            End If
            If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                Dim j = i + 2
                While j < n AndAlso Uri.IsHexDigit(sql(j))
                    j += 1
                End While
                r.Add(New Tok(TokKind.Hex, sql.Substring(i, j - i)))
                i = j
                Continue While
            End If
            If Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim j = i
                While j < n AndAlso Char.IsDigit(sql(j))
                    j += 1
                End While
                If j < n AndAlso sql(j) = "."c Then
                    j += 1
                    While j < n AndAlso Char.IsDigit(sql(j))
                        j += 1
                    End While
                End If
                If j < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse ((sql(j + 1) = "+"c OrElse sql(j + 1) = "-"c) AndAlso j + 2 < n AndAlso Char.IsDigit(sql(j + 2)))) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(sql(j))
                        j += 1
                    End While
                End If
                r.Add(New Tok(TokKind.Num, sql.Substring(i, j - i)))
                i = j
                Continue While
            End If
            If Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_$#@".IndexOf(sql(j)) >= 0)
                    j += 1
                End While
                r.Add(New Tok(TokKind.Ident, sql.Substring(i, j - i)))
                i = j
                Continue While
            End If
            If i + 1 < n Then
                Dim two = sql.Substring(i, 2)
                ' T-SQL also has the compound operators %=, &=, |= and ^=. This lexer does not
                ' pair them, so each becomes two single-character Op tokens.
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" OrElse
                   two = "+=" OrElse two = "-=" OrElse two = "*=" OrElse two = "/=" OrElse two = "||" Then
                    r.Add(New Tok(TokKind.Op, two))
                    i += 2
                    Continue While
                End If
            End If
            r.Add(New Tok(TokKind.Op, c.ToString()))
            i += 1
        End While
        Return r
    End Function

    ''' <summary>Index of the ")" matching the "(" at index open.</summary>
    Public Function MatchParen(t As List(Of Tok), open As Integer) As Integer
        Dim d = 0
        For i = open To t.Count - 1
            If t(i).IsOp("(") Then d += 1
            If t(i).IsOp(")") Then
                d -= 1
                If d = 0 Then Return i
            End If
        Next
        Throw New TSqlSyntaxException("Incorrect syntax near '('.")
    End Function

    ''' <summary>Renders tokens as SQLite text.</summary>
    Public Function Render(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each k In t
            If prev IsNot Nothing Then
                Dim glue = k.IsOp(".") OrElse prev.IsOp(".") OrElse (k.IsOp("(") AndAlso prev.Kind = TokKind.Ident)
                If Not glue Then sb.Append(" "c)
            End If
            sb.Append(k.Render())
            prev = k
        Next
        Return sb.ToString()
    End Function

    Public Function RenderOriginal(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each k In t
            If prev IsNot Nothing AndAlso Not (k.IsOp(".") OrElse prev.IsOp(".") OrElse k.IsOp("(") OrElse k.IsOp(")") OrElse prev.IsOp("(") OrElse k.IsOp(",")) Then sb.Append(" "c)
            sb.Append(k.Original())
            prev = k
        Next
        Return sb.ToString()
    End Function
End Module

' ---------------------------------------------------------------------------------------------
' Statements and the control-flow tree of a batch
' ---------------------------------------------------------------------------------------------
Public MustInherit Class Stmt
End Class

Public Class SimpleStmt
    Inherits Stmt
    Public Tokens As List(Of Tok)
    Public Sub New(t As List(Of Tok))
        Tokens = t
    End Sub
End Class

Public Class BlockStmt
    Inherits Stmt
    Public Body As New List(Of Stmt)
End Class

Public Class IfStmt
    Inherits Stmt
    Public Cond As List(Of Tok)
    Public ThenPart As Stmt
    Public ElsePart As Stmt
End Class

Public Class WhileStmt
    Inherits Stmt
    Public Cond As List(Of Tok)
    Public Body As Stmt
End Class

Public Class BatchParser
    Private ReadOnly t As List(Of Tok)
    Private p As Integer

    Private Shared ReadOnly StartWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "BEGIN", "END", "CREATE", "DROP",
        "ALTER", "PRINT", "RETURN", "WHILE", "EXEC", "EXECUTE", "TRUNCATE", "COMMIT", "ROLLBACK", "SAVE", "USE",
        "RAISERROR", "WITH", "BREAK", "CONTINUE", "GO", "DBCC"}

    Public Sub New(tokens As List(Of Tok))
        t = tokens
    End Sub

    Public Shared Function Parse(sql As String) As List(Of Stmt)
        Return Parse(Tokenize(sql))
    End Function

    ''' <summary>CREATE TRIGGER takes the whole batch, its body included, as one statement.</summary>
    Public Shared Function Parse(tokens As List(Of Tok)) As List(Of Stmt)
        If tokens.Count > 1 AndAlso (tokens(0).IsWord("CREATE") OrElse tokens(0).IsWord("ALTER")) AndAlso tokens(1).IsWord("TRIGGER") Then Return New List(Of Stmt) From {New SimpleStmt(tokens)}
        Dim bp As New BatchParser(tokens)
        Dim r As New List(Of Stmt)
        While bp.p < bp.t.Count
            Dim s = bp.ParseStatement()
            If s IsNot Nothing Then r.Add(s)
        End While
        Return r
    End Function

    Private Function Peek(Optional o As Integer = 0) As Tok
        If p + o < t.Count Then Return t(p + o)
        Return Nothing
    End Function

    Private Function ParseStatement() As Stmt
        While p < t.Count AndAlso t(p).IsOp(";")
            p += 1
        End While
        If p >= t.Count Then Return Nothing
        Dim k = t(p)
        If k.IsWord("BEGIN") Then
            Dim nx = Peek(1)
            If nx IsNot Nothing AndAlso (nx.IsWord("TRAN") OrElse nx.IsWord("TRANSACTION") OrElse nx.IsWord("DISTRIBUTED")) Then
                Return ReadSimple()
            End If
            If nx IsNot Nothing AndAlso (nx.IsWord("TRY") OrElse nx.IsWord("CATCH")) Then
                ' BEGIN TRY … END TRY: run the body as a block
                p += 2
            Else
                p += 1
            End If
            Dim b As New BlockStmt
            While p < t.Count AndAlso Not t(p).IsWord("END")
                If t(p).IsOp(";") Then
                    p += 1
                    Continue While
                End If
                Dim s = ParseStatement()
                If s IsNot Nothing Then b.Body.Add(s)
            End While
            If p >= t.Count Then Throw New TSqlSyntaxException("Incorrect syntax near 'BEGIN'. Missing END.")
            p += 1 ' END
            If p < t.Count AndAlso (t(p).IsWord("TRY") OrElse t(p).IsWord("CATCH")) Then p += 1
            Return b
        End If
        If k.IsWord("IF") Then
            p += 1
            Dim s As New IfStmt
            s.Cond = ReadExpressionUntilStatement()
            s.ThenPart = ParseStatement()
            While p < t.Count AndAlso t(p).IsOp(";")
                p += 1
            End While
            If p < t.Count AndAlso t(p).IsWord("ELSE") Then
                p += 1
                s.ElsePart = ParseStatement()
            End If
            Return s
        End If
        If k.IsWord("WHILE") Then
            p += 1
            Dim s As New WhileStmt
            s.Cond = ReadExpressionUntilStatement()
            s.Body = ParseStatement()
            Return s
        End If
        If k.IsWord("END") OrElse k.IsWord("ELSE") Then
            Throw New TSqlSyntaxException("Incorrect syntax near the keyword '" & k.Text & "'.", 156)
        End If
        Return ReadSimple()
    End Function

    ''' <summary>Condition of IF/WHILE: up to the first statement keyword at depth 0.</summary>
    Private Function ReadExpressionUntilStatement() As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim depth = 0
        Dim caseDepth = 0
        While p < t.Count
            Dim k = t(p)
            If depth = 0 AndAlso caseDepth = 0 AndAlso r.Count > 0 AndAlso k.Kind = TokKind.Ident AndAlso StartWords.Contains(k.Text) AndAlso Not k.IsWord("WITH") Then Exit While
            If k.IsOp("(") Then depth += 1
            If k.IsOp(")") Then depth -= 1
            If k.IsWord("CASE") Then caseDepth += 1
            If k.IsWord("END") AndAlso caseDepth > 0 Then caseDepth -= 1
            r.Add(k)
            p += 1
        End While
        Return r
    End Function

    ''' <summary>One plain statement: up to ";" or the next statement keyword at depth 0.</summary>
    Private Function ReadSimple() As Stmt
        Dim r As New List(Of Tok)
        Dim depth = 0
        Dim caseDepth = 0
        Dim first = t(p).Up
        Dim insertNeedsSource = (first = "INSERT")
        Dim updateNeedsSet = (first = "UPDATE")
        Dim isCreate = (first = "CREATE" OrElse first = "ALTER")
        Dim isTran = (first = "BEGIN" OrElse first = "COMMIT" OrElse first = "ROLLBACK" OrElse first = "SAVE")
        Dim cteNeedsBody = (first = "WITH")
        Dim viewNeedsBody = isCreate AndAlso p + 1 < t.Count AndAlso t(p + 1).IsWord("VIEW")
        r.Add(t(p))
        p += 1
        While p < t.Count
            Dim k = t(p)
            If depth = 0 AndAlso k.IsOp(";") Then Exit While
            If depth = 0 AndAlso caseDepth = 0 AndAlso k.Kind = TokKind.Ident AndAlso StartWords.Contains(k.Text) Then
                Dim u = k.Up
                Dim prev = r(r.Count - 1)
                Dim cont = False
                If cteNeedsBody AndAlso (u = "SELECT" OrElse u = "INSERT" OrElse u = "UPDATE" OrElse u = "DELETE") Then
                    cont = True
                    cteNeedsBody = False
                    insertNeedsSource = (u = "INSERT")
                    updateNeedsSet = (u = "UPDATE")
                    r.Add(k)
                    p += 1
                    Continue While
                End If
                If u = "SELECT" AndAlso insertNeedsSource Then cont = True
                If u = "SELECT" AndAlso viewNeedsBody AndAlso prev.IsWord("AS") Then cont = True : viewNeedsBody = False ' CREATE VIEW v AS SELECT ...
                If u = "SELECT" AndAlso (prev.IsWord("UNION") OrElse prev.IsWord("ALL") OrElse prev.IsWord("EXCEPT") OrElse prev.IsWord("INTERSECT")) Then cont = True
                If u = "SET" AndAlso updateNeedsSet Then cont = True
                If u = "WITH" Then cont = True ' table hints, WITH TIES, WITH (options)
                If u = "UPDATE" AndAlso (prev.IsWord("ON") OrElse prev.IsWord("FOR") OrElse prev.IsOp(",")) Then cont = True
                If u = "DELETE" AndAlso (prev.IsWord("ON") OrElse prev.IsWord("FOR") OrElse prev.IsOp(",")) Then cont = True
                If u = "INSERT" AndAlso (prev.IsWord("FOR") OrElse prev.IsOp(",")) Then cont = True
                If isTran AndAlso r.Count = 1 AndAlso (u = "TRAN" OrElse u = "TRANSACTION") Then cont = True
                If u = "SET" AndAlso isCreate Then cont = True
                If u = "SET" AndAlso prev.IsWord("ON") Then cont = True
                If Not cont Then Exit While
                If u = "SELECT" Then insertNeedsSource = False
                If u = "SET" Then updateNeedsSet = False
            End If
            If insertNeedsSource AndAlso depth = 0 AndAlso (k.IsWord("VALUES") OrElse k.IsWord("DEFAULT") OrElse k.IsWord("EXEC") OrElse k.IsWord("EXECUTE")) Then insertNeedsSource = False
            If k.IsOp("(") Then depth += 1
            If k.IsOp(")") Then depth -= 1
            If k.IsWord("CASE") Then caseDepth += 1
            If k.IsWord("END") AndAlso caseDepth > 0 Then caseDepth -= 1
            r.Add(k)
            p += 1
        End While
        Return New SimpleStmt(r)
    End Function
End Class
