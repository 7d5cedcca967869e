''' <summary>
''' Fills the about form's labels with the current connection's script file name and database
''' server, the application version and the AdresaSidla address fields from settings; it runs on
''' each form load, and the close button closes the form.
''' </summary>
Public Class FrmAbout

    Public Sub Nacist()
        LblScript.Text = CurrentConnection.mdCurrent.ConnectFile.FileName
        LblServer.Text = CurrentConnection.mdCurrent.ConnectFile.DBServerName

        LblVerzeJadra.Text = My.Application.Info.Version.ToString

        ' Each address field is copied unchanged into its own label.
        Dim vAdresa As Setting.Structures.Adresa = Setting.SettingForProvozovnyStrediskaSklady.AdresaSidla
        LblVlastnik.Text = vAdresa.Nazev
        LblAdresa.Text = vAdresa.AdrUlice
        LblPSC.Text = vAdresa.AdrPSC
        LblMesto.Text = vAdresa.AdrMesto
        LblStat.Text = vAdresa.AdrStat
        LblIC.Text = vAdresa.ICO

    End Sub

    Private Sub FrmAbout_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Nacist()
    End Sub

    ''' <summary>
    ''' This handler is wired to btnClose.Click through its Handles clause, whatever its own name.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
