' Lets the user view and edit the AutoPartner stock-import settings held on
' Dodavatel.StavySkladu.AutoPartner. The constructor copies those values into the controls through
' Nacist, and Ulozit writes them back only when the save button is pressed. Every checkbox change
' or contact ID change runs SetTlacitka, which enables only the fields that fit the current import
' mode and refreshes the contact name label. FormLoaded stops the events raised during loading
' from toggling controls before all the values are in place.
Imports Core.NETCore.Setting.Controls
Imports System.Windows.Forms
Imports Core.NETCore.Partneri

Namespace Setting.Forms
Public Class SetAutoPartner


    Private Sub btnSelectPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPartner.Click
        ' The returned value is assigned straight to the numeric control, so its ValueChanged
        ' handler refreshes the contact name label.
        Me.nmIDKontakt.Value = Partner.GetNew.List
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist()

    End Sub

    Private Sub Nacist()
        ' Checking a box here raises its CheckedChanged handler, but FormLoaded is still False, so
        ' only the label refresh runs. Any type other than File checks the FTP box.
        If Dodavatel.StavySkladu.AutoPartner.TypDownloadu = Dodavatel.StavySkladu.AutoPartner.TypStahovani.File Then
            chkDownloadFromPath.Checked = True
        Else
            chkDownloadFromFTP.Checked = True
        End If

        Me.chkUseImport.Checked = Dodavatel.StavySkladu.AutoPartner.PouzivatImportStavuSkladu
        ' Setting Value raises ValueChanged, which refreshes the contact name label.
        Me.nmIDKontakt.Value = Dodavatel.StavySkladu.AutoPartner.IDKartyAutoPartner
        Me.txtFTPServer.Text = Dodavatel.StavySkladu.AutoPartner.FTPServer
        Me.txtFTPLogin.Text = Dodavatel.StavySkladu.AutoPartner.FTPLogin
        Me.txtFTPHeslo.Text = Dodavatel.StavySkladu.AutoPartner.FTPHeslo
        Me.txtFTPJmenoSouboruProImport.Text = Dodavatel.StavySkladu.AutoPartner.FTPJmenoSouboruProImport
        Me.txtFileJmenoSouboruProImport.Text = Dodavatel.StavySkladu.AutoPartner.FileJmenoSouboruProImport

        ' Set only after every control holds its stored value, so the single SetTlacitka call
        ' below sees a consistent state.
        FormLoaded = True
        SetTlacitka()
    End Sub

    Private Sub Ulozit()
        Dodavatel.StavySkladu.AutoPartner.PouzivatImportStavuSkladu = Me.chkUseImport.Checked
        ' The numeric control holds a Decimal, so it is converted back to the Integer the setting
        ' stores.
        Dodavatel.StavySkladu.AutoPartner.IDKartyAutoPartner = CInt(Me.nmIDKontakt.Value)
        Dodavatel.StavySkladu.AutoPartner.FTPServer = Me.txtFTPServer.Text
        Dodavatel.StavySkladu.AutoPartner.FTPLogin = Me.txtFTPLogin.Text
        Dodavatel.StavySkladu.AutoPartner.FTPHeslo = Me.txtFTPHeslo.Text
        Dodavatel.StavySkladu.AutoPartner.FTPJmenoSouboruProImport = Me.txtFTPJmenoSouboruProImport.Text
        Dodavatel.StavySkladu.AutoPartner.FileJmenoSouboruProImport = Me.txtFileJmenoSouboruProImport.Text

        ' If neither download box is checked, the Else branch stores FTP.
        If chkDownloadFromPath.Checked Then
            Dodavatel.StavySkladu.AutoPartner.TypDownloadu = Dodavatel.StavySkladu.AutoPartner.TypStahovani.File
        Else
            Dodavatel.StavySkladu.AutoPartner.TypDownloadu = Dodavatel.StavySkladu.AutoPartner.TypStahovani.FTP
        End If
    End Sub

    Private Sub GetKartaNazev()
        Me.lblKarta.Text = Partner.Nazev(CInt(Me.nmIDKontakt.Value))
    End Sub

    Private Sub SetTlacitka()
        ' Before loading finishes, enabled states are left unchanged, but the label below is still
        ' refreshed.
        If FormLoaded Then
            Select Case Me.chkUseImport.Checked
                Case True
                    ' With import on, the contact selection stays enabled in both modes; only the
                    ' FTP fields or the local file fields are switched.
                    If chkDownloadFromFTP.Checked Then
                        Me.nmIDKontakt.Enabled = True
                        Me.btnSelectPartner.Enabled = True
                        Me.txtFTPServer.Enabled = True
                        Me.txtFTPLogin.Enabled = True
                        Me.txtFTPHeslo.Enabled = True
                        Me.txtFTPJmenoSouboruProImport.Enabled = True

                        Me.txtFileJmenoSouboruProImport.Enabled = False
                        Me.btnVyberSoubor.Enabled = False

                    Else
                        Me.nmIDKontakt.Enabled = True
                        Me.btnSelectPartner.Enabled = True
                        Me.txtFTPServer.Enabled = False
                        Me.txtFTPLogin.Enabled = False
                        Me.txtFTPHeslo.Enabled = False
                        Me.txtFTPJmenoSouboruProImport.Enabled = False

                        Me.txtFileJmenoSouboruProImport.Enabled = True
                        Me.btnVyberSoubor.Enabled = True

                    End If
                    Me.chkDownloadFromFTP.Enabled = True
                    chkDownloadFromPath.Enabled = True
                ' With import off, every input is disabled, including the mode checkboxes, while
                ' their stored values are kept.
                Case False
                    Me.nmIDKontakt.Enabled = False
                    Me.btnSelectPartner.Enabled = False
                    Me.txtFTPServer.Enabled = False
                    Me.txtFTPLogin.Enabled = False
                    Me.txtFTPHeslo.Enabled = False
                    Me.txtFTPJmenoSouboruProImport.Enabled = False
                    Me.txtFileJmenoSouboruProImport.Enabled = False
                    Me.btnVyberSoubor.Enabled = False
                    Me.chkDownloadFromFTP.Enabled = False
                    chkDownloadFromPath.Enabled = False
            End Select
        End If

        GetKartaNazev()
    End Sub

    Private Sub chkUseImport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseImport.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' False during construction; Nacist sets it once all values are loaded.
    ''' </summary>
    Private FormLoaded As Boolean = False

    Private Sub nmIDKontakt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmIDKontakt.ValueChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Handles the cancel button and closes without calling Ulozit, so no setting is changed.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnVyberSoubor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVyberSoubor.Click
        Using ofd As New OpenFileDialog
        ' The localized text forms the filter label, and the filter always lists all files.
        ofd.Filter = LocalizedStringByKey("<LS:1799#>") & "(*.*)|*.*"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtFileJmenoSouboruProImport.Text = ofd.FileName
        End If
        End Using
    End Sub

    Private Sub chkDownloadFromFTP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDownloadFromFTP.CheckedChanged
        ' Checking one mode box clears the other, but unchecking does not check the other, so both
        ' can end up unchecked.
        If chkDownloadFromFTP.Checked Then chkDownloadFromPath.Checked = False
        SetTlacitka()
    End Sub

    Private Sub chkDownloadFromPath_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDownloadFromPath.CheckedChanged
        If chkDownloadFromPath.Checked Then chkDownloadFromFTP.Checked = False
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Settings are written before the dialog result is set, so a caller that sees OK finds the new
    ''' values already stored.
    ''' </summary>
    Private Sub btnUlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUlozit.Click
        Ulozit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
End Namespace
