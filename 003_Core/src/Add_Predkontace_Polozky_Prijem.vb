''' <summary>
''' Form that edits one row of UCTO_SET_Predkontace_Polozky_Prijem, selected by the ID passed to the
''' constructor. The constructor stores the three IDs and loads the row's four account codes into
''' the account controls. When the form closes with DialogResult OK, the controls' accounts and the
''' two stored IDs are written back to the same row. Any other DialogResult leaves the row
''' unchanged.
''' </summary>
Public Class Add_Predkontace_Polozky_Prijem
    Dim iID As Integer = -1
    Dim iIDDruhPrijmu As Integer = -1
    Dim iIDStredisko As Integer = -1

    Sub New(ByVal ID As Integer, ByVal IDDruhPrijmu As Integer, IDStredisko As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        iIDDruhPrijmu = IDDruhPrijmu
        iIDStredisko = IDStredisko
        ' Must run after InitializeComponent and after iID is set, because it queries by iID and
        ' fills the controls.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim rsD As New ADODB.Recordset
        rsD.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Prijem WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If no row has this ID, the controls are never initialized.
        If Not rsD.EOF Then
            ' Appending "" turns a Null field into an empty string before Trim, so Init always
            ' receives a string.
            AX_Predkontace_Zbozi.Init(Trim(rsD.Fields("UCT_Ucet_Zbozi_MD").Value & ""))
            AX_Predkontace_Material.Init(Trim(rsD.Fields("UCT_Ucet_Material_MD").Value & ""))
            AX_Predkontace_Zbozi_DL.Init(Trim(rsD.Fields("UCT_Ucet_Zbozi_DL").Value & ""))
            AX_Predkontace_Material_DL.Init(Trim(rsD.Fields("UCT_Ucet_Material_DL").Value & ""))
        End If
        rsD.Close()
        rsD = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rsD As New ADODB.Recordset
        rsD.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Prijem WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try
        ' Only an existing row is updated; when no row matches iID, nothing is inserted and the
        ' edits are dropped.
        If Not rsD.EOF Then
            rsD.Fields("UCT_Ucet_Zbozi_MD").Value = AX_Predkontace_Zbozi.Ucet.Ucet
            rsD.Fields("UCT_Ucet_Material_MD").Value = AX_Predkontace_Material.Ucet.Ucet
            rsD.Fields("UCT_Ucet_Zbozi_DL").Value = AX_Predkontace_Zbozi_DL.Ucet.Ucet
            rsD.Fields("UCT_Ucet_Material_DL").Value = AX_Predkontace_Material_DL.Ucet.Ucet
            ' The constructor's IDs also overwrite the row's ID_DruhPrijmu and ID_Stredisko.
            rsD.Fields("ID_DruhPrijmu").Value = iIDDruhPrijmu
            rsD.Fields("ID_Stredisko").Value = iIDStredisko
            rsD.Update()
        End If
        Finally
            ' The recordset is closed even if an assignment or Update throws, and the exception
            ' still leaves Ulozit.
            rsD.Close()
        End Try
        rsD = Nothing
    End Sub

    Private Sub Add_Predkontace_Polozky_Vydej_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim vyslDialog As System.Windows.Forms.DialogResult = Me.DialogResult
        ' Saving happens here rather than in the OK handler, so it depends on DialogResult being
        ' OK when the form closes.
        If vyslDialog = Windows.Forms.DialogResult.OK Then
            Ulozit()
        End If
    End Sub
    '************************************************************************************************************************
    '**************  B U T T O N S ******************************************************************************************
    '************************************************************************************************************************
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' DialogResult is set before Close so that the Closing handler sees OK and saves.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
