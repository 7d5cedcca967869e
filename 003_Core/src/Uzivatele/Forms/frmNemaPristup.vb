' Shows one permission's code, level and name, loaded by ID when the window is built.
#Region "Imports"
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.Misc
#End Region

Namespace Uzivatele.Forms
Public Class FrmNemaPristup
    Private iIDOpravneni As Integer = -1
    Public Sub New(ByVal IDOpravneni As Integer)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        iIDOpravneni = IDOpravneni
        ' Runs after InitializeComponent because it writes into the labels.
        Nacist()

    End Sub
#Region "Ovladani okna"
    Private Sub Nacist()
        Dim RS As New ADODB.Recordset
        RS.Open("SELECT * from UZIVATELE_Opravneni_Seznam where ID=" & iIDOpravneni, CurrentConnection.mdCurrent.ADO, 2, 3)
        ' With no matching row, the labels keep their designer text.
        If (Not (RS.EOF)) Then
            ' Pads to four digits, so ID 42 shows as 0042.
            LblKod.Text = Format(RS.Fields("ID").Value, "#0000")
            LblLevel.Text = RS.Fields("ID_Level").Value
            ' Appending an empty string turns a null name into text before trimming.
            LblNazev.Text = Trim(RS.Fields("Nazev").Value & "")
        End If
        RS.Close()
        RS = Nothing
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
#End Region
End Class
End Namespace
