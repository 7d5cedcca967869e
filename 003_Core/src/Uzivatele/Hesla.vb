Namespace Uzivatele
Public Class Hesla
    Dim iID As Integer = -1
    Dim iIDUzivatel As Integer = -1

    Public Sub New(ByVal ID As Integer, ByVal IDUzivatel As Integer)
        InitializeComponent()
        Me.iID = ID
        Me.iIDUzivatel = IDUzivatel

        ' Loading runs as soon as the form is built, so the text boxes already hold the stored
        ' values when the dialog is shown.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim rs As New ADODB.Recordset

        rs.Open("SELECT * from UZIVATELE_Ucty where ID=" & iID, CurrentConnection.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then
            ' Appending an empty string turns a null column into text before Trim, so empty
            ' columns show as blank boxes.
            TxtHeslo.Text = Trim(rs("Heslo").Value & "")
            TxtHeslo2.Text = Trim(rs("Heslo_2").Value & "")
            TxtPin.Text = Trim(rs("PIN").Value & "")
        End If
        rs.Close()
        rs = Nothing
    End Sub

    Public Sub Ulozit()
        Dim rs As New ADODB.Recordset

        rs.Open("SELECT * from UZIVATELE_Ucty where ID=" & iID, CurrentConnection.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When no account row has ID iID, nothing is written, yet BtnOK still closes the dialog
        ' with OK.
        If rs.EOF = False Then
            rs("Heslo").Value = TxtHeslo.Text
            rs("Heslo_2").Value = TxtHeslo2.Text
            ' Val keeps only the leading number: "0123" is stored as 123, and "abc" as 0.
            rs("PIN").Value = Val(TxtPin.Text)
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Saving comes before DialogResult is set, so the caller sees OK only after the update
        ' ran.
        Ulozit()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Cancel closes without touching the database.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
