' Edits one row of PROVOZOVNY_CIS_Sklady as a level-2 entry under the parent warehouse passed in.
' The constructor stores the IDs and mode, then fills the controls from the row through Nacist.
' Closing with OK runs Ulozit, which writes the controls back and, if that succeeds, grants
' cost-centre access; bUlozeno tells the Closing handler whether to let the form close. Cancel in
' add-new mode removes the row again. Errors go to the event log or a message box, depending on
' the user's interface type.
Imports System.ComponentModel
Imports Core.NETCore.Sklad
Imports System.Data.SqlClient
Imports Core.NETCore.Database
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate.UI



Public Class Add_Podsklad
    ''' <summary>
    ''' Ulozit only issues an UPDATE, so a row with this ID must already exist, even in add-new
    ''' mode, where Cancel deletes it.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iIDSklad As Integer = -1
    ''' <summary>
    ''' Only read when the form closes with Cancel.
    ''' </summary>
    Dim AddNewMode As Boolean = False
    ''' <summary>
    ''' Reset at the start of every save and set only once the UPDATE returns without an exception.
    ''' </summary>
    Dim bUlozeno As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDSklad As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()
        InitializeComponent()
        Me.AddNewMode = AddNewMode
        iID = ID
        iIDSklad = IDSklad

        ' The fields must be set first because Nacist queries by iID, and InitializeComponent must
        ' run first so the controls exist.
        Call Nacist()

    End Sub

    Private Sub Nacist()
        Dim Com As New SqlCommand
        Dim Precteno As SqlDataReader
        Try


            Com.CommandText = "SELECT * from PROVOZOVNY_CIS_Sklady where ID=" & iID
            Com.Connection = NETCore.Database.Connection
            Precteno = Com.ExecuteReader

            ' If no row matches, the controls keep their designer values and no error is raised.
            ' Appending "" turns a DBNull into an empty string before Trim or Val.
            If Precteno.Read = True Then
                TxtNazev.Text = Trim(Precteno("Name") & "")
                TxtCislo.Text = Trim(Precteno("Number") & "")
                TxtPopis.Text = Trim(Precteno("Popis") & "")
                ' Val("") is 0, so a null flag leaves the box unchecked. Only a value of exactly 1
                ' checks it.
                If Val(Precteno("Locked_Transfer") & "") = 1 Then
                    ChkLockTransfer.Checked = True
                Else
                    ChkLockTransfer.Checked = False
                End If

                txtEshopName.Text = Trim(Precteno("NameEshop") & "")

                ShowFictiveStateOnShop.Checked = IIf(Val(Precteno("EshopFictiveStateShow") & "") = 1, True, False)
                nmEshopState.Text = Val(Precteno("EshopFictiveState") & "")

                chkViewOnEshop.Checked = IIf(Val(Precteno("EshopView") & "") = 1, True, False)
            End If


        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs on both success and failure, so the reader and command are handed back even
            ' after an error.
            NETCore.Database.Close(Precteno, Com)
        End Try
    End Sub

    Private Sub Ulozit()
        Dim Com As New SqlCommand
        bUlozeno = False
        Try

            ' ID_Level is fixed at 2, ID_Parent comes from the constructor, and ID_Provozovna
            ' comes from the current connection. Check boxes are stored as 1/0, which is the form
            ' Nacist reads back.
            Com.CommandText = "UPDATE     PROVOZOVNY_CIS_Sklady " & _
                                              "SET            Name='" & NETCore.Database.CorrectSQLString(TxtNazev.Text) & "', " & _
                                              "                   Number='" & NETCore.Database.CorrectSQLString(TxtCislo.Text) & "', " & _
                                              "                   Popis='" & NETCore.Database.CorrectSQLString(TxtPopis.Text) & "', " & _
                                              "                   NameEshop='" & NETCore.Database.CorrectSQLString(txtEshopName.Text, 30) & "', " & _
                                              "                   ID_Level=" & 2 & ", " & _
                                              "                   ID_Parent=" & iIDSklad & ", " & _
                                              "                   ID_Provozovna=" & CurrentConnection.mdCurrent.IDProvozovna & ", " & _
                                              "                   EshopView=" & IIf(chkViewOnEshop.Checked, 1, 0) & ", " & _
                                              "                   EshopFictiveStateShow=" & IIf(ShowFictiveStateOnShop.Checked, 1, 0) & ", " & _
                                              "                   Locked_Transfer=" & IIf(ChkLockTransfer.Checked, 1, 0) & ", " & _
                                              "                   EshopFictiveState=@EshopFictiveState " & _
                                              "WHERE      ID=" & iID
            ' The fictive stock value is the only value sent as a parameter, and it is passed as
            ' the control's text.
            Com.Parameters.AddWithValue("@EshopFictiveState", nmEshopState.Text & "")

            Com.Connection = NETCore.Database.Connection
            Com.ExecuteNonQuery()
            bUlozeno = True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(Com)
        End Try
        ' This runs after the Try block, and cost-centre access is granted only when the UPDATE
        ' above succeeded.
        If bUlozeno Then
            Call NETCore.Sklad.Sklady.PovolitPristupStrediska(iID, CurrentConnection.mdCurrent.IDStredisko)
        End If
    End Sub

    Private Sub Add_Sklad_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' If the save fails, the close is cancelled, so the form stays open with the user's edits
        ' after the error has been shown.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            Ulozit()
            If Not bUlozeno Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' When the form is shown modally, closing it with the window's close box also arrives here
        ' as Cancel, so in add-new mode that path deletes the row too.
        If DialogResult = Windows.Forms.DialogResult.Cancel And AddNewMode = True Then
            Database.RecordControl.DefaultInstance.DeleteRecord("PROVOZOVNY_CIS_Sklady", iID, False, "Opravdu odstranit vybraný záznam?")
        End If


    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The result is set before Close so the Closing handler can tell OK from Cancel.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        ' The controls are reloaded only when the archive dialog returns OK, so they show any
        ' changes it made to this row.
        Dim frm As New Frm_Archivace_Sklad(iID)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Call Nacist()
        End If
    End Sub

End Class
