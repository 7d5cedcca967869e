' Shows the name and description of one VAT calculation method, whose ID the caller puts in Tag
' before calling Nacist.
Imports Core.CurrentConnection
Public Class Frm_DPHInfo


    Public Sub Nacist()
        Dim Rst As New ADODB.Recordset
        ' Val converts Tag to a number, so text that does not start with a number becomes 0.
        Rst.Open("SELECT * from GLOBAL_DPH_ZpusobyVypoctu where ID=" & Val(Me.Tag), mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not Rst.EOF Then
            TxtInfo.Text = Trim(Rst.Fields("Popis").Value & "")
            Me.Text = Trim(Rst.Fields("Nazev").Value & "")
        Else
            ' When no row is found, the window title stays unchanged.
            TxtInfo.Text = "POZOR : Nelze zjistit informace o způsobu výpočtu DPH - daně z přidané hodnoty."
        End If
        Rst.Close()
        Rst = Nothing
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub


End Class
