' Merges every name listed in Grd into the single name whose ID is passed to the constructor. Each
' grid row shows the old name, a part taken from it and a preview of the target name followed by
' that part. The part can be set by splitting at TxtRozdelit, by find and replace, or by editing
' it in TxtNazev2 and writing it back. BtnOK_Click then runs four database steps in a fixed order:
' record each name pair, write the part into Nazev_2, repoint products to the target ID, and
' delete the old name records. Nazev_2 must be written while products still carry their old
' ID_Nazev, and deletion comes last.
Imports System.Data.SqlClient
Imports Core.NETCore

Public Class Editor_Nahrazení
    ''' <summary>
    ''' ID of the target name. The constructor replaces the -1 default, and every database step
    ''' compares against or writes this value.
    ''' </summary>
    Private iIDSpravnyNazev As Integer = -1

    Public Sub New(ByVal IDSpravnyNazev As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iIDSpravnyNazev = IDSpravnyNazev

        ' The label holds the target name text, which the preview column and WriteReplacmentName
        ' read back.
        lblSpravnyNazev.Text = Produkty.Nazev.Nazev(iIDSpravnyNazev, False)
        ' Passes "\" as the second argument to Struktura.
        lblZarazaniNazvu.Text = Produkty.Nazev.Struktura(iIDSpravnyNazev, "\")

    End Sub
    Private Sub Editor_Nahrazení_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Focus goes back to the grid on every activation, so the keys handled in Grd_KeyDown work
        ' without clicking first.
        Grd.Focus()
    End Sub

    Private Sub Editor_Nahrazení_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Integer division splits the grid width into three equal columns. With a width of 600,
        ' each column is 200 wide.
        Grd.Columns.Add(Translator.LocalizedStringByKey("<LS:2658#>"), Grd.Width \ 3, HorizontalAlignment.Left)
        Grd.Columns.Add(Translator.LocalizedStringByKey("<LS:2659#>"), Grd.Width \ 3, HorizontalAlignment.Left)
        Grd.Columns.Add(Translator.LocalizedStringByKey("<LS:2660#>"), Grd.Width \ 3, HorizontalAlignment.Left)
    End Sub


    Private Sub TxtRozdelit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRozdelit.TextChanged
        Dim i As Integer
        Dim asNazvy As Array
        For i = 0 To Grd.Items.Count - 1
            ' Takes the part after the first separator and before the second. For "Bolt M8 long"
            ' with separator "M8", Split gives {"Bolt ", " long"}, so column 2 becomes " long".
            asNazvy = Split(Grd.Items.Item(i).Text, TxtRozdelit.Text)
            Try
                Grd.Items.Item(i).SubItems(1).Text = asNazvy(1)
            Catch
                ' When the separator is absent or empty, Split returns a single element and index
                ' 1 throws, so the part is blanked instead.
                Grd.Items.Item(i).SubItems(1).Text = ""
            End Try
            ' Rebuilds the preview on every keystroke, so it always matches column 2.
            Grd.Items.Item(i).SubItems(2).Text = lblSpravnyNazev.Text & " " & Grd.Items.Item(i).SubItems(1).Text
        Next i
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Errors are reported here and rethrown, so BtnOK_Click stops before the later steps if this
    ''' one fails.
    ''' </summary>
    Private Sub SetNazev2()
        Dim i As Integer
        Dim cmd As SqlClient.SqlCommand

        Try
            For i = 0 To Grd.Items.Count - 1
                If chkSloucitDruhyNazev.Checked Then
                    ' When the option is checked, the new part and a comma go in front of the
                    ' existing value, and isnull turns a NULL into ''. For a part "long" and an
                    ' existing value "x,", the result is "long,x,".
                    cmd = New SqlCommand("UPDATE SKLAD_Produkty SET Nazev_2=@Nazev2 + isnull(Nazev_2,'') WHERE ID_Nazev=" & Val(Grd.Items.Item(i).Tag), Database.Connection)
                    cmd.Parameters.AddWithValue("@Nazev2", Grd.Items.Item(i).SubItems(1).Text & ",")
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                Else
                    ' When the option is unchecked, Nazev_2 is overwritten. A comma is still
                    ' appended, so "long" is stored as "long,".
                    cmd = New SqlCommand("UPDATE SKLAD_Produkty SET Nazev_2=@Nazev2  WHERE ID_Nazev=" & Val(Grd.Items.Item(i).Tag), Database.Connection)
                    cmd.Parameters.AddWithValue("@Nazev2", Grd.Items.Item(i).SubItems(1).Text & ",")
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                End If

            Next i
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Throw
        End Try
    End Sub
    Private Function SetNazevSpravny() As Boolean
        Dim i As Integer
        Dim cmd As SqlClient.SqlCommand

        Try
            For i = 0 To Grd.Items.Count - 1
                ' Moves every product from the row's name ID to the target ID. The row whose Tag
                ' equals the target ID updates to itself.
                cmd = New SqlCommand("UPDATE SKLAD_Produkty SET ID_Nazev=" & iIDSpravnyNazev & " WHERE ID_Nazev=" & Val(Grd.Items.Item(i).Tag), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            Next i

            Return True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Returning False instead of rethrowing makes BtnOK_Click skip deletion and the
            ' success message and keep the form open. Rows updated before the failure stay
            ' updated, because each command runs on its own.
            Return False
        End Try
    End Function
    Private Sub DeleteOldNazev()
        Dim i As Integer
        Dim cmd As SqlClient.SqlCommand

        Try
            For i = 0 To Grd.Items.Count - 1
                ' Skips the target name itself, so only the merged-away records are deleted.
                If Not iIDSpravnyNazev = Val(Grd.Items.Item(i).Tag) Then
                    cmd = New SqlCommand("DELETE SKLAD_CIS_Nazvy WHERE ID=" & Val(Grd.Items.Item(i).Tag), Database.Connection)
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                End If
            Next i

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    Private Sub WriteReplacmentName()
        Dim i As Integer
        Dim cmd As SqlClient.SqlCommand
        Try
            For i = 0 To Grd.Items.Count - 1
                ' Runs one UPDATE per row, targeting whatever ID Database.NewID returns for
                ' CROSS_PD_Nazvy. Both text values pass through CorrectSQLString first.
                cmd = New SqlCommand("UPDATE     CROSS_PD_Nazvy" & _
                                    " SET        Nazev_Original='" & Database.CorrectSQLString(Grd.Items(i).Text) & "'," & _
                                    "            Nazev_Spravny='" & Database.CorrectSQLString(lblSpravnyNazev.Text) & "' where      ID=" & Database.NewID("CROSS_PD_Nazvy"), Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            Next i
        Catch ex As Exception
            ' The error is reported but not rethrown, so BtnOK_Click still goes on to SetNazev2.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' DoEvents lets the wait cursor paint before the long database work blocks the UI thread.
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        Application.DoEvents()


        Try
            ' Progress is reported as step n of 4, one step per database method below.
            UserInterface.MainForm.GetNew.RaiseProgress(4, 1, Translator.LocalizedStringByKey("<LS:2661#>"))
            WriteReplacmentName()
            UserInterface.MainForm.GetNew.RaiseProgress(4, 2, Translator.LocalizedStringByKey("<LS:2662#>"))
            SetNazev2()
            UserInterface.MainForm.GetNew.RaiseProgress(4, 3, Translator.LocalizedStringByKey("<LS:2663#>"))
            ' DeleteOldNazev runs only after products have been repointed, so no product is left
            ' referring to a deleted name.
            If SetNazevSpravny() Then

                UserInterface.MainForm.GetNew.RaiseProgress(4, 4, Translator.LocalizedStringByKey("<LS:2664#>"))
                Call DeleteOldNazev()

                MsgBox(Translator.LocalizedStringByKey("<LS:2677#>"), MsgBoxStyle.Information)
                Me.Close()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

        ' Because the Catch does not exit, the progress and cursor reset run whether or not a step
        ' failed.
        UserInterface.MainForm.GetNew.RaiseProgress()
        Application.DoEvents()
        Cursor = Cursors.Default
        UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            ' With no row selected, SelectedItems(0) throws. The Catch reports the error and
            ' clears the box.
            TxtNazev2.Text = Grd.SelectedItems(0).SubItems(1).Text
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            TxtNazev2.Text = ""
        End Try
    End Sub

    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click
        Try
            ' Writes the edited part back to the first selected row and rebuilds its preview the
            ' same way the other handlers do.
            Grd.SelectedItems(0).SubItems(1).Text = TxtNazev2.Text
            Grd.SelectedItems(0).SubItems(2).Text = lblSpravnyNazev.Text & " " & TxtNazev2.Text
        Catch
            ' Reports a missing selection through RaiseErr with False as its last argument.
            UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub TxtSpranyNazev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        For i = 0 To Grd.Items.Count - 1
            ' Recomputes the preview column for all rows from the current label text and each
            ' row's part.
            Grd.Items.Item(i).SubItems(2).Text = lblSpravnyNazev.Text & " " & Grd.Items.Item(i).SubItems(1).Text
        Next i
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Try
            ' Removes only the first selected row, so that name takes no part in the merge.
            Grd.SelectedItems(0).Remove()
        Catch
            UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNahradit.Click
        Dim i As Integer
        ' The find and replace boxes are emptied before the dialog is shown, so each search starts
        ' fresh.
        Dim x As New NajitNahradit

        x.TxtNajit.Text = ""
        x.TxtNahradit.Text = ""

        If x.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only selected rows are changed. Replace substitutes every occurrence in column 2,
            ' and the preview is then rebuilt.
            For i = 0 To Grd.SelectedItems.Count - 1
                Grd.SelectedItems(i).SubItems(1).Text = Replace(Grd.SelectedItems(i).SubItems(1).Text, x.TxtNajit.Text, x.TxtNahradit.Text)
                Grd.SelectedItems(i).SubItems(2).Text = lblSpravnyNazev.Text & " " & Grd.SelectedItems(i).SubItems(1).Text
            Next i
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so this handler sees keys before Grd_KeyDown. Only Ctrl+F is marked
    ''' Handled here, so other keys pressed in the grid reach both handlers.
    ''' </summary>
    Private Sub Editor_Nahrazení_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyData
                Case Keys.F5
                    ' F5 copies the selected part into TxtNazev2 and focuses it for editing.
                    BtnAdd_Click(sender, New System.EventArgs)
                    TxtNazev2.Focus()
                Case Keys.F6
                    ' F6 writes TxtNazev2 back to the selected row and returns focus to the grid
                    ' for the next row.
                    BtnReturn_Click(sender, New System.EventArgs)
                    Grd.Focus()
                Case Keys.Control Or Keys.F
                    ' Marking Ctrl+F handled keeps the find and replace dialog from also being
                    ' opened by Grd_KeyDown.
                    e.Handled = True
                    Button1_Click(sender, New System.EventArgs)
            End Select

        Catch
            UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub Grd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Try
            Select Case e.KeyData
                Case Keys.Delete
                    ' Delete removes the selected row from the merge set, the same as BtnClear.
                    BtnClear_Click(sender, New System.EventArgs)
                Case Keys.F5
                    BtnAdd_Click(sender, New System.EventArgs)
                Case Keys.F6
                    BtnReturn_Click(sender, New System.EventArgs)
                Case Keys.Control Or Keys.F
                    Button1_Click(sender, New System.EventArgs)
            End Select

        Catch
            UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub
End Class
