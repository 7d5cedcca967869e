' Reads per-level signature lock flags for a document row. LockState looks up DOKLADY by ID on the
' shared Database.Connection, then picks the Podpis_LEVELn column that matches the requested
' level. It returns True only when that column's value parses to 1. On errors, the report goes to
' the event log or a message box, depending on the current user's interface type.
Imports System.Data.SqlClient
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.ApplicationInfo

Namespace NETCore.Doklady
Public Class LevelLock

    ''' <summary>
    ''' Each member's number n matches the column Podpis_LEVELn read in LockState, from 1 to 8.
    ''' </summary>
    Public Enum LevelLockLevels
        LEVEL1 = 1
        LEVEL2 = 2
        LEVEL3 = 3
        LEVEL4 = 4
        LEVEL5 = 5
        LEVEL6 = 6
        LEVEL7 = 7
        LEVEL8 = 8
    End Enum

    ''' <summary>
    ''' Vrací true pokud je Lock podle konkrétního levelu true
    ''' </summary>
    Public Shared ReadOnly Property LockState(ByVal IDDoklad As Integer, ByVal Level As LevelLockLevels) As Boolean
        Get
            Try
                ' This stays False when no row has the given ID.
                Dim _return As Boolean = False
                Dim cmd As New SqlCommand("SELECT * FROM DOKLADY WHERE ID=@ID", Database.Connection)
                cmd.Parameters.AddWithValue("@ID", IDDoklad)
                Dim dtr As SqlDataReader = cmd.ExecuteReader
                If dtr.Read Then
                    ' A Level value cast from outside 1 to 8 matches no case and leaves the result
                    ' False.
                    Select Case Level
                        Case LevelLockLevels.LEVEL1
                            ' Appending an empty string turns DBNull into an empty string, which
                            ' Val reads as 0, so a null flag is unlocked. A value of "1" gives
                            ' True, while "2" or "0" gives False.
                            If Val(dtr("Podpis_LEVEL1") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL2
                            If Val(dtr("Podpis_LEVEL2") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL3
                            If Val(dtr("Podpis_LEVEL3") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL4
                            If Val(dtr("Podpis_LEVEL4") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL5
                            If Val(dtr("Podpis_LEVEL5") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL6
                            If Val(dtr("Podpis_LEVEL6") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL7
                            If Val(dtr("Podpis_LEVEL7") & "") = 1 Then _return = True
                        Case LevelLockLevels.LEVEL8
                            If Val(dtr("Podpis_LEVEL8") & "") = 1 Then _return = True
                    End Select
                End If
                ' The reader is closed before returning because a SqlConnection allows only one
                ' open reader at a time.
                Database.Close(dtr, cmd)
                Return _return
            Catch ex As Exception
                ' For this interface type the error goes to the event log instead of a message
                ' box. Either way the property returns True, so a failed query reads as locked.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return True
            End Try
        End Get
    End Property

End Class
End Namespace
