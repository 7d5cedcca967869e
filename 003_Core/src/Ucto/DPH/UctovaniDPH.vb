' Recomputes the UCTO_DPH rows of documents and items by calling stored procedures on the shared
' SqlClient connection. PreuctovatDoklad deletes a document's rows and then calls
' PreuctovatPolozku once per document item, showing progress and a wait cursor. The other methods
' each run a single procedure and let exceptions propagate to the caller.
Namespace Ucto.DPH
    Public Class UctovaniDPH


        ''' <summary>
        ''' The item ID is appended to the EXEC text as a bare number.
        ''' </summary>
        Public Shared Sub PreuctovatPolozku(ByVal IDPolozka As Integer)
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_DPH_Polozka " & IDPolozka, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()

            NETCore.Database.Close(cmd)
        End Sub
        Public Shared Sub PreuctovatDoklad(ByVal IDDoklad As Integer)
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim rd As SqlClient.SqlDataReader = Nothing

            ' DoEvents before and after the cursor change gives the form a chance to repaint the
            ' wait cursor before the blocking database work starts.
            Application.DoEvents()
            NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
            Application.DoEvents()

            Try
                ' Every VAT row of the document is deleted first and then rebuilt item by item, so
                ' the progress offers no cancel: stopping early would leave the rest without VAT rows.
                cmd = New SqlClient.SqlCommand("DELETE UCTO_DPH " & _
                                               "WHERE ID_Doklad=" & IDDoklad, NETCore.Database.Connection)
                ' The delete filters only on ID_Doklad, whatever the Uzamceno flag of the rows.
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)


                'Rozpocteni
                Dim PolozkyPC As Integer = 0
                Dim PolozkyCelkem As Integer = 0
                ' The item count becomes the progress total. Items counted here but removed before
                ' the reader runs would leave the bar short of full.
                cmd = New SqlClient.SqlCommand("SELECT count(ID) as cid FROM DOKLADY_Polozky with (nolock) " & _
                                               "WHERE ID_Doklad=" & IDDoklad, NETCore.Database.Connection)
                PolozkyCelkem = Val(cmd.ExecuteScalar & "")
                NETCore.Database.Close(cmd)

                cmd = New SqlClient.SqlCommand("SELECT ID FROM DOKLADY_Polozky " & _
                                               "WHERE ID_Doklad=" & IDDoklad, NETCore.Database.Connection)
                rd = cmd.ExecuteReader
                Do While rd.Read

                    PolozkyPC += 1
                    Dim Break As Boolean = False
                    ' Break is passed by reference. If it comes back True, the loop stops and the
                    ' remaining items are not recomputed.
                    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(PolozkyCelkem, PolozkyPC, "Zaúčtování DPH dokladu...", Break, False)
                    If Break = True Then
                        Exit Do
                    End If

                    PreuctovatPolozku(Val(rd("ID") & ""))

                Loop

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                ' cmd was reassigned for each query, so this closes only the last command together
                ' with the reader.
                If cmd IsNot Nothing Then NETCore.Database.Close(rd, cmd)
            End Try

            ' Called without arguments after the Try. The cursor is restored even when an
            ' exception was caught above.
            NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
            Application.DoEvents()
            NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
            Application.DoEvents()
        End Sub
        Public Shared Sub PreuctovatZalohuDPHDoklad(ByVal IDDPHDoklad As Integer)
            Dim cmd As SqlClient.SqlCommand

            cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_DPH_Zaloha_DPHDoklad " & IDDPHDoklad, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()

            NETCore.Database.Close(cmd)

        End Sub


        Public Shared Sub AktualizovatDenniKurzProDPH(ByVal Rok As Integer, ByVal Mesic As Integer)
            Dim cmd As SqlClient.SqlCommand

            ' Year and month are appended as two comma-separated numeric arguments to
            ' sp_UCTO_DPH_AktualizaceKurzu.
            cmd = New SqlClient.SqlCommand("EXEC sp_UCTO_DPH_AktualizaceKurzu " & Rok & ", " & Mesic, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()

            NETCore.Database.Close(cmd)

        End Sub
    End Class
End Namespace
