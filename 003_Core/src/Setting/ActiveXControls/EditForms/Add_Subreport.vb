' A dialog that edits one row of PRINT_Report_Subreports, found by the numeric ID held in the
' form's Tag. Nacist copies the row's display name, name and query into the text boxes, and Ulozit
' writes the boxes back to the same row. OK saves and then closes the dialog with an OK result.
' When AddNewMode is set, cancelling deletes that row.
Namespace Setting.ActiveXControls.EditForms
Public Class Add_Subreport
    ''' <summary>
    ''' Defaults to False, so cancelling only deletes the row when this is set from outside the
    ''' form.
    ''' </summary>
    Public AddNewMode As Boolean = False
    Public i_ID_Report As Integer = -1
#Region "Procedures ( Nacist, ulozit )"
    Sub New()
        InitializeComponent()
    End Sub

    Public Sub Nacist()

        Dim rs As New ADODB.Recordset
        ' Val turns the Tag into the ID, so a Tag of "12" selects ID=12, while an empty or
        ' non-numeric Tag gives 0.
        rs.Open("SELECT * from PRINT_Report_Subreports where ID=" & Val(Me.Tag), Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            ' Appending "" turns a database Null into an empty string before Trim, so a null
            ' column shows as a blank box.
            TxtNazevDispl.Text = Trim(rs.Fields("Report_Name_Display").Value & "")
            TxtNazev.Text = Trim(rs.Fields("Report_Name").Value & "")
            TxtQry.Text = Trim(rs.Fields("Report_Qry").Value & "")
        End If
        rs.Close()
        rs = Nothing
    End Sub

    Public Sub Ulozit()
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * from PRINT_Report_Subreports where ID=" & Val(Me.Tag), Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If no row has this ID, nothing is written, yet BtnOk still closes the dialog with an OK
        ' result.
        If rs.EOF = False Then
            rs.Fields("Report_Name_Display").Value = TxtNazevDispl.Text
            rs.Fields("Report_Name").Value = TxtNazev.Text
            rs.Fields("Report_Qry").Value = TxtQry.Text
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub
#End Region

#Region "Events"
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Saving comes before DialogResult is set, so a caller that sees OK finds the row already
        ' updated.
        Ulozit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        If AddNewMode = True Then
            Core.Database.RecordControl.DefaultInstance.DeleteRecord("PRINT_Report_Subreports", CInt(Val(Me.Tag)), True, "Opravdu odstranit vybraný záznam?")
        End If
        Me.Close()
    End Sub
#End Region

End Class
End Namespace
