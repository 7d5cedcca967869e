' A selection dialog that lists type-2 rows from SKLAD_Produkty in an Infragistics grid, filtered
' by a prefix match on code or name. The caller runs Nacist to fill the grid and then shows the
' form. OK puts the first selected row's ID into Tag and returns DialogResult.OK, and Storno
' returns Cancel. Rows are coloured according to their Je_Sluzba value.
Imports System.Data.SqlClient

Namespace NETCore.Produkty.ActiveXForms
Public Class Sluzba_Seznam_Sluzeb

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Nacist(Optional ByVal hledat As String = "")
        Try
            ' The column order of the inner SELECT matters: Nacist hides columns 0 to 2 by
            ' position, so ID, Cena_IndividualniNastaveni and Je_Sluzba must stay first.
            Dim c As New SqlClient.SqlCommand("SELECT * from (SELECT ID,Cena_IndividualniNastaveni,Je_Sluzba,Kod_Zbozi,Nazev_2 from SKLAD_Produkty with (nolock) where ID_Typ=" & 2 & " ) DTBL where Kod_Zbozi like @hledat + '%' OR Nazev_2 like @hledat + '%' order by Kod_Zbozi", Database.Connection)
            ' Nothing becomes an empty string, so the parameter is never NULL, which would make
            ' both LIKE tests fail.
            c.Parameters.AddWithValue("@hledat", If(hledat, ""))
            Dim dt As New DataTable
            Try
                ' Load reads the whole result before Finally closes the command.
                dt.Load(c.ExecuteReader)
                Grd.DataSource = dt
            Finally
                Database.Close(c)
            End Try

            ' These columns are hidden by index, not by name.
            Grd.DisplayLayout.Bands(0).Columns(0).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(1).Hidden = True
            Grd.DisplayLayout.Bands(0).Columns(2).Hidden = True

            ' Preselecting the first row lets OK work without a click.
            If Grd.Rows.Count > 0 Then Grd.Rows(0).Selected = True
        Catch
            ' Errors are only shown, and Set_Tlacitka still runs afterwards.
            MsgBox(Err.Description)
        End Try

        Call Set_Tlacitka()
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        '--pro ajustování vzhledu gridu - lze vložit jeho uložený layout (*.xml anebo string)
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None

        '--skrytí jednotlivých sloupců
        e.Layout.Bands(0).Columns(0).Hidden = True 'ID

        '--nastavení popisů jendolivých sloupců
        e.Layout.Bands(0).Columns(1).Header.Caption = Translator.LocalizedStringByKey("<LS:2761#>") 'Typ
        e.Layout.Bands(0).Columns("Kod_Zbozi").Header.Caption = Translator.LocalizedStringByKey("<LS:2762#>") 'Kód služby
        e.Layout.Bands(0).Columns("Nazev_2").Header.Caption = Translator.LocalizedStringByKey("<LS:2763#>") 'Název služby

    End Sub

    Private Sub Grd_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            '-podle druhu se obarvuje pozadí
            If Val(e.Row.Cells("Je_Sluzba").Value & "") = 1 Then e.Row.Appearance.BackColor = Color.Aquamarine
            ' The Je_Sluzba value is appended to a string before Val, so NULL gives 0 and no
            ' colour. For example, "2" gives BlanchedAlmond.
            If Val(e.Row.Cells("Je_Sluzba").Value & "") = 2 Then e.Row.Appearance.BackColor = Color.BlanchedAlmond
        Catch : End Try
    End Sub

    Private Sub Set_Tlacitka()

    End Sub

    Private Sub Sluzba_Seznam_Sluzeb_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Try : Grd.Focus() : Catch : End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Try
            ' Extended selection allows several rows, but only the first one's ID is returned. If
            ' nothing is selected, the indexing throws, the message is shown and the form stays
            ' open.
            Me.Tag = Grd.Selected.Rows(0).Cells("ID").Value
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch
            MsgBox(Translator.LocalizedStringByKey("<LS:2764#>"), MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
