' Used by its caller (ctlRTFEditor.HTML): turns rich text into HTML. Set rtf, read html; the text
' keeps its bold, italic and underlined runs, its colours and its line breaks.
Namespace Utils
Public Class RTFtoHTML
    Public Property rtf As String = ""

    Public ReadOnly Property html() As String
        Get
            Dim sb As New System.Text.StringBuilder
            Using box As New RichTextBox
                box.Rtf = rtf
                Dim i As Integer = 0
                While i < box.TextLength
                    box.Select(i, 1)
                    Dim f As Font = box.SelectionFont
                    Dim c As Color = box.SelectionColor
                    ' a run: the characters that share the first one's font and colour
                    Dim j As Integer = i + 1
                    While j < box.TextLength
                        box.Select(j, 1)
                        If Not (box.SelectionFont.Equals(f) AndAlso box.SelectionColor = c) Then Exit While
                        j += 1
                    End While
                    Dim run As String = System.Net.WebUtility.HtmlEncode(box.Text.Substring(i, j - i)).Replace(vbLf, "<br>")
                    If f IsNot Nothing Then
                        If f.Bold Then run = "<b>" & run & "</b>"
                        If f.Italic Then run = "<i>" & run & "</i>"
                        If f.Underline Then run = "<u>" & run & "</u>"
                    End If
                    If c.ToArgb <> Color.Black.ToArgb Then run = "<span style=""color:" & ColorTranslator.ToHtml(c) & """>" & run & "</span>"
                    sb.Append(run)
                    i = j
                End While
            End Using
            Return "<html><body>" & sb.ToString & "</body></html>"
        End Get
    End Property
End Class
End Namespace
