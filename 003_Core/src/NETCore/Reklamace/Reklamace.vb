' Provides claim operations in two styles. The instance methods Add and Open make late-bound calls
' on the object that SetNew stored in the shared module slot, so SetNew must run before either is
' called, or the call fails on Nothing. The shared Delete first checks a permission, then asks
' IsDeletable, and only then deletes the REKLAMACE row. IsDeletable relies on IDVydejky, which
' reads or writes the row's ID_Vydejka column and reports no link as -1.
Imports Core.Global

Namespace NETCore.Reklamace
    ''' <summary>
    ''' Instance members forward to the object in IxlezaInterfaceClass, so all instances share one
    ''' implementation.
    ''' </summary>
    Public Class Reklamace
        Implements IxlezaInterface_Reklamace

        ''' <summary>
        ''' Each access builds a new wrapper, but all of them forward to the same shared object, so
        ''' no wrapper holds state of its own.
        ''' </summary>
        Public Shared ReadOnly Property GetInterface As Reklamace
            Get
                Return New Reklamace()
            End Get
        End Property

        ''' <summary>
        ''' Replaces the target for every Reklamace instance at once.
        ''' </summary>
        Public Shared Sub SetNew(InterfaceClass As Object)
            IxlezaInterfaceClass.iInterfaceClass_Reklamace = InterfaceClass
        End Sub

        Public Function Add() As Integer Implements IxlezaInterface_Reklamace.Add
            ' The call is late-bound, so a missing member or a non-integer result fails only at
            ' run time.
            Return IxlezaInterfaceClass.iInterfaceClass_Reklamace.Add
        End Function

        Public Sub Open(ID As Integer) Implements IxlezaInterface_Reklamace.Open
            IxlezaInterfaceClass.iInterfaceClass_Reklamace.Open(ID)
        End Sub

#Region "Statics"
        'Reklamace*************************************************************
        Shared Function Delete(ID As Integer, Msg As Core.Global.Enums.MessageShowType) As Boolean
            ' Permission is checked first, then the link. If either check fails, Delete returns
            ' False without sending a DELETE.
            If Not Core.Uzivatele.Opravneni.OveritOpravneni(592) Then Return False 'Oprávnění - Reklamace - Mazání
            If Not IsDeletable(ID, Msg) Then Return False
            Dim cmd As New SqlClient.SqlCommand
            Try
                ' ID is an Integer, so the concatenated text is always a plain number.
                cmd.CommandText = "DELETE REKLAMACE WHERE ID=" & ID
                cmd.Connection = Database.Connection
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                ' The Events interface gets an event instead of a message box. Either way the claim
                ' stays and False is returned.
                If (CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events) Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                Return False
            Finally
                ' Runs after both the success and the failure paths have set their return value.
                Database.Close(cmd)
            End Try
        End Function

        Private Shared Function IsDeletable(ID As Integer, Msg As Core.Global.Enums.MessageShowType) As Boolean
            ' IDVydejky returns -1 when there is no link, so only a positive ID blocks deletion.
            If IDVydejky(ID) > 0 Then
                ' Any other Msg value shows nothing, but the method still returns False.
                Select Case Msg
                    Case Core.Global.Enums.MessageShowType._RaiseTextEvent
                        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Reklamace je již zapsána na reklamační sklad. Reklamaci nelze odstranit.")
                    Case Core.Global.Enums.MessageShowType._ViewMsgBox
                        MsgBox("Reklamace je již zapsána na reklamační sklad. Reklamaci nelze odstranit.", MsgBoxStyle.Information)
                End Select
                Return False
            End If
            Return True
        End Function

        Shared Property IDVydejky(ID As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Vydejka FROM REKLAMACE with (nolock) WHERE ID=" & ID, Database.Connection)
                ' A missing row yields Nothing, which the concatenation turns into an empty string
                ' that Val reads as 0. A stored 15 gives "15" and then 15.
                Dim iID As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                ' Zero and a missing row both become -1, which is why callers test for a value
                ' greater than 0.
                If iID = 0 Then Return -1
                Return iID
            End Get
            Set(value As Integer)
                ' Writes the value as given. When no claim has this ID, the statement affects no
                ' rows.
                Dim cmd As New SqlClient.SqlCommand("UPDATE REKLAMACE SET ID_Vydejka=" & value & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
#End Region

    End Class
End Namespace
