' Dialog that edits the stock-import settings held in NSG. The constructor fills the controls from
' NSG, and the save button writes them back through Ulozit before closing with OK. SetTlacitka
' enables or disables the FTP, file-path and code-page controls to match the checkboxes, and every
' checkbox change handler calls it. The FormLoaded flag stops SetTlacitka from running while
' Nacist is still filling the controls.
Imports CORE.NETCore.Partneri.Dodavatel
Imports CORE.NETCore.Partneri.Dodavatel.StavySkladu


Namespace Setting.Forms
Public Class SetNSG

    ''' <summary>
    ''' Stays False until Nacist has filled every control, so the CheckedChanged events raised
    ''' during loading skip SetTlacitka.
    ''' </summary>
    Private FormLoaded As Boolean = False
    Private Sub btnUlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUlozit.Click
        ' Values are written to NSG before the dialog closes with OK, so the caller sees the saved
        ' settings.
        Ulozit()
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#Region "Konstruktory a metody formu"

    Public Sub New()

        ' Tento volání je vyžadováno Návrhářem.
        InitializeComponent()
        ' Přidejte jakýkoliv inicializační kód po volání InitializeComponent().
        Nacist()
    End Sub

    ''' <summary>
    ''' Setting the checkboxes here raises their CheckedChanged handlers, but FormLoaded is still
    ''' False, so SetTlacitka runs only once, at the end.
    ''' </summary>
    Private Sub Nacist()
        If NSG.TypDownloadu = NSG.TypStahovani.File Then
            chkDownloadFromPath.Checked = True
        Else
            chkDownloadFromFTP.Checked = True
        End If
        chkUseImport.Checked = NSG.PouzivatImportStavuSkladu
        txtFTPServer.Text = NSG.FTPServer
        txtFTPLogin.Text = NSG.FTPLogin
        txtFTPHeslo.Text = NSG.FTPHeslo
        txtFTPJmenoSouboruProImport.Text = NSG.FTPJmenoSouboruProImport
        txtFileJmenoSouboruProImport.Text = NSG.FileJmenoSouboruProImport
        chkUnzip.Checked = NSG.ChkUnzipFile
        txtDestinationFile.Text = NSG.CiloveJmenoSouboruProImport
        chkChangeCodePage.Checked = NSG.ConvertCodePage

        FillComboCodePage(cboSourceCodePage, NSG.SourceCodePage)
        FillComboCodePage(cboTargetCodePage, NSG.DestinationCodePage)

        FormLoaded = True
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Clears the combo and adds one item per installed encoding, keyed by code page, then selects
    ''' the first item whose key equals Selected. If no key matches, the selection is left as it was
    ''' after the clear.
    ''' </summary>
    Private Sub FillComboCodePage(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As Integer)
        cbo.Items.Clear()
        Dim k As Integer
        For Each enc As System.Text.EncodingInfo In System.Text.Encoding.GetEncodings
            cbo.Items.Add(enc.CodePage, enc.DisplayName & " - [" & enc.Name & " " & enc.CodePage & "]")
        Next
        k = 0
        For k = 0 To cbo.Items.Count - 1
            If cbo.Items.Item(k).DataValue = Val(Selected) Then
                cbo.SelectedIndex = k
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies every control back to NSG. If neither download checkbox is checked, FTP is stored,
    ''' because only a checked path box selects File.
    ''' </summary>
    Private Sub Ulozit()
        NSG.PouzivatImportStavuSkladu = chkUseImport.Checked
        NSG.FTPServer = txtFTPServer.Text
        NSG.FTPLogin = txtFTPLogin.Text
        NSG.FTPHeslo = txtFTPHeslo.Text
        NSG.FTPJmenoSouboruProImport = txtFTPJmenoSouboruProImport.Text
        NSG.FileJmenoSouboruProImport = txtFileJmenoSouboruProImport.Text
        If chkDownloadFromPath.Checked Then
            NSG.TypDownloadu = NSG.TypStahovani.File
        Else
            NSG.TypDownloadu = NSG.TypStahovani.FTP
        End If
        NSG.ChkUnzipFile = chkUnzip.Checked
        NSG.CiloveJmenoSouboruProImport = txtDestinationFile.Text
        NSG.ConvertCodePage = chkChangeCodePage.Checked
        ' A code page is written only when its combo has a selection, so an empty combo keeps the
        ' value NSG already had.
        If cboSourceCodePage.SelectedItem IsNot Nothing Then NSG.SourceCodePage = cboSourceCodePage.SelectedItem.DataValue
        If cboTargetCodePage.SelectedItem IsNot Nothing Then NSG.DestinationCodePage = cboTargetCodePage.SelectedItem.DataValue
    End Sub

    ''' <summary>
    ''' With import off, all source controls are disabled. With import on, only the FTP fields or
    ''' only the file path field and its browse button are enabled. The code-page combos follow
    ''' chkChangeCodePage whether import is on or off.
    ''' </summary>
    Private Sub SetTlacitka()
        If FormLoaded Then
            Select Case chkUseImport.Checked
                Case True
                    If chkDownloadFromFTP.Checked Then
                        txtFTPServer.Enabled = True
                        txtFTPLogin.Enabled = True
                        txtFTPHeslo.Enabled = True
                        txtFTPJmenoSouboruProImport.Enabled = True
                        txtFileJmenoSouboruProImport.Enabled = False
                        btnVyberSoubor.Enabled = False
                    Else
                        txtFTPServer.Enabled = False
                        txtFTPLogin.Enabled = False
                        txtFTPHeslo.Enabled = False
                        txtFTPJmenoSouboruProImport.Enabled = False
                        txtFileJmenoSouboruProImport.Enabled = True
                        btnVyberSoubor.Enabled = True
                    End If
                    chkDownloadFromFTP.Enabled = True : chkDownloadFromPath.Enabled = True
                Case False
                    txtFTPServer.Enabled = False
                    txtFTPLogin.Enabled = False
                    txtFTPHeslo.Enabled = False
                    txtFTPJmenoSouboruProImport.Enabled = False
                    txtFileJmenoSouboruProImport.Enabled = False
                    btnVyberSoubor.Enabled = False
                    chkDownloadFromFTP.Enabled = False
                    chkDownloadFromPath.Enabled = False
            End Select
            Select Case chkChangeCodePage.Checked
                Case True
                    cboSourceCodePage.Enabled = True
                    cboTargetCodePage.Enabled = True
                Case False
                    cboSourceCodePage.Enabled = False
                    cboTargetCodePage.Enabled = False
            End Select
        End If


    End Sub

    Private Sub chkUseImport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseImport.CheckedChanged
        SetTlacitka()
    End Sub


    Private Sub nmIDKontakt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Closes with Cancel without calling Ulozit, so edits are discarded.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub
#End Region


    Private Sub btnVyberSoubor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVyberSoubor.Click
        Dim opf As New OpenFileDialog
        ' Builds the filter from the localized text followed by a pattern that matches every file.
        opf.Filter = Translator.LocalizedStringByKey("<LS:1799#>") & "(*.*)|*.*"
        If opf.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFileJmenoSouboruProImport.Text = opf.FileName
        End If
    End Sub

    Private Sub chkDownloadFromFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadFromFTP.CheckedChanged
        ' Checking one source unchecks the other. Unchecking a box does not check the other one,
        ' so both boxes can end up unchecked.
        If chkDownloadFromFTP.Checked Then chkDownloadFromPath.Checked = False
        SetTlacitka()
    End Sub

    Private Sub chkDownloadFromPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadFromPath.CheckedChanged
        If chkDownloadFromPath.Checked Then chkDownloadFromFTP.Checked = False
        SetTlacitka()
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        ' Runs NSG.Import_Procedure with fixed arguments. No value from the form's fields is
        ' passed to it, and Ulozit is not called here.
        NSG.Import_Procedure(False, "")
    End Sub


    Private Sub chkChangeCodePage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChangeCodePage.CheckedChanged
        SetTlacitka()
    End Sub
End Class
End Namespace
