' A dialog edits one row of GLOBAL_KurzyMen_Koeficienty, chosen by the ID given to the
' constructor. The constructor loads the row's ID_Mena choice and its two coefficients into the
' controls through Nacist. The OK and Storno buttons only set DialogResult and close the form. The
' Closing handler then validates and saves, keeps the form open, or, in add-new mode, deletes the
' row. Loading and saving act only on an existing row, so add-new mode works on a row that is
' already in the table.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Public Class Add_KurzOchranny
    ''' <summary>
    ''' Stays at -1 until the constructor sets it; every query in the form filters on this value.
    ''' </summary>
    Dim iID As Integer = -1
    Dim AddNewMode As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()

        'Init kontroly
        InitializeComponent()

        'Ulozim si parametr
        iID = ID
        Me.AddNewMode = AddNewMode

        'Nactu data
        Nacist()

        Loaded = True
    End Sub

    Private Sub Nacist()
        Dim rsTmp As New ADODB.Recordset

        rsTmp.Open("SELECT * from GLOBAL_KurzyMen_Koeficienty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' When no row matches, the controls keep their designer defaults.
        If Not rsTmp.EOF Then
            'data nactu
            Call df.CISELNIK_GetCiselnik(19, CboMena, 1, Val(rsTmp.Fields("ID_Mena").Value & ""), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
            nm_KoefProdej.Value = NETCore.Database.cSysnum(rsTmp.Fields("Koef_Prodej").Value & "")
            nm_KoefNakup.Value = NETCore.Database.cSysnum(rsTmp.Fields("Koef_Nakup").Value & "")
        End If

        rsTmp.Close()
        rsTmp = Nothing
    End Sub

    Public Sub Ulozit()
        Dim rsTmp As New ADODB.Recordset

        rsTmp.Open("SELECT * from GLOBAL_KurzyMen_Koeficienty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsTmp.EOF Then

            ' Writes back to the same row that Nacist read; Ulozit runs from Closing only after
            ' ValidateForm returns True.
            rsTmp.Fields("ID_Mena").Value = CboMena.SelectedItem.DataValue
            rsTmp.Fields("Koef_Prodej").Value = nm_KoefProdej.Value
            rsTmp.Fields("Koef_Nakup").Value = nm_KoefNakup.Value

            rsTmp.Update()
        End If

        rsTmp.Close()
        rsTmp = Nothing

    End Sub

    Private Function ValidateForm() As Boolean
        Dim rsTmp As New ADODB.Recordset

        ' Each check returns at its first failure, so only one message appears; both coefficients
        ' must be at least 1, so 0.5 is rejected.
        If CboMena.SelectedItem.DataValue < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:603#>"), MsgBoxStyle.Information) : CboMena.Focus() : Return False
        End If

        If nm_KoefNakup.Value < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:604#>"), MsgBoxStyle.Information) : Return False
        End If

        If nm_KoefProdej.Value < 1 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:605#>"), MsgBoxStyle.Information) : Return False
        End If

        'Kontroluji duplicity
        rsTmp.Open("SELECT * FROM GLOBAL_KurzyMen_Koeficienty where ID<>" & iID & " AND ID_Mena=" & CboMena.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsTmp.EOF Then
            rsTmp.Close()
            MsgBox(Translator.LocalizedStringByKey("<LS:606#>"), MsgBoxStyle.Information) : Return False
        End If

        rsTmp.Close()

        Return True
    End Function

    Private Sub DeleteOnCancelNew()
        'Protoze se vztvari uplne novy zaznam tak kdyz uzivatel cancel tak jej potacme
        Dim rsTmp As New ADODB.Recordset

        rsTmp.Open("DELETE GLOBAL_KurzyMen_Koeficienty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        rsTmp = Nothing
    End Sub

    Private Sub FrmZapocet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Runs for both buttons and for the window's close box; on a failed validation, e.Cancel
        ' keeps the form open with the entered values.
        Select Case DialogResult()
            Case Windows.Forms.DialogResult.OK

                If ValidateForm Then
                    Ulozit()
                Else
                    e.Cancel = True
                End If

            Case Else
                'Uzivatel chce jen zavrit bez ulozeni
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

    Dim Loaded As Boolean = False

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' On a modal form, setting DialogResult already closes it; Close is needed only when the
        ' form is shown modeless.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
