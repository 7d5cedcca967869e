' Static helpers for a database-backed web shop: they turn values into SQL literal text, parse
' numbers and day-first dates that may use either decimal separator, close a reader and its
' command's connection, and fit an image size into a frame. The methods share no state. The
' shorter cStringDate and CorrectSQLString overloads pass their arguments to the fullest overload,
' adding a fixed format or default limits.
Imports System.Drawing

Public Class InterfaceFunctions
    Public Shared ReadOnly Property Version As String
        Get
            Return My.Application.Info.Version.ToString
        End Get
    End Property
    Public Shared Function IsNumeric(ByVal Retezec As String) As Boolean
        Dim InTest As Double
        Try
            ' Under late conversion a non-numeric string throws here, and the Catch turns that
            ' into False.
            InTest = Retezec
            IsNumeric = True
        Catch ex As Exception
            IsNumeric = False
        End Try
    End Function
    Public Shared Sub Close(ByVal rd As SqlClient.SqlDataReader, ByVal cm As SqlClient.SqlCommand)
        ' The reader is closed before the connection it reads from, and cm.Connection must already
        ' be set.
        rd.Close()
        cm.Connection.Close()
    End Sub
    Public Shared Sub Close(ByVal cm As SqlClient.SqlCommand)
        cm.Connection.Close()
    End Sub
    Public Shared Function cSQLnum(ByVal num As Double) As String
        ' The Double becomes text in the current culture, so a comma decimal separator is swapped
        ' for a dot; 3,5 becomes "3.5".
        cSQLnum = Replace(num, ",", ".")
    End Function
    Public Shared Function cSQLDat(ByVal d As Object) As String
        Try
            If d Is Nothing Then
                Return "Null"
            End If
            Dim Result As Date = CDate(d)
            ' Year 1 is an unset Date, so it becomes SQL Null, the same as Nothing or an
            ' unconvertible value.
            If Result.Year = 1 Then Return "Null"
            Return "'" & Format(Result, "dd.MM.yyyy HH:mm:ss") & "'"
        Catch
            Return "Null"
        End Try
    End Function
    Public Shared Function cStringDate(ByVal d As Object, ByVal NullText As String) As String
        Return cStringDate(d, "dd.MM.yyyy HH:mm:ss", NullText)
    End Function
    Public Shared Function cStringDate2(ByVal D As String, ByVal DayStart As Boolean) As Date
        ' The text must be day.month.year, like "5.3.yyyy". Fewer than three parts, or parts that
        ' Val reads as 0, make the Date constructor or the indexing throw.
        Dim Dates As Array = Split(D, ".")
        Dim Result As Date = New Date(Val(Dates(2)), Val(Dates(1)), Val(Dates(0)))
        ' A start bound gets 00:00:01 and an end bound gets 23:59:59, which spans nearly the whole
        ' day.
        If DayStart Then
            Result = Result.AddHours(0)
            Result = Result.AddMinutes(0)
            Result = Result.AddSeconds(1)
        Else
            Result = Result.AddHours(23)
            Result = Result.AddMinutes(59)
            Result = Result.AddSeconds(59)
        End If
        Return Result
    End Function
    Public Shared Function cStringDate(ByVal d As Object, ByVal Format As String, ByVal NullText As String) As String
        Try
            If d Is Nothing OrElse IsDBNull(d) Then Return NullText
            Return Strings.Format(d, Format)
        Catch
            Return NullText
        End Try
    End Function
    Public Shared Function cSysnum(ByVal num As String) As Double
        If num Is Nothing Then Return 0
        If Trim(num).Length = 0 Then Return 0
        ' Spaces and commas are dropped or normalised first, so "1 234,5" becomes "1234.5". The
        ' last attempt swaps dots to commas for comma cultures, and 0 comes back if every parse
        ' fails.
        num = Replace(num, ",", ".")
        num = Replace(num, " ", "")
        Try
            Return CDbl(num)
        Catch
            Try
                Return CDbl(Replace(num, ",", "."))
            Catch
                Try
                    Return CDbl(Replace(num, ".", ","))
                Catch
                    Return 0
                End Try
            End Try
        End Try
    End Function
    Public Shared Function CorrectSQLString(ByVal s As String) As String
        Return CorrectSQLString(s, 0)
    End Function
    Public Shared Function CorrectSQLString(ByVal s As String, ByVal MaxLen As Integer) As String
        Return CorrectSQLString(s, MaxLen, False)
    End Function
    Public Shared Function CorrectSQLString(ByVal s As String, ByVal MaxLen As Integer, ByVal ExtractUnsupportedChars As Boolean) As String
        If s Is Nothing Then Return ""
        If s.Length = 0 Then Return s
        If ExtractUnsupportedChars Then
            ' Separators and punctuation are removed only when asked. Apostrophes and brackets are
            ' removed below in every case.
            s = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(s, " ", ""), ".", ""), ",", ""), "-", ""), "_", ""), "/", ""), "\", ""), "[", ""), "]", "")
        End If
        CorrectSQLString = Replace(Replace(Replace(s, "'", ""), "[", ""), "]", "")
        ' A MaxLen of 0 or less means no truncation.
        If CorrectSQLString.Length > MaxLen And MaxLen > 0 Then
            Return Left(CorrectSQLString, MaxLen)
        End If
    End Function
    Public Shared Function GetOptimalImageSize(ByVal ImageSize As System.Drawing.Size, ByVal FrameSize As System.Drawing.Size) As System.Drawing.Size
        ' An image smaller than the frame in both dimensions is never enlarged.
        If ImageSize.Width < FrameSize.Width And ImageSize.Height < FrameSize.Height Then Return ImageSize
        Dim Result As Size
        Dim Ratio_Width, Ratio_Height As Integer
        ' The ratios are integer percentages of the frame. For a 200x100 frame and a 400x100
        ' image, the ratios are 200 and 100, so the result is 200 by 100*100/200 = 50.
        Ratio_Width = 100 / FrameSize.Width * ImageSize.Width
        Ratio_Height = 100 / FrameSize.Height * ImageSize.Height
        If Ratio_Width > Ratio_Height Then
            Result.Width = FrameSize.Width
            Result.Height = FrameSize.Height * Ratio_Height / Ratio_Width
            Return Result
        End If
        If Ratio_Width < Ratio_Height Then
            Result.Width = FrameSize.Width * Ratio_Width / Ratio_Height
            Result.Height = FrameSize.Height
            Return Result
        End If
        If Ratio_Width = Ratio_Height Then
            Return FrameSize
        End If
        Return FrameSize
    End Function
End Class
