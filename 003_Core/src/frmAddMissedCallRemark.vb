''' <summary>
''' Shows one phone-line log record in a dialog and lets the user edit its remark and hidden flag.
''' The constructor loads the row for the given ID through Nacist, filling the labels and
''' remembering the stored hidden flag and the user who hid the call. On OK, Ulozit writes the
''' remark, the flag and a user ID back to the same row, and the form closes with OK only if that
''' update succeeds. Cancel closes without writing, and a load error disables OK so nothing is
''' saved.
''' </summary>
Public Class frmAddMissedCallRemark
    ''' <summary>
    ''' Record ID used by both the SELECT and the UPDATE; the constructor always overwrites this
    ''' default.
    ''' </summary>
    Dim iID As Integer = 1
    ''' <summary>
    ''' Hidden flag as loaded; together with iLastIDUser it decides which user ID Ulozit stores.
    ''' </summary>
    Dim iLastHovorStatus As Boolean = False
    Dim iLastIDUser As Integer = -1
    Public Sub New(ByVal _ID As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        iID = _ID
        Nacist()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Nacist()

        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing

        Try

            cmd.CommandText = "SELECT * FROM NETCOM_PhoneLines_Log WITH (NOLOCK) WHERE ID=" & iID
            cmd.Connection = NETCore.Database.Connection

            dr = cmd.ExecuteReader()

            If dr.Read Then


                ' Format throws on a null ring time, so that shows "---" and the rest still loads.
                If IsDBNull(dr("RingStart")) Then
                    lblCasHovoru.Text = "---"
                Else
                    lblCasHovoru.Text = Format(dr("RingStart"), "dd.MM.yyyy HH:mm:ss")
                End If


                lblCallerID.Text = Trim(dr("CallerID") & "")

                ' A null contact becomes an empty string, Val gives 0, and the label shows "---".
                Dim iID_Partner As Integer = Val(dr("ID_Kontakt") & "")


                If iID_Partner > 0 Then
                    lblPartner.Text = NETCore.Partneri.Partner.Nazev(iID_Partner)
                Else
                    lblPartner.Text = "---"
                End If


                ' -1 stays as the field default until a row is read; a null column yields 0, and
                ' either value shows "---".
                iLastIDUser = Val(dr("MissedHidenIDUser") & "")
                If iLastIDUser > 0 Then
                    lblUzivatel.Text = Uzivatele.Uzivatel.JmenoUzivatele(iLastIDUser, "")
                Else
                    lblUzivatel.Text = "---"
                End If


                txtPoznamka.Text = Trim(dr("Poznamka") & "")

                If Val(dr("MissedHiden") & "") = 1 Then
                    chkHiddenCall.Checked = True
                    iLastHovorStatus = True
                Else
                    chkHiddenCall.Checked = False
                    iLastHovorStatus = False
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' Disabling OK after a failed load stops a save over a row whose previous state was
            ' never read.
            BtnOK.Enabled = False
        Finally
            NETCore.Database.Close(dr, cmd)
        End Try

    End Sub
    Private Sub Ulozit()

        Dim cmd As New SqlClient.SqlCommand

        Try

            Dim iReturnValue_IDUser As Integer = -1

            ' Example: the row was hidden by user 7. If the box is still checked, 7 is kept; if it
            ' is unchecked, -1 is stored. A row that is newly checked records the current user
            ' instead.
            Select Case iLastHovorStatus

                Case False

                    Select Case chkHiddenCall.Checked

                        Case True

                            iReturnValue_IDUser = CurrentConnection.mdCurrent.User.ID

                        Case Else

                            iReturnValue_IDUser = -1

                    End Select

                Case True

                    Select Case chkHiddenCall.Checked

                        Case True

                            iReturnValue_IDUser = iLastIDUser

                        Case False

                            iReturnValue_IDUser = -1

                    End Select

            End Select


            cmd.CommandText = "UPDATE NETCOM_PhoneLines_Log SET Poznamka=@Poznamka , " & _
                              "MissedHiden=" & IIf(chkHiddenCall.Checked, 1, 0) & ", " & _
                              "MissedHidenIDUser =" & iReturnValue_IDUser & " WHERE ID=" & iID
            ' The remark is passed as a parameter and cut to its first 500 characters.
            cmd.Parameters.AddWithValue("@Poznamka", Mid(txtPoznamka.Text & "", 1, 500))
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Rethrown so BtnOK_Click shows the message and keeps the dialog open.
            Throw
        Finally
            NETCore.Database.Close(cmd)
        End Try

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Try
            Ulozit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' Leaving here skips setting DialogResult, so the form stays open and the user can
            ' retry or cancel.
            Exit Sub
        End Try

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

End Class
