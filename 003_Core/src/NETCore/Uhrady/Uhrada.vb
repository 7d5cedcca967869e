' Deletes payment records from DOKLADY_Uhrady and reads their payment date. Delete checks the
' deletion permission first. It then asks Datum for the record's date and refuses if that date
' falls in a locked period. Otherwise it optionally confirms with the user and runs the DELETE on
' the shared Database connection. Errors are logged as private events for Events-interface users
' and shown in a message box otherwise.
Option Explicit On
Imports System.Data.SqlClient

Namespace NETCore.Uhrady
  Public Class Uhrada

    Public Shared Function Delete(ByVal ID As Integer, Optional ByVal ConfirmDialog As Boolean = False) As Boolean
      '--Odstraní označenou úhradu
      If Not Core.Uzivatele.Opravneni.OveritOpravneni(Core.Enums.Opravneni.UHRADY_Smazani) Then Return False
      ' The lock check uses Datum, which falls back to the current date when the record is
      ' missing, has no date or cannot be read, so such records are checked against the current
      ' period.
      If Not Core.Periody.Overovani.Uzamceno(Uhrada.Datum(ID)) Then
        If ConfirmDialog Then
          If MsgBox("Opravdu odstranit označenou úhradu?", vbYesNo) <> vbYes Then Return False
        End If
        Dim cmdDelete As New SqlCommand
        Try
          cmdDelete.CommandText = "DELETE DOKLADY_Uhrady " & _
                                  " WHERE ID=" & ID
          cmdDelete.Connection = Core.NETCore.Database.Connection
          cmdDelete.ExecuteNonQuery()
          ' True is returned once the statement runs without error, even if no row had that ID.
          Return True
        Catch ex As Exception
          ' Events-interface sessions log the error as an event instead of showing a message box.
          If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
            Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
          Else
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
          End If
          Return False
        Finally
          Core.NETCore.Database.Close(cmdDelete)
        End Try
      Else
        ' Locked records are reported with a message box regardless of interface type.
        MsgBox("Položka se nachází v uzamčeném období.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        Return False
      End If
    End Function

    ''' <summary>
    ''' Returns the stored Datum of the payment. A missing row, a NULL date or any error all give
    ''' Now() instead, so callers cannot tell these cases from a real date.
    ''' </summary>
    Public Shared ReadOnly Property Datum(ByVal ID As Integer) As Date
      Get
        '--Zjišťuje datum platby daného dokladu
        Dim cmdGet As New SqlCommand
        Dim drGet As sqlclient.sqldatareader = Nothing
        Try
          cmdGet.CommandText = "SELECT Datum FROM DOKLADY_Uhrady WHERE ID=" & ID
          cmdGet.Connection = Database.Connection
          drGet = cmdGet.ExecuteReader
          If drGet.Read Then
            If Not IsDBNull(drGet.Item("Datum")) Then
              Return CDate(drGet.Item("Datum"))
            Else
              Return Now()
            End If
          Else
            Return Now()
          End If
        Catch ex As Exception
          If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
            Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
          Else
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
          End If
          Return Now()
        Finally
          Database.Close(drGet, cmdGet)
        End Try
      End Get
    End Property

  End Class
End Namespace
