' Shared helpers for the file UI: opening the properties form for a file by its ID, and turning a
' byte count into readable text.
Namespace IO.Files
    Public Class UI
        Public Shared Function ShowFileProperty(ByVal ID As Integer) As Boolean
            Dim frm As New FrmSoubor(ID)
            frm.Show()
            Return False
        End Function

        ''' <summary>
        ''' Only a modal dialog closed with OK gives True; showing the form modeless always returns
        ''' False, as does the one-argument overload.
        ''' </summary>
        Public Shared Function ShowFileProperty(ByVal ID As Integer, ByVal Dialog As Boolean) As Boolean
            Dim frm As New FrmSoubor(ID)
            If Dialog Then
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Return True
                Else
                    Return False
                End If
            Else
                frm.Show()
                Return False
            End If
        End Function

        ''' <summary>
        ''' kB divides by 1024 but MB divides by 1,024,000; e.g. 2048 gives 2 kB, and 2,048,000
        ''' gives 2.00 MB with the culture's decimal separator.
        ''' </summary>
        Public Shared Function FileSizeToString(ByVal Size As Long) As String
            If Size < 1024 Then
                Return Val(Size) & " bajtů"
            ElseIf Size >= 1024 And Size < 1024000 Then
                Return Format((Size / 1024), "#0") & " kB"
            Else
                Return Format((Size / 1024000), "#0.00") & " MB"

            End If
        End Function
    End Class
End Namespace
