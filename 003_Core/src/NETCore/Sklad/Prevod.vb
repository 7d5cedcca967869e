' Prevod forwards each instance call to one object that SetNew stores in a module-level field. The
' calls are late-bound on Object, so a missing member or an unset target fails only at run time.
' Every instance, including those from GetNew, shares that single target, so SetNew must run
' before Add, Delete or Open. DeleteItemOverride is the one member that works on the database
' itself rather than forwarding.
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate.Init
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate

Namespace NETCore.Sklad
    Public Module IxlezaInterfaceClass_Prevody
        ''' <summary>
        ''' Process-wide target of all Prevod forwarding. It stays Nothing until SetNew assigns it.
        ''' </summary>
        Public iInterfaceClass As Object = Nothing
    End Module

    Public Class Prevod
        Implements IxlezaInterface_Prevody

        ''' <summary>
        ''' Returns a new wrapper each time, but every wrapper calls the same iInterfaceClass.
        ''' </summary>
        Public Shared ReadOnly Property [GetNew]() As Prevod
            Get
                Return New Prevod()
            End Get
        End Property
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Prevody.iInterfaceClass = InterfaceClass
        End Sub

        ''' <summary>
        ''' The three Add overloads pass their source and target warehouse arguments straight
        ''' through. The returned Integer comes from the target unchanged.
        ''' </summary>
        Public Function Add() As Integer Implements IxlezaInterface_Prevody.Add
            Return IxlezaInterfaceClass_Prevody.iInterfaceClass.Add
        End Function

        Public Function Add(ByVal IDSkladZdroj As Integer) As Integer Implements IxlezaInterface_Prevody.Add
            Return IxlezaInterfaceClass_Prevody.iInterfaceClass.Add(IDSkladZdroj)
        End Function

        Public Function Add(ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer) As Integer Implements IxlezaInterface_Prevody.Add
            Return IxlezaInterfaceClass_Prevody.iInterfaceClass.Add(IDSkladZdroj, IDSkladCil)
        End Function

        Public Function Delete(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Prevody.Delete
            Return IxlezaInterfaceClass_Prevody.iInterfaceClass.Delete(ID)
        End Function
        ''' <summary>
        ''' Works on the database directly, without going through the implementation. It returns
        ''' True once the batch runs and False after any exception. Errors are reported as an event
        ''' under the Events interface and shown in a message box otherwise.
        ''' </summary>
        Public Shared Function DeleteItemOverride(ByVal ID As Integer) As Boolean
            Try
                ' ID is a DOKLADY_Prevody_Polozky row ID, despite the variable name. The three
                ' joins delete the document items that row points to through Z_ID_Polozka,
                ' C_ID_Polozka and K_ID_Polozka. The transfer row is deleted last because those
                ' joins need it to find the items.
                Dim cmd As New SqlClient.SqlCommand("DECLARE @IDPolozka int ; SET @IDPolozka=" & ID & " " &
                          " BEGIN TRAN " &
                                  "        Delete DOKLADY_Polozky " &
                                  "       FROM DOKLADY_Polozky " &
                                  "       Join DOKLADY_Prevody_Polozky " &
                                  vbTab & "    ON DOKLADY_Prevody_Polozky.Z_ID_Polozka=DOKLADY_Polozky.ID WHERE" & vbTab & "DOKLADY_Prevody_Polozky.ID=@IDPolozka " &
                                  "        Delete DOKLADY_Polozky " &
                                  "       FROM DOKLADY_Polozky " &
                                  "       Join DOKLADY_Prevody_Polozky " &
                                  vbTab & "    ON DOKLADY_Prevody_Polozky.C_ID_Polozka=DOKLADY_Polozky.ID WHERE" & vbTab & "DOKLADY_Prevody_Polozky.ID=@IDPolozka " &
                                  "        Delete DOKLADY_Polozky " &
                                  "       FROM DOKLADY_Polozky " &
                                  "       Join DOKLADY_Prevody_Polozky " &
                                  vbTab & "    ON DOKLADY_Prevody_Polozky.K_ID_Polozka=DOKLADY_Polozky.ID WHERE" & vbTab & "DOKLADY_Prevody_Polozky.ID=@IDPolozka " &
                                " DELETE" & vbTab & "DOKLADY_Prevody_Polozky WHERE ID=@IDPolozka " &
                                  " COMMIT ", Database.Connection)
                ' The inner Finally closes the command even when the batch throws. The outer Catch
                ' then reports the error and returns False.
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    Database.Close(cmd)
                End Try
                Return True
            Catch ex As Exception
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Call UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Forwards to the target's Open; the Boolean it returns comes from there.
        ''' </summary>
        Public Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Prevody.Open
            Return IxlezaInterfaceClass_Prevody.iInterfaceClass.Open(ID)
        End Function


    End Class
End Namespace
