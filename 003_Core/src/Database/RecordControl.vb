' Deletes one row by ID from a named table over an ADODB connection, optionally after a Yes/No
' confirmation box. Each instance keeps a single connection, and DefaultInstance and
' CustomInstance build a fresh instance on every read.
Namespace Database
''' <summary>
''' Control records in Data tables. (delete)
''' </summary>
Public Class RecordControl

    ''' <summary>
    ''' Connection that every delete runs on; only the constructor sets it.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing


    ''' <summary>
    ''' Control records in Data tables. (delete)
    ''' </summary>
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub

    Public Shared ReadOnly Property DefaultInstance() As RecordControl
        Get
            Return New RecordControl(Core.CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As RecordControl
        Get
            Return New RecordControl(AdoCn)
        End Get
    End Property
#Region "Public Interface"

    ''' <summary>
    '''  Delete record by ID.
    ''' </summary>
    Public Function DeleteRecord(ByVal TableName As String, ByVal RecordID As Integer, Optional ByVal ShowQuestionDialog As Boolean = True, Optional ByVal QuestionDialogText As String = "Opravdu odstranit vybraný záznam?") As Boolean
        Dim o_Rst As New ADODB.Recordset
        Try
            If ShowQuestionDialog Then
                Select Case MsgBox(QuestionDialogText, MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        ' Doubling closing brackets keeps the name a single bracketed identifier,
                        ' so "a]b" becomes [a]]b]; RecordID is an Integer, so it adds only digits.
                        o_Rst.Open("DELETE [" & Replace(TableName, "]", "]]") & "] where ID=" & RecordID, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        ' True means the statement ran, even if no row had that ID.
                        Return True
                    Case Else
                        Return False
                End Select
            Else
                o_Rst.Open("DELETE [" & Replace(TableName, "]", "]]") & "] where ID=" & RecordID, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Return True
            End If
        Catch ex As Exception
            ' Errors return False and are passed to RaiseErr instead of being thrown.
            DeleteRecord = False
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try
        ' Reached only after an error, because every other path returns earlier.
        o_Rst = Nothing

    End Function

#End Region


End Class
End Namespace
