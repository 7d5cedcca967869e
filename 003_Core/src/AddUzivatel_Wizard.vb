' A dialog tied to the UZIVATELE row whose ID is passed to the constructor decides, when closed
' with OK, what becomes of that row. FormClosing runs ValidateForm, which looks up the
' TxtRodneCislo value through ExistRC. If a different user already has that value, the dialog
' stays open. If an employee has it, Add_Uzivatel opens for that employee's ID instead and the
' passed row is removed. Otherwise the entered fields are written into the passed row, which is
' then edited in Add_Uzivatel. DeleteOnCancelNew removes the passed row on Cancel.
Imports Core.NETCore
Imports Core.Uzivatele
Imports Core.Zamestnanci

Public Class AddUzivatel_Wizard
    ''' <summary>
    ''' Row ID used by the UPDATE and by DeleteOnCancelNew. It stays -1 only until the constructor
    ''' assigns it.
    ''' </summary>
    Private iID As Integer = -1
    Public Sub New(ID As Integer)
        'volání Win form designeru - doporučeno
        InitializeComponent()
        iID = ID
    End Sub
#Region "Events"

    ''' <summary>
    ''' Setting DialogResult on a modal form already closes it, so Close is needed only when the
    ''' form is shown modeless. In both cases validation happens in FormClosing.
    ''' </summary>
    Private Sub BtnOK_Click(sender As System.Object, e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(sender As System.Object, e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddUzivatel_Wizard_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        TxtRodneCislo.Focus()
    End Sub
    ''' <summary>
    ''' For OK, a False result from ValidateForm sets e.Cancel and keeps the dialog open. For
    ''' Cancel, the passed row is deleted. Any other DialogResult closes the form without further
    ''' action.
    ''' </summary>
    Private Sub AddUzivatel_Wizard_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case DialogResult.OK
                If ValidateForm() = False Then e.Cancel = True
                Return
            Case DialogResult.Cancel
                DeleteOnCancelNew()
                Return
        End Select

    End Sub
#End Region
#Region "Functions"
    ''' <summary>
    ''' Returns False to keep the dialog open and True to let it close. Branches that return True
    ''' have already either kept the passed row, through the UPDATE, or deleted it.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        'test R.Č
        If Len(TxtRodneCislo.Text) < 2 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2083#>"), MsgBoxStyle.Information)
            TxtRodneCislo.Focus()
            Return False
        Else
            Dim idUzivatel As Integer
            ' ExistRC also returns -1 for input shorter than 6 characters. So a 4-character value
            ' passes the length check above and goes to the UPDATE branch without any lookup.
            idUzivatel = ExistRC(Trim(TxtRodneCislo.Text))
            If idUzivatel > 0 Then
                If Uzivatel.JeUzivatel(idUzivatel) = True Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2084#>"), MsgBoxStyle.Information)
                    Return False
                Else
                    If Uzivatel.JeUzivatel(idUzivatel) = False Then
                        ' The matched record is used instead of the passed row. Add_Uzivatel is
                        ' opened for the matched ID with False, and the passed row is deleted
                        ' afterwards whatever that dialog returns.
                        If Zamestnanci.Zamestnanec.JeZamestnanec(idUzivatel) = True Then
                            MsgBox(Translator.LocalizedStringByKey("<LS:2085#>"), MsgBoxStyle.Information)

                            Dim NovyUzivatel As New Add_Uzivatel(idUzivatel, False)
                            NovyUzivatel.ShowDialog()
                            DeleteOnCancelNew()
                            Return True
                        End If
                    End If
                End If
            Else
                'UPDATE PARAMETRŮ (DEFAULTNÍ)
                Dim adoCmd As New SqlClient.SqlCommand

                Try
                    adoCmd.CommandText = "UPDATE     UZIVATELE SET " & _
                                        "           RC1=@RC1 ," & _
                                        "                    Jmeno=@Jmeno ," & _
                                        "                    Prijmeni=@Prijmeni ," & _
                                        "                    Titul_Pred=@TitulPred ," & _
                                        "                    Titul_Za=@TitulZa  " & _
                                        "WHERE      ID=@ID"
                    ' Only the first 10 characters are stored; a 12-character entry keeps its
                    ' first 10. Appending "" turns a Nothing value into an empty string.
                    adoCmd.Parameters.AddWithValue("@RC1", Strings.Left(TxtRodneCislo.Text & "", 10))
                    adoCmd.Parameters.AddWithValue("@Jmeno", TxtJmeno.Text & "")
                    adoCmd.Parameters.AddWithValue("@Prijmeni", TxtPrijmeni.Text & "")
                    adoCmd.Parameters.AddWithValue("@TitulPred", CboTitulPred.Text & "")
                    adoCmd.Parameters.AddWithValue("@TitulZa", CboTitulZa.Text & "")
                    adoCmd.Parameters.AddWithValue("@ID", iID)

                    adoCmd.Connection = NETCore.Database.Connection
                    adoCmd.ExecuteNonQuery()


                Catch Exc As Exception
                    ' In Events mode, errors go to the event list; otherwise they appear in a
                    ' message box. The error is not rethrown, so execution carries on after the
                    ' Try block.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString)
                    Else
                        MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString, MsgBoxStyle.Exclamation)
                    End If

                Finally
                    Database.Close(adoCmd)

                End Try
                ' This runs even if the UPDATE failed. If Add_Uzivatel is cancelled, the passed
                ' row is deleted, and True is returned either way.
                Dim NovyUzivatel As New Add_Uzivatel(iID, True)
                If NovyUzivatel.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    DeleteOnCancelNew()
                End If

                Return True

            End If
            ' A match that is neither a user nor an employee reaches this line without updating
            ' anything, so the record this dialog was given is removed.
            DeleteOnCancelNew()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the ID of a row whose trimmed RC1 matches RC through LIKE, or -1 for short input, no
    ''' match or a database error.
    ''' </summary>
    Private Function ExistRC(RC As String) As Integer
        If Len(RC) < 6 Then Return -1
        Dim adoCmd As New SqlClient.SqlCommand

        Try
            adoCmd.CommandText = "SELECT ID FROM UZIVATELE WHERE ltrim(rtrim(RC1)) Like @RC"
            adoCmd.Parameters.AddWithValue("@RC", RC)
            adoCmd.Connection = NETCore.Database.Connection
            ' ExecuteScalar gives Nothing when no row matches. & "" makes that an empty string,
            ' which Val turns into 0.
            Dim TmpRC As Integer = Val(adoCmd.ExecuteScalar & "")
            ' False converts to 0 here, so "no row" returns -1, while a found ID such as 57 is
            ' returned unchanged.
            If TmpRC = False Then Return -1
            Return TmpRC

        Catch Exc As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString, MsgBoxStyle.Exclamation)
            End If

            Return -1
        Finally
            Database.Close(adoCmd)

        End Try

    End Function
    ''' <summary>
    ''' Deletes the row identified by iID. Errors are reported the same way as elsewhere and then
    ''' swallowed.
    ''' </summary>
    Private Sub DeleteOnCancelNew()

        Dim adoCmd As New SqlClient.SqlCommand

        Try
            adoCmd.CommandText = "DELETE UZIVATELE WHERE ID=" & iID
            adoCmd.Connection = NETCore.Database.Connection
            adoCmd.ExecuteNonQuery()
        Catch Exc As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & Exc.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            Database.Close(adoCmd)

        End Try
    End Sub

#End Region

End Class
