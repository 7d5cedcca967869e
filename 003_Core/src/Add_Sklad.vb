' A dialog form that loads one row of PROVOZOVNY_CIS_Sklady by ID into its controls, lets the user
' edit it and writes it back with an UPDATE. The constructor stores the ID and mode and then loads
' the row. The Closing handler drives the rest: OK runs Ulozit and keeps the form open if bUlozeno
' stays False, while Cancel in add-new mode deletes the row. Another button opens
' Frm_Archivace_Sklad and reloads the row when that form returns OK.
Imports System.Data.SqlClient
Public Class Add_Sklad
    ''' <summary>
    ''' Stays -1 until the constructor sets it, and every query filters on it.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, closing with Cancel deletes the row with ID iID.
    ''' </summary>
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Set only by Ulozit and read by the Closing handler to decide whether the close may proceed.
    ''' </summary>
    Private bUlozeno As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.AddNewMode = AddNewMode
        iID = ID
        ' Loading runs after InitializeComponent because it fills the designer's controls.
        Nacist()

    End Sub

    'Nacteni vsech udaju k danemu skladu
    Private Sub Nacist()
        Dim cmd As New SqlCommand
        Dim Precteno As SqlDataReader = Nothing
        Try
            cmd.CommandText = "SELECT * from PROVOZOVNY_CIS_Sklady where ID=" & iID
            cmd.Connection = Core.NETCore.Database.Connection
            Precteno = cmd.ExecuteReader()
            ' If no row matches, Read returns False and the controls keep their designer values.
            If Precteno.Read Then
                'Nacteni vsech udaju k danemu skladu do formulare
                TxtNazev.Text = Trim(Precteno("Name") & "")
                TxtCislo.Text = Trim(Precteno("Number") & "")
                TxtPopis.Text = Trim(Precteno("Popis") & "")
                txtEshopName.Text = Trim(Precteno("NameEshop") & "")
                ' Val("") is 0, so a null or any value other than 1 leaves the box unchecked.
                ShowFictiveStateOnShop.Checked = IIf(Val(Precteno("EshopFictiveStateShow") & "") = 1, True, False)
                nmEshopState.Text = Val(Precteno("EshopFictiveState") & "")
                ' The parent ID must be set before Synaptic_Podsklady1.Nacist runs.
                Synaptic_Podsklady1.i_ID_Parent = iID
                Synaptic_Podsklady1.Nacist()
                'nacist strediska
                Core.NETCore.Strediska.UI.LoadList_Strediska(CboStredisko, CInt(Val(Precteno("ID_Stredisko") & "")))
                'eshop show
                chkViewOnEshop.Checked = IIf(Val(Precteno("EshopView") & "") = 1, True, False)
            End If
        Catch ex As Exception
            ' The error is reported but not rethrown, so the form still opens with whatever was
            ' loaded.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs after both success and failure, closing the reader and the command.
            Core.NETCore.Database.Close(Precteno, cmd)
        End Try
    End Sub

    'Ulozeni do DB
    Public Sub Ulozit()
        Dim cmd As New SqlCommand
        ' Reset first so that an earlier successful save cannot let a failed one close the form.
        bUlozeno = False
        Try
            ' ID_Level and ID_Parent are always written as 1 and -1, and the checkboxes as 1 or 0.
            ' If CboStredisko has no selection, reading DataValue throws, the Catch reports it and
            ' bUlozeno stays False.
            Cmd.CommandText = "UPDATE         PROVOZOVNY_CIS_Sklady " & _
                              "SET                Name=@Name, " & _
                              "                       Number=@Number, " & _
                              "                       Popis=@Popis, " & _
                              "                       NameEshop=@NameEshop, " & _
                              "                       ID_Level= 1 , " & _
                              "                       ID_Parent= -1 , " & _
                              "                       ID_Provozovna= " & Core.CurrentConnection.mdCurrent.IDProvozovna & ", " & _
                              "                       ID_Stredisko=" & CboStredisko.SelectedItem.DataValue & ", " & _
                              "                       EshopView=" & IIf(Me.chkViewOnEshop.Checked, 1, 0) & ", " & _
                              "                       EshopFictiveStateShow=" & IIf(Me.ShowFictiveStateOnShop.Checked, 1, 0) & ", " & _
                              "                       EshopFictiveState=@EshopFictiveState" & " " & _
                              "WHERE          ID=" & iID
            ' Left truncates the text, so a 120-character name is saved as its first 100
            ' characters.
            Cmd.Parameters.AddWithValue("@Name", Microsoft.VisualBasic.Left(txtNazev.Text & "", 100))
            Cmd.Parameters.AddWithValue("@Number", Microsoft.VisualBasic.Left(txtCislo.Text & "", 50))
            Cmd.Parameters.AddWithValue("@Popis", Microsoft.VisualBasic.Left(txtPopis.Text & "", 500))
            Cmd.Parameters.AddWithValue("@NameEshop", Microsoft.VisualBasic.Left(Me.txtEshopName.Text & "", 30))
            ' Val reads leading digits only, so "12abc" is saved as 12 and empty text as 0.
            Cmd.Parameters.AddWithValue("@EshopFictiveState", Val(Me.nmEshopState.Text))
            Cmd.Connection = Core.NETCore.Database.Connection
            Cmd.ExecuteNonQuery()
            ' Reached only if ExecuteNonQuery did not throw.
            bUlozeno = True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Core.NETCore.Database.Close(cmd)
        End Try
    End Sub

    Private Sub Add_Sklad_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' If saving fails, the error is reported and the form stays open.
            Me.Ulozit()
            If Not bUlozeno Then
                ' Cancelling the close keeps the user's edits on screen after a failed save.
                e.Cancel = True
                Exit Sub
            End If
        End If
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            If AddNewMode = True Then
                ' The last argument is passed as the confirmation prompt text for the delete.
                Core.Database.RecordControl.DefaultInstance.DeleteRecord("PROVOZOVNY_CIS_Sklady", iID, False, "Opravdu odstranit vybraný záznam?")
            End If
        End If

    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Dim F As New Core.Frm_Archivace_Sklad(iID)
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Reloads so that the form shows changes made in the other dialog.
            Nacist()
        End If
    End Sub

End Class
