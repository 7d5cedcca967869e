' A Windows Forms dialog that edits one row of SKLAD_CIS_Nazvy, picked by the ID passed to the
' constructor: a text box, three linked combo lists and an approval check box. The constructor
' loads the row through Nacist and only then sets Loaded, so the cascading ValueChanged handlers
' ignore the initial fill. Clicking OK runs Me_Closing, which calls ValidateForm to find another
' row with the same text under the same sortiment. If one is found, the form can merge into it;
' otherwise Ulozit saves, and a failed save keeps the form open. Cancelling in add-new mode
' deletes the row.
Imports Core.NETCore
Imports Core.NETCore.Produkty

Public Class Add_Nazev
    ''' <summary>
    ''' Row key, replaced in add-new mode by the ID that Struktura.Add returns, so later writes
    ''' target the new row.
    ''' </summary>
    Dim iID As Integer = -1
    ''' <summary>
    ''' Definuje zda se jedná o zápis nového produktu , nebo úpravu existujícího 
    ''' </summary>
    ''' <remarks></remarks>
    Dim AddNewMode As Boolean = False
    ''' <summary>
    ''' Set only after Nacist finishes, so filling the combo lists during load does not trigger the
    ''' cascade handlers and reset the selections.
    ''' </summary>
    Dim Loaded As Boolean = False
    ''' <summary>
    ''' Set when ValidateForm has repointed products and deleted this row, after which there is
    ''' nothing left for Ulozit to update.
    ''' </summary>
    Dim Merged As Boolean = False
    ''' <summary>
    ''' Reset at the start of every Ulozit and set by its catch; Me_Closing reads it to cancel the
    ''' close.
    ''' </summary>
    Dim SaveFailed As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        Me.InitializeComponent()

        Me.AddNewMode = AddNewMode
        iID = ID
        Nacist()
        Me.Loaded = True

    End Sub

    Private Sub Nacist()
        Try
            ' If no row matches, the controls keep their designer defaults and no error is raised.
            Dim cmd As New SqlClient.SqlCommand("SELECT * from SKLAD_CIS_Nazvy where ID=" & iID, NETCore.Database.Connection)
            Dim tmp As SqlClient.SqlDataReader = cmd.ExecuteReader

            If tmp.Read Then
                Me.TxtNazev.Text = Trim(tmp("Nazev") & "")
                ' Val(x & "") turns a DBNull into 0. The stored ID_Sortiment selects the sortiment
                ' entry, and IDPodskupina and IDSkupina walk up from it to select the parent
                ' lists.
                Struktura.GetList_Sortimenty(Me.CboSortiment, (Val(tmp("ID_Sortiment") & "")))
                Struktura.GetList_Podskupiny(Me.cboProduktovaPodskupina, Struktura.IDPodskupina((Val(tmp("ID_Sortiment") & ""))))
                Struktura.GetList_Skupiny(Me.cboProduktovaSkupina, Struktura.IDSkupina(Struktura.IDPodskupina((Val(tmp("ID_Sortiment") & "")))))

                ' Only the value 1 checks the box; null or any other value leaves it unchecked.
                If Val(tmp("Je_Spravny") & "") = 1 Then
                    Me.ChkSchvaleny.Checked = True
                Else
                    Me.ChkSchvaleny.Checked = False
                End If

            End If

            NETCore.Database.Close(tmp, cmd)
            If Me.AddNewMode = True Then
                Me.cboProduktovaSkupina.Focus()
            Else
                Me.TxtNazev.Focus()
            End If

            ' Only add-new mode lets the user change the three lists; in edit mode they stay as
            ' loaded.
            If AddNewMode = False Then
                Me.cboProduktovaPodskupina.Enabled = False
                Me.cboProduktovaSkupina.Enabled = False
                Me.CboSortiment.Enabled = False
            Else
                Me.cboProduktovaPodskupina.Enabled = True
                Me.cboProduktovaSkupina.Enabled = True
                Me.CboSortiment.Enabled = True
            End If
        Catch ex As Exception
            ' The exception is reported and swallowed, so the dialog still opens with whatever was
            ' filled.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    Private Sub Ulozit()
        SaveFailed = False
        Try


            Dim cmd As SqlClient.SqlCommand

            If AddNewMode = True Then

                ' In add-new mode the row passed in is deleted and a fresh one is built from the
                ' three list texts and the text box.
                Core.Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Nazvy", iID, False, "Opravdu odstranit vybraný záznam?")
                iID = Struktura.Add(Me.cboProduktovaSkupina.Text, Me.cboProduktovaPodskupina.Text, CboSortiment.Text, TxtNazev.Text, -1)

            Else
                ' AddStruktura resolves the three list texts to the ID_Sortiment value that is
                ' written back.
                cmd = New SqlClient.SqlCommand("UPDATE SKLAD_CIS_Nazvy SET " & _
                    "   Nazev='" & NETCore.Database.CorrectSQLString(TxtNazev.Text, 100) & "', " & _
                    "       ID_Sortiment=" & Struktura.AddStruktura(Me.cboProduktovaSkupina.Text, Me.cboProduktovaPodskupina.Text, CboSortiment.Text) & _
                    " WHERE " & _
                    " ID=" & iID, NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)
            End If

            ' Runs after either branch, so the approval flag always goes to the current iID,
            ' including a newly added one.
            Nazev.JeSpravny(iID) = Me.ChkSchvaleny.Checked

        Catch ex As Exception
            SaveFailed = True
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub


    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Saving is done in Me_Closing, not here, so validation or a failed save can still cancel
        ' the close.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Refills CboSortiment through ADO with a leading entry of value -1, then every sortiment
    ''' ordered by Nazev. It selects the entry whose DataValue equals SelectedItem, or index 0 (the
    ''' -1 entry) when none matches; for example, 7 with no such ID selects index 0.
    ''' </summary>
    Private Sub NacistProdSkupiny(ByVal SelectedItem As Integer)

        Me.CboSortiment.Items.Clear()
        Me.CboSortiment.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2620#>"))

        Dim rs As ADODB.Recordset
        Dim i As Integer

        rs = New ADODB.Recordset
        rs.Open("SELECT * from SKLAD_CIS_Sortimenty order by Nazev", Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        While Not rs.EOF
            Me.CboSortiment.Items.Add(rs.Fields("ID").Value, Trim(rs.Fields("Nazev").Value & ""))
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing

        For i = 0 To CboSortiment.Items.Count - 1
            If CboSortiment.Items(i).DataValue = SelectedItem Then
                CboSortiment.SelectedIndex = i
                Exit Sub
            End If
        Next i
        CboSortiment.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' The permission check runs on mouse down and when the box gets focus, before a click or a key
    ''' can toggle the box. Without the
    ''' permission the box is disabled.
    ''' </summary>
    Private Sub ChkSchvaleny_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkSchvaleny.MouseDown
        ' Disabling is one-way; nothing in the form re-enables the box.
        If Not Uzivatele.Opravneni.OveritOpravneni(210) Then Me.ChkSchvaleny.Enabled = False
    End Sub

    Private Sub ChkSchvaleny_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSchvaleny.Enter
        If Not Uzivatele.Opravneni.OveritOpravneni(210) Then Me.ChkSchvaleny.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns True when no other row matches. When one does and the user answers Yes, the merge is
    ''' written directly, so edits to the text and the approval box are not saved; No returns False
    ''' and Me_Closing cancels the close.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim iExist As Integer
        iExist = TestExist_Nazev(Trim(Me.TxtNazev.Text))
        If iExist < 1 Then Return True

        If MsgBox(Translator.LocalizedStringByKey("<LS:2621#>"), MsgBoxStyle.YesNo) = vbYes Then
            Dim cmd As SqlClient.SqlCommand
            ' Products are repointed before the row is deleted, so none of them refers to the
            ' deleted ID.
            cmd = New SqlClient.SqlCommand("UPDATE SKLAD_Produkty SET ID_Nazev=" & iExist & " WHERE ID_Nazev=" & iID, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)

            cmd = New SqlClient.SqlCommand("DELETE SKLAD_CIS_Nazvy WHERE ID=" & iID, NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)

            Merged = True
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Uses the sortiment that the current list texts resolve to and excludes this row by ID.
    ''' Because the match uses LIKE, % or _ in the text act as wildcards. No match gives a null
    ''' scalar, which Val turns into 0, so the function returns -1.
    ''' </summary>
    Private Function TestExist_Nazev(ByVal Nazev As String) As Integer
        Dim cmd As SqlClient.SqlCommand

        Dim IDSortiment As Integer = Struktura.AddStruktura(Me.cboProduktovaSkupina.Text, Me.cboProduktovaPodskupina.Text, CboSortiment.Text)

        cmd = New SqlClient.SqlCommand("SELECT TOP 1 ID from SKLAD_CIS_Nazvy where nazev Like @Nazev AND ID_Sortiment=" & IDSortiment & " AND ID <> " & iID, NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@Nazev", Nazev)
        Dim IDExist As Integer = Val(cmd.ExecuteScalar & "")
        NETCore.Database.Close(cmd)

        If IDExist > 0 Then
            Return IDExist
        Else
            Return -1
        End If

    End Function
    Private Sub Me_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = True Then
                If Merged = False Then Ulozit()
                ' After a merge there is no save; a failed save cancels the close so the user can
                ' retry.
                If Merged = False AndAlso SaveFailed Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        Else
            ' Any result other than OK counts as cancel, so in add-new mode the row is removed.
            If AddNewMode = True Then
                Core.Database.RecordControl.DefaultInstance.DeleteRecord("SKLAD_CIS_Nazvy", iID, False, "Opravdu odstranit vybraný záznam?")
            End If
        End If

    End Sub

    Private Sub cboProduktovaSkupina_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduktovaSkupina.ValueChanged
        ' Guard against firing during load.
        If Not Loaded Then Exit Sub

        If Not Me.cboProduktovaSkupina.SelectedItem Is Nothing Then
            ' Refills the podskupina list filtered by the chosen skupina with -1 selected, and
            ' that change then cascades to the sortiment list below.
            Struktura.GetList_Podskupiny(Me.cboProduktovaPodskupina, -1, Me.cboProduktovaSkupina.SelectedItem.DataValue)
        End If

    End Sub

    Private Sub cboProduktovaPodskupina_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduktovaPodskupina.ValueChanged
        ' Guard against firing during load.
        If Not Loaded Then Exit Sub

        If Not Me.cboProduktovaPodskupina.SelectedItem Is Nothing Then
            ' Refills the sortiment list for the chosen podskupina with -1 selected.
            Struktura.GetList_Sortimenty(Me.CboSortiment, -1, Me.cboProduktovaPodskupina.SelectedItem.DataValue)
        End If
    End Sub
End Class
