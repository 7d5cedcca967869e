Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports System.Data.SqlClient
Imports IxleZa.Project.ProjectCore
Imports Core.NETCore

Public Class frmAddPartner
    '/ ID zobrazovaného subjektu 
    Private iID As Integer = -1
    '/ Mod vytvoreni noveho subjektu? 
    Private iNewMode As Boolean = False
    '/ Doslo k plnemu nacteni formulare? 
    Private iLoaded As Boolean = False


    '// Konstruktor formulare (ID = subjekt, NewMode = novy subjekt)
    Public Sub New(ByVal ID As Integer, ByVal NewMode As Boolean)
        ' InitializeComponent has to run before Nacist, because Nacist writes into the designer
        ' controls, and iID has to be set before Nacist because the query filters on it. iLoaded
        ' is set only after loading has finished, including when loading failed.
        MyBase.New()
        InitializeComponent()
        iID = ID
        iNewMode = NewMode
        Nacist()
        iLoaded = True
    End Sub

    '/ Nacte data souboru 
    Private Sub Nacist()
        ' The wait cursor and DoEvents let the cursor repaint before the synchronous query blocks
        ' the UI thread.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Dim cmd As New SqlCommand
        Dim readerSubjekt As SqlClient.SqlDataReader
        Try
            ' Only the first matching row is read. If no row has this ID, the controls keep their
            ' designer values, but the resources control below is still loaded.
            cmd.CommandText = "SELECT * FROM PROJECT_Partners WHERE ID=" & iID
            cmd.Connection = Database.Connection
            readerSubjekt = cmd.ExecuteReader

            If readerSubjekt.Read Then
                '/ Hlavicka 
                txtNazev.Text = readerSubjekt("PartnerName") & ""

                '/ Obecne 
                txtAdress1.Text = readerSubjekt("PartnerAddress1") & ""
                ' As in the lines above, appending "" turns a DBNull column into an empty string,
                ' so the assignment does not throw on a null column. The address fields are not
                ' trimmed, unlike the contact fields below.
                txtAdress2.Text = readerSubjekt("PartnerAddress2") & ""
                txtAdress3.Text = readerSubjekt("PartnerAddress3") & ""
                txtAdress4.Text = readerSubjekt("PartnerAddress4") & ""
                ' The combo and the trimmed stored country are handed to ProjectPartners, which
                ' sets up the country list for this form.
                ProjectCore.ProjectPartners.GetListCountries(cboCountry, Trim(readerSubjekt("PartnerCountry") & ""))

                ' The contact, phone and e-mail values are trimmed, so padding stored in the
                ' database never reaches the text boxes.
                txtBussinesContact.Text = Trim(readerSubjekt("PartnerBussinesContact") & "")
                txtBussinesContactPhone.Text = Trim(readerSubjekt("PartnerBussinesContactTel") & "")
                txtBussinesContactEmail.Text = Trim(readerSubjekt("PartnerBussinesContactEmail") & "")

                txtTechnicalContact.Text = Trim(readerSubjekt("PartnerTechnicalContact") & "")
                txtTechnicalContactPhone.Text = Trim(readerSubjekt("PartnerTechnicalContactTel") & "")
                txtTechnicalContactEmail.Text = Trim(readerSubjekt("PartnerTechnicalContactEmail") & "")

                txtAdministrativeContact.Text = Trim(readerSubjekt("PartnerAdministrativeContact") & "")
                txtAdministrativeContactPhone.Text = Trim(readerSubjekt("PartnerAdministrativeContactTel") & "")
                txtAdministrativeContactEmail.Text = Trim(readerSubjekt("PartnerAdministrativeContactEmail") & "")

                txtLogin.Text = Trim(readerSubjekt("PortalLogin") & "")
                txtPassword.Text = Trim(readerSubjekt("PortalPassword") & "")


                ' A null creator ID becomes "" and then Val("") = 0, so UserName is called with 0
                ' rather than failing on the conversion.
                lblCreatedDate.Text = "Vytvořeno: " & readerSubjekt("DateCreated") & " (" & ProjectUsers.UserName(CInt(Val(readerSubjekt("IDUserCreated") & ""))) & ")"
            End If
            ' The reader is closed before the resources control loads. A SqlConnection allows only
            ' one open reader at a time unless MARS is enabled.
            readerSubjekt.Close()

            CtlProjectResources1.LoadForm(iID)

        Catch ex As Exception
            ' On error the message is shown and construction continues, so the form can open
            ' partly filled.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            '/ Uvolneni zdroju 
            Database.Close(readerSubjekt, cmd)
            ' The finally block restores the cursor on both the success and the error path.
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub

    '/ Ulozi data souboru 
    Private Sub Ulozit()
        Dim cmd As New SqlCommand
        Try
            ' The statement only updates the existing row with this ID and never inserts one, so
            ' the partner row must already exist. The text values are spliced into the SQL after
            ' Database.CorrectSQLString, while the country alone is passed as a parameter.
            cmd.CommandText = "UPDATE      PROJECT_Partners " & _
                              "SET             PartnerName= '" & Database.CorrectSQLString(txtNazev.Text, 50) & "', " & _
                              "                   PartnerAddress1='" & Database.CorrectSQLString(txtAdress1.Text, 50) & "', " & _
                              "                   PartnerAddress2='" & Database.CorrectSQLString(txtAdress2.Text, 50) & "', " & _
                              "                   PartnerAddress3='" & Database.CorrectSQLString(txtAdress3.Text, 50) & "', " & _
                              "                   PartnerAddress4='" & Database.CorrectSQLString(txtAdress4.Text, 50) & "', " & _
                              "                   PartnerCountry=@PartnerCountry , " & _
                              "                   PartnerBussinesContact='" & Database.CorrectSQLString(txtBussinesContact.Text, 50) & "', " & _
                              "                   PartnerBussinesContactTel='" & Database.CorrectSQLString(txtBussinesContactPhone.Text, 50) & "', " & _
                              "                   PartnerBussinesContactEmail='" & Database.CorrectSQLString(txtBussinesContactEmail.Text, 50) & "', " & _
                              "                   PartnerTechnicalContact='" & Database.CorrectSQLString(txtTechnicalContact.Text, 50) & "', " & _
                              "                   PartnerTechnicalContactTel='" & Database.CorrectSQLString(txtTechnicalContactPhone.Text, 50) & "', " & _
                              "                   PartnerTechnicalContactEmail='" & Database.CorrectSQLString(txtTechnicalContactEmail.Text, 50) & "', " & _
                              "                   PartnerAdministrativeContact='" & Database.CorrectSQLString(txtAdministrativeContact.Text, 50) & "', " & _
                              "                   PartnerAdministrativeContactTel='" & Database.CorrectSQLString(txtAdministrativeContactPhone.Text, 50) & "', " & _
                              "                   PartnerAdministrativeContactEmail='" & Database.CorrectSQLString(txtAdministrativeContactEmail.Text, 50) & "', " & _
                              "                   PortalLogin='" & Database.CorrectSQLString(txtLogin.Text, 50) & "', " & _
                              "                   PortalPassword='" & Database.CorrectSQLString(txtPassword.Text, 50) & "' " & _
                              "WHERE       ID=" & iID
            ' If no country is selected, SelectedItem is Nothing and this line throws. The Catch
            ' block then resets DialogResult, so the form stays open.
            cmd.Parameters.AddWithValue("@PartnerCountry", CStr(cboCountry.SelectedItem.DataValue & ""))
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            ' Setting DialogResult to None is how a failed save tells the FormClosing handler to
            ' cancel the close, which keeps the user's edits on screen.
            DialogResult = Windows.Forms.DialogResult.None
        Finally
            '/ Uvolneni zdroju 
            Database.Close(cmd)
        End Try
    End Sub

    '// Potvrzeni uzivatelem 
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '/ Zavri formular s navratouvou hodnotou OK 
        DialogResult = Windows.Forms.DialogResult.OK
        ' For a modal dialog, assigning DialogResult already closes the form. A modeless form
        ' needs an explicit Close, which raises FormClosing where the save happens.
        If Not Me.Modal Then Close()
    End Sub

    '// Zruseni akce (Cancel button)
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '/ Zavri formular s navratouvou hodnotou CANCEL
        DialogResult = Windows.Forms.DialogResult.Cancel
        ' Close leads to FormClosing with Cancel, which skips saving.
        Close()
    End Sub

    '/ Overi zda uzivatelem zadana data jsou validni 
    Private Function ValidateForm() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Saving happens only here, on close. Any result other than OK, including a modal form closed
    ''' from its title bar, takes the discard branch.
    ''' </summary>
    Private Sub frmAddPartner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
                ' Ulozit leaves DialogResult as OK only when the update succeeded. Otherwise the
                ' close is cancelled.
                If DialogResult <> Windows.Forms.DialogResult.OK Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        Else
            '/ Je to novy subjekt a je zadano storno - vymaz vytvorenou polozku
            If iNewMode Then
                ' In new mode the partner row exists before the form opens, so discarding the form
                ' has to delete it.
                ProjectPartners.Delete(iID)
            End If
        End If

        ' DialogResult is checked again after the save, so the change event fires only for a
        ' successful save. For example, a failed update leaves the result at None, and nothing is
        ' raised.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ProjectEventsHandler.Raise_OnPartnerChange(iID)
        End If
    End Sub

End Class
