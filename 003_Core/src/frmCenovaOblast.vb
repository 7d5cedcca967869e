' Edits the name (Nazev) and description (Popis) of one GLOBAL_PriceAreas row, chosen by the ID
' given to the constructor, which loads both fields into the text boxes. The form acts only when
' it closes. With OK, a blank name cancels the close; otherwise both fields are written back. With
' any other result, a form opened in add-new mode deletes the row for that ID.
Imports ADODB

Public Class frmCenovaOblast

    ''' <summary>
    ''' Stays -1 until the constructor sets it.
    ''' </summary>
    Dim iID As Integer = -1
    Dim AddNewMode As Boolean = False

    Private Sub Nacist()
        Dim cmd As New SqlClient.SqlCommand("SELECT * from GLOBAL_PriceAreas where ID=" & iID, NETCore.Database.Connection)

        Dim dr As SqlClient.SqlDataReader

        dr = cmd.ExecuteReader()

        If dr.Read Then
            ' Appending "" turns a DBNull field into an empty string before Trim.
            TxtHladina.Text = Trim(dr("Nazev") & "")
            txtPopis.Text = Trim(dr("Popis") & "")
        End If

        NETCore.Database.Close(dr, cmd)
    End Sub

    Sub Ulozit()
        Dim rsTable As New ADODB.Recordset
        ' Cursor type 2 and lock type 3 are ADO's dynamic cursor and optimistic locking, which
        ' make the recordset updatable.
        rsTable.Open("SELECT * from GLOBAL_PriceAreas where ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)
        Try

            ' If no row has this ID, nothing is saved and no error is raised.
            If rsTable.EOF = False Then
                rsTable.Fields("Nazev").Value = TxtHladina.Text
                rsTable.Fields("Popis").Value = txtPopis.Text
                rsTable.Update()
            End If

        Finally
            ' Discards an edit left pending when Update throws, so that Close does not fail.
            If rsTable.EditMode <> ADODB.EditModeEnum.adEditNone Then rsTable.CancelUpdate()
            rsTable.Close()
            rsTable = Nothing
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function ValidateForm() As Boolean

        If Trim(TxtHladina.Text) = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:37#>"), MsgBoxStyle.Information)
            TxtHladina.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub EditCenovaHladina_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() = True Then
                    Ulozit()
                Else
                    ' Keeps the dialog open so the user can enter a name.
                    e.Cancel = True
                End If
            Case Else
                ' For an existing record, any non-OK close simply drops the edits.
                If AddNewMode Then
                    DeleteOnCancelNew()
                End If
        End Select
    End Sub

    Private Sub DeleteOnCancelNew()
        Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_PriceAreas", iID, False, "Opravdu odstranit vybraný záznam?")
    End Sub

    Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        iID = ID
        Me.AddNewMode = AddNewMode
        ' Add any initialization after the InitializeComponent() call.
        Nacist()
    End Sub

End Class
