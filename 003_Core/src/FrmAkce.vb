''' <summary>
''' Edits one existing UCTO_Akce row chosen by ID. The constructor stores the ID and mode and loads
''' the row's fields into the controls. Closing with OK writes the controls back to the same row. In
''' add-new mode, any other close deletes the row, so the caller must insert it before opening the
''' form.
''' </summary>
Public Class FrmAkce

    Private iID As Integer = -1 'ID v DB
    ''' <summary>
    ''' When True, the row is treated as created just for this dialog and is removed unless the user
    ''' confirms with OK.
    ''' </summary>
    Private AddNewMode As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()
        Me.InitializeComponent()

        Me.iID = ID
        Me.AddNewMode = AddNewMode
        Nacist()
    End Sub
    Public Sub Nacist()
        Dim R As New ADODB.Recordset
        R.Open("SELECT * from UCTO_Akce WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not R.EOF Then
            ' A Locked value of 1 ticks the box; any other value, including NULL (which becomes ""
            ' and so Val gives 0), clears it.
            If Val(R.Fields("Locked").Value & "") = 1 Then ChkZakazat.Checked = True Else ChkZakazat.Checked = False
            ' The number is padded to at least three digits, e.g. 7 shows as "007"; saving runs
            ' Val on the text, which gives 7 again.
            TxtUcet.Text = Format(Val(R.Fields("Cislo").Value & ""), "#000")
            TxtPoznamka.Text = Trim(R.Fields("Popis").Value & "")
            TxtNazev.Text = Trim(R.Fields("Nazev").Value & "")

        End If
        R.Close()
        R = Nothing

        SetTlacitka()
    End Sub

    Private Sub Ulozit()
        Dim R As New ADODB.Recordset
        R.Open("SELECT * from UCTO_Akce WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' If no row matches iID, nothing is written and no error is raised.
        If Not R.EOF Then
            If ChkZakazat.Checked Then
                R.Fields("Locked").Value = 1
            Else
                R.Fields("Locked").Value = 0
            End If
            R.Fields("Cislo").Value = Val(TxtUcet.Text)
            R.Fields("Popis").Value = TxtPoznamka.Text
            R.Fields("Nazev").Value = Trim(TxtNazev.Text & "")

            R.Update()

        End If
        R.Close()
        R = Nothing
    End Sub
    Private Function ValidateForm() As Boolean


        Return True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    ' Resetting the result and cancelling the close keeps the dialog open for
                    ' correction.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                ' This covers Cancel and any other non-OK close, such as the window's close box.
                If AddNewMode Then DeleteOnCancelNew()
        End Select

    End Sub
    Private Sub DeleteOnCancelNew()
        Dim R As New ADODB.Recordset

        R.Open("DELETE FROM UCTO_Akce WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        R = Nothing
    End Sub
    Private Sub ChkVraceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
    End Sub

    Private Sub FrmAkce_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
End Class
