' Part of the ADODB stand-in (Microsoft ActiveX Data Objects): reading the SQL text the way the
' provider did: the base table of a SELECT (for writes) and ADO's "?" parameter markers.

Imports System.Text

Namespace ADODB

    Friend NotInheritable Class SqlText

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The first table named after the FROM of the outermost SELECT (brackets and schema kept), or
        ''' the text itself when it is a bare table name. Nothing when there is none.
        ''' </summary>
        Public Shared Function SourceTable(ByVal Sql As String) As String
            If String.IsNullOrEmpty(Sql) Then Return Nothing
            Dim s As String = Sql.Trim()
            If s.IndexOfAny(New Char() {" "c, vbTab(0), vbCr(0), vbLf(0), "("c}) < 0 Then Return s
            Dim tokens As List(Of String) = Tokens0(s)
            For i As Integer = 0 To tokens.Count - 2
                If String.Equals(tokens(i), "FROM", StringComparison.OrdinalIgnoreCase) Then
                    Dim name As String = tokens(i + 1)
                    ' schema.table written with dots
                    Dim j As Integer = i + 2
                    While j + 1 < tokens.Count AndAlso tokens(j) = "."
                        name &= "." & tokens(j + 1)
                        j += 2
                    End While
                    If name.StartsWith("(") OrElse name.StartsWith("@") Then Return Nothing
                    Return name
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The words of the text at bracket depth 0 (outside parentheses, strings and comments);
        ''' a [quoted] name is one word, a parenthesised part is one "(" word.
        ''' </summary>
        Private Shared Function Tokens0(ByVal s As String) As List(Of String)
            Dim list As New List(Of String)
            Dim i As Integer = 0
            Dim depth As Integer = 0
            While i < s.Length
                Dim ch As Char = s(i)
                If ch = "'"c Then
                    i += 1
                    While i < s.Length
                        If s(i) = "'"c Then
                            If i + 1 < s.Length AndAlso s(i + 1) = "'"c Then
                                i += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        i += 1
                    End While
                    i += 1
                ElseIf ch = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                    While i < s.Length AndAlso s(i) <> vbLf(0)
                        i += 1
                    End While
                ElseIf ch = "/"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "*"c Then
                    Dim e As Integer = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    i = If(e < 0, s.Length, e + 2)
                ElseIf ch = "("c Then
                    If depth = 0 Then list.Add("(")
                    depth += 1
                    i += 1
                ElseIf ch = ")"c Then
                    depth = Math.Max(0, depth - 1)
                    i += 1
                ElseIf depth > 0 Then
                    If ch = "["c Then
                        Dim e As Integer = s.IndexOf("]"c, i + 1)
                        i = If(e < 0, s.Length, e + 1)
                    Else
                        i += 1
                    End If
                ElseIf ch = "["c Then
                    Dim e As Integer = s.IndexOf("]"c, i + 1)
                    If e < 0 Then e = s.Length - 1
                    list.Add(s.Substring(i, e - i + 1))
                    i = e + 1
                ElseIf ch = "."c Then
                    list.Add(".")
                    i += 1
                ElseIf Char.IsLetterOrDigit(ch) OrElse ch = "_"c OrElse ch = "#"c OrElse ch = "@"c OrElse ch = "$"c Then
                    Dim st As Integer = i
                    While i < s.Length AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c OrElse s(i) = "#"c OrElse s(i) = "@"c OrElse s(i) = "$"c)
                        i += 1
                    End While
                    list.Add(s.Substring(st, i - st))
                Else
                    i += 1
                End If
            End While
            Return list
        End Function

        ''' <summary>
        ''' Turns ADO's positional markers (?) outside strings, comments and [names] into @P1, @P2, ...
        ''' and returns how many there were.
        ''' </summary>
        Public Shared Function NumberMarkers(ByVal Sql As String, ByRef Count As Integer) As String
            Dim sb As New StringBuilder
            Count = 0
            Dim i As Integer = 0
            While i < Sql.Length
                Dim ch As Char = Sql(i)
                If ch = "'"c OrElse ch = "["c OrElse ch = """"c Then
                    Dim close As Char = If(ch = "["c, "]"c, ch)
                    Dim e As Integer = Sql.IndexOf(close, i + 1)
                    If e < 0 Then e = Sql.Length - 1
                    sb.Append(Sql, i, e - i + 1)
                    i = e + 1
                ElseIf ch = "-"c AndAlso i + 1 < Sql.Length AndAlso Sql(i + 1) = "-"c Then
                    Dim e As Integer = Sql.IndexOf(vbLf(0), i)
                    If e < 0 Then e = Sql.Length - 1
                    sb.Append(Sql, i, e - i + 1)
                    i = e + 1
                ElseIf ch = "?"c Then
                    Count += 1
                    sb.Append("@P").Append(Count)
                    i += 1
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

    End Class

End Namespace
