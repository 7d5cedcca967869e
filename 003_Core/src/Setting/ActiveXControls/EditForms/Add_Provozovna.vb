' An edit dialog for one PROVOZOVNY row, chosen by ID. The constructor loads the row into the text
' boxes and the state combo. Pressing OK validates the form and writes the values back while the
' form closes; a cancel in add-new mode deletes the row instead. Each address control's Tag keeps
' its loaded value, so the same-address checkbox can overwrite the fields with the head-office
' address and later restore them.
Imports Core.Alerts
Imports Core.UITools
Namespace Setting.ActiveXControls.EditForms
Public Class Add_Provozovna
    ''' <summary>
    ''' Stays -1 only until the constructor stores the caller's ID; every query below uses it.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' When True, a close without OK deletes the row, so an unsaved new record is not left behind.
    ''' </summary>
    Private AddNewMode As Boolean = False
    Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.iID = ID
        Me.AddNewMode = AddNewMode
        ' Runs after iID is set because the SELECT depends on it.
        Nacist()
    End Sub
    Public Sub Nacist()
        Dim rst As New ADODB.Recordset
        ' Fetches at most the row with this ID; if none exists, every control keeps its designer
        ' default.
        rst.Open("SELECT * from PROVOZOVNY WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            ' Appending "" turns a DBNull field into an empty string before CStr and Trim, so null
            ' columns load as blank text.
            txtCislo.Text = Trim(CStr(rst.Fields("Cislo").Value & ""))
            txtNazev.Text = Trim(CStr(rst.Fields("Nazev").Value & ""))
            TxtUlice.Text = Trim(CStr(rst.Fields("ADR_Ulice").Value & ""))
            ' The Tag holds the loaded value so unchecking ChkStejnaAdresa can put it back after
            ' the head-office address replaced it.
            TxtUlice.Tag = TxtUlice.Text
            TxtMesto.Text = Trim(CStr(rst.Fields("ADR_Mesto").Value & ""))
            TxtMesto.Tag = TxtMesto.Text
            TxtPsc.Text = Trim(CStr(rst.Fields("ADR_PSC").Value & ""))
            TxtPsc.Tag = TxtPsc.Text
            TxtOkres.Text = Trim(CStr(rst.Fields("ADR_Okres").Value & ""))
            TxtOkres.Tag = TxtOkres.Text
            TxtKraj.Text = Trim(CStr(rst.Fields("ADR_Kraj").Value & ""))
            TxtKraj.Tag = TxtKraj.Text
            ' Val of a null state ID gives 0, which is passed to fill CboStat and select the
            ' stored state.
            MdCore.df.CISELNIK_GetCiselnik(5, CboStat, 1, CInt(Val(rst.Fields("ADR_IDStat").Value & "")), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
            ' The selected state's data value is kept for the restore in
            ' ChkStejnaAdresa_CheckedChanged.
            CboStat.Tag = CboStat.SelectedItem.DataValue
            txtTelefon.Text = Trim(CStr(rst.Fields("ADR_Telefon").Value & ""))
            txtTelefon.Tag = txtTelefon.Text
            txtFax.Text = Trim(CStr(rst.Fields("ADR_Fax").Value & ""))
            txtFax.Tag = txtFax.Text
            txtMobil.Text = Trim(CStr(rst.Fields("ADR_Mobil").Value & ""))
            txtMobil.Tag = txtMobil.Text
            txtEmail.Text = Trim(CStr(rst.Fields("ADR_Email").Value & ""))
            txtEmail.Tag = txtEmail.Text
            txtWww.Text = Trim(CStr(rst.Fields("ADR_Www").Value & ""))
            txtWww.Tag = txtWww.Text
            ' A null flag counts as checked, the same as 1. All Tags are already set at this
            ' point, so a CheckedChanged fired by this assignment can overwrite the texts and
            ' unchecking still restores the loaded values.
            If IsDBNull(rst.Fields("ADR_JakoSidlo").Value) OrElse Val((rst.Fields("ADR_JakoSidlo").Value & "")) = 1 Then
                Me.ChkStejnaAdresa.Checked = True
            Else
                Me.ChkStejnaAdresa.Checked = False
            End If
        End If
        rst.Close()
        rst = Nothing

        SetTlacitka()
    End Sub
    Private Sub Ulozit()
        Dim rst As New ADODB.Recordset
        ' Reopens the row fresh; if it no longer exists, nothing is written.
        rst.Open("SELECT * from PROVOZOVNY WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            rst.Fields("Cislo").Value = txtCislo.Text
            rst.Fields("Nazev").Value = txtNazev.Text
            rst.Fields("ADR_Ulice").Value = TxtUlice.Text
            rst.Fields("ADR_Mesto").Value = TxtMesto.Text
            rst.Fields("ADR_PSC").Value = TxtPsc.Text
            rst.Fields("ADR_Okres").Value = TxtOkres.Text
            rst.Fields("ADR_Kraj").Value = TxtKraj.Text
            ' Both the state's display text and its ID are stored, so the two columns stay
            ' consistent.
            rst.Fields("ADR_Stat").Value = CboStat.SelectedItem.DisplayText
            rst.Fields("ADR_IDStat").Value = CboStat.SelectedItem.DataValue
            rst.Fields("ADR_Telefon").Value = txtTelefon.Text
            rst.Fields("ADR_Fax").Value = txtFax.Text
            rst.Fields("ADR_Mobil").Value = txtMobil.Text
            rst.Fields("ADR_Email").Value = txtEmail.Text
            rst.Fields("ADR_Www").Value = txtWww.Text
            If Me.ChkStejnaAdresa.Checked Then
                ' Stored as 1 or 0. Nacist treats 1, and a null as elsewhere, as checked.
                rst.Fields("ADR_JakoSidlo").Value = 1
            Else
                rst.Fields("ADR_JakoSidlo").Value = 0
            End If
            rst.Update()
        End If
        rst.Close()
        rst = Nothing
    End Sub

    ''' <summary>
    ''' Requires a non-blank Cislo and Nazev after trimming. The first empty one shows its localized
    ''' message, takes focus and fails the check.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Len(Trim(txtCislo.Text)) = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1642#>"))
            txtCislo.Focus()
            Return False
        End If
        If Len(Trim(txtNazev.Text)) = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:1643#>"))
            txtNazev.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Only sets the result; validation and saving happen in the Closing handler.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' All saving is done here. If OK was pressed and validation fails, DialogResult is reset and
    ''' the close is cancelled, so the dialog stays open with focus on the bad field. Any other
    ''' close result in add-new mode removes the row.
    ''' </summary>
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

    Private Sub DeleteOnCancelNew()
        Dim rst As New ADODB.Recordset
        ' The DELETE runs through Recordset.Open; it returns no rows, so the recordset is not
        ' closed.
        rst.Open("DELETE FROM PROVOZOVNY WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rst = Nothing
    End Sub

    Private Sub ChkVraceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()

    End Sub

    ''' <summary>
    ''' Checked copies the head-office address and contacts from
    ''' SettingForProvozovnyStrediskaSklady.AdresaSidla and disables the fields. Unchecked enables
    ''' them again and restores the values from the Tags. Ulozit saves whatever the controls show,
    ''' so a checked record stores its own copy of the head-office address.
    ''' </summary>
    Private Sub ChkStejnaAdresa_CheckedChanged(sender As Object, e As EventArgs) Handles ChkStejnaAdresa.CheckedChanged
        If Me.ChkStejnaAdresa.Checked Then
            'zamknout ulice, mesto atd..
            Dim adresaSidla As Setting.Structures.Adresa = SettingForProvozovnyStrediskaSklady.AdresaSidla
            Me.TxtUlice.Enabled = False
            Me.TxtMesto.Enabled = False
            Me.TxtPsc.Enabled = False
            Me.TxtOkres.Enabled = False
            Me.TxtKraj.Enabled = False
            Me.CboStat.Enabled = False
            Me.txtTelefon.Enabled = False
            Me.txtFax.Enabled = False
            Me.txtMobil.Enabled = False
            Me.txtEmail.Enabled = False
            Me.txtWww.Enabled = False
            Me.TxtUlice.Text = adresaSidla.AdrUlice
            Me.TxtMesto.Text = adresaSidla.AdrMesto
            Me.TxtPsc.Text = adresaSidla.AdrPSC
            Me.TxtOkres.Text = adresaSidla.AdrOkres
            Me.TxtKraj.Text = adresaSidla.AdrKraj
            MdCore.df.CISELNIK_GetCiselnik(5, CboStat, 1, adresaSidla.AdrIDStat, False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
            Me.txtTelefon.Text = adresaSidla.AdrTelefon
            Me.txtFax.Text = adresaSidla.AdrFax
            Me.txtMobil.Text = adresaSidla.AdrMobil
            Me.txtEmail.Text = adresaSidla.AdrEmail
            Me.txtWww.Text = adresaSidla.AdrWww
        Else
            'odemknout
            Me.TxtUlice.Enabled = True
            Me.TxtMesto.Enabled = True
            Me.TxtPsc.Enabled = True
            Me.TxtOkres.Enabled = True
            Me.TxtKraj.Enabled = True
            Me.CboStat.Enabled = True
            Me.txtTelefon.Enabled = True
            Me.txtFax.Enabled = True
            Me.txtMobil.Enabled = True
            Me.txtEmail.Enabled = True
            Me.txtWww.Enabled = True
            Me.TxtUlice.Text = CStr(Me.TxtUlice.Tag & "")
            Me.TxtMesto.Text = CStr(Me.TxtMesto.Tag & "")
            Me.TxtPsc.Text = CStr(Me.TxtPsc.Tag & "")
            Me.TxtOkres.Text = CStr(Me.TxtOkres.Tag & "")
            Me.TxtKraj.Text = CStr(Me.TxtKraj.Tag & "")
            ' If Nacist found no row, the Tag is Nothing and CInt yields 0.
            MdCore.df.CISELNIK_GetCiselnik(5, CboStat, 1, CInt(Me.CboStat.Tag), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
            ' Appending "" keeps a Nothing Tag from failing CStr and gives an empty box.
            Me.txtTelefon.Text = CStr(Me.txtTelefon.Tag & "")
            Me.txtFax.Text = CStr(Me.txtFax.Tag & "")
            Me.txtMobil.Text = CStr(Me.txtMobil.Tag & "")
            Me.txtEmail.Text = CStr(Me.txtEmail.Tag & "")
            Me.txtWww.Text = CStr(Me.txtWww.Tag & "")

        End If
    End Sub

    Private Sub UltraLabel9_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub BtnCisPSC_Click(sender As Object, e As EventArgs)

    End Sub
End Class
End Namespace
