' Edits the stored accounts of one UCTO_SET_Predkontace_Polozky_Vydej row, selected by the ID
' passed to the form. The constructor loads the row's four account columns into the AX controls.
' Closing with DialogResult OK writes those accounts back, together with the IDDruhVydeje and
' IDStredisko values given to the constructor. If no row matches the ID, nothing is loaded or
' saved.
Imports ADODB
Public Class Add_Predkontace_Polozky_Vydej

    ''' <summary>
    ''' Stays -1 until the constructor sets it; it selects the row in both Nacist and Ulozit.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iIDDruhVydeje As Integer = -1
    Dim iIDStredisko As Integer = -1

    Public Sub New(ByVal ID As Integer, ByVal IDDruhVydeje As Integer, ByVal IDStredisko As Integer)
        InitializeComponent()
        Me.iID = ID
        Me.iIDDruhVydeje = IDDruhVydeje
        Me.iIDStredisko = IDStredisko

        ' Loading comes after InitializeComponent so the AX controls already exist to take the
        ' values.
        Nacist()
    End Sub

    Private Sub Nacist()

        Dim rst As New ADODB.Recordset
        rst.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Vydej" _
                & " WHERE ID=" & iID, _
            CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


        If Not rst.EOF Then
            ' Appending "" turns a DBNull field into an empty string before Trim, so a null
            ' account column loads as blank.
            AX_Predkontace_Zbozi.Init(Trim(rst.Fields("UCT_Ucet_Zbozi_MD").Value & ""))
            AX_Predkontace_Material.Init(Trim(rst.Fields("UCT_Ucet_Material_MD").Value & ""))
            AX_Predkontace_Zbozi_DL.Init(Trim(rst.Fields("UCT_Ucet_Zbozi_DL").Value & ""))
            AX_Predkontace_Material_DL.Init(Trim(rst.Fields("UCT_Ucet_Material_DL").Value & ""))

        End If

        rst.Close()
        rst = Nothing

    End Sub

    Private Sub Ulozit()
        Dim rst As New ADODB.Recordset

        rst.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Vydej" _
                 & " WHERE ID=" & iID, _
             CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' With no matching row this does nothing; no new row is inserted.
        If Not rst.EOF Then

            rst.Fields("UCT_Ucet_Zbozi_MD").Value = AX_Predkontace_Zbozi.Ucet.Ucet
            rst.Fields("UCT_Ucet_Material_MD").Value = AX_Predkontace_Material.Ucet.Ucet
            rst.Fields("UCT_Ucet_Zbozi_DL").Value = AX_Predkontace_Zbozi_DL.Ucet.Ucet
            rst.Fields("UCT_Ucet_Material_DL").Value = AX_Predkontace_Material_DL.Ucet.Ucet

            ' These overwrite whatever the row held with the values passed to the constructor.
            rst.Fields("ID_DruhVydeje").Value = iIDDruhVydeje
            rst.Fields("ID_Stredisko").Value = iIDStredisko

            rst.Update()

        End If
        rst.Close()

        rst = Nothing

    End Sub

    ''' <summary>
    ''' Saving happens here rather than in BtnOK_Click, so any close whose DialogResult is OK saves,
    ''' and every other result closes without calling Ulozit.
    ''' </summary>
    Private Sub Add_Predkontace_Polozky_Vydej_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case DialogResult

            Case Windows.Forms.DialogResult.OK
                Ulozit()
        End Select
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
