' Written for the receipt-template and settings classes of the fiscal modules (FM520_*, FT4000_*):
' each template or setting is a set of named values kept in FISKALNIMODUL_Navrh, one row per value,
' under the template's key (per workstation for port and module settings).
Imports System.Data.SqlClient

Namespace hardware

    Public Class FiskalniNavrhStore

        ''' <summary>All values saved under Navrh; an empty dictionary when nothing is saved yet.</summary>
        Public Shared Function Load(ByVal Navrh As String) As Dictionary(Of String, String)
            Dim Result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim cm As New SqlCommand("SELECT Polozka, Hodnota FROM FISKALNIMODUL_Navrh WHERE Navrh=@Navrh", Core.NETCore.Database.Connection)
            cm.Parameters.AddWithValue("@Navrh", Navrh)
            Dim rd As SqlDataReader = cm.ExecuteReader
            While rd.Read
                Result(rd("Polozka").ToString) = If(rd("Hodnota") Is DBNull.Value, "", rd("Hodnota").ToString)
            End While
            Core.NETCore.Database.Close(rd, cm)
            Return Result
        End Function

        ''' <summary>Replaces every value saved under Navrh with Values, in one transaction.</summary>
        Public Shared Sub Save(ByVal Navrh As String, ByVal Values As Dictionary(Of String, String))
            Dim cn As SqlConnection = Core.NETCore.Database.Connection
            Dim tr As SqlTransaction = cn.BeginTransaction
            Try
                Dim del As New SqlCommand("DELETE FROM FISKALNIMODUL_Navrh WHERE Navrh=@Navrh", cn, tr)
                del.Parameters.AddWithValue("@Navrh", Navrh)
                del.ExecuteNonQuery()
                For Each kv In Values
                    Dim ins As New SqlCommand("INSERT INTO FISKALNIMODUL_Navrh (Navrh, Polozka, Hodnota) VALUES (@Navrh, @Polozka, @Hodnota)", cn, tr)
                    ins.Parameters.AddWithValue("@Navrh", Navrh)
                    ins.Parameters.AddWithValue("@Polozka", kv.Key)
                    ins.Parameters.AddWithValue("@Hodnota", If(kv.Value, ""))
                    ins.ExecuteNonQuery()
                Next
                tr.Commit()
            Catch
                tr.Rollback()
                Throw
            Finally
                cn.Close()
                Core.NETCore.Database.ConnectionList.Remove(cn)
            End Try
        End Sub

        Public Shared Function GetText(ByVal Values As Dictionary(Of String, String), ByVal Key As String, ByVal DefaultValue As String) As String
            Dim v As String = Nothing
            If Values.TryGetValue(Key, v) Then Return v
            Return DefaultValue
        End Function

        Public Shared Function GetInt(ByVal Values As Dictionary(Of String, String), ByVal Key As String, ByVal DefaultValue As Integer) As Integer
            Dim v As String = Nothing
            Dim n As Integer
            If Values.TryGetValue(Key, v) AndAlso Integer.TryParse(v, n) Then Return n
            Return DefaultValue
        End Function

        Public Shared Function GetBool(ByVal Values As Dictionary(Of String, String), ByVal Key As String, ByVal DefaultValue As Boolean) As Boolean
            Dim v As String = Nothing
            If Values.TryGetValue(Key, v) Then Return v = "1" OrElse String.Equals(v, "True", StringComparison.OrdinalIgnoreCase)
            Return DefaultValue
        End Function

        ''' <summary>Plain text as RTF, for templates saved without formatting.</summary>
        Public Shared Function TextToRtf(ByVal Text As String) As String
            Dim sb As New System.Text.StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Courier New;}}\f0\fs20 ")
            For Each c As Char In If(Text, "")
                Select Case c
                    Case "\"c, "{"c, "}"c
                        sb.Append("\"c).Append(c)
                    Case ChrW(10)
                        sb.Append("\par ")
                    Case ChrW(13)
                    Case Else
                        If AscW(c) > 127 Then
                            sb.Append("\u").Append(CShort(AscW(c))).Append("?")
                        Else
                            sb.Append(c)
                        End If
                End Select
            Next
            sb.Append("}")
            Return sb.ToString
        End Function

        ''' <summary>The RTF of a template as it is stored. Mono's RichTextBox writes every character above
        ''' 127 as \' followed by the hex of its code, which is right up to U+00FF but reads back wrong above it
        ''' (Ž, U+017D, becomes \'17D: \'17 and a "D"). Each such escape is matched, in order, with the
        ''' template's own text and written as \uN? instead; formatting stays. An RTF that does not match its
        ''' text is replaced by the text as plain RTF.</summary>
        Public Shared Function RtfForSave(ByVal Rtf As String, ByVal Text As String) As String
            If String.IsNullOrEmpty(Rtf) Then Return TextToRtf(Text)
            If Rtf.IndexOf("Mono RichTextBox", StringComparison.Ordinal) < 0 Then Return Rtf
            Dim Wide As New Queue(Of Char)(If(Text, "").Where(Function(c) AscW(c) > 127))
            Dim sb As New System.Text.StringBuilder
            Dim i As Integer = 0
            While i < Rtf.Length
                If Rtf(i) = "\"c AndAlso i + 1 < Rtf.Length AndAlso Rtf(i + 1) = "\"c Then
                    sb.Append("\\")
                    i += 2
                ElseIf Rtf(i) = "\"c AndAlso i + 1 < Rtf.Length AndAlso Rtf(i + 1) = "'"c Then
                    If Wide.Count = 0 Then Return TextToRtf(Text)
                    Dim c As Char = Wide.Dequeue()
                    Dim Hex As String = AscW(c).ToString("X2")
                    If String.Compare(Rtf, i + 2, Hex, 0, Hex.Length, StringComparison.OrdinalIgnoreCase) <> 0 Then Return TextToRtf(Text)
                    sb.Append("\u").Append(CShort(AscW(c))).Append("?")
                    i += 2 + Hex.Length
                Else
                    sb.Append(Rtf(i))
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function

        ''' <summary>An amount right-aligned to Width characters (two decimals).</summary>
        Public Shared Function Castka(ByVal Value As Double, ByVal Width As Integer) As String
            Return Value.ToString("0.00").PadLeft(Math.Max(0, Width))
        End Function

        ''' <summary>A name cut or padded to Width characters (0 leaves it as it is).</summary>
        Public Shared Function Nazev(ByVal Value As String, ByVal Width As Integer) As String
            Value = If(Value, "")
            If Width <= 0 Then Return Value
            If Value.Length > Width Then Return Value.Substring(0, Width)
            Return Value.PadRight(Width)
        End Function

        ''' <summary>The table-drawing tags as the characters the preview shows.</summary>
        Public Shared Function Grafika(ByVal Text As String) As String
            Return If(Text, "").Replace("<_LHR>", "╔").Replace("<_PHR>", "╗").Replace("<_LSR>", "╚").Replace("<_PSR>", "╝").Replace("<SPOH>", "═").Replace("<SPOV>", "║")
        End Function

    End Class

End Namespace
