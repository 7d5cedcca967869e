' Re-posts rows in UCTO_Denik for documents, items, deposits, payments and receipts by running
' stored procedures. Most methods use the shared NETCore.Database.Connection and report errors as
' an event entry or a message box instead of throwing. PreuctovatZalohuDPHDoklad alone goes
' through the ADODB connection held by an instance. PreuctovatDoklad and PreuctovatPrijemku first
' delete or detach the existing rows, then re-post. PreuctovatDoklad runs the document procedure
' before re-posting each item through PreuctovatPolozku; PreuctovatPrijemku only re-posts the
' items.
Namespace Ucto
Public Class Uctovani

    ''' <summary>
    ''' Only PreuctovatZalohuDPHDoklad reads this field. Every other method uses
    ''' NETCore.Database.Connection.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing

    Public Sub New(AdoCn As ADODB.Connection)
        Me.ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Each read builds a new instance, bound to whatever ADO object the current connection holds
    ''' at that moment.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance As Uctovani
        Get
            Return New Uctovani(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new instance on every read, with nothing cached, bound to the supplied connection.
    ''' </summary>
    Public Shared ReadOnly Property CustomInstance(AdoCn As ADODB.Connection) As Uctovani
        Get
            Dim er_Uctovani As New Uctovani(AdoCn)
            Return er_Uctovani
        End Get
    End Property

    ''' <summary>
    ''' Re-posts one document item. Errors are not rethrown: the Events interface gets an event
    ''' entry, others a message box. The command is closed in either case.
    ''' </summary>
    Public Shared Sub PreuctovatPolozku(ByVal IDPolozka As Integer)
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_Predkontace_Polozka @ID", NETCore.Database.Connection)
        ' AddWithValue infers the SQL type from the Integer argument, so @ID is sent as an int.
        cmd.Parameters.AddWithValue("@ID", IDPolozka)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then _
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) Else _
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as PreuctovatPolozku, applied to a deposit ID.
    ''' </summary>
    Public Shared Sub PreuctovatZalohu(ByVal IDZaloha As Integer)
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_Predkontace_Zaloha @ID", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@ID", IDZaloha)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then _
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) Else _
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub
    Public Sub PreuctovatZalohuDPHDoklad(ByVal IDDPHDoklad As Integer)
        Dim RS As ADODB.Recordset = New ADODB.Recordset
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = ADO
        ' ADODB binds "?" placeholders by position, so the appended parameter is matched by order,
        ' not by its name "ID".
        Cmd.CommandText = "EXEC sp_UCTO_Predkontace_Zaloha_DPHDoklad ?"
        ' 4 is the byte size of an adInteger value.
        Cmd.Parameters.Append(Cmd.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, IDDPHDoklad))
        ' Opening a recordset on the command is what runs the procedure. There is no Try here, so
        ' ADO errors reach the caller.
        RS.Open(Cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        RS = Nothing
    End Sub
    Public Sub PreuctovatFactoring(ByVal IDDoklad As Integer)
        Dim cmd As SqlClient.SqlCommand
        ' Runs the same procedure as the third step of PreuctovatDoklad, but without the deletes
        ' before it or the item re-posting after it. Existing UCTO_Denik rows for the document are
        ' therefore not cleared here.
        cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_Predkontace_Doklad @ID", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@ID", IDDoklad)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then _
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) Else _
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    Public Sub PreuctovatZapocet(ByVal IDDoklad As Integer)
        Dim cmd As SqlClient.SqlCommand
        ' Same statement and handling as PreuctovatFactoring for the given document ID.
        cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_Predkontace_Doklad @ID", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@ID", IDDoklad)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then _
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) Else _
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    Public Sub PreuctovatUhradu(ByVal IDUhrada As Integer)
        Dim cmd As SqlClient.SqlCommand
        ' This is a single batch: rows for the payment are deleted, then the procedure runs. The
        ' one @ID value is bound to both statements, and an error in either one goes to the Catch
        ' below.
        cmd = New SqlClient.SqlCommand("DELETE UCTO_Denik where ID_Uhrada=@ID EXEC sp_UCTO_Predkontace_Uhrada @ID", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@ID", IDUhrada)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then _
            NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) Else _
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    Public Shared Sub PreuctovatDoklad(ByVal IDDoklad As Integer)
        ' Defaults to showing the task panel.
        PreuctovatDoklad(IDDoklad, True)
    End Sub
    Public Shared Sub PreuctovatDoklad(ByVal IDDoklad As Integer, ByVal ShowTaskInfo As Boolean)
        ' The panel is shown before the Try and hidden after it, so it closes whether or not an
        ' error was caught.
        If ShowTaskInfo Then NETCore.UserInterface.UI.TaskShow(Nothing, "Účtování", "Účtování", "...")
        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim RS As SqlClient.SqlDataReader = Nothing
        Try
            ' Deletes only rows whose ID_Prijemka and ID_Uhrada are both -1. Rows with a payment
            ' ID and no receipt ID are neither deleted nor detached by this method. Clearing runs
            ' before the procedure and the item calls, so this delete never catches rows they
            ' write.
            cmd = New SqlClient.SqlCommand("DELETE UCTO_Denik WHERE ID_Doklad=@ID AND ID_Prijemka=-1 AND ID_Uhrada=-1 ", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDDoklad)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)

            ' Receipt-linked rows are kept but detached: setting ID_Doklad to -1 means they no
            ' longer match this document. PreuctovatPrijemku later deletes them by ID_Prijemka.
            cmd = New SqlClient.SqlCommand("UPDATE UCTO_Denik SET ID_Doklad=-1 WHERE ID_Doklad=@ID AND ID_Prijemka<>-1", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDDoklad)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)

            cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_Predkontace_Doklad @ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDDoklad)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)

            ' Items are re-posted one at a time while the reader is still open. Each
            ' PreuctovatPolozku call handles its own errors, so a failing item does not stop the
            ' loop.
            cmd = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID_Doklad=@ID", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDDoklad)
            RS = cmd.ExecuteReader
            Do While RS.Read
                ' A null ID becomes 0. DBNull & "" gives "", Val("") gives 0, and
                ' PreuctovatPolozku(0) is then called.
                PreuctovatPolozku(CInt(Val(RS("ID") & "")))
            Loop
            NETCore.Database.Close(RS, cmd)
        Catch ex As Exception
            ' Closes whatever the failing step left open. Steps that already ran stay applied.
            If RS IsNot Nothing Then RS.Close()
            If cmd IsNot Nothing Then NETCore.Database.Close(cmd)
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then _
             NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString) Else _
             MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
        If ShowTaskInfo Then NETCore.UserInterface.UI.TaskHide()
    End Sub
    ''' <summary>
    ''' Defaults to showing the task panel.
    ''' </summary>
    Public Shared Sub PreuctovatPrijemku(ByVal IDPrijemka As Integer)
        PreuctovatPrijemku(IDPrijemka, True)
    End Sub
    ''' <summary>
    ''' There is no Catch here, so delete or select failures reach the caller. Item failures are still
    ''' handled inside PreuctovatPolozku. The delete also removes rows that PreuctovatDoklad
    ''' detached from their document.
    ''' </summary>
    Public Shared Sub PreuctovatPrijemku(ByVal IDPrijemka As Integer, ByVal ShowTaskInfo As Boolean)
        If ShowTaskInfo Then NETCore.UserInterface.UI.TaskShow(Nothing, "Účtování", "Účtování", "...")
        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim RS As SqlClient.SqlDataReader = Nothing
        Try
        ' Deletes every row with this receipt ID, whatever its ID_Doklad, then re-posts each
        ' receipt item. No procedure is run for the receipt itself.
        cmd = New SqlClient.SqlCommand("DELETE UCTO_Denik WHERE ID_Prijemka=@ID", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@ID", IDPrijemka)
        cmd.ExecuteNonQuery()
        NETCore.Database.Close(cmd)
        cmd = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE ID_Prijemka=@ID", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@ID", IDPrijemka)
        RS = cmd.ExecuteReader
        Do While RS.Read
            PreuctovatPolozku(CInt(Val(RS("ID") & "")))
        Loop
        Finally
            ' The check on cmd skips closing when the first command was never created. TaskHide is
            ' in Finally, so the panel closes even when an exception propagates.
            If cmd IsNot Nothing Then NETCore.Database.Close(RS, cmd)
            If ShowTaskInfo Then NETCore.UserInterface.UI.TaskHide()
        End Try
    End Sub

End Class
End Namespace
