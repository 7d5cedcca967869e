' Dialog for editing one row of GLOBAL_DPH_Sazby, chosen by the ID given to the constructor. The
' constructor loads the row's Nazev and Hodnota into two text boxes. The buttons only set
' DialogResult and close, and the Closing handler acts on that result: OK writes the boxes back to
' the same row, and Cancel in add-new mode deletes it.
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms

Public Class AddDPHSazba
    Private iID As Integer = -1
    Private AddNewMode As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.AddNewMode = AddNewMode
        'Add any initialization after the InitializeComponent() call.
        iID = ID
        ' iID must be assigned before this call, since the query is built from it.
        Nacist()
    End Sub
    Private Sub Nacist()
        Dim RecordsetGlobal As New ADODB.Recordset

        RecordsetGlobal.Open("SELECT * from GLOBAL_DPH_Sazby where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When no row matches, the boxes keep their designer values; appending "" turns a DBNull
        ' field into an empty string before Trim.
        If RecordsetGlobal.EOF = False Then
            TxtNazev.Text = Trim(RecordsetGlobal.Fields("Nazev").Value & "")
            TxtCislo.Text = Trim(RecordsetGlobal.Fields("Hodnota").Value & "")
        End If

        RecordsetGlobal.Close()
        RecordsetGlobal = Nothing

    End Sub

    Private Sub Ulozit()
        Dim RecordsetGlobal As New ADODB.Recordset

        RecordsetGlobal.Open("SELECT * from GLOBAL_DPH_Sazby where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When the row no longer exists, the edits are silently dropped.
        If RecordsetGlobal.EOF = False Then
            RecordsetGlobal.Fields("Nazev").Value = TxtNazev.Text
            RecordsetGlobal.Fields("Hodnota").Value = TxtCislo.Text
            RecordsetGlobal.Update()
        End If

        RecordsetGlobal.Close()
        RecordsetGlobal = Nothing
    End Sub

    Private Sub Add_Sklad_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = DialogResult.OK Then Ulozit()
        ' The deletion runs only in add-new mode, so cancelling an edit of an existing rate leaves
        ' its row untouched.
        If Me.DialogResult = DialogResult.Cancel AndAlso Me.AddNewMode Then
            Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_DPH_Sazby", Me.iID, False, "Opravdu odstranit vybraný záznam?")
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


End Class
