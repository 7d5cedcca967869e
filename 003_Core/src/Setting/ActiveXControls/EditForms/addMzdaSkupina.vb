' Edit dialog for one row of MZDY_CIS_Skupiny, chosen by the ID given to the constructor. The
' constructor fills the name, description and amount fields from that row, then has both child
' controls load their data for the same ID. Closing with an OK result writes the three fields back
' to that row. A copy button opens copyMzdaSkupina and reloads both child controls when it returns
' OK.
Namespace Setting.ActiveXControls.EditForms
Public Class addMzdaSkupina

#Region "Deklarace"
    Private iID As Integer = -1
    Private AddNewMode As Boolean = False
    Private Loaded As Boolean = False
#End Region

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()

        iID = ID
        Me.AddNewMode = AddNewMode

        Call Nacist()

        ' Set only after Nacist has filled every control.
        Loaded = True
    End Sub


    Private Sub Nacist()
        Dim oRs As New ADODB.Recordset

        oRs.Open("SELECT * FROM MZDY_CIS_Skupiny WHERE ID=" & iID, _
                 CurrentConnection.mdCurrent.ADO, _
                   ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no matching row (for example ID -1), the fields keep their designer values, but the
        ' child controls still load for that ID.
        If oRs.EOF = False Then
            ' Appending "" turns a database Null into an empty string before Trim.
            txtNazev.Text = Trim(oRs.Fields("Nazev").Value & "")
            txtPopis.Text = Trim(oRs.Fields("Popis").Value & "")
            nmCastkaHodnoceni.Value = Core.NETCore.Database.cSysnum(oRs.Fields("Hodnoceni_Castka").Value & "")
        End If
        oRs.Close()
        oRs = Nothing

        Call SctlMzdyPolozky1.Nacist(iID)
        Call SctlMzdaHodnoceni1.Nacist(iID)

    End Sub
    Private Sub Ulozit()
        Dim oRs As New ADODB.Recordset

        oRs.Open("SELECT * FROM MZDY_CIS_Skupiny WHERE ID=" & iID, _
                 CurrentConnection.mdCurrent.ADO, _
                   ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Only an existing row is updated; nothing is inserted, so saving needs a valid ID.
        If oRs.EOF = False Then
            oRs.Fields("Nazev").Value = txtNazev.Text
            oRs.Fields("Popis").Value = txtPopis.Text
            oRs.Fields("Hodnoceni_Castka").Value = nmCastkaHodnoceni.Value
            oRs.Update()
        End If
        oRs.Close()
        oRs = Nothing

    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal form closes once DialogResult is set, so Close is called only for a modeless
        ' one; both paths raise FormClosing, where the save happens.
        If Not Me.Modal Then Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Function ValidateForm() As Boolean
        Return True
    End Function
    Private Sub DeleteOnCancelNew()
    End Sub
    ''' <summary>
    ''' Saving here covers every close with an OK result; setting e.Cancel keeps the form open when
    ''' validation fails.
    ''' </summary>
    Private Sub addMzdaSkupina_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Call Ulozit()

                Else
                    e.Cancel = True
                End If
            Case Else
                If AddNewMode = True Then
                    Call DeleteOnCancelNew()

                End If
        End Select
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim ofrm As New copyMzdaSkupina(iID)
        ' Only the two child controls are reread after a successful copy; the group's own fields
        ' are left as they are.
        If ofrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            SctlMzdaHodnoceni1.Nacist(iID)
            SctlMzdyPolozky1.Nacist(iID)
        End If

    End Sub
End Class
End Namespace
