' Lets the user view and change the ID_Provereni value stored on one UZIVATELE row. The
' constructor keeps the user ID and loads the form. Loading reads the row's current value, fills
' CboProvereni from UZIVATELE_CIS_Provereni and preselects the matching entry. Closing with OK
' runs the check and, if it passes, writes the selection back to the same row.
Imports Infragistics.Win.UltraWinEditors

Public Class Frm_Provereni
    ''' <summary>
    ''' Stays -1 until the constructor sets it; both the load and save queries filter on it.
    ''' </summary>
    Public iIDUzivatel As Integer = -1

    Public Sub New(ByVal IDUzivatel As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iIDUzivatel = IDUzivatel

        ' Must come after InitializeComponent, because loading fills CboProvereni.
        Nacist()
    End Sub


    Private Sub Nacist()
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset

        rs.Open("SELECT * from " & "UZIVATELE" & _
        " where ID=" & iIDUzivatel, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

        If Not rs.EOF Then
            ' Appending "" before Val turns a null field into 0, so a user with no value gets an
            ' ID that will usually match no item.
            NacistProvereni(CInt(Val(rs.Fields("ID_Provereni").Value & "")))
        End If

        rs.Close()
        rs = Nothing
    End Sub

    Private Sub NacistProvereni(ByVal ID As Integer)
        Dim rs As ADODB.Recordset


        rs = New ADODB.Recordset

        rs.Open("SELECT * from UZIVATELE_CIS_Provereni" & _
        " ORDER BY ID ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        While Not rs.EOF
            CboProvereni.Items.Add(rs.Fields("ID").Value, rs.Fields("ID").Value & " - " & rs.Fields("Nazev").Value)

            rs.MoveNext()
        End While

        rs.Close()
        rs = Nothing

        ' The first item whose DataValue equals the stored ID is selected; with no match, the
        ' first item is used instead.
        For i As Integer = 0 To CboProvereni.Items.Count - 1
            If CboProvereni.Items(i).DataValue = ID Then
                CboProvereni.SelectedIndex = i
                Return
            End If
        Next

        CboProvereni.SelectedIndex = 0
    End Sub


    Private Sub Ulozit()
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset

        rs.Open("SELECT * from " & "UZIVATELE" & _
         " where ID=" & iIDUzivatel, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rs.EOF Then
            ' Stores the selected item's DataValue, which is the lookup row's ID.
            rs.Fields("ID_Provereni").Value = CboProvereni.SelectedItem.DataValue
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub


    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Frm_Provereni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only an OK result validates and saves; any other result lets the form close unchanged.
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                'KONTROLA
                If ValidateForm() = True Then
                    Ulozit()
                Else
                    ' Cancelling the close keeps the form open so the user can choose again.
                    e.Cancel = True
                    Exit Sub
                End If
        End Select
    End Sub

    Private Function ValidateForm() As Boolean
        ' Supervisors skip this check; others are compared by numeric ID, e.g.
        ' df.UZIVATELE_Provereni of 2 rejects a selected ID of 3.
        If CurrentConnection.mdCurrent.User.IsSupervisor = False Then
            If df.UZIVATELE_Provereni < CboProvereni.SelectedItem.DataValue Then
                MsgBox("Nejste oprávněn(a) zadat uživateli prověření vyší než máte!", MsgBoxStyle.Information)
                Return False
            End If
        End If
        Return True
    End Function
End Class
