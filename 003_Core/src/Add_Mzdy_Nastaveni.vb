' A dialog that edits one row of GLOBAL_PERSONALISTIKA_MZDY_Nastaveni, chosen by ID. The
' constructor passes the same ID to Mzdy_Dan1.Nacist and then loads the row into the form's
' controls. The Closing handler saves the controls back when the dialog ends with OK and
' validation passes. It deletes the row when the dialog is cancelled in add-new mode. Editing any
' of the seven yearly allowance fields recomputes their monthly copies.
Imports Core.CurrentConnection
Imports Core.NETCore.Database

Public Class Add_Mzdy_Nastaveni
    ''' <summary>
    ''' iID stays -1 until the constructor runs. AddNewMode decides whether a non-OK close deletes
    ''' the row with that ID.
    ''' </summary>
    Private iID As Integer = -1, AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        ' Z Kodu !!! Toto je požadované vÚ volání návrháþe.
        InitializeComponent()

        ' Z Kodu !!! Přidat sem libovolný inicializační kód po volání InitializeComponent

        iID = ID
        ' Me is required here because the parameter has the same name as the field and hides it.
        Me.AddNewMode = AddNewMode

        Mzdy_Dan1.Nacist(iID)
        Nacist()
    End Sub

    Public Sub Nacist()
        Dim rs As New ADODB.Recordset
        ' Cursor type 2 and lock type 3 are ADO's dynamic cursor and optimistic locking. The same
        ' values are used for every query in this form. The ID is an Integer, so concatenating it
        ' yields only digits.
        rs.Open("SELECT * from GLOBAL_PERSONALISTIKA_MZDY_Nastaveni WHERE ID=" & iID, mdCurrent.ADO, 2, 3)

        ' When no row matches, the controls keep their designer defaults and nothing is reported.
        If Not rs.EOF Then
            DT_Od.Value = rs.Fields("DatumOd").Value
            DT_Do.Value = rs.Fields("DatumDo").Value

            ' Appending "" turns a database Null into an empty string before cSysnum converts it.
            ' Amounts are shown with two decimals, while counts such as the maximum number of
            ' children use "#0".
            nm_Poplatnik.Text = Format(cSysnum(rs.Fields("O_Poplatnik").Value & ""), "# ### ##0.00")
            nm_Deti.Text = Format(cSysnum(rs.Fields("O_Dite").Value & ""), "# ### ##0.00")
            nm_DetiMax.Text = Format(cSysnum(rs.Fields("O_Dite_Max").Value & ""), "#0")

            nm_Manzelka.Text = Format(cSysnum(rs.Fields("O_Manzelka").Value & ""), "# ### ##0.00")
            nm_Student.Text = Format(cSysnum(rs.Fields("O_Student").Value & ""), "# ### ##0.00")
            nm_Invalida_Castecny.Text = Format(cSysnum(rs.Fields("O_Invalida_Castecny").Value & ""), "# ### ##0.00")
            nm_Invalida_Uplny.Text = Format(cSysnum(rs.Fields("O_Invalida_Uplny").Value & ""), "# ### ##0.00")
            nm_DrzitelPZTP.Text = Format(cSysnum(rs.Fields("O_ZTP").Value & ""), "# ### ##0.00")

            MZDA_SocPoj_Procenta.Text = Format(cSysnum(rs.Fields("Socialni_Procenta").Value & ""), "#0.00")
            MZDA_SocPoj_Procenta_Zam.Text = Format(cSysnum(rs.Fields("Socialni_Procenta_Zam").Value & ""), "#0.00")
            MZDA_ZdravPoj_Procenta.Text = Format(cSysnum(rs.Fields("Zdravotni_Procenta").Value & ""), "#0.00")
            MZDA_ZdravPoj_Procenta_Zam.Text = Format(cSysnum(rs.Fields("Zdravotni_Procenta_Zam").Value & ""), "#0.00")

            nm_MinimalniMzda.Text = Format(cSysnum(rs.Fields("OST_MinMzda").Value & ""), "# ### ##0.00")
            nm_NezdanitelnyZaklad.Text = Format(cSysnum(rs.Fields("OST_NezdanitelnyZaklad").Value & ""), "# ### ##0.00")
            nm_Dovolena.Text = Format(cSysnum(rs.Fields("OST_DovolenaDny").Value & ""), "#0")
        End If

        ' SetTlacitka is called after every load so that button state follows the loaded data.
        rs.Close()
        rs = Nothing
        SetTlacitka()
    End Sub

    Private Sub Ulozit()
        Dim rs As New ADODB.Recordset
        ' The row is reopened rather than reused from Nacist, so any changes made since loading
        ' are overwritten field by field.
        rs.Open("SELECT * from GLOBAL_PERSONALISTIKA_MZDY_Nastaveni WHERE ID=" & iID, mdCurrent.ADO, 2, 3)

        ' If the row has gone missing, Ulozit silently writes nothing and the dialog still closes
        ' with OK.
        If Not rs.EOF Then
            rs.Fields("DatumOd").Value = DT_Od.Value
            rs.Fields("DatumDo").Value = DT_Do.Value

            rs.Fields("O_Poplatnik").Value = cSysnum(nm_Poplatnik.Text)
            rs.Fields("O_Dite").Value = cSysnum(nm_Deti.Text)
            rs.Fields("O_Dite_Max").Value = cSysnum(nm_DetiMax.Text)

            rs.Fields("O_Manzelka").Value = cSysnum(nm_Manzelka.Text)
            rs.Fields("O_Student").Value = cSysnum(nm_Student.Text)
            rs.Fields("O_Invalida_Castecny").Value = cSysnum(nm_Invalida_Castecny.Text)
            rs.Fields("O_Invalida_Uplny").Value = cSysnum(nm_Invalida_Uplny.Text)
            rs.Fields("O_ZTP").Value = cSysnum(nm_DrzitelPZTP.Text)

            rs.Fields("Socialni_Procenta").Value = cSysnum(MZDA_SocPoj_Procenta.Text)
            rs.Fields("Socialni_Procenta_Zam").Value = cSysnum(MZDA_SocPoj_Procenta_Zam.Text)
            rs.Fields("Zdravotni_Procenta").Value = cSysnum(MZDA_ZdravPoj_Procenta.Text)
            rs.Fields("Zdravotni_Procenta_Zam").Value = cSysnum(MZDA_ZdravPoj_Procenta_Zam.Text)

            rs.Fields("OST_MinMzda").Value = cSysnum(nm_MinimalniMzda.Text)
            rs.Fields("OST_NezdanitelnyZaklad").Value = cSysnum(nm_NezdanitelnyZaklad.Text)
            rs.Fields("OST_DovolenaDny").Value = cSysnum(nm_Dovolena.Text)

            ' Nothing reaches the database until Update, so an error in any assignment above
            ' leaves the row untouched.
            rs.Update()
        End If

        rs.Close()
        rs = Nothing
    End Sub

    Private Function ValidateForm() As Boolean
        ' Or evaluates both sides. This check only rejects a date picker whose Value is Nothing.
        If DT_Do.Value Is Nothing Or DT_Od.Value Is Nothing Then
            MsgBox("Platnost nastavení je povinný údaj.", MsgBoxStyle.Information)
            Return False
        End If

        Return True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Setting DialogResult before Close lets the Closing handler tell OK from cancel. That
        ' handler may still veto the close.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Any result other than OK, including closing the window some other way, takes the cancel
        ' branch.
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    ' Resetting DialogResult to None and cancelling the event keeps the dialog
                    ' open, so the user can correct the dates.
                    DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

    Private Sub DeleteOnCancelNew()
        Dim rs As New ADODB.Recordset
        ' The DELETE is executed through Recordset.Open. It returns no rows, so the recordset is
        ' not closed, only released.
        rs.Open("DELETE FROM GLOBAL_PERSONALISTIKA_MZDY_Nastaveni WHERE ID=" & iID, mdCurrent.ADO, 2, 3)
        rs = Nothing
    End Sub

    Private Sub ChkVraceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
    End Sub

    ''' <summary>
    ''' Each yearly allowance field has its own handler, and every one of them triggers a full
    ''' recalculation.
    ''' </summary>
    Private Sub nm_Poplatnik_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_Poplatnik.ValueChanged
        Prepocet()
    End Sub

    Private Sub nm_Deti_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_Deti.ValueChanged
        Prepocet()
    End Sub

    Private Sub nm_Manzelka_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_Manzelka.ValueChanged
        Prepocet()
    End Sub

    Private Sub nm_Student_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_Student.ValueChanged
        Prepocet()
    End Sub

    Private Sub nm_Invalida_Castecny_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_Invalida_Castecny.ValueChanged
        Prepocet()
    End Sub

    Private Sub nm_Invalida_Uplny_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_Invalida_Uplny.ValueChanged
        Prepocet()
    End Sub

    Private Sub nm_DrzitelPZTP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nm_DrzitelPZTP.ValueChanged
        Prepocet()
    End Sub


    ''' <summary>
    ''' Recomputes every monthly field by dividing its yearly value by twelve. For example, 30840
    ''' gives 2570 before formatting. The maximum number of children has no monthly copy.
    ''' </summary>
    Private Sub Prepocet()
        nm_Poplatnik_m.Text = Format(cSysnum(nm_Poplatnik.Text) / 12, "# ### ##0.00")
        nm_Deti_m.Text = Format(cSysnum(nm_Deti.Text) / 12, "# ### ##0.00")

        nm_Manzelka_m.Text = Format(cSysnum(nm_Manzelka.Text) / 12, "# ### ##0.00")
        nm_Student_m.Text = Format(cSysnum(nm_Student.Text) / 12, "# ### ##0.00")

        nm_Invalida_Castecny_m.Text = Format(cSysnum(nm_Invalida_Castecny.Text) / 12, "# ### ##0.00")
        nm_Invalida_Uplny_m.Text = Format(cSysnum(nm_Invalida_Uplny.Text) / 12, "# ### ##0.00")
        nm_DrzitelPZTP_m.Text = Format(cSysnum(nm_DrzitelPZTP.Text) / 12, "# ### ##0.00")
    End Sub

End Class
