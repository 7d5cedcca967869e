' Edits the Dorvonia stock-import settings held on the shared StavySkladu.Dorvonia object. The
' constructor copies the stored values into the controls. SetTlacitka then enables or disables
' controls according to the import checkbox and the chosen download source. Values are written
' back only when Save is clicked, which then closes the dialog with OK. Cancel closes it without
' writing. The FTP and path checkboxes are kept mutually exclusive by their handlers.
Imports Core.NETCore.Partneri.Dodavatel
Imports Core.NETCore.Partneri.Dodavatel.StavySkladu.AutoPartner

Namespace Setting.Forms
Public Class SetDorvonia

    ''' <summary>
    ''' Stays False while Nacist fills the controls. Those assignments raise CheckedChanged and
    ''' ValueChanged, whose handlers call SetTlacitka. While the flag is False, SetTlacitka skips
    ''' the enable logic and only refreshes the partner label.
    ''' </summary>
    Private FormLoaded As Boolean = False

#Region " Methods "

    Public Sub New()
        InitializeComponent()
        Nacist()
    End Sub

    ''' <summary>
    ''' Copies every stored setting into its control, then sets FormLoaded and runs SetTlacitka once
    ''' so the enabled state matches the fully loaded values. A download type of File checks the
    ''' path box, and any other type checks the FTP box.
    ''' </summary>
    Private Sub Nacist()

        If StavySkladu.Dorvonia.TypDownloadu = TypStahovani.File Then
            chkDownloadFromPath.Checked = True
        Else
            chkDownloadFromFTP.Checked = True
        End If

        chkUseImport.Checked = StavySkladu.Dorvonia.PouzivatImportStavuSkladu
        nmIDKontakt.Value = StavySkladu.Dorvonia.IDKartyDorvonia
        txtFTPServer.Text = StavySkladu.Dorvonia.FTPServer
        txtFTPLogin.Text = StavySkladu.Dorvonia.FTPLogin
        txtFTPHeslo.Text = StavySkladu.Dorvonia.FTPHeslo
        txtFTPJmenoSouboruProImport.Text = StavySkladu.Dorvonia.FTPJmenoSouboruProImport
        txtFileJmenoSouboruProImport.Text = StavySkladu.Dorvonia.FileJmenoSouboruProImport
        FormLoaded = True
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Writes the control values back to the shared settings. It is called only from the Save
    ''' button, so Cancel or closing the window leaves the stored values untouched. The download
    ''' type becomes File only when the path box is checked and FTP otherwise, including when both
    ''' boxes are unchecked.
    ''' </summary>
    Private Sub Ulozit()
        StavySkladu.Dorvonia.PouzivatImportStavuSkladu = chkUseImport.Checked
        StavySkladu.Dorvonia.IDKartyDorvonia = CInt((nmIDKontakt.Value))
        StavySkladu.Dorvonia.FTPServer = txtFTPServer.Text
        StavySkladu.Dorvonia.FTPLogin = txtFTPLogin.Text()
        StavySkladu.Dorvonia.FTPHeslo = txtFTPHeslo.Text
        StavySkladu.Dorvonia.FTPJmenoSouboruProImport = txtFTPJmenoSouboruProImport.Text
        StavySkladu.Dorvonia.FileJmenoSouboruProImport = txtFileJmenoSouboruProImport.Text

        If chkDownloadFromPath.Checked Then
            StavySkladu.Dorvonia.TypDownloadu = TypStahovani.File
        Else
            StavySkladu.Dorvonia.TypDownloadu = TypStahovani.FTP
        End If

    End Sub

    Private Sub GetKartaNazev()
        ' Converts the numeric field to Integer and shows the partner name returned for that ID.
        lblKarta.Text = NETCore.Partneri.Partner.Nazev(CInt((nmIDKontakt.Value)))
    End Sub

    ''' <summary>
    ''' With import off, every related control is disabled. With import on, the partner controls and
    ''' both source boxes are enabled, and then either the FTP fields or the file path fields are
    ''' enabled, depending on whether the FTP box is checked. The partner label is refreshed in
    ''' every case, even before the form has loaded.
    ''' </summary>
    Private Sub SetTlacitka()
        If FormLoaded Then
            Select Case chkUseImport.Checked
                Case True
                    If chkDownloadFromFTP.Checked Then
                        nmIDKontakt.Enabled = True
                        btnSelectPartner.Enabled = True
                        txtFTPServer.Enabled = True
                        txtFTPLogin.Enabled = True
                        txtFTPHeslo.Enabled = True
                        txtFTPJmenoSouboruProImport.Enabled = True
                        txtFileJmenoSouboruProImport.Enabled = False
                        btnVyberSoubor.Enabled = False
                    Else
                        nmIDKontakt.Enabled = True
                        btnSelectPartner.Enabled = True
                        txtFTPServer.Enabled = False
                        txtFTPLogin.Enabled = False
                        txtFTPHeslo.Enabled = False
                        txtFTPJmenoSouboruProImport.Enabled = False
                        txtFileJmenoSouboruProImport.Enabled = True
                        btnVyberSoubor.Enabled = True
                    End If
                    chkDownloadFromFTP.Enabled = True
                    chkDownloadFromPath.Enabled = True

                Case Else
                    nmIDKontakt.Enabled = False
                    btnSelectPartner.Enabled = False
                    txtFTPServer.Enabled = False
                    txtFTPLogin.Enabled = False
                    txtFTPHeslo.Enabled = False
                    txtFTPJmenoSouboruProImport.Enabled = False
                    txtFileJmenoSouboruProImport.Enabled = False
                    btnVyberSoubor.Enabled = False
                    chkDownloadFromFTP.Enabled = False
                    chkDownloadFromPath.Enabled = False
            End Select

        End If

        GetKartaNazev()
    End Sub

#End Region

#Region " Handles - Events "

    Private Sub btnUlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUlozit.Click
        Ulozit()
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnSelectPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPartner.Click
        ' Assigning the value fires nmIDKontakt_ValueChanged, which refreshes the partner label
        ' through SetTlacitka.
        nmIDKontakt.Value = NETCore.Partneri.Partner.GetNew.List()
    End Sub

    Private Sub chkUseImport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseImport.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub nmIDKontakt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmIDKontakt.ValueChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Returns Cancel without calling Ulozit, so any edits are discarded.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnVyberSoubor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVyberSoubor.Click
        Dim ofd As New OpenFileDialog
        ' A single filter shows all files, and the chosen full path replaces the text only when
        ' the dialog returns OK.
        ofd.Filter = "Všechny soubory " + "(*.*)|*.*"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFileJmenoSouboruProImport.Text = ofd.FileName
        End If
    End Sub

    Private Sub chkDownloadFromFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadFromFTP.CheckedChanged
        ' Checking one source box clears the other, which also raises that box's CheckedChanged,
        ' so SetTlacitka runs twice. Unchecking a box does not check the other one.
        If chkDownloadFromFTP.Checked Then
            chkDownloadFromPath.Checked = False
        End If
        SetTlacitka()
    End Sub

    Private Sub chkDownloadFromPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadFromPath.CheckedChanged
        If chkDownloadFromPath.Checked Then
            chkDownloadFromFTP.Checked = False
        End If
        SetTlacitka()
    End Sub
#End Region

End Class
End Namespace
