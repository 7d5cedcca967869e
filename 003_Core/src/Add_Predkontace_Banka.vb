''' <summary>
''' Edits the MD and DL accounts of one UCTO_SET_Predkontace_Banka row selected by ID. The
''' constructor loads that row into the two account pickers. Closing with OK writes the picked
''' accounts and the bank account ID back to the same row, while Storno closes without writing.
''' </summary>
Public Class Add_Predkontace_Banka
#Region "Variables"
    Private iID As Integer = -1
    Private iIDBankUcet As Integer = -1
#End Region 'Variables

    Public Sub New(ByVal ID As Integer, ByVal IDBankUcet As Integer)
        InitializeComponent()

        iID = ID
        iIDBankUcet = IDBankUcet
        ' Runs after iID is assigned because its query filters on that value.
        Nacist()
    End Sub


    Private Sub Nacist()
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM UCTO_SET_Predkontace_Banka WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rs.EOF Then
            ' Concatenating with "" turns a Null column into an empty string before Trim.
            AX_Predkontace_MD.Init(Trim("" & rs.Fields("UCT_Ucet_MD").Value))
            AX_Predkontace_DL.Init(Trim("" & rs.Fields("UCT_Ucet_DL").Value))
        End If

        rs.Close()
        rs = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM UCTO_SET_Predkontace_Banka WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Only an existing row is updated; if no row has this ID, nothing is written.
        If Not rs.EOF Then
            rs.Fields("UCT_Ucet_MD").Value = AX_Predkontace_MD.Ucet.Ucet
            rs.Fields("UCT_Ucet_DL").Value = AX_Predkontace_DL.Ucet.Ucet
            rs.Fields("ID_BankUcet").Value = iIDBankUcet
            rs.Update()
        End If

        rs.Close()
        rs = Nothing
    End Sub

    Private Sub Add_Predkontace_Polozky_Vydej_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saving here rather than in BtnOK_Click ties it to any close whose DialogResult is OK.
        Select Case DialogResult
            Case DialogResult.OK : Ulozit()
        End Select
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
