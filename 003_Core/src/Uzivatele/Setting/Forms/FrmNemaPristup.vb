' Looks up one permission row by the number held in the form's Tag and shows its code, level and
' name in labels when Nacist is called.
Imports Core.CurrentConnection

Namespace Uzivatele.Setting.Forms
Public Class FrmNemaPristup


    Public Sub Nacist()
        Dim RO As New ADODB.Recordset
        ' Val turns an empty or non-numeric Tag into 0.
        RO.Open("SELECT * from UZIVATELE_Opravneni_Seznam where ID=" & CLng(Val(Tag & "")), mdCurrent.ADO, 2, 3)

        If RO.EOF = False Then
            ' The "#0000" format pads the ID to four digits, so 7 shows as 0007.
            LblKod.Text = Format(RO.Fields("ID").Value, "#0000")
            LblLevel.Text = RO.Fields("ID_Level").Value
            LblNazev.Text = Trim(RO.Fields("Nazev").Value & "")
        End If
        RO.Close()
        RO = Nothing
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Close()
    End Sub
End Class
End Namespace
