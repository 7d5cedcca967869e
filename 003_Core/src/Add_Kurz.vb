' Dialog for editing one GLOBAL_KurzyMen row, chosen by ID. The constructor loads the row into the
' controls. The Closing handler decides what happens next: closing with OK writes the control
' values back to the same row. Any other close in add-new mode deletes the row, so the caller must
' already have inserted it.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree

Imports Core.CoreOld
Imports Core.NETCore
Imports Core.NETCore.Ciselniky

Public Class Add_Kurz
    ''' <summary>
    ''' Stays -1 unless the constructor sets it; both the load and save queries build their WHERE
    ''' clause from it.
    ''' </summary>
    Dim iID As Integer = -1
    Dim AddNewMode As Boolean = False

    Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        iID = ID
        Me.AddNewMode = AddNewMode
        ' Runs after InitializeComponent because it writes straight into the designer controls.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim myRecordset As ADODB.Recordset
        myRecordset = New ADODB.Recordset
        myRecordset.Open("SELECT * from GLOBAL_KurzyMen where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If no row matches, the controls keep their designer defaults.
        If myRecordset.EOF = False Then
            ' Appending "" before Val turns a null ID_Mena into 0 instead of failing.
            MdCore.df.CISELNIK_GetCiselnik(19, CboMena, 1, CInt(Val(myRecordset.Fields("ID_Mena").Value & "")), False, " ", enums_CntrSortType.OrderBy_SortIndex, enums_CntrSortOrder.Order_Asc)
            nm_Kurz_CNB.Value = Database.cSysnum(myRecordset.Fields("Kurz").Value & "")
            nm_Mnozstvi.Value = Database.cSysnum(myRecordset.Fields("Kurz_Mnozstvi").Value & "")
            Datum.Value = myRecordset.Fields("Datum").Value
        End If
        myRecordset.Close()
        myRecordset = Nothing
    End Sub

    Sub Ulozit()
        Dim myRecordset As ADODB.Recordset

        myRecordset = New ADODB.Recordset
        myRecordset.Open("SELECT * from GLOBAL_KurzyMen where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try
        ' If the row is gone, nothing is written, but Finally still closes the recordset.
        If myRecordset.EOF = False Then
            myRecordset.Fields("ID_Mena").Value = CboMena.SelectedItem.DataValue
            ' Mena is looked up from the same selected value as ID_Mena, so the two columns stay
            ' consistent.
            myRecordset.Fields("Mena").Value = Ciselnik.GetItem(CInt(CboMena.SelectedItem.DataValue), 2)
            myRecordset.Fields("Kurz").Value = nm_Kurz_CNB.Value
            myRecordset.Fields("Kurz_Mnozstvi").Value = nm_Mnozstvi.Value
            ' Stored as text such as day.month.year without leading zeros, not as a date value.
            myRecordset.Fields("Datum").Value = Format(Datum.Value, "d.M.yyyy")
            myRecordset.Update()
        End If
        Finally
        myRecordset.Close()
        End Try
        myRecordset = Nothing
    End Sub

    Private Function ValidateForm() As Boolean

        ' Always true, so OK always saves.
        Return True
    End Function

    Private Sub DeleteOnCancelNew()
        Dim myRecordset As ADODB.Recordset

        myRecordset = New ADODB.Recordset
        ' Opening a DELETE statement runs it; no rows come back.
        myRecordset.Open("DELETE GLOBAL_KurzyMen where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        myRecordset = Nothing
    End Sub

    Private Sub FrmZapocet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    e.Cancel = True
                End If
            ' Covers Cancel and any other way the form closes without OK.
            Case Else
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The result must be set before Close so the Closing handler takes the save path.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
