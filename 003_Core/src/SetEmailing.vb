' Edits the email subject and body stored for one PRINT_Report_Skupiny row, chosen by the ID
' passed to the constructor. The constructor loads the row into the form after InitializeComponent
' has created the controls. OK writes both text boxes back to that row and closes with
' DialogResult.OK. Storno closes with Cancel and writes nothing.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid

Public Class SetEmailing

    Private iID As Integer = -1
    '--------------------------------------------------------------------------------
    Public Sub New(ByVal ID As Integer)
	
        InitializeComponent()
	
        ' iID must be set before Nacist runs, because the SELECT filters on it.
        iID = ID
        Nacist()
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Nacist()
        Dim SQL_Command As New SqlClient.SqlCommand("SELECT * FROM PRINT_Report_Skupiny WHERE ID=@ID", Core.NETCore.Database.Connection)
        SQL_Command.Parameters.AddWithValue("@ID", iID)
        Dim DR As SqlClient.SqlDataReader
        DR = SQL_Command.ExecuteReader

        ' If no row has this ID, the labels and text boxes keep their designer values.
        If DR.Read Then
            ' Appending "" turns a DBNull column into an empty string before Trim, so a NULL Nazev
            ' shows as "".
            lblTiskopisName.Text = Trim(DR("Nazev") & "")

            txtSubject.Text = Trim(DR("Email_Subject") & "")
            txtBody.Text = Trim(DR("Email_Body") & "")
        End If

        Core.NETCore.Database.Close(DR, SQL_Command)
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Ulozit()
        Dim PCommand As New SqlClient.SqlCommand("UPDATE PRINT_Report_Skupiny SET Email_Subject=@Subject , Email_Body=@Body WHERE ID=@ID", Core.NETCore.Database.Connection)
        ' If(...) sends "" rather than Nothing when a Text property is unset.
        PCommand.Parameters.AddWithValue("@Subject", If(txtSubject.Text, ""))
        PCommand.Parameters.AddWithValue("@Body", If(txtBody.Text, ""))
        PCommand.Parameters.AddWithValue("@ID", iID)
        PCommand.ExecuteNonQuery()
        Core.NETCore.Database.Close(PCommand)
    End Sub
    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' If the update throws, the lines after it never run, so the dialog stays open without
        ' reporting OK.
        Ulozit()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '--------------------------------------------------------------------------------
End Class
