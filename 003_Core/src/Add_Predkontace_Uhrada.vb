''' <summary>
''' Edits one existing row of UCTO_SET_Predkontace_Uhrady, picked by the ID given to the
''' constructor. The constructor loads the row's MD and DL accounts into the two account controls.
''' Closing with OK writes both accounts back, together with the payment form ID held since
''' construction. Closing with Cancel leaves the row untouched.
''' </summary>
Public Class Add_Predkontace_Uhrada
    Dim iID As Integer = -1
    Dim iIDFormaUhrady As Integer = -1

    Public Sub New(ID As Integer, IDFormaUhrady As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        iIDFormaUhrady = IDFormaUhrady
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM UCTO_SET_Predkontace_Uhrady WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' If no row has this ID, Init is never called and the controls keep their designer state.
        If Not rs.EOF Then
            ' Appending "" turns a database Null into an empty string before Trim.
            AX_Predkontace_MD.Init(Trim(rs.Fields("UCT_Ucet_MD").Value & ""))
            AX_Predkontace_DL.Init(Trim(rs.Fields("UCT_Ucet_DL").Value & ""))
        End If
        rs.Close()
        rs = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM UCTO_SET_Predkontace_Uhrady WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' A missing row is not inserted, so the save silently does nothing.
        If Not rs.EOF Then
            rs.Fields("UCT_Ucet_MD").Value = AX_Predkontace_MD.Ucet.Ucet
            rs.Fields("UCT_Ucet_DL").Value = AX_Predkontace_DL.Ucet.Ucet

            ' Every save overwrites ID_FormaUhrady with the constructor's argument.
            rs.Fields("ID_FormaUhrady").Value = iIDFormaUhrady
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub

    Private Sub Add_Predkontace_Polozky_Vydej_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saving happens here rather than in BtnOK_Click, so it runs on any close whose
        ' DialogResult is OK.
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                Ulozit()
        End Select
    End Sub

    Private Sub BtnOK_Click(sender As System.Object, e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(sender As System.Object, e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
