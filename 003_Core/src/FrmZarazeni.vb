' Edits one UCTO_Zarazeni row chosen by ID. The constructor stores the ID, level and add-new flag,
' then loads the row's number, note and name into the text boxes. Closing with OK writes the boxes
' and the level back to that same row. Closing any other way deletes the row when the form was
' opened in add-new mode, so in that mode the row already exists before the dialog opens.
Imports ADODB

Public Class FrmZarazeni

    Private iID As Integer = -1
    Private iIDLevel As Integer = 1
    Private AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal IDLevel As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        iID = ID
        iIDLevel = IDLevel
        Me.AddNewMode = AddNewMode
        Nacist()
    End Sub
    Public Sub Nacist()
        Dim rs As Recordset
        rs = New Recordset
        rs.Open("SELECT * from UCTO_Zarazeni WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            ' Val turns a null into 0, and the format pads to at least three digits, so 5 shows as
            ' "005" and a null shows as "000".
            Me.TxtUcet.Text = Format(Val(rs.Fields("Cislo").Value & ""), "#000")
            Me.TxtPoznamka.Text = Trim(rs.Fields("Popis").Value & "")
            Me.TxtNazev.Text = Trim(rs.Fields("Nazev").Value & "")
        End If
        rs.Close()
        rs = Nothing
        SetTlacitka()
    End Sub

    Private Sub Ulozit()
        Dim rs As Recordset
        rs = New Recordset
        rs.Open("SELECT * from UCTO_Zarazeni WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' If no row has this ID, nothing is written, because Ulozit only updates and never
        ' inserts.
        If Not rs.EOF Then
            rs.Fields("ID_Level").Value = iIDLevel
            ' Val reads only the leading number, so "12a" stores 12 and text with no leading
            ' number stores 0.
            rs.Fields("Cislo").Value = Val(Me.TxtUcet.Text)
            rs.Fields("Popis").Value = Me.TxtPoznamka.Text
            rs.Fields("Nazev").Value = Trim(Me.TxtNazev.Text & "")
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub
    Private Function ValidateForm() As Boolean
        Return True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' OK saves, while Cancel, the window's close box or any other result follows the cancel
        ' path.
        Select Case DialogResult
            Case DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    ' Setting DialogResult to None together with e.Cancel keeps the dialog open
                    ' after validation fails.
                    DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub
    Private Sub DeleteOnCancelNew()
        Dim rs As Recordset
        rs = New Recordset
        ' Recordset.Open executes the DELETE, which returns no rows.
        rs.Open("DELETE FROM UCTO_Zarazeni WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs = Nothing
    End Sub

    Private Sub ChkVraceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
    End Sub

End Class
