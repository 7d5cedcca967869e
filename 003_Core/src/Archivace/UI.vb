' Builds a derived-table SQL fragment that joins a live table with its "__a" archive twin, so
' queries see both current and archived rows.
Namespace Archivace

    Public Class UI

        Public Shared Function GetArchivedTableQry(ByVal Table As String, ByVal WithNolock As Boolean) As String
            If WithNolock = False Then
                ' For Table "Doklady" this yields "(SELECT * FROM Doklady UNION SELECT * FROM
                ' Doklady__a) Doklady", which can stand in for the table name in a FROM clause.
                Return "(SELECT * FROM " & Table & " UNION SELECT * FROM " & Table & "__a) " & Table
            ElseIf WithNolock = True Then
                Return "(SELECT * FROM " & Table & " with (nolock) UNION SELECT * FROM " & Table & "__a with (nolock) ) " & Table
            Else
                Return "(SELECT * FROM " & Table & " with (nolock) UNION SELECT * FROM " & Table & "__a with (nolock) ) " & Table
            End If
        End Function

        ''' <summary>
        ''' Defaults to the nolock form.
        ''' </summary>
        Public Shared Function GetArchivedTableQry(ByVal Table As String) As String
            Return GetArchivedTableQry(Table, True)
        End Function
    End Class

End Namespace
