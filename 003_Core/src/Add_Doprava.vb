' Edits one row of DOPRAVA_CIS_SkupinyDoprav, chosen by ID, in a dialog. The constructor loads the
' row's name and four flag columns into the controls, and hands the same ID to two child controls.
' Saving happens only while the form closes with OK: the name must be non-empty and the UPDATE
' must not throw, or closing is cancelled. Any other close deletes the row and its exception rows
' when the dialog was opened for a new row. The HideOnEshop checkbox enables the exceptions
' control after loading and on each change.
Imports System.Data.SqlClient

Public Class Add_Doprava
    ''' <summary>
    ''' Row ID used by every SELECT, UPDATE and DELETE here and passed to both child controls.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' True when the row was created just for this dialog, so closing without OK removes it.
    ''' </summary>
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Written by Ulozit and read by the Closing handler to decide whether the dialog may close.
    ''' </summary>
    Private UlozitOK As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run before Nacist, because loading writes into the controls.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, AddNewMode As Boolean)
        InitializeComponent()
        iID = ID
        Me.AddNewMode = AddNewMode
        Nacist()
    End Sub

    ''' <summary>
    ''' If no row matches, the controls keep their designer defaults. Each value gets &amp; "" so a
    ''' database null becomes "", and Val then gives 0. Only a value of exactly 1 checks a box, so 2
    ''' leaves it unchecked.
    ''' </summary>
    Private Sub Nacist()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim DR As SqlDataReader = Nothing
        Try
            cmd.CommandText = "SELECT * from DOPRAVA_CIS_SkupinyDoprav WHERE ID=" & iID
            cmd.Connection = NETCore.Database.Connection

            DR = cmd.ExecuteReader()

            If DR.Read() Then
                TxtNazev.Text = Trim(DR.Item("NazevDopravy") & "")

                chkZakazat.Checked = IIf(Val(DR.Item("Zakazat") & "") = 1, True, False)

                chkHotove.Checked = IIf(Val(DR.Item("Uhrada_Hotove") & "") = 1, True, False)
                ChkPrevodem.Checked = IIf(Val(DR.Item("Uhrada_Prevodem") & "") = 1, True, False)


                chkHideOnEshop.Checked = IIf(Val(DR.Item("HideOnEshop") & "") = 1, True, False)
            End If
            ' Both child controls load for the same ID even when the row read returned nothing.
            Nastaveni_Dopravy_Polozky1.Nacist(iID)
            SctlSetDopravyVyjimky1.Nacist(iID)


        Catch ex As Exception
            ' The Events interface gets the error in the private event log instead of a message
            ' box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        Finally
            ' Runs whether or not the read failed, so the exceptions control always matches the
            ' checkbox once loading ends.
            NETCore.Database.Close(DR, cmd)
            Set_Tlacitka()
        End Try
    End Sub
    ''' <summary>
    ''' The exceptions control is enabled only while HideOnEshop is checked.
    ''' </summary>
    Private Sub Set_Tlacitka()

        If chkHideOnEshop.Checked = True Then
            SctlSetDopravyVyjimky1.Enabled = True
        Else
            SctlSetDopravyVyjimky1.Enabled = False
        End If

    End Sub
    Private Sub Ulozit()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        ' Cleared first so that any exception leaves it False and the Closing handler keeps the
        ' dialog open.
        UlozitOK = False

        Try

            cmd.CommandText = "UPDATE             DOPRAVA_CIS_SkupinyDoprav SET " & _
            "                   NazevDopravy=@NazevDopravy, " & _
            "                           Zakazat=" & IIf(chkZakazat.Checked = True, 1, 0) & ", " & _
             "                           Uhrada_Hotove=" & IIf(chkHotove.Checked = True, 1, 0) & ", " & _
            "                           Uhrada_Prevodem=" & IIf(ChkPrevodem.Checked = True, 1, 0) & ", " & _
                     "                           HideOnEshop=" & IIf(chkHideOnEshop.Checked = True, 1, 0) & "  " & _
            "WHERE               ID=" & iID
            ' Trimmed the same way as in ValidateForm, so the saved name is the one that passed
            ' validation.
            cmd.Parameters.AddWithValue("@NazevDopravy", Trim(TxtNazev.Text & ""))

            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()
            ' The affected-row count is not checked, so an UPDATE that matches no row still counts
            ' as success.
            UlozitOK = True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub
    Private Function ValidateForm() As Boolean
        ' A name made only of spaces trims to "" and is rejected like an empty one.
        If Trim(TxtNazev.Text & "") = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1427#>"))
            TxtNazev.Focus()
            Return False
        End If

        Return True
    End Function
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' OK only closes the form; validation and saving run in the Closing handler.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() = True Then
                    ' A failed UPDATE is reported, and the dialog stays open.
                    Ulozit()
                    If Not UlozitOK Then
                        ' Resetting DialogResult to None together with e.Cancel keeps the form
                        ' open, so a later close by other means goes to the Case Else branch.
                        DialogResult = Windows.Forms.DialogResult.None
                        e.Cancel = True
                    End If
                Else
                    DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            ' Covers Cancel and any other way of closing, such as the window's close button.
            Case Else
                If AddNewMode = True Then DeleteOnCancelNew()
        End Select
    End Sub
    Private Sub DeleteOnCancelNew()
        Dim cmd As SqlClient.SqlCommand = Nothing
        Try
            ' The main row is deleted first; if this throws, the exception rows are left in place.
            cmd = New SqlClient.SqlCommand("DELETE FROM DOPRAVA_CIS_SkupinyDoprav WHERE ID=" & iID, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            ' Closes the first command before cmd is reused; the Finally block closes whichever
            ' command cmd holds last.
            NETCore.Database.Close(cmd)

            cmd = New SqlClient.SqlCommand("DELETE FROM DOPRAVA_CIS_SkupinyDoprav_Vyjimky WHERE IDSkupinaDoprav=" & iID, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        Finally
            If cmd IsNot Nothing Then NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub chkHideOnEshop_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideOnEshop.CheckedChanged
        ' Keeps the exceptions control in step with the checkbox every time the user toggles it.
        Set_Tlacitka()
    End Sub
End Class
